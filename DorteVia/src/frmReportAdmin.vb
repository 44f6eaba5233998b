''' <summary>
''' Shows the transaction log, the rows of [Transactions] in Transactions.mdb, newest first.
''' </summary>
Public Class frmReportAdmin
    Public Shared form As frmReportAdmin

    Private Sub frmReportAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        form = Me

        Dim theDS As DataSet = theDBClass.getGlbDataset("MT_DBases\Transactions.mdb", "SELECT * FROM [Transactions] ORDER BY [Timestamp] DESC")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the Transaction Log: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
        ElseIf Not theDS Is Nothing Then
            ' A copy, because the next getGlbDataset call clears the DBClass dataset.
            TransGrid.DataSource = theDS.Tables(0).Copy()
        End If
    End Sub

    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        Me.Dispose()
        form = Nothing
    End Sub

End Class
