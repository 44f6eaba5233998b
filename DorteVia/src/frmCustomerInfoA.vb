' Backs up the customer database and every non-archive project database when the form opens, then
' lets the user search customers, spot likely duplicates, view one customer's details, mark a
' customer deleted, or merge duplicates into one record. Typing in the search box runs loadList,
' which fills List1 with padded text ending in "|CustomerID". findDupes then scans List1 and
' writes candidate rows to List2 ending in "|List1 index". Combining reads the List2 selections
' back through those List1 indices and points financial, seating and donor rows at the surviving
' ID. It then merges contact fields and flags into that record and marks the other records
' deleted. The ignoreThis flag is shared by the tab and search-box handlers to stop them reacting
' to their own changes.
Option Strict Off
Option Explicit On
Imports System.IO

Public Class frmCustomerInfoA
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to True while the form changes a control's value itself, so the SelectedIndexChanged or
    ''' TextChanged event that change raises returns at once instead of running its logic a second
    ''' time.
    ''' </summary>
    Dim ignoreThis As Boolean

    ''' <summary>
    ''' Set to the current instance in Load, so other code can reach the open form through the
    ''' class.
    ''' </summary>
    Public Shared form As frmCustomerInfoA

    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        ' The Load error path takes the same step, so the main form's menu item is usable again
        ' whichever way this form closes.
        frmMain.Form.MenuItem1.Enabled = True
        Me.Dispose()
    End Sub

    Private Sub frmCustomerInfoA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cnt As Integer
        Dim theData As DataSet
        Dim TheDBFname As String
        Dim DBFileS() As String

        form = Me
        ' The form is shown and repainted before the slow file copies, so the window and the wait
        ' cursor appear while the backups run.
        Show()
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        ' The backup folder is created on first use. Each later copy passes overwrite True, so
        ' every opening of the form replaces the previous backup.
        If Not Directory.Exists(driveMap & "\Projects\DUPEBackup") Then
            Directory.CreateDirectory(driveMap & "\Projects\DUPEBackup")
        End If
        ' A failed copy, such as a missing or locked source file, is swallowed so the form still
        ' opens.
        Try
            File.Copy(driveMap & "\MT_DBases\Customer.mdb", driveMap & "\Projects\DUPEBackup\Customer.mdb", True)
        Catch ex As Exception
        End Try
        ' Only .mdb files directly inside the Projects folder are listed; subfolders, including
        ' DUPEBackup itself, are not searched.
        DBFileS = Directory.GetFiles(driveMap & "\Projects\", "*.mdb")
        For Cnt = 0 To UBound(DBFileS)
            ' The name keeps its leading separator, so it can be appended directly to the
            ' DUPEBackup folder path, e.g. "\Show1.mdb".
            TheDBFname = DBFileS(Cnt).Substring(DBFileS(Cnt).LastIndexOfAny("\/".ToCharArray()))
            ' Any name containing "_ARC" is skipped. For example, "\Show1_ARC.mdb" is not backed
            ' up, while "\Show1.mdb" is copied to DUPEBackup\Show1.mdb.
            If TheDBFname.LastIndexOf("_ARC") = -1 Then
                Try
                    File.Copy(DBFileS(Cnt), driveMap & "\Projects\DUPEBackup" & TheDBFname, True)
                Catch ex As Exception
                End Try
            End If
        Next Cnt
        '''' Load the THE_GROUPTEXTS into the Checkboxes
        theData = New DataSet
        ' Only the first row of GroupText is read; its six caption columns label the six group
        ' checkboxes.
        theData = theDBClass.getDatasetSubset(0, "Select * FROM [GroupText]", "")
        ' If the captions cannot be read, the form reports the error, gives the menu item back and
        ' disposes itself before any list is filled.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the THE_GROUPTEXT: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            frmMain.Form.MenuItem1.Enabled = True
            Me.Dispose()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If Not theData Is Nothing Then
            If theData.Tables(0).Rows.Count <> 0 Then
                With theData.Tables(0).Rows(0)
                    ' A blank caption leaves that checkbox in its design-time state. A non-blank
                    ' one sets the text and shows the box unchecked; the same pattern repeats for
                    ' groups 2 to 6.
                    If .Item("Group1Text") <> "" Then
                        GrpChk1.Text = .Item("Group1Text")
                        GrpChk1.Visible = True
                        GrpChk1.Checked = False
                    End If
                    If .Item("Group2Text") <> "" Then
                        GrpChk2.Text = .Item("Group2Text")
                        GrpChk2.Visible = True
                        GrpChk2.Checked = False
                    End If
                    If .Item("Group3Text") <> "" Then
                        GrpChk3.Text = .Item("Group3Text")
                        GrpChk3.Visible = True
                        GrpChk3.Checked = False
                    End If
                    If .Item("Group4Text") <> "" Then
                        GrpChk4.Text = .Item("Group4Text")
                        GrpChk4.Visible = True
                        GrpChk4.Checked = False
                    End If
                    If .Item("Group5Text") <> "" Then
                        GrpChk5.Text = .Item("Group5Text")
                        GrpChk5.Visible = True
                        GrpChk5.Checked = False
                    End If
                    If .Item("Group6Text") <> "" Then
                        GrpChk6.Text = .Item("Group6Text")
                        GrpChk6.Visible = True
                        GrpChk6.Checked = False
                    End If
                End With
                theData.Clear()
                theData.Dispose()
                theData = Nothing
            End If
        End If
        ' These texts must match the Case labels in loadList exactly, including the spelling
        ' "Email Adddress"; an entry that matches no Case filters on Deleted alone.
        SearchList.Items.Add("Last Name")
        SearchList.Items.Add("Address")
        SearchList.Items.Add("City")
        ' STATEStr and ZIPPOSTALStr are variables rather than literals, so loadList compares
        ' against the same variables to pick the state and postal-code filters.
        SearchList.Items.Add(STATEStr)
        SearchList.Items.Add(ZIPPOSTALStr)
        SearchList.Items.Add("Telephone")
        SearchList.Items.Add("Email Adddress")
        SearchList.Items.Add("Subscribers")
        SearchList.SelectedIndex = 0
        ' The four labels show the same region strings as the search list, so captions and search
        ' options stay consistent.
        Label9.Text = STATEStr
        Label10.Text = ZIPPOSTALStr
        Label12.Text = STATEStr
        Label11.Text = ZIPPOSTALStr

        Me.Refresh()
        Me.Cursor = Cursors.Default

        ' The splash panel is hidden only after backups, captions and search options are all in
        ' place.
        SplashPanel.Visible = False
    End Sub


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If ignoreThis Then Exit Sub
        ' Selecting the second tab is undone at once. ignoreThis makes the nested
        ' SelectedIndexChanged raised by resetting to tab 0 return without running this check
        ' again.
        If TabControl1.SelectedIndex = 1 Then
            ignoreThis = True
            TabControl1.SelectedIndex = 0
            ignoreThis = False
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Groups List1 entries that look like the same person into List2. Two entries match when their
    ''' text before the comma agrees, minus its final character, and the numbers read by Val from
    ''' position 100 onward are equal. Each List2 row is the List1 text, " ; ", the address line,
    ''' 100 spaces, "|" and that entry's List1 index. For example, "SMITH, JOHN…|42 ; 123 MAIN
    ''' ST…|3" splits on "|" into name, "42 ; 123 MAIN ST", and index 3.
    ''' </summary>
    Public Sub findDupes()
        Dim Cnt1 As Integer, Cnt2 As Integer, WhereAt As Integer, InPair As Integer
        Dim TestingL() As String
        Dim TestingUniqueID As Long
        Dim tempD As DataSet, tempE As DataSet, tempF As DataSet

        List2.Items.Clear()

        ' Any run-time error inside the scan, for example Substring on an entry that has no comma,
        ' makes execution continue with the next statement instead of stopping the scan.
        On Error Resume Next
        For Cnt1 = 0 To List1.Items.Count - 1
            InPair = 0
            For Cnt2 = Cnt1 + 1 To List1.Items.Count - 1
                WhereAt = List1.Items(Cnt1).ToString.IndexOf(",")
                ' For "SMITH, JOHN", WhereAt is 5, so the first 4 characters "SMIT" are compared.
                ' Because the name is followed by 100 spaces, position 100 lands inside that
                ' padding, and Val reads the leading house number of the address, e.g. 123 from
                ' "123 MAIN ST". An address with no leading digits gives 0, so two such entries
                ' compare equal.
                If List1.Items(Cnt2).ToString.Substring(0, WhereAt - 1) = List1.Items(Cnt1).ToString.Substring(0, WhereAt - 1) And Val(List1.Items(Cnt2).ToString.Substring(100)) = Val(List1.Items(Cnt1).ToString.Substring(100)) Then
                    tempD = New DataSet
                    TestingL = List1.Items(Cnt1).ToString.Split("|")
                    ' The text after "|" is the CustomerID, e.g. "42", and is converted to Long
                    ' implicitly.
                    TestingUniqueID = TestingL(1)
                    tempD = theDBClass.getDatasetSubset(0, "SELECT [AddLine1] FROM [theCustomers] WHERE [customerID]=" & TestingUniqueID, "")
                    If theDBClass.DBErrorString <> "" Then
                        MsgBox("There was an error retrieving the Address of a customer: " & TestingUniqueID & "  -  " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                    End If
                    If Not tempD Is Nothing Then
                        If tempD.Tables(0).Rows.Count <> 0 Then
                            ' IIf evaluates both branches, but the DBNull test still chooses an
                            ' empty string when the customer has no first address line.
                            List2.Items.Add(List1.Items(Cnt1) & " ; " & IIf(tempD.Tables(0).Rows(0).Item("AddLine1") Is DBNull.Value, "", tempD.Tables(0).Rows(0).Item("AddLine1")) & Space(100) & "|" & Cnt1)
                            ' Moving the outer counter onto the matched entry makes the rest of
                            ' the inner loop compare later entries with this newest group member,
                            ' so a run of three or more matches chains together. A group that
                            ' started with a non-adjacent match skips the entries in between as
                            ' starting points.
                            Cnt1 = Cnt2
                            InPair = 1
                            tempD.Clear()
                            tempD.Dispose()
                            tempD = Nothing
                        End If
                    End If
                ElseIf InPair = 1 Then
                    tempE = New DataSet
                    TestingL = List1.Items(Cnt1).ToString.Split("|")
                    TestingUniqueID = TestingL(1)
                    tempE = theDBClass.getDatasetSubset(0, "SELECT [AddLine1] FROM [theCustomers] WHERE [customerID]=" & TestingUniqueID, "")
                    If theDBClass.DBErrorString <> "" Then
                        MsgBox("There was an error retrieving the Address of a customer: " & TestingUniqueID & "  -  " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                    End If
                    If Not tempE Is Nothing Then
                        If tempE.Tables(0).Rows.Count <> 0 Then
                            List2.Items.Add(List1.Items(Cnt1) & " ; " & IIf(tempE.Tables(0).Rows(0).Item("AddLine1") Is DBNull.Value, "", tempE.Tables(0).Rows(0).Item("AddLine1")) & Space(100) & "|" & Cnt1)
                            tempE.Clear()
                            tempE.Dispose()
                            tempE = Nothing
                            Exit For
                        Else
                            ' If the last member's address lookup returns no rows, the group ends
                            ' without adding that member.
                            Exit For
                        End If
                    End If
                End If
            Next Cnt2
            ' A For loop that runs to completion leaves Cnt2 at Items.Count, while Exit For leaves
            ' it lower. So this block runs only when a group reached the end of the list and its
            ' final member was not yet added; Cnt1 then already equals Cnt2 - 1.
            If InPair = 1 And Cnt2 = (List1.Items.Count) Then
                tempF = New DataSet
                TestingL = List1.Items(Cnt2 - 1).ToString.Split("|")
                TestingUniqueID = TestingL(1)
                tempF = theDBClass.getDatasetSubset(0, "SELECT [AddLine1] FROM [theCustomers] WHERE [customerID]=" & TestingUniqueID, "")
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error retrieving the Address of a customer: " & TestingUniqueID & "  -  " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                End If
                If Not tempF Is Nothing Then
                    If tempF.Tables(0).Rows.Count <> 0 Then
                        List2.Items.Add(List1.Items(Cnt1) & " ; " & IIf(tempF.Tables(0).Rows(0).Item("AddLine1") Is DBNull.Value, "", tempF.Tables(0).Rows(0).Item("AddLine1")) & Space(100) & "|" & Cnt2 - 1)
                    End If
                End If
            End If
        Next Cnt1
    End Sub
    ''' <summary>
    ''' Rebuilds List1 from the search box and the chosen search field, then clears the detail
    ''' fields and selects the first result, which reloads the details through
    ''' List1_SelectedIndexChanged.
    ''' </summary>
    Public Sub loadList()
        Dim TheSearchText As String
        ' Deleted customers are always excluded. If the chosen field matches no Case below, this
        ' base filter alone lists every customer that is not deleted.
        Dim SQLtext As String = " WHERE [Deleted]=False"
        Dim Cnt As Integer
        Dim theData As DataSet

        List1.Items.Clear()
        TheSearchText = SearchText.Text
        ' Apostrophes are doubled for the SQL literal, so "O'NEIL" is searched as 'O''NEIL%'.
        TheSearchText = TheSearchText.Replace("'", "''")

        Select Case SearchList.Text
            Case "Last Name"
                ' Name, city, state, postal code and telephone match as prefixes (LIKE 'X%');
                ' address and email match anywhere in the text (LIKE '%X%').
                SQLtext = " WHERE [Deleted]=False" & " and [LastName] LIKE '" & TheSearchText & "%'"
            Case "Address"
                ' Address, City, State and Zip searches also test the M-prefixed columns, so a hit
                ' in either set of columns lists the customer.
                SQLtext = " WHERE [Deleted]=False" & " and ([AddLine1] LIKE '%" & TheSearchText & "%' or [MAddLine1] LIKE '%" & TheSearchText & "%')"
            Case "City"
                SQLtext = " WHERE [Deleted]=False" & " and ([City] LIKE '" & TheSearchText & "%' or [MCity] LIKE '" & TheSearchText & "%')"
            Case STATEStr
                SQLtext = " WHERE [Deleted]=False" & " and ([State] LIKE '" & TheSearchText & "%' or [MState] LIKE '" & TheSearchText & "%')"
            Case ZIPPOSTALStr
                SQLtext = " WHERE [Deleted]=False" & " and ([Zip] LIKE '" & TheSearchText & "%' or [MZip] LIKE '" & TheSearchText & "%')"
            Case "Telephone"
                SQLtext = " WHERE [Deleted]=False" & " and [Telephone] LIKE '" & TheSearchText & "%'"
            Case "Email Adddress"
                SQLtext = " WHERE [Deleted]=False" & " and [email] LIKE '%" & TheSearchText & "%'"
            Case "Subscribers"
                ' The Subscribers search ignores the typed text and lists every subscriber that is
                ' not deleted.
                SQLtext = " WHERE [Deleted]=False" & " and [Subscriber]=True"
        End Select

        theData = New DataSet
        ' Sorting by last then first name puts identical names next to each other, which findDupes
        ' relies on for its usual pairing.
        theData = theDBClass.getDatasetSubset(0, "SELECT [Lastname],[Firstname],[AddLine1], [CustomerID] FROM [theCustomers]" & SQLtext & " ORDER BY [LastName], [FirstName]", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the CUSTOMERs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        If Not theData Is Nothing Then
            If theData.Tables(0).Rows.Count <> 0 Then
                For Cnt = 0 To theData.Tables(0).Rows.Count - 1
                    ' Each item is "Last, First", 100 spaces, the first address line, 5 spaces and
                    ' "|CustomerID", e.g. "SMITH, JOHN" + spaces + "123 MAIN ST" + spaces + "|42".
                    ' findDupes, DelButn_Click and List1_SelectedIndexChanged parse this fixed
                    ' layout by position and by the "|" separator.
                    List1.Items.Add(theData.Tables(0).Rows(Cnt).Item("Lastname") & ", " & theData.Tables(0).Rows(Cnt).Item("Firstname") & Space(100) & theData.Tables(0).Rows(Cnt).Item("Addline1") & Space(5) & "|" & theData.Tables(0).Rows(Cnt).Item("CustomerID"))
                Next
                theData.Clear()
                theData.Dispose()
                theData = Nothing
            End If
        End If

        ' Clearing the details first means no stale customer stays on screen when the search
        ' returns nothing.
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
        SubscrChk.Checked = False
        If List1.Items.Count > 0 Then
            ' Setting the index raises List1_SelectedIndexChanged, which fills the cleared fields
            ' with the first customer's data.
            List1.SelectedIndex = 0
        End If
    End Sub

    Private Sub List1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.DoubleClick
        ' A double-click on a customer opens the same history dialog as the History button.
        HistoryButn_Click(sender, e)
    End Sub

    Private Sub HistoryButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoryButn.Click
        ' The history form is shown modally and receives no customer argument here.
        Dim thisForm As New frmCustHistoryA()
        thisForm.ShowDialog()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        Dim theData As DataSet
        ' The cypher instance decrypts the stored card number shown in HCardNum.
        Dim DoIt As New cypher

        theData = New DataSet
        ' Clearing the list for a new search leaves no selection.
        If List1.SelectedIndex = -1 Then Exit Sub
        ' Element 1 after splitting on "|" is the CustomerID that loadList appended to the item.
        Dim SelLoc() As String = List1.Items(List1.SelectedIndex).ToString.Split("|")
        theData = theDBClass.getDatasetSubset(0, "SELECT * FROM [theCustomers] WHERE [CustomerID]=" & SelLoc(1), "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the CUSTOMERs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If Not theData Is Nothing Then
            If theData.Tables(0).Rows.Count <> 0 Then
                ' Last name, first name, ID and the checkbox flags are assigned without a DBNull
                ' guard; the other text fields fall back to empty strings.
                InfoText0.Text = theData.Tables(0).Rows(0).Item("LastName")
                InfoText1.Text = theData.Tables(0).Rows(0).Item("FirstName")
                CustIDText.Text = theData.Tables(0).Rows(0).Item("CustomerID")
                InfoText2.Text = IIf(theData.Tables(0).Rows(0).Item("AddLine1") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("AddLine1"))
                InfoText3.Text = IIf(theData.Tables(0).Rows(0).Item("AddLine2") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("AddLine2"))
                InfoText4.Text = IIf(theData.Tables(0).Rows(0).Item("City") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("City"))
                InfoText5.Text = IIf(theData.Tables(0).Rows(0).Item("State") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("State"))
                InfoText6.Text = IIf(theData.Tables(0).Rows(0).Item("Zip") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("Zip"))
                InfoText12.Text = IIf(theData.Tables(0).Rows(0).Item("Email") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("Email"))
                InfoText13.Text = IIf(theData.Tables(0).Rows(0).Item("Telephone") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("Telephone"))
                InfoText14.Text = IIf(theData.Tables(0).Rows(0).Item("WorkPhone") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("WorkPhone"))
                MemoText.Text = IIf(theData.Tables(0).Rows(0).Item("MemoData") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("MemoData"))
                GrpChk1.Checked = theData.Tables(0).Rows(0).Item("Group1Chk")
                GrpChk2.Checked = theData.Tables(0).Rows(0).Item("Group2Chk")
                GrpChk3.Checked = theData.Tables(0).Rows(0).Item("Group3Chk")
                GrpChk4.Checked = theData.Tables(0).Rows(0).Item("Group4Chk")
                GrpChk5.Checked = theData.Tables(0).Rows(0).Item("Group5Chk")
                GrpChk6.Checked = theData.Tables(0).Rows(0).Item("Group6Chk")
                ' HCardNum is built as "number|expiry". When no card is stored it starts with "|"
                ' alone, so the expiry still follows the separator.
                HCardNum.Text = "|"
                If Not theData.Tables(0).Rows(0).Item("CreditCardNumber") Is DBNull.Value Then
                    ' The stored number is decrypted before display. CombineButn_Click copies the
                    ' stored, encrypted value as it is.
                    HCardNum.Text = DoIt.DecryptString(theData.Tables(0).Rows(0).Item("CreditCardNumber"), "YOUR_CARD_KEY", "YOUR_CARD_IV") & "|"
                End If
                HCardNum.Text = HCardNum.Text & IIf(theData.Tables(0).Rows(0).Item("CardExpires") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("CardExpires"))
                SubscrChk.Checked = theData.Tables(0).Rows(0).Item("Subscriber")
                theData.Clear()
                theData.Dispose()
                theData = Nothing
            End If
        End If
    End Sub

    Private Sub SearchText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchText.TextChanged
        ' An empty search box returns before any reload, so clearing the text leaves the previous
        ' results listed.
        If SearchText.Text = "" Then Exit Sub
        If ignoreThis Then Exit Sub
        ' Replacing the text with its upper-case form raises TextChanged again. ignoreThis makes
        ' that nested call return, so the list loads once per keystroke.
        ignoreThis = True
        SearchText.Text = SearchText.Text.ToUpper
        ' Assigning Text moves the caret to the start, so it is put back at the end to keep typing
        ' in order.
        SearchText.SelectionStart = SearchText.TextLength + 1
        ignoreThis = False
        ' findDupes scans the fresh List1, so it must run after loadList.
        loadList()
        findDupes()

    End Sub

    Private Sub DelButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelButn.Click
        Dim Cnt As Integer
        Dim theData As DataSet
        Dim theAnswer As DialogResult
        Dim TestDB As String
        Dim myDirectory As String
        Dim DBFileS() As String
        If List1.SelectedIndex = -1 Then Exit Sub
        ' Builds a readable label from the item layout: the first 99 characters trimmed give the
        ' name, and the text from position 100 trimmed gives the address plus "|ID". Cutting at
        ' "|" leaves e.g. "SMITH, JOHN of 123 MAIN ST".
        TestDB = List1.SelectedItem.ToString.Substring(0, 99).Trim
        TestDB = TestDB & " of " & List1.SelectedItem.ToString.Substring(100).Trim
        TestDB = TestDB.Substring(0, TestDB.IndexOf("|"))
        theAnswer = MsgBox("This will mark the customer: " & TestDB & " as DELETED... Shall I Continue?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "DELETE a Selected Customer?")
        If theAnswer = DialogResult.Yes Then
            '''' Determine if the customer has any sales in the TSSDONOR.MDB
            theData = New DataSet
            Try
                ' The ID comes from CustIDText, which List1_SelectedIndexChanged filled for the
                ' selected item. Any donor row blocks the deletion.
                theData = theDBClass.getGlbDataset("\MT_DBases\ZALVINIADonor.mdb", "SELECT * FROM [donors] WHERE [CustomerID]=" & CLng(CustIDText.Text))
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error retrieving the ZALVINIADonors  -  " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                    Exit Sub
                End If
                If Not theData Is Nothing Then
                    If theData.Tables(0).Rows.Count <> 0 Then
                        MsgBox("This customer has  records in ZALVINIA DONOR and may not be deleted, perhaps you meant to 'Combine' records?", MsgBoxStyle.Information, "Sorry")
                        theData.Clear()
                        theData.Dispose()
                        theData = Nothing
                        Exit Sub
                    End If
                End If
            Catch ex As Exception
            End Try
            myDirectory = driveMap & "\Projects\"
            DBFileS = Directory.GetFiles(myDirectory, "*.mdb")
            For Cnt = 0 To UBound(DBFileS)
                ' The path passed on starts at "Projects\", e.g. "Projects\Show1.mdb".
                TestDB = DBFileS(Cnt).Substring(DBFileS(Cnt).LastIndexOf("Projects\"))
                ' As in Load, archive databases are skipped, so sales held only in "_ARC" files do
                ' not block deletion.
                If TestDB.LastIndexOf("_ARC") = -1 Then
                    theData = New DataSet
                    theData = theDBClass.getGlbDataset(TestDB, "SELECT * FROM [financials] WHERE [CustomerID]=" & CLng(CustIDText.Text))
                    If theDBClass.DBErrorString <> "" Then
                        MsgBox("There was an error retrieving the financials in: " & DBFileS(Cnt) & "  -  " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                        Exit Sub
                    End If
                    If Not theData Is Nothing Then
                        If theData.Tables(0).Rows.Count <> 0 Then
                            MsgBox("This customer has sales records in " & DBFileS(Cnt) & " and may not be deleted, perhaps you meant to 'Combine' records?", MsgBoxStyle.Information, "Sorry")
                            theData.Clear()
                            theData.Dispose()
                            theData = Nothing
                            Exit Sub
                        End If
                    End If
                End If
            Next Cnt
            ' Deletion only sets the Deleted flag; the row stays, and loadList's filter hides it
            ' from later searches.
            theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Deleted]=True WHERE [CustomerID]=" & CLng(CustIDText.Text))
            MsgBox("This customer has been deleted.", MsgBoxStyle.Information, "Operation Complete")
        End If
        ' The lists are rebuilt whether or not the user confirmed.
        loadList()
        findDupes()
    End Sub
    ''' <summary>
    ''' Rescans the current List1 without running a new search.
    ''' </summary>
    Private Sub DupesButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DupesButn.Click
        findDupes()
    End Sub

    ''' <summary>
    ''' Merges the selected List2 rows into the first selected one, which is the topmost because
    ''' SelectedIndices is in ascending order. Financial rows, seat owners, donor records, flags,
    ''' memos and contact fields all move to that surviving CustomerID, and the others are marked
    ''' deleted.
    ''' </summary>
    Private Sub CombineButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombineButn.Click
        Dim Cnt As Integer, responce As DialogResult, WhereAt As Integer
        Dim OtherID As Long
        Dim WhereSingle As String = ""
        Dim WhereGroup As String = ""
        Dim DBFileS() As String
        Dim TheDBFname As String
        Dim TheDBStr As String
        Dim theShowData As DataSet, theData As DataSet
        Dim SelectionsC As ListBox.SelectedIndexCollection
        Dim ThisL() As String
        Dim LastName As String
        Dim CheckThis() As String
        Dim WhereAt2 As Integer
        Dim WhereMemo As String
        Dim WhereTel As String = ""
        Dim WhereWorkP As String = ""
        Dim WhereEmail As String = ""
        Dim WhereCard As String = ""
        Dim WhereFunding As String = ""

        WhereMemo = ""
        WhereEmail = ""
        WhereTel = ""
        WhereWorkP = ""
        responce = MsgBox("This action will combine data into the VISUALLY TOPMOST record on left..." & vbCrLf & vbCrLf & "Because this action will effect the CUSTOMER DATABASE and may effect any seating chart,Please ensure that all other 'ZALVINIA' and 'Administrator' programs have been shut down before continuing..." & vbCrLf & vbCrLf & "Please press 'OK' when ready, 'CANCEL' otherwise.", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "Are You Sure?")
        If responce <> DialogResult.OK Then Exit Sub
        ' The button is disabled and relabelled while the merge runs, and every early exit in the
        ' checks below restores it.
        CombineButn.Text = "Working!"
        CombineButn.Enabled = False
        WhereAt = 0
        SelectionsC = List2.SelectedIndices
        If SelectionsC.Count < 2 Then
            MsgBox("Please select at least two customer's records to combine...", MsgBoxStyle.Information, "Sorry")
            CombineButn.Text = "Combine"
            CombineButn.Enabled = True
            Exit Sub
        End If
        ' The text up to the comma of the first selection is the last name that every other
        ' selection must start with.
        WhereAt2 = List2.Items(SelectionsC(0)).ToString.IndexOf(",")
        LastName = List2.Items(SelectionsC(0)).ToString.Substring(0, WhereAt2)
        ThisL = List2.Items(SelectionsC(0)).ToString.Split("|")
        ' For a row "SMITH, JOHN…|42 ; 123 MAIN ST…|3", ThisL(1) is "42 ; 123 MAIN ST…", and the
        ' text before ";" gives OtherID 42.
        OtherID = ThisL(1).Substring(0, ThisL(1).IndexOf(";"))
        WhereSingle = "[CustomerID]="
        WhereGroup = "[Owner]="
        ' Starts at 1 because the survivor at index 0 must not be in the WHERE lists that get
        ' reassigned and deleted.
        For Cnt = 1 To SelectionsC.Count - 1
            If LastName <> List2.Items(SelectionsC(Cnt)).ToString.Substring(0, WhereAt2) Then
                MsgBox("The selections must have similar last names...", MsgBoxStyle.Information, "Sorry")
                CombineButn.Text = "Combine"
                CombineButn.Enabled = True
                Exit Sub
            Else
                CheckThis = List2.Items(SelectionsC(Cnt)).ToString.Split("|")
                ' Element 2 of the List2 row is a List1 index, so the duplicate's ID is read again
                ' from that List1 item, e.g. index 3 → "|57" → 57.
                ThisL = List1.Items(CInt(CheckThis(2))).ToString.Split("|")
                WhereSingle = WhereSingle & ThisL(1) & " or [CustomerID]="
                WhereGroup = WhereGroup & ThisL(1) & " or [Owner]="
            End If
        Next Cnt
        ' Removes the trailing 17-character " or [CustomerID]=" (and, on the next line, the
        ' 12-character " or [Owner]="). Duplicates 57 and 63 give "[CustomerID]=57 or
        ' [CustomerID]=63".
        WhereSingle = WhereSingle.Substring(0, Len(WhereSingle) - 17)
        WhereGroup = WhereGroup.Substring(0, Len(WhereGroup) - 12)
        DBFileS = Directory.GetFiles(driveMap & "\Projects\", "*.mdb")
        For Cnt = 0 To UBound(DBFileS)
            TheDBFname = DBFileS(Cnt).Substring(DBFileS(Cnt).LastIndexOf("Projects\"))
            '''' Don't process archive files
            If TheDBFname.LastIndexOf("_ARC") = -1 Then
                ' Sales in each non-archive project database move to the survivor before seat
                ' ownership is changed.
                theDBClass.doExecute(TheDBFname, "UPDATE [Financials] SET [CustomerID]=" & OtherID & " WHERE " & WhereSingle)
                theShowData = New DataSet
                theShowData = theDBClass.getGlbDataset(TheDBFname, "SELECT * FROM [theShows]")
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error retrieving the financials in: " & DBFileS(Cnt) & "  -  " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                    Exit Sub
                End If
                If Not theShowData Is Nothing Then
                    If theShowData.Tables(0).Rows.Count <> 0 Then
                        ' The first row's theShows value, minus its last two characters, names the
                        ' performance table. For a value "Gala" plus two characters, the table is
                        ' [Gala] and seat tables look like [SC_Gala_7] for PerfID 7.
                        TheDBStr = theShowData.Tables(0).Rows(0).Item("theShows")
                        TheDBStr = TheDBStr.Substring(0, Len(TheDBStr) - 2)
                        theShowData.Clear()
                        theShowData.Dispose()
                        theShowData = Nothing
                        theShowData = New DataSet
                        theShowData = theDBClass.getGlbDataset(TheDBFname, "Select * FROM [" & TheDBStr & "] ORDER BY [Performances]")
                        If theDBClass.DBErrorString <> "" Then
                            MsgBox("There was an error retrieving the PERFORMANCEs in: " & TheDBStr & "  -  " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                            Exit Sub
                        End If

                        If Not theShowData Is Nothing Then
                            If theShowData.Tables(0).Rows.Count <> 0 Then
                                For WhereAt = 0 To theShowData.Tables(0).Rows.Count - 1
                                    ' Each performance has its own seat table, so seat ownership
                                    ' is reassigned per PerfID.
                                    theDBClass.doExecute(TheDBFname, "UPDATE [SC_" & TheDBStr & "_" & theShowData.Tables(0).Rows(WhereAt).Item("PerfID") & "] SET [Owner]=" & OtherID & " WHERE " & WhereGroup)
                                Next WhereAt
                                theShowData.Clear()
                                theShowData.Dispose()
                                theShowData = Nothing
                            End If
                        End If
                    End If
                End If
            End If
        Next Cnt
        ' MyMemo holds the Subscriber flag, and MyEmail, MyTel, MyWorkP, MyCard, MyGroup5 and
        ' MyGroup6 hold Group1Chk through Group6Chk respectively.
        Dim MyMemo As Boolean = False, MyEmail As Boolean = False, MyTel As Boolean = False, MyWorkP As Boolean = False
        Dim MyCard As Boolean = False, MyGroup5 As Boolean = False, MyGroup6 As Boolean = False
        theData = New DataSet
        ' The survivor's own values are read first, so its non-blank phone, email and card fields
        ' win and duplicates only fill the blanks.
        theData = theDBClass.getDatasetSubset(0, "SELECT * FROM [theCustomers] WHERE [CustomerID]=" & OtherID, "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the CUSTOMERs" & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If Not theData Is Nothing Then
            If theData.Tables(0).Rows.Count <> 0 Then
                WhereMemo = IIf(theData.Tables(0).Rows(0).Item("memoData") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("memoData"))
                ' Apostrophes are removed rather than doubled because the memo is later placed
                ' inside a quoted SQL literal; "O'NEIL" is saved as "ONEIL".
                WhereMemo = WhereMemo.Replace("'", "")
                WhereTel = IIf(theData.Tables(0).Rows(0).Item("Telephone") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("Telephone"))
                WhereWorkP = IIf(theData.Tables(0).Rows(0).Item("Workphone") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("Workphone"))
                WhereEmail = IIf(theData.Tables(0).Rows(0).Item("Email") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("Email"))
                WhereCard = IIf(theData.Tables(0).Rows(0).Item("CreditCardNumber") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("CreditCardNumber"))
                WhereFunding = IIf(theData.Tables(0).Rows(0).Item("cardexpires") Is DBNull.Value, "", theData.Tables(0).Rows(0).Item("cardexpires"))

                MyMemo = theData.Tables(0).Rows(0).Item("Subscriber")
                MyEmail = theData.Tables(0).Rows(0).Item("Group1Chk")
                MyTel = theData.Tables(0).Rows(0).Item("Group2Chk")
                MyWorkP = theData.Tables(0).Rows(0).Item("Group3Chk")
                MyCard = theData.Tables(0).Rows(0).Item("Group4Chk")
                MyGroup5 = theData.Tables(0).Rows(0).Item("Group5Chk")
                MyGroup6 = theData.Tables(0).Rows(0).Item("Group6Chk")
                theData.Clear()
                theData.Dispose()
                theData = Nothing
            End If
        End If

        theData = New DataSet
        theData = theDBClass.getDatasetSubset(0, "SELECT * FROM [theCustomers] WHERE " & WhereSingle, "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the CUSTOMERs" & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If Not theData Is Nothing Then
            If theData.Tables(0).Rows.Count <> 0 Then
                For Cnt = 0 To theData.Tables(0).Rows.Count - 1
                    ' Each duplicate's memo that is not null is appended on a new line after the
                    ' survivor's memo.
                    WhereMemo = WhereMemo & IIf(theData.Tables(0).Rows(Cnt).Item("memoData") Is DBNull.Value, "", vbCrLf & theData.Tables(0).Rows(Cnt).Item("memoData"))
                    WhereMemo = WhereMemo.Replace("'", "")

                    ' Each duplicate's flags are OR-ed into the survivor's, so a flag set on the
                    ' survivor or on any duplicate stays set. The Boolean turns into True or False
                    ' in the SQL text.
                    MyMemo = MyMemo Or theData.Tables(0).Rows(Cnt).Item("Subscriber")
                    MyEmail = MyEmail Or theData.Tables(0).Rows(Cnt).Item("Group1Chk")
                    MyTel = MyTel Or theData.Tables(0).Rows(Cnt).Item("Group2Chk")
                    MyWorkP = MyWorkP Or theData.Tables(0).Rows(Cnt).Item("Group3Chk")
                    MyCard = MyCard Or theData.Tables(0).Rows(Cnt).Item("Group4Chk")
                    MyGroup5 = MyGroup5 Or theData.Tables(0).Rows(Cnt).Item("Group5Chk")
                    MyGroup6 = MyGroup6 Or theData.Tables(0).Rows(Cnt).Item("Group6Chk")
                    ' The flags are written on every pass; the values after the last duplicate are
                    ' the ones that remain.
                    theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Subscriber]=" & MyMemo & " WHERE [CustomerID]=" & OtherID)
                    theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Group1Chk]=" & MyEmail & " WHERE [CustomerID]=" & OtherID)
                    theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Group2Chk]=" & MyTel & " WHERE [CustomerID]=" & OtherID)
                    theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Group3Chk]=" & MyWorkP & " WHERE [CustomerID]=" & OtherID)
                    theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Group4Chk]=" & MyCard & " WHERE [CustomerID]=" & OtherID)
                    theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Group5Chk]=" & MyGroup5 & " WHERE [CustomerID]=" & OtherID)
                    theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Group6Chk]=" & MyGroup6 & " WHERE [CustomerID]=" & OtherID)

                    ' Duplicates are visited in the order the query returns them, and the first
                    ' non-blank value fills an empty field; later ones are ignored.
                    If WhereTel = "" Then WhereTel = IIf(theData.Tables(0).Rows(Cnt).Item("Telephone") Is DBNull.Value, "", theData.Tables(0).Rows(Cnt).Item("Telephone"))
                    If WhereWorkP = "" Then WhereWorkP = IIf(theData.Tables(0).Rows(Cnt).Item("Workphone") Is DBNull.Value, "", theData.Tables(0).Rows(Cnt).Item("Workphone"))
                    If WhereEmail = "" Then WhereEmail = IIf(theData.Tables(0).Rows(Cnt).Item("Email") Is DBNull.Value, "", theData.Tables(0).Rows(Cnt).Item("Email"))
                    If WhereCard = "" Then WhereCard = IIf(theData.Tables(0).Rows(Cnt).Item("CreditCardNumber") Is DBNull.Value, "", theData.Tables(0).Rows(Cnt).Item("CreditCardNumber"))
                    If WhereFunding = "" Then WhereFunding = IIf(theData.Tables(0).Rows(Cnt).Item("cardexpires") Is DBNull.Value, "", theData.Tables(0).Rows(Cnt).Item("cardexpires"))
                Next Cnt
            End If
        End If

        ' The merged memo and contact fields are written once, after all duplicates have been
        ' read.
        theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [memoData]='" & WhereMemo & "' WHERE [CustomerID]=" & OtherID)

        theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Telephone]='" & WhereTel.Replace("'", "''") & "' WHERE [CustomerID]=" & OtherID)
        theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Workphone]='" & WhereWorkP.Replace("'", "''") & "' WHERE [CustomerID]=" & OtherID)
        theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [email]='" & WhereEmail.Replace("'", "''") & "' WHERE [CustomerID]=" & OtherID)
        theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [CreditCardNumber]='" & WhereCard.Replace("'", "''") & "' WHERE [CustomerID]=" & OtherID)
        theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [cardexpires]='" & WhereFunding.Replace("'", "''") & "' WHERE [CustomerID]=" & OtherID)

        ' The duplicates are only flagged as deleted, so their rows remain but drop out of
        ' searches.
        theDBClass.doCustomerExecute("UPDATE [theCustomers] SET [Deleted]=True WHERE " & WhereSingle)
        Try
            ' Donor and history rows move to the survivor; an exception here is swallowed so the
            ' merge still finishes.
            theDBClass.doDONORExecute("UPDATE [Donors] SET [CustomerID]=" & OtherID & " Where " & WhereSingle)
            theDBClass.doDONORExecute("UPDATE [History] SET [CustomerID]=" & OtherID & " Where " & WhereSingle)
        Catch ex As Exception
        End Try

        ' Both lists are rebuilt so the merged records disappear from the duplicate list.
        loadList()
        findDupes()
        MsgBox("The duplicates you've selected have been combined.", MsgBoxStyle.Information, "OK!")
        CombineButn.Text = "Combine"
        CombineButn.Enabled = True

    End Sub

    Private Sub List2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.Click
        Dim LeLoc() As String
        ' Only a single selection syncs List1, so selecting several rows for a merge does not
        ' change the details shown.
        If List2.SelectedItems.Count <> 1 Then Exit Sub
        LeLoc = List2.SelectedItem.ToString.Split("|")
        ' Element 2 is the List1 index. Setting it raises List1_SelectedIndexChanged, which loads
        ' that customer's details.
        List1.SelectedIndex = LeLoc(2)
    End Sub
End Class
