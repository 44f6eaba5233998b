''' <summary>
''' Lists the .txt files in the internet sales logs folder under ZALVINIAInternetSalesPATH and shows
''' the lines of the selected one. Loading fills logList with full file paths. Selecting an entry
''' reads that file into ListBox1. Button2 passes the selected path to StartDoc.
''' </summary>
Public Class frmLogReview

    Private Sub frmLogReview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim files() As String
        Dim indx As Integer

        ' Without the configured root, the form stays open with an empty list.
        If ZALVINIAInternetSalesPATH = "" Then
            MsgBox("The 'ZALVINIAInternetSales' value in the DorteVia.config file is required...", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Sorry")
            Exit Sub
        End If
        If Not System.IO.Directory.Exists(ZALVINIAInternetSalesPATH & "\cgi-data\Internet Sales Logs\") Then
            MsgBox("The internet sales logs folder could not be found...", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Sorry")
            Exit Sub
        End If
        files = System.IO.Directory.GetFiles(ZALVINIAInternetSalesPATH & "\cgi-data\Internet Sales Logs\", "*.txt")
        ' UBound of an empty array is -1, so when there are no .txt files the loop never runs.
        For indx = 0 To UBound(files)
            Me.logList.Items.Add(files(indx))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A SelectedIndex of -1 means nothing is selected, so logList.Text would not name a file.
        If logList.SelectedIndex = -1 Then Exit Sub

        StartDoc(logList.Text)
    End Sub

    Private Sub logList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles logList.SelectedIndexChanged
        Dim r As System.IO.StreamReader
        Dim str As String

        r = New System.IO.StreamReader(logList.Text)
        ' Clearing first makes each selection replace the previous file's lines rather than append
        ' to them.
        ListBox1.Items.Clear()
        str = r.ReadLine
        While (str IsNot Nothing)
            If (str IsNot Nothing) Then
                ListBox1.Items.Add(str)
                str = r.ReadLine
            End If
        End While
        r.Close()
    End Sub

End Class
