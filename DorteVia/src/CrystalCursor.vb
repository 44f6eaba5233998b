Module CrystalCursor
    Public CrServer As String
    Public CrDatabase As String
    Public CrLogin As String
    Public CrPass As String

    Public Sub StartWaitCursor()
        'Workaround for setting wait cursor
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' DoEvents lets pending window messages run so the wait cursor appears before the long
        ' work that follows blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()
        'End workaround
    End Sub

    Public Sub EndWaitCursor()
        'Workaround for setting wait cursor
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        System.Windows.Forms.Application.DoEvents()
        'End workaround
    End Sub

End Module
