' Maintains user accounts in the ZALVINIA_Users table from a form: it lists existing users, loads
' one for editing, and inserts, updates or deletes rows through theDBClass. Two list boxes are
' kept in step by index: UserList shows each user name and the hidden PList holds that row's
' "password|level|ID" text. Passwords are encrypted with the cypher class before they are written
' and decrypted when a user is loaded. Access rights are twelve T/F flags joined by "|", one for
' each of CheckBox1 to CheckBox12. Every write handler ends by calling loadList, which rereads the
' table and clears the entry fields.
Imports ebCryptLib
Public Class frmUPL

    ''' <summary>
    ''' Holds the ID taken from the third "|" field of the selected PList entry, set when a user is
    ''' loaded for editing or updated.
    ''' </summary>
    Dim theID As Integer

    ''' <summary>
    ''' Fills the lists when the form opens; when the shared value TSSFREE is zero only adding is
    ''' blocked, while editing and deleting stay available.
    ''' </summary>
    Private Sub frmUPL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadList()
        If TSSFREE = 0 Then
            AddNewButn.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both lists from ZALVINIA_Users and resets every entry field; if no dataset comes back
    ''' the lists stay empty.
    ''' </summary>
    Public Sub loadList()
        UserList.Items.Clear()
        PList.Items.Clear()
        Dim t As Integer
        Dim theDS As New DataSet
        theDS = theDBClass.getDataset(0, "ZALVINIA_Users", "")
        If Not theDS Is Nothing Then
            ' Both lists get one item per row in the same order, so index n in UserList and PList
            ' always refers to the same row; for example a row with Level "USER" and ID 7 yields a
            ' PList item "<stored password>|USER|7".
            For t = 0 To theDS.Tables(0).Rows.Count - 1
                UserList.Items.Add(theDS.Tables(0).Rows(t).Item("UserName"))
                PList.Items.Add(theDS.Tables(0).Rows(t).Item("Password") & "|" & theDS.Tables(0).Rows(t).Item("Level") & "|" & theDS.Tables(0).Rows(t).Item("ID"))
            Next
            ' The list items already hold copies of the row values, so the dataset can be released
            ' here.
            theDS.Clear()
            theDS.Dispose()
        End If
        ' Clearing the fields and all twelve rights boxes leaves the form blank after every add,
        ' update or delete, because each of them ends with this method.
        UText.Text = ""
        PText.Text = ""
        PCText.Text = ""
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        CheckBox8.Checked = False
        CheckBox9.Checked = False
        CheckBox10.Checked = False
        CheckBox11.Checked = False
        CheckBox12.Checked = False
    End Sub

    ''' <summary>
    ''' Close hides the form and Dispose then releases its controls, so this instance cannot be
    ''' shown again.
    ''' </summary>
    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the selected user into the entry fields: the name comes from UserList and the
    ''' password, level and ID from the matching PList entry. Access rights are fetched again from
    ''' the table by ID, because PList does not carry them.
    ''' </summary>
    Private Sub ModifyButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyButn.Click
        If UserList.SelectedIndex = -1 Then Exit Sub
        Dim i As Integer

        Dim theCrypt As New cypher
        UText.Text = UserList.SelectedItem
        Dim tempData() As String
        ' The PList entry splits into three parts: (0) the encrypted password, (1) the level text
        ' and (2) the row ID.
        tempData = PList.SelectedItem.ToString.Split(CChar("|"))
        ' The key and salt must match those passed to EncryptString in AddNewButn_Click and
        ' UpdateButn_Click, or the stored text cannot be read back.
        PText.Text = theCrypt.DecryptString(tempData(0), "ENCRYPT_KEY_PLACEHOLDER", "ENCRYPT_SALT_PLACEHOLDER")
        theID = tempData(2)
        ' The confirmation box is filled with the same text, so an immediate Update passes the
        ' match check without retyping.
        PCText.Text = PText.Text
        Level2.Checked = True
        ' Only the exact text "ADMIN" selects Level1; any other stored level selects Level2.
        If tempData(1) = "ADMIN" Then
            Level1.Checked = True
        Else
            Level2.Checked = True
        End If

        Dim theRights() As String

        tempData = PList.SelectedItem.ToString.Split(CChar("|"))
        Dim theDS As New DataSet
        ' The rights are loaded after the level radio is set, so the stored flags overwrite the
        ' boxes that Level1_CheckedChanged checks when Level1 becomes selected.
        theDS = theDBClass.getDataset(0, "ZALVINIA_Users", "Where ID=" + tempData(2))
        If Not theDS Is Nothing Then
            ' A null or empty AccessRights value clears all twelve boxes instead of reading flags.
            If Not IsDBNull(theDS.Tables(0).Rows(i).Item("AccessRights")) AndAlso theDS.Tables(0).Rows(i).Item("AccessRights") <> "" Then
                theRights = theDS.Tables(0).Rows(i).Item("AccessRights").ToString.Split(CChar("|"))
                ' Flag n maps to CheckBox(n+1), and only "T" checks a box; any extra entries past
                ' index 11 match no Case and are ignored.
                For i = 0 To UBound(theRights)
                    Select Case i
                        Case 0
                            CheckBox1.Checked = IIf(theRights(i) = "T", True, False)
                        Case 1
                            CheckBox2.Checked = IIf(theRights(i) = "T", True, False)
                        Case 2
                            CheckBox3.Checked = IIf(theRights(i) = "T", True, False)
                        Case 3
                            CheckBox4.Checked = IIf(theRights(i) = "T", True, False)
                        Case 4
                            CheckBox5.Checked = IIf(theRights(i) = "T", True, False)
                        Case 5
                            CheckBox6.Checked = IIf(theRights(i) = "T", True, False)
                        Case 6
                            CheckBox7.Checked = IIf(theRights(i) = "T", True, False)
                        Case 7
                            CheckBox8.Checked = IIf(theRights(i) = "T", True, False)
                        Case 8
                            CheckBox9.Checked = IIf(theRights(i) = "T", True, False)
                        Case 9
                            CheckBox10.Checked = IIf(theRights(i) = "T", True, False)
                        Case 10
                            CheckBox11.Checked = IIf(theRights(i) = "T", True, False)
                        Case 11
                            CheckBox12.Checked = IIf(theRights(i) = "T", True, False)
                    End Select
                Next
            Else
                CheckBox1.Checked = False
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                CheckBox4.Checked = False
                CheckBox5.Checked = False
                CheckBox6.Checked = False
                CheckBox7.Checked = False
                CheckBox8.Checked = False
                CheckBox9.Checked = False
                CheckBox10.Checked = False
                CheckBox11.Checked = False
                CheckBox12.Checked = False
            End If
            theDS.Clear()
            theDS.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Validates the three text fields in order, stopping at the first failure with a message and
    ''' focus on that field, then inserts a new row.
    ''' </summary>
    Private Sub AddNewButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewButn.Click
        If UText.TextLength = 0 Then
            MsgBox("Please enter a username...", MsgBoxStyle.Information, "Sorry")
            UText.Focus()
            Exit Sub
        Else
            ' Each field is checked for being empty first and then passed to NoneOfTheseChars; a
            ' False result rejects the input.
            If Not NoneOfTheseChars(UText.Text) Then
                MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the USERNAME", MsgBoxStyle.Information, "Sorry")
                UText.Focus()
                Exit Sub
            End If
        End If
        If PText.TextLength = 0 Then
            MsgBox("Please enter a password...", MsgBoxStyle.Information, "Sorry")
            PText.Focus()
            Exit Sub
        Else
            If Not NoneOfTheseChars(PText.Text) Then
                MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the PASSWORD", MsgBoxStyle.Information, "Sorry")
                PText.Focus()
                Exit Sub
            End If
        End If
        If PCText.TextLength = 0 Then
            MsgBox("Please confirm the password...", MsgBoxStyle.Information, "Sorry")
            PCText.Focus()
            Exit Sub
        Else
            If Not NoneOfTheseChars(PCText.Text) Then
                MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the CONFIRMATION", MsgBoxStyle.Information, "Sorry")
                PCText.Focus()
                Exit Sub
            End If
        End If
        ' The comparison is case-sensitive, so "Pass" and "pass" do not agree.
        If PText.Text <> PCText.Text Then
            MsgBox("The Password and Confirmation do not agree", MsgBoxStyle.Information, "Sorry")
            PCText.Focus()
            Exit Sub
        End If
        Dim theCrypt As New cypher
        ' Only the encrypted form of the password is sent to the database.
        Dim thePW As String = theCrypt.EncryptString(PText.Text, "ENCRYPT_KEY_PLACEHOLDER", "ENCRYPT_SALT_PLACEHOLDER")
        ' Level1 selected gives "ADMIN"; otherwise the level is "USER".
        Dim theLevel As String = ""
        If Level1.Checked Then
            theLevel = "ADMIN"
        Else
            theLevel = "USER"
        End If
        Dim theRights As String
        ' The boxes are joined in order with "|" and no trailing separator, for example boxes 1
        ' and 3 checked give "T|F|T|F|F|F|F|F|F|F|F|F", which ModifyButn_Click splits back apart.
        theRights = IIf(CheckBox1.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox2.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox3.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox4.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox5.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox6.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox7.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox8.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox9.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox10.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox11.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox12.Checked, "T", "F")
        ' Single quotes in the user name are doubled so the SQL string literal stays closed; the
        ' new row gets fixed starting values for screen position, printing, last project and
        ' matrix use.
        theDBClass.doCustomerExecute("INSERT INTO ZALVINIA_USERS ([Username], [password], [level], [screenLeft], [screenTop], [printReceipt], [printMail], [lastProject], [useMatrix], [AccessRights]) VALUES ('" + UText.Text.Replace("'", "''") + "', '" + thePW + "', '" + theLevel + "', '0', '0', 'YES', 'NO','', 'NO', '" + theRights + "')")
        ' A non-empty DBErrorString signals that the statement failed; the list is reloaded either
        ' way.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error removing this user: " + theDBClass.DBErrorString, MsgBoxStyle.Critical, "sorry")
        End If
        loadList()
    End Sub

    ''' <summary>
    ''' Runs the same field checks as adding, then rewrites the name, password, level and rights of
    ''' the row whose ID is in the selected PList entry.
    ''' </summary>
    Private Sub UpdateButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButn.Click
        If UText.TextLength = 0 Then
            MsgBox("Please enter a username...", MsgBoxStyle.Information, "Sorry")
            UText.Focus()
            Exit Sub
        Else
            If Not NoneOfTheseChars(UText.Text) Then
                MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the USERNAME", MsgBoxStyle.Information, "Sorry")
                UText.Focus()
                Exit Sub
            End If
        End If
        If PText.TextLength = 0 Then
            MsgBox("Please enter a password...", MsgBoxStyle.Information, "Sorry")
            PText.Focus()
            Exit Sub
        Else
            If Not NoneOfTheseChars(PText.Text) Then
                MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the PASSWORD", MsgBoxStyle.Information, "Sorry")
                PText.Focus()
                Exit Sub
            End If
        End If
        If PCText.TextLength = 0 Then
            MsgBox("Please confirm the password...", MsgBoxStyle.Information, "Sorry")
            PCText.Focus()
            Exit Sub
        Else
            If Not NoneOfTheseChars(PCText.Text) Then
                MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the CONFIRMATION", MsgBoxStyle.Information, "Sorry")
                PCText.Focus()
                Exit Sub
            End If
        End If
        If PText.Text <> PCText.Text Then
            MsgBox("The Password and Confirmation do not agree", MsgBoxStyle.Information, "Sorry")
            PCText.Focus()
            Exit Sub
        End If
        ' With no PList selection the handler returns silently, even after all fields passed
        ' validation.
        If PList.SelectedIndex = -1 Then Exit Sub
        Dim tempData() As String
        tempData = PList.SelectedItem.ToString.Split(CChar("|"))
        theID = tempData(2)
        Dim theCrypt As New cypher
        tempData(0) = theCrypt.EncryptString(PText.Text, "ENCRYPT_KEY_PLACEHOLDER", "ENCRYPT_SALT_PLACEHOLDER")
        Dim theLevel As String = ""
        If Level1.Checked Then
            theLevel = "ADMIN"
        Else
            theLevel = "USER"
        End If


        Dim theRights As String
        theRights = IIf(CheckBox1.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox2.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox3.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox4.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox5.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox6.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox7.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox8.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox9.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox10.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox11.Checked, "T", "F") & "|"
        theRights = theRights & IIf(CheckBox12.Checked, "T", "F")
        ' Only these four columns change; screen position, print settings and the other columns
        ' keep their stored values.
        theDBClass.doCustomerExecute("UPDATE ZALVINIA_USERS SET [Username]='" + UText.Text.Replace("'", "''") + "', [password]='" + tempData(0) + "', [level]='" + theLevel + "', [AccessRights]='" + theRights + "' WHERE [ID]=" + tempData(2))
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error removing this user: " + theDBClass.DBErrorString, MsgBoxStyle.Critical, "sorry")
        End If
        loadList()
    End Sub

    ''' <summary>
    ''' Deletes the selected user after confirmation, then reloads the lists.
    ''' </summary>
    Private Sub DeleteButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButn.Click
        ' The count check comes before the selection check, so with exactly one user the message
        ' appears even when nothing is selected.
        If UserList.Items.Count = 1 Then
            MsgBox("You may not remove the last 'USER.'", MsgBoxStyle.Critical, "Sorry")
            Exit Sub
        End If
        If UserList.SelectedIndex = -1 Then Exit Sub
        Dim result As DialogResult
        ' MsgBoxResult and DialogResult use the same numeric values, so the cast lets the answer
        ' be compared with DialogResult.No; any other answer goes on to delete.
        result = CType(MsgBox("Delete ZALVINIA User: " & UserList.SelectedItem & " ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "Are You Sure?"), DialogResult)
        If result = Windows.Forms.DialogResult.No Then Exit Sub
        Dim tempData() As String
        ' The PList item is read at UserList's index, which works because both lists are filled in
        ' the same row order.
        tempData = PList.Items(UserList.SelectedIndex).ToString.Split(CChar("|"))
        theDBClass.doCustomerExecute("DELETE FROM ZALVINIA_USERS WHERE [ID]=" + tempData(2))
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error removing this user: " + theDBClass.DBErrorString, MsgBoxStyle.Critical, "sorry")
        End If
        loadList()
    End Sub

    ''' <summary>
    ''' Keeps the hidden PList selection on the same row as the visible user list, which
    ''' ModifyButn_Click and UpdateButn_Click rely on.
    ''' </summary>
    Private Sub UserList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserList.SelectedIndexChanged
        PList.SelectedIndex = UserList.SelectedIndex
    End Sub

    ''' <summary>
    ''' Selecting Level1 checks CheckBox1 through CheckBox11; switching away from Level1 leaves the
    ''' boxes as they are.
    ''' </summary>
    Private Sub Level1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Level1.CheckedChanged
        If Level1.Checked Then
            CheckBox1.Checked = True
            CheckBox2.Checked = True
            CheckBox3.Checked = True
            CheckBox4.Checked = True
            CheckBox5.Checked = True
            CheckBox6.Checked = True
            CheckBox7.Checked = True
            CheckBox8.Checked = True
            CheckBox9.Checked = True
            CheckBox10.Checked = True
            CheckBox11.Checked = True
        End If
    End Sub
End Class
