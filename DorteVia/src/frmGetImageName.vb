''' <summary>
''' Lets the user pick the ticket's image file. OK leaves its path in TicketEditorImageName;
''' Cancel leaves that as it was.
''' </summary>
Public Class frmGetImageName

    Private Sub BrowseButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButn.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ImageNameText.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub OKButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButn.Click
        TicketEditorImageName = ImageNameText.Text
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
