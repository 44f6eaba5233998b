''' <summary>
''' Lets a user view and edit the card-authorization connection settings kept in the VERISIGN table.
''' On load, the first row of that table fills the host, port, user, password and partner boxes,
''' with the last three decrypted through cypher, and null fields leave a box at its default, which
''' is 443 for the port. Saving deletes every row, then inserts one row from the boxes with the same
''' three fields encrypted using the same key and IV strings, and checks theDBClass.DBErrorString.
''' If that reports an error, the rows read just before the delete are written back and the form
''' stays open.
''' </summary>
Public Class frmVerisign
    Inherits System.Windows.Forms.Form

    Private Sub CancelButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButn.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmVerisign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rsVerINfo As New DataSet
        Dim decryptor As New cypher
        HText.Text = ""
        HPText.Text = "443"
        UNametext.Text = ""
        PWordText.Text = ""
        PartnerText.Text = ""
        rsVerINfo = theDBClass.getDataset(0, "Verisign", "")
        ' A Nothing result or an empty first table skips all filling, and each column is checked
        ' for DBNull on its own so one null field does not block the others.
        If Not rsVerINfo Is Nothing AndAlso rsVerINfo.Tables(0).Rows.Count <> 0 Then
            If rsVerINfo.Tables(0).Rows(0).Item("hostName") IsNot DBNull.Value Then HText.Text = CStr(rsVerINfo.Tables(0).Rows(0).Item("hostName"))
            If rsVerINfo.Tables(0).Rows(0).Item("hostPortNum") IsNot DBNull.Value Then HPText.Text = CStr(rsVerINfo.Tables(0).Rows(0).Item("hostPortNum"))
            If rsVerINfo.Tables(0).Rows(0).Item("PWD") IsNot DBNull.Value Then PWordText.Text = decryptor.DecryptString(CStr(rsVerINfo.Tables(0).Rows(0).Item("PWD")), "<ENCRYPTION_KEY>", "<ENCRYPTION_IV>")
            If rsVerINfo.Tables(0).Rows(0).Item("USER") IsNot DBNull.Value Then UNametext.Text = decryptor.DecryptString(CStr(rsVerINfo.Tables(0).Rows(0).Item("USER")), "<ENCRYPTION_KEY>", "<ENCRYPTION_IV>")
            If rsVerINfo.Tables(0).Rows(0).Item("PARTNER") IsNot DBNull.Value Then PartnerText.Text = decryptor.DecryptString(CStr(rsVerINfo.Tables(0).Rows(0).Item("PARTNER")), "<ENCRYPTION_KEY>", "<ENCRYPTION_IV>")
        End If
    End Sub

    Private Sub SaveButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButn.Click
        ' Taken before the delete so that RestoreVerisignRows can put these rows back if the
        ' insert fails.
        Dim rsOldInfo As DataSet = theDBClass.getDataset(0, "Verisign", "")
        theDBClass.doCustomerExecute("DELETE FROM VERISIGN")
        Dim encryptor As New cypher
        ' Val turns the port box into a number, so "12ab" stores 12 and text that does not start
        ' with digits stores 0; only the host name has its quotes doubled.
        theDBClass.doCustomerExecute("INSERT INTO VERISIGN ([hostname], [hostPortNum], [PWD], [USER], [PARTNER]) " & _
                                     "VALUES ('" & HText.Text.Replace("'", "''") & "'," & Val(HPText.Text) & ", '" & _
                                     encryptor.EncryptString(PWordText.Text, "<ENCRYPTION_KEY>", "<ENCRYPTION_IV>") & "','" & _
                                     encryptor.EncryptString(UNametext.Text, "<ENCRYPTION_KEY>", "<ENCRYPTION_IV>") & "', '" & _
                                     encryptor.EncryptString(PartnerText.Text, "<ENCRYPTION_KEY>", "<ENCRYPTION_IV>") & "')")

        If theDBClass.DBErrorString = "" Then
            MsgBox("Your Credit Card Authorization info has been updated and will take effect on next credit card sale.", MsgBoxStyle.Information, "Verisign Info Updated")
            Me.Close()
            Me.Dispose()
        Else
            RestoreVerisignRows(rsOldInfo)
            MsgBox("There was an error trying to update the Credit Card Authorization info into the database... : " & theDBClass.DBErrorString, MsgBoxStyle.Critical, "Sorry")
        End If
    End Sub

    ''' <summary>
    ''' Writes back the rows that were stored before the save, as they were read.
    ''' </summary>
    Private Sub RestoreVerisignRows(ByVal rsOldInfo As DataSet)
        ' With no snapshot there is nothing to restore.
        If rsOldInfo Is Nothing Then Exit Sub
        For Each oldRow As DataRow In rsOldInfo.Tables(0).Rows
            ' Each old row is reinserted through positional OleDb parameters, added in the same
            ' order as the column list, so the stored values go back as they were read, with no
            ' re-encryption.
            Dim restoreCommand As New OleDb.OleDbCommand("INSERT INTO VERISIGN ([hostname], [hostPortNum], [PWD], [USER], [PARTNER]) VALUES (?, ?, ?, ?, ?)", theDBClass.CustomerDBConn)
            For Each column As String In New String() {"hostName", "hostPortNum", "PWD", "USER", "PARTNER"}
                restoreCommand.Parameters.AddWithValue("?", oldRow.Item(column))
            Next
            ' A failure on one row is ignored, and the loop moves on to the next row.
            Try
                restoreCommand.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Next
    End Sub

End Class
