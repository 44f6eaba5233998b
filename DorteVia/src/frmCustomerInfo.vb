' A Windows Forms dialog for searching, viewing and editing customer rows in an OLE DB database,
' with all queries going through the shared theDBClass helper. Load runs once: it shows a group
' check box only where [GroupText] holds a caption for it, and it fills the list of search fields.
' Each edit to the search text rebuilds List1 through loadList. Each List1 entry carries its
' CustomerID after a "|", and selecting an entry loads that row into the text boxes and check
' boxes. Update writes the controls back with one UPDATE, while OK and Exit leave a result in
' glbCustomerID, dispose the form and clear the shared form reference.
Imports System.Data.OleDb

Partial Public Class frmCustomerInfo
    ''' <summary>
    ''' Raised while a handler changes a control's own value, so the event that change fires again
    ''' returns at once instead of recursing. The tab handler and the search-text handler both use
    ''' it.
    ''' </summary>
    Dim ignoreThis As Boolean
    ''' <summary>
    ''' Shared reference to the open instance. Load sets it, and OK and Exit set it back to Nothing.
    ''' </summary>
    Public Shared form As frmCustomerInfo

    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        ' -1 means the user left without choosing a customer. OK instead leaves 0 (nothing
        ' selected) or the selected ID.
        glbCustomerID = -1
        Me.Close()
        Me.Dispose()
        ' Cleared after disposal so the shared reference never points at a disposed form.
        frmCustomerInfo.form = Nothing
    End Sub

    ''' <summary>
    ''' A filled SearchList marks setup as done. A later Load returns before the group captions are
    ''' reloaded or the search items are added a second time.
    ''' </summary>
    Public Sub frmCustomerInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Only ONCE!!
        If (SearchList.Items.Count <> 0) Then Exit Sub

        frmCustomerInfo.form = Me
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        Dim theDataset As New DataSet
        ' Only row 0 of [GroupText] is read. Its Group1Text to Group6Text columns hold the
        ' captions for GrpChk1 to GrpChk6.
        theDataset = theDBClass.getDatasetSubset(0, "Select * FROM [GroupText]", "")
        ' theDBClass reports a failed query through a non-empty DBErrorString rather than by
        ' throwing. On failure the form is disposed and setup stops before SearchList is filled.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the THE_GROUPTEXT: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Dispose()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If theDataset IsNot Nothing Then
            If theDataset.Tables(0).Rows.Count <> 0 Then
                ' A box is changed only when its caption is non-empty. For example, an empty
                ' Group3Text leaves GrpChk3 untouched, while a non-empty one becomes its text and
                ' shows the box unchecked.
                If theDataset.Tables(0).Rows(0).Item("Group1Text") <> "" Then
                    GrpChk1.Text = theDataset.Tables(0).Rows(0).Item("Group1Text")
                    GrpChk1.Visible = True
                    GrpChk1.Checked = False
                End If
                If theDataset.Tables(0).Rows(0).Item("Group2Text") <> "" Then
                    GrpChk2.Text = theDataset.Tables(0).Rows(0).Item("Group2Text")
                    GrpChk2.Visible = True
                    GrpChk2.Checked = False
                End If
                If theDataset.Tables(0).Rows(0).Item("Group3Text") <> "" Then
                    GrpChk3.Text = theDataset.Tables(0).Rows(0).Item("Group3Text")
                    GrpChk3.Visible = True
                    GrpChk3.Checked = False
                End If
                If theDataset.Tables(0).Rows(0).Item("Group4Text") <> "" Then
                    GrpChk4.Text = theDataset.Tables(0).Rows(0).Item("Group4Text")
                    GrpChk4.Visible = True
                    GrpChk4.Checked = False
                End If
                If theDataset.Tables(0).Rows(0).Item("Group5Text") <> "" Then
                    GrpChk5.Text = theDataset.Tables(0).Rows(0).Item("Group5Text")
                    GrpChk5.Visible = True
                    GrpChk5.Checked = False
                End If
                If theDataset.Tables(0).Rows(0).Item("Group6Text") <> "" Then
                    GrpChk6.Text = theDataset.Tables(0).Rows(0).Item("Group6Text")
                    GrpChk6.Visible = True
                    GrpChk6.Checked = False
                End If

                'Gold Card
                GoldCardChk.Visible = False
                GoldCardChk.Checked = False
                ' The Gold Card box is shown only under IM_PELRADOR, matching the only UPDATE that
                ' writes [GoldCard].
                If IM_PELRADOR = True Then
                    GoldCardChk.Visible = True
                End If

                'Clean Up
                theDataset.Clear()
                theDataset.Dispose()
                theDataset = Nothing
            End If

        End If

        ' These texts must match the Case labels in loadList exactly, including "Email Adddress"
        ' and the STATEStr and ZIPPOSTALStr values, because loadList picks its filter by
        ' SearchList.Text.
        SearchList.Items.Add("Last Name")
        SearchList.Items.Add("Address")
        SearchList.Items.Add("City")
        SearchList.Items.Add(STATEStr)
        SearchList.Items.Add(ZIPPOSTALStr)
        SearchList.Items.Add("Telephone")
        SearchList.Items.Add("Email Adddress")
        SearchList.Items.Add("Subscribers")
        ' Makes Last Name the default filter and sets a selection, so the SelectedIndex check in
        ' SearchText_TextChanged passes from the start.
        SearchList.SelectedIndex = 0

        'Canadian Changes
        Label9.Text = STATEStr
        Label10.Text = ZIPPOSTALStr
        Label12.Text = STATEStr
        Label11.Text = ZIPPOSTALStr

        Me.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If ignoreThis = True Then Exit Sub

        'Ensure the Billing TAb is always shown FIRRST ONLY
        If TabControl1.SelectedIndex = 1 Then
            ' Setting SelectedIndex raises this same event again. The flag makes that nested call
            ' return, so selecting tab 1 always ends on tab 0.
            ignoreThis = True
            TabControl1.SelectedIndex = 0  'Billing
            ignoreThis = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds List1 from SearchText and the chosen field, then blanks every detail control. If
    ''' any row matched, it selects the first entry so that List1_SelectedIndexChanged refills the
    ''' details for it.
    ''' </summary>
    Public Sub loadList()
        List1.Items.Clear()
        Dim i As Integer
        Dim theDataset As DataSet
        Dim theSearch As String
        Dim theWhere As String

        theSearch = SearchText.Text
        'MUST Replace Single Quotes for SQL Statement.  Otherwise a search for Wendy's results in Error!
        theSearch = theSearch.Replace("'", "''")

        'Always Exclude Deleted Customers
        theWhere = " WHERE [Deleted]=False"

        ' Last Name, City, State, Zip and Telephone match as prefixes (term + "%"). Address and
        ' Email match anywhere (% on both sides), and the address fields test both the plain and
        ' the M-prefixed columns. For example, "SMI" under Last Name gives " WHERE [Deleted]=False
        ' and [LastName] LIKE 'SMI%'". Subscribers ignores the typed text, and a SearchList text
        ' matching no Case keeps only the Deleted filter.
        Select Case SearchList.Text
            Case "Last Name"
                theWhere = theWhere + " and [LastName] LIKE '" + theSearch + "%'"
            Case "Address"
                theWhere = theWhere + " and ([AddLine1] LIKE '%" + theSearch + "%' or [MAddLine1] LIKE '%" + theSearch + "%')"
            Case "City"
                theWhere = theWhere + " and ([City] LIKE '" + theSearch + "%' or [MCity] LIKE '" + theSearch + "%')"
            Case STATEStr
                theWhere = theWhere + " and ([State] LIKE '" + theSearch + "%' or [MState] LIKE '" + theSearch + "%')"
            Case ZIPPOSTALStr
                theWhere = theWhere + " and ([Zip] LIKE '" + theSearch + "%' or [MZip] LIKE '" + theSearch + "%')"
            Case "Telephone"
                theWhere = theWhere + " and [Telephone] LIKE '" + theSearch + "%'"
            Case "Email Adddress"
                theWhere = theWhere + " and [email] LIKE '%" + theSearch + "%'"
            Case "Subscribers"
                theWhere = theWhere + " and [Subscriber]=True"
        End Select

        theDataset = New DataSet
        ' ORDER BY [LastName] keeps List1 in alphabetical order by surname.
        theDataset = theDBClass.getDatasetSubset(0, "SELECT * FROM [theCustomers]" + theWhere + " ORDER BY [LastName]", "")

        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the CUSTOMERs: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        If theDataset IsNot Nothing Then
            If theDataset.Tables(0).Rows.Count <> 0 Then
                For i = 0 To theDataset.Tables(0).Rows.Count - 1
                    ' Each entry is "Last, First", 100 spaces, AddLine1, 5 spaces, "|" and
                    ' CustomerID, for example "DOE, JANE" + spaces + "12 MAIN ST     |42".
                    ' List1_SelectedIndexChanged and OKButn_Click both read element 1 of a split
                    ' on "|" as the ID.
                    List1.Items.Add(theDataset.Tables(0).Rows(i).Item("Lastname") & ", " & theDataset.Tables(0).Rows(i).Item("Firstname") & Space(100) & theDataset.Tables(0).Rows(i).Item("Addline1") & Space(5) & "|" & theDataset.Tables(0).Rows(i).Item("CustomerID"))
                Next

                'Clean Up
                theDataset.Clear()
                theDataset.Dispose()
                theDataset = Nothing
            End If
        End If

        'Reset
        InfoText0.Text = ""
        InfoText1.Text = ""
        InfoText2.Text = ""
        InfoText3.Text = ""
        InfoText4.Text = ""
        InfoText5.Text = ""
        InfoText6.Text = ""
        InfoText7.Text = ""
        InfoText8.Text = ""
        InfoText9.Text = ""
        InfoText10.Text = ""
        InfoText11.Text = ""
        InfoText12.Text = ""
        InfoText13.Text = ""
        InfoText14.Text = ""
        MemoText.Text = ""
        GrpChk1.Checked = False
        GrpChk2.Checked = False
        GrpChk3.Checked = False
        GrpChk4.Checked = False
        GrpChk5.Checked = False
        GrpChk6.Checked = False
        DNMCheck.Checked = False
        SubscrChk.Checked = False

        ' Selecting index 0 raises List1_SelectedIndexChanged, which fills the controls just
        ' cleared. With no matches the controls stay blank, and glbCustomerID and txtID keep their
        ' earlier values.
        If List1.Items.Count > 0 Then List1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Takes the ID from the text after "|" in the selected entry and puts it in glbCustomerID and
    ''' txtID before querying. It then fetches that single row and copies each column into its
    ''' control.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        Dim theStr() As String
        Dim theCypher As New cypher
        Dim theDataset As New DataSet

        ' Clearing the list for a new search leaves no selection.
        If List1.SelectedIndex = -1 Then Exit Sub
        theStr = List1.Items(List1.SelectedIndex).ToString.Split("|"c)
        'Populate Global Variables for Retrieval/Returning Customer!!!
        glbCustomerID = theStr(1)
        txtID.Text = glbCustomerID

        ' The ID text is placed in the SQL unquoted, so [CustomerID] is compared as a number.
        theDataset = theDBClass.getDatasetSubset(0, "SELECT * FROM [theCustomers] WHERE [CustomerID]=" + theStr(1), "")

        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the CUSTOMERs: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        If theDataset IsNot Nothing Then
            If theDataset.Tables(0).Rows.Count <> 0 Then
                InfoText0.Text = theDataset.Tables(0).Rows(0).Item("LastName")
                InfoText1.Text = theDataset.Tables(0).Rows(0).Item("FirstName")
                ' Replaces the ID parsed from the list text with the value stored in the row
                ' itself.
                glbCustomerID = theDataset.Tables(0).Rows(0).Item("CustomerID")
                txtID.Text = glbCustomerID
                ' Text columns that may be DBNull go through IIf, which turns DBNull into "".
                ' LastName and FirstName are assigned directly.
                InfoText2.Text = IIf(theDataset.Tables(0).Rows(0).Item("AddLine1") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("AddLine1"))
                InfoText3.Text = IIf(theDataset.Tables(0).Rows(0).Item("AddLine2") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("AddLine2"))
                InfoText4.Text = IIf(theDataset.Tables(0).Rows(0).Item("City") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("City"))
                InfoText5.Text = IIf(theDataset.Tables(0).Rows(0).Item("State") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("State"))
                InfoText6.Text = IIf(theDataset.Tables(0).Rows(0).Item("Zip") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("Zip"))
                InfoText7.Text = IIf(theDataset.Tables(0).Rows(0).Item("MAddLine1") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("MAddLine1"))
                InfoText8.Text = IIf(theDataset.Tables(0).Rows(0).Item("MAddLine2") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("MAddLine2"))
                InfoText9.Text = IIf(theDataset.Tables(0).Rows(0).Item("MCity") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("MCity"))
                InfoText10.Text = IIf(theDataset.Tables(0).Rows(0).Item("MState") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("MState"))
                InfoText11.Text = IIf(theDataset.Tables(0).Rows(0).Item("MZip") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("MZip"))
                InfoText12.Text = IIf(theDataset.Tables(0).Rows(0).Item("Email") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("Email"))
                InfoText13.Text = IIf(theDataset.Tables(0).Rows(0).Item("Telephone") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("Telephone"))
                InfoText14.Text = IIf(theDataset.Tables(0).Rows(0).Item("WorkPhone") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("WorkPhone"))
                MemoText.Text = IIf(theDataset.Tables(0).Rows(0).Item("MemoData") Is System.DBNull.Value, "", theDataset.Tables(0).Rows(0).Item("MemoData"))
                ' The group, DoNotMail and Subscriber columns are assigned straight to Checked, so
                ' each must hold a Boolean value in the row.
                GrpChk1.Checked = theDataset.Tables(0).Rows(0).Item("Group1Chk")
                GrpChk2.Checked = theDataset.Tables(0).Rows(0).Item("Group2Chk")
                GrpChk3.Checked = theDataset.Tables(0).Rows(0).Item("Group3Chk")
                GrpChk4.Checked = theDataset.Tables(0).Rows(0).Item("Group4Chk")
                GrpChk5.Checked = theDataset.Tables(0).Rows(0).Item("Group5Chk")
                GrpChk6.Checked = theDataset.Tables(0).Rows(0).Item("Group6Chk")
                DNMCheck.Checked = theDataset.Tables(0).Rows(0).Item("DoNotMail")
                SubscrChk.Checked = theDataset.Tables(0).Rows(0).Item("Subscriber")

                'Clean Up
                theDataset.Clear()
                theDataset.Dispose()
                theDataset = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each non-empty edit upper-cases the text and reruns the search. Emptying the box leaves the
    ''' last result list in place.
    ''' </summary>
    Private Sub SearchText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchText.TextChanged
        If SearchText.Text = "" Then Exit Sub

        If ignoreThis = True Then Exit Sub
        ' Assigning Text below raises TextChanged again. The flag makes that nested call return
        ' before loadList, so each keystroke runs one search.
        ignoreThis = True
        If SearchList.SelectedIndex = -1 Then Exit Sub
        SearchText.Text = SearchText.Text.ToUpper
        ' Assigning Text moves the caret, so it is put back after the last character and typing
        ' continues at the end.
        SearchText.SelectionStart = SearchText.TextLength + 1
        ignoreThis = False

        loadList()
    End Sub

    ''' <summary>
    ''' Leaves the chosen customer in glbCustomerID for the caller: 0 when no entry is selected,
    ''' otherwise the ID after "|" in the selected entry.
    ''' </summary>
    Private Sub OKButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButn.Click
        Dim theResponse As DialogResult
        Dim theStr() As String

        glbCustomerID = 0

        If List1.SelectedIndex <> -1 Then
            theStr = List1.SelectedItem.ToString.Split("|"c)
            glbCustomerID = CLng(theStr(1))
            txtID.Text = glbCustomerID
        End If

        ' Answering No keeps the form open with focus on InfoText13. Yes closes it as usual.
        If InfoText13.Text = "" Then
            theResponse = MsgBox("The Home Telephone Number Is Empty..." + vbCrLf + vbCrLf + "Continue anyway?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Missing Customer Information!")
            If theResponse = DialogResult.No Then
                InfoText13.Focus()
                Exit Sub
            End If
        End If

        Me.Close()
        Me.Dispose()
        frmCustomerInfo.form = Nothing
    End Sub

    Private Sub UpdateButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButn.Click
        Dim theUpdateCommand As New OleDbCommand
        ' txtID stays blank until a list entry is selected, so this check stops an UPDATE that has
        ' no target row.
        If txtID.Text = "" Then
            MsgBox("There was an ERROR updating this customer: no customer is selected.", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If


        ' The two statements differ only in that the IM_PELRADOR branch also writes [GoldCard].
        ' Both write every check box as a TRUE/FALSE literal, put ? placeholders for the text
        ' fields, and set [deleted]=FALSE on the target row.
        If IM_PELRADOR Then
            theUpdateCommand.CommandText = ("UPDATE [theCustomers] SET [Group1Chk]=" & IIf(GrpChk1.Checked = True, "TRUE", "FALSE") & ", " & "[Group2Chk]=" & IIf(GrpChk2.Checked = True, "TRUE", "FALSE") & ", " & "[Group3Chk]=" & IIf(GrpChk3.Checked = True, "TRUE", "FALSE") & ", " & "[Group4Chk]=" & IIf(GrpChk4.Checked = True, "TRUE", "FALSE") & ", " & "[Group5Chk]=" & IIf(GrpChk5.Checked = True, "TRUE", "FALSE") & ", " & "[Group6Chk]=" & IIf(GrpChk6.Checked = True, "TRUE", "FALSE") & ", " & "[GoldCard]=" & IIf(GoldCardChk.Checked = True, "TRUE", "FALSE") & ", " & "[subscriber]=" & IIf(SubscrChk.Checked = True, "TRUE", "FALSE") & ", " & "[lastname]=?, " & "[firstname]=?, " & "[addline1]=?, " & "[addline2]=?, " & "[city]=?, " & "[state]=?, " & "[zip]=?, " & "[maddline1]=?, " & "[maddline2]=?, " & "[mcity]=?, " & "[mstate]=?, " & "[mzip]=?, " & "[telephone]=?, " & "[workphone]=?, " & "[email]=?, " & "[DoNotMail]=" & IIf(DNMCheck.Checked = True, "TRUE", "FALSE") & ", " & "[memodata]=?, " & "[deleted]=FALSE  WHERE [CustomerID]=" & CLng(txtID.Text))
        Else
            theUpdateCommand.CommandText = ("UPDATE [theCustomers] SET [Group1Chk]=" & IIf(GrpChk1.Checked = True, "TRUE", "FALSE") & ", " & "[Group2Chk]=" & IIf(GrpChk2.Checked = True, "TRUE", "FALSE") & ", " & "[Group3Chk]=" & IIf(GrpChk3.Checked = True, "TRUE", "FALSE") & ", " & "[Group4Chk]=" & IIf(GrpChk4.Checked = True, "TRUE", "FALSE") & ", " & "[Group5Chk]=" & IIf(GrpChk5.Checked = True, "TRUE", "FALSE") & ", " & "[Group6Chk]=" & IIf(GrpChk6.Checked = True, "TRUE", "FALSE") & ", " & "[subscriber]=" & IIf(SubscrChk.Checked = True, "TRUE", "FALSE") & ", " & "[lastname]=?, " & "[firstname]=?, " & "[addline1]=?, " & "[addline2]=?, " & "[city]=?, " & "[state]=?, " & "[zip]=?, " & "[maddline1]=?, " & "[maddline2]=?, " & "[mcity]=?, " & "[mstate]=?, " & "[mzip]=?, " & "[telephone]=?, " & "[workphone]=?, " & "[email]=?, " & "[DoNotMail]=" & IIf(DNMCheck.Checked = True, "TRUE", "FALSE") & ", " & "[memodata]=?, " & "[deleted]=FALSE  WHERE [CustomerID]=" & CLng(txtID.Text))
        End If

        ' OleDb binds ? placeholders by position, not by name, so these calls must follow the
        ' order of the ? marks in the SQL. That is why telephone takes InfoText13, workphone
        ' InfoText14 and email InfoText12, against the box numbering. MemoText is passed untrimmed
        ' so its whitespace and line breaks are kept.
        theUpdateCommand.Parameters.AddWithValue("@lastname", InfoText0.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@firstname", InfoText1.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@addline1", InfoText2.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@addline2", InfoText3.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@city", InfoText4.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@state", InfoText5.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@zip", InfoText6.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@maddline1", InfoText7.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@maddline2", InfoText8.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@mcity", InfoText9.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@mstate", InfoText10.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@mzip", InfoText11.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@telephone", InfoText13.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@workphone", InfoText14.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@email", InfoText12.Text.Trim)
        theUpdateCommand.Parameters.AddWithValue("@memodata", MemoText.Text)

        ' Runs on the shared customer connection held by theDBClass rather than opening its own.
        theUpdateCommand.Connection = theDBClass.CustomerDBConn
        Try
            ' On failure the provider's message is shown and the success box is skipped. The
            ' controls keep the edited values so the user can retry.
            theUpdateCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("There was an ERROR updating this customer: " + ex.Message, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End Try

        MsgBox("Customer Updated!", MsgBoxStyle.Information, "OK")
    End Sub

End Class
