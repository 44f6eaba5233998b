''' <summary>
''' Edits up to nine price models for one show or package, each model being a row of nine category
''' amounts in a `PriceModels_` table named after the selected entry, with one row of category
''' titles kept in the matching `PrModelCategoryNames_` table. Load builds three rows of nine text
''' boxes from designer templates, fills ShowNamesList and selects an entry. That selection rebuilds
''' ListBox1 with one fixed-width line per model, and selecting a line parses its amounts back out
''' of the line text. Add, Modify and Remove write to the database and then resave the category
''' titles. ModelID is the list position plus 1, so Remove rewrites the whole table to keep IDs
''' contiguous. The outside flags PKG_or_NO and cameFromMenu choose between package and show
''' behaviour and whether the name list can be changed.
''' </summary>
Public Class frmPriceModels
    ''' <summary>
    ''' Holds the state of frmMain's mnuperProject as Load found it, so the exit button restores it
    ''' only if it was enabled; it stays False when Load exits early, and then the menu is never
    ''' touched.
    ''' </summary>
    Dim wasEnabled As Boolean
    ''' <summary>
    ''' Category title boxes. Index 0 is the designer template CNT and indexes 1 to 9 are created in
    ''' Load, so loops always run from 1 to 9.
    ''' </summary>
    Dim CatNameText() As TextBox
    ''' <summary>
    ''' Category amount boxes, laid out like CatNameText with template CT at index 0. The amounts
    ''' they hold are what CreateListBoxLine, the INSERTs and the UPDATEs read.
    ''' </summary>
    Dim CatText() As TextBox
    ''' <summary>
    ''' Allocation amount boxes, laid out like CatNameText with template AAT at index 0. Boxes 1 to
    ''' 9 are visible only while inPkg is checked.
    ''' </summary>
    Dim AllocAmountText() As TextBox
    ''' <summary>
    ''' Set to the running instance in Load so other forms can reach this one.
    ''' </summary>
    Public Shared form As frmPriceModels

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Doubles every apostrophe so user text can sit inside a single-quoted SQL literal, e.g.
    ''' O'Neil becomes O''Neil. The bracketed table names built from the list text are not passed
    ''' through it.
    ''' </summary>
    Private Function SqlQuote(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        ' The reminder and the enabling of frmShows' assign button happen only when editing shows
        ' opened from frmShows and at least one model exists.
        If cameFromMenu = False And PKG_or_NO = False And ListBox1.Items.Count > 0 Then
            ' Remember to assign price codes...
            MsgBox("Please proceed with assigning price codes to the seats ...", MsgBoxStyle.Information, "Price Models Assigned!")
            frmShows.form.AssignPrModelButn.Enabled = True
        End If

        If wasEnabled = True Then
            frmMain.Form.mnuperProject.Enabled = True
        End If
        ' Disposing closes the form. No database work happens here; every change was already
        ' written by Add, Modify or Remove.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Validates the inputs, inserts a new model row and then appends its list line. Whenever a
    ''' check fails, its message box has already been shown and focus moved, so the method just
    ''' returns.
    ''' </summary>
    Private Sub AddButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButn.Click
        Dim SNameArr() As String
        If ShowNamesList.SelectedIndex = -1 Then
            MsgBox("Please select a " & IIf(PKG_or_NO = True, "PACKAGE", "SHOW") & "...", MsgBoxStyle.Information, "Price Models...")
            ShowNamesList.Focus()
            Exit Sub
        End If
        ' The nine-model cap also keeps the "#n" prefix of each list line to one digit, so the
        ' amounts start at column 10, where ListBox1_SelectedIndexChanged expects them.
        If ListBox1.Items.Count = 9 Then
            MsgBox("You have reached the limit of Pricing Models (Max = 9)", MsgBoxStyle.Information, "Maximum Pricing Model Limit Reached")
            Exit Sub
        End If
        If PKG_or_NO = False Then
            If PrMDescAddText.Text = "" Then
                MsgBox("You have forgotten to enter a price model description (i.e. 'Front Orchestra'): ", MsgBoxStyle.Information, "Input Error")
                PrMDescAddText.Focus()
                Exit Sub
            End If
        End If
        ' Both checks can stop the add. checkCategoryInputs may instead let the user continue past
        ' a zero amount by answering Yes.
        If checkCategoryInputs() = False Then Exit Sub
        If formLbl.Text = "NON-PACKAGE" And inPkg.Checked = True Then
            If checkAllocBoxes() = False Then Exit Sub
        End If

        ' The table suffix is the text before the first "|" with the padding trimmed off, e.g.
        ' "Hamlet" from "Hamlet" + 100 spaces + "|12|7".
        Dim tmpstr As String = Me.ShowNamesList.Text
        SNameArr = tmpstr.Split(New [Char]() {"|"c})
        SNameArr(0) = SNameArr(0).Trim

        ' The new ModelID is the current line count plus 1, e.g. three lines give ModelID 4 and
        ' the line "#4". CreateListBoxLine runs before clearInput because it reads the amounts
        ' still in CatText. Val takes a leading number and yields 0 for non-numeric text.
        If formLbl.Text = "NON-PACKAGE" And inPkg.Checked = True Then
            theDBClass.doProjectExecute("INSERT INTO [" & ("PriceModels_" & SNameArr(0)) & "] ([Description], [ModelID], [Category1],[Category2],[Category3],[Category4],[Category5],[Category6],[Category7],[Category8],[Category9], [AllocAmount1], [AllocAmount2],[AllocAmount3],[AllocAmount4],[AllocAmount5],[AllocAmount6],[AllocAmount7],[AllocAmount8],[AllocAmount9])" & " VALUES ('" & IIf(PKG_or_NO = True, "", SqlQuote(PrMDescAddText.Text)) & "'," & ListBox1.Items.Count + 1 & "," & CDec(Val(CatText(1).Text)) & ", " & CDec(Val(CatText(2).Text)) & ", " & CDec(Val(CatText(3).Text)) & ", " & CDec(Val(CatText(4).Text)) & ", " & CDec(Val(CatText(5).Text)) & ", " & CDec(Val(CatText(6).Text)) & ", " & CDec(Val(CatText(7).Text)) & ", " & CDec(Val(CatText(8).Text)) & ", " & CDec(Val(CatText(9).Text)) & ", " & CDec(Val(AllocAmountText(1).Text)) & ", " & CDec(Val(AllocAmountText(2).Text)) & ", " & CDec(Val(AllocAmountText(3).Text)) & ", " & CDec(Val(AllocAmountText(4).Text)) & ", " & CDec(Val(AllocAmountText(5).Text)) & ", " & CDec(Val(AllocAmountText(6).Text)) & ", " & CDec(Val(AllocAmountText(7).Text)) & ", " & CDec(Val(AllocAmountText(8).Text)) & ", " & CDec(Val(AllocAmountText(9).Text)) & ")")
        Else
            ' Packages and shows not in a package store zero in all nine allocation columns, and
            ' packages store an empty description.
            theDBClass.doProjectExecute("INSERT INTO [" & ("PriceModels_" & SNameArr(0)) & "] ([Description], [ModelID], [Category1],[Category2],[Category3],[Category4],[Category5],[Category6],[Category7],[Category8],[Category9], [AllocAmount1], [AllocAmount2],[AllocAmount3],[AllocAmount4],[AllocAmount5],[AllocAmount6],[AllocAmount7],[AllocAmount8],[AllocAmount9])" & " VALUES ('" & IIf(PKG_or_NO = True, "", SqlQuote(PrMDescAddText.Text)) & "'," & ListBox1.Items.Count + 1 & "," & CDec(Val(CatText(1).Text)) & ", " & CDec(Val(CatText(2).Text)) & ", " & CDec(Val(CatText(3).Text)) & ", " & CDec(Val(CatText(4).Text)) & ", " & CDec(Val(CatText(5).Text)) & ", " & CDec(Val(CatText(6).Text)) & ", " & CDec(Val(CatText(7).Text)) & ", " & CDec(Val(CatText(8).Text)) & ", " & CDec(Val(CatText(9).Text)) & ", 0,0,0,0,0,0,0,0,0)")
        End If

        ' add the Line to the listbox as well..
        CreateListBoxLine()
        ' Finally, Save all the Category Title Info into the database
        ' regardless of wheter or not categories exist or not...
        saveCategoryNames()
        ' This method clears the screen.
        clearInput()


    End Sub
    ''' <summary>
    ''' Hides the four allocation labels and boxes 1 to 9, then shows them again only when inPkg is
    ''' checked. It also fires when the selection handlers set inPkg.Checked from the database, so
    ''' the boxes follow the stored IsInPkg flag.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inPkg.CheckedChanged
        Dim aCnt As Integer
        For aCnt = 1 To 9
            AllocAmountText(aCnt).Visible = False
        Next
        AddAllocLbl3.Visible = False
        AddAllocLbl2.Visible = False
        AddAllocLbl1.Visible = False
        AllocDollarSignLbl.Visible = False
        If inPkg.Checked = True Then
            AddAllocLbl3.Visible = True
            AddAllocLbl2.Visible = True
            AddAllocLbl1.Visible = True
            AllocDollarSignLbl.Visible = True
            For aCnt = 1 To 9
                AllocAmountText(aCnt).Visible = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the dynamic text boxes, fills ShowNamesList for the current mode and selects the
    ''' starting entry. That selection loads the models and disables the project menu while the form
    ''' is open.
    ''' </summary>
    Private Sub frmPriceModels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        form = Me

        Dim rowCnt As Integer
        Dim NewDataSet1 As DataSet
        Dim SNameStr As String
        Dim ShowIDStr As String
        Dim tmpStartIndex As Integer = -1
        Dim SNameArr(0) As String
        Dim aCnt As Integer

        ShowNamesList.Items.Clear()
        ' ReDim puts the designer template in slot 0, and ReDim Preserve then grows the array to
        ' ten while keeping it.
        ReDim CatNameText(0)
        CatNameText(0) = CNT
        ReDim Preserve CatNameText(9)
        ReDim CatText(0)
        CatText(0) = CT
        ReDim Preserve CatText(9)
        ReDim AllocAmountText(0)
        AllocAmountText(0) = AAT
        ReDim Preserve AllocAmountText(9)
        ' Boxes 1 to 9 are spaced 106 pixels apart starting at the template's left edge, so box 1
        ' lies exactly over its template.
        For aCnt = 1 To 9
            CatNameText(aCnt) = New System.Windows.Forms.TextBox
            CatNameText(aCnt).Size = CNT.Size
            CatNameText(aCnt).Top = CNT.Top
            CatNameText(aCnt).Left = CNT.Left + (aCnt - 1) * 106
            CatNameText(aCnt).Visible = True
            Me.GroupBox1.Controls.Add(CatNameText(aCnt))

            CatText(aCnt) = New System.Windows.Forms.TextBox
            CatText(aCnt).Size = CT.Size
            CatText(aCnt).Top = CT.Top
            CatText(aCnt).Left = CT.Left + (aCnt - 1) * 106
            CatText(aCnt).Visible = True
            Me.GroupBox1.Controls.Add(CatText(aCnt))

            AllocAmountText(aCnt) = New System.Windows.Forms.TextBox
            AllocAmountText(aCnt).Size = AAT.Size
            AllocAmountText(aCnt).Top = AAT.Top
            AllocAmountText(aCnt).Left = AAT.Left + (aCnt - 1) * 106
            AllocAmountText(aCnt).Visible = False
            Me.GroupBox1.Controls.Add(AllocAmountText(aCnt))
        Next

        ' Package defaults come first. The show branch below replaces them, and in package mode
        ' the description boxes stay disabled.
        formLbl.Text = "PACKAGES"
        PrMDescAddText.Text = "Not Necessary"
        PrMDescAddText.Enabled = False
        PrMDescModText.Text = "Not Necessary"
        PrMDescModText.Enabled = False

        NewDataSet1 = New DataSet

        If PKG_or_NO = False Then
            ' NON-Package ... "i.e. SHOWS"
            formLbl.Text = "NON-PACKAGE"
            PrMDescAddText.Text = ""
            PrMDescAddText.Enabled = True
            PrMDescModText.Text = ""
            PrMDescModText.Enabled = True
            inPkg.Checked = False

            ' In show mode the list comes from theShows. A non-empty DBErrorString after the read
            ' signals failure, and the form then stays with an empty list.
            NewDataSet1 = theDBClass.getDataset(1, "theShows", "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the THE_SHOWs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                Exit Sub
            End If
            ' Get current show chosen on the main form...
            If cameFromMenu = False Then
                ' When opened from frmShows, the current show's name is cut from its ShowList text
                ' in the same "|" format, so the matching entry can be preselected.
                Dim tmpstr As String = frmShows.form.ShowList.Text
                SNameArr = tmpstr.Split(New [Char]() {"|"c})
                SNameArr(0) = SNameArr(0).Trim
            End If

            If Not NewDataSet1 Is Nothing AndAlso NewDataSet1.Tables(0).Rows.Count <> 0 Then
                For rowCnt = 0 To NewDataSet1.Tables(0).Rows.Count - 1
                    SNameStr = NewDataSet1.Tables(0).Rows(rowCnt).Item("TheShows")
                    ' Each stored value is split at its last underscore, e.g. "Hamlet_12" gives
                    ' name "Hamlet" and ID "12"; any earlier underscores stay in the name.
                    SNameStr = SNameStr.Substring(0, SNameStr.LastIndexOf("_"))
                    ShowIDStr = NewDataSet1.Tables(0).Rows(rowCnt).Item("TheShows")
                    ShowIDStr = ShowIDStr.Substring(ShowIDStr.LastIndexOf("_") + 1)
                    'Keep track of the location of the current selected show  on the main form...
                    If Not cameFromMenu Then
                        If SNameStr = SNameArr(0) Then tmpStartIndex = rowCnt
                    End If

                    ' Entry format is name, 100 spaces, "|", the ID after the underscore, "|",
                    ' showID. Every handler recovers the name by splitting at "|" and trimming.
                    SNameStr = SNameStr & Space(100) & "|" & ShowIDStr & "|" & NewDataSet1.Tables(0).Rows(rowCnt).Item("showID")
                    ShowNamesList.Items.Add(SNameStr)
                Next
            End If


            ' With no entries the group box is disabled and the menu is left as it was.
            If ShowNamesList.Items.Count = 0 Then
                MsgBox("There are NO SHOWS entered into this project yet....", MsgBoxStyle.Information, "Enter Shows First!")
                Me.GroupBox1.Enabled = False
                Exit Sub
            End If
        Else
            ' PACKAGE ... 
            inPkg.Visible = False

            NewDataSet1 = theDBClass.getDataset(1, "PackageNames", "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the THE_PACKAGENames: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                Exit Sub
            End If

            ' Package mode starts on the first entry unless a matching package is found below.
            tmpStartIndex = 0
            ' When frmMakePKG is open, its selected package is matched case-insensitively against
            ' each PackageName so that entry is preselected.
            If Not frmMakePKG.form Is Nothing Then
                Dim tmpstr As String = frmMakePKG.form.PKGList.Text
                SNameArr = tmpstr.Split(New [Char]() {"|"c})
                SNameArr(0) = SNameArr(0).ToUpper.Trim

                If Not NewDataSet1 Is Nothing AndAlso NewDataSet1.Tables(0).Rows.Count <> 0 Then
                    For rowCnt = 0 To NewDataSet1.Tables(0).Rows.Count - 1
                        ShowNamesList.Items.Add(NewDataSet1.Tables(0).Rows(rowCnt).Item("PackageName"))
                        If SNameArr(0) = (NewDataSet1.Tables(0).Rows(rowCnt).Item("PackageName").ToString.ToUpper) Then tmpStartIndex = rowCnt
                    Next
                End If
            Else
                If Not NewDataSet1 Is Nothing AndAlso NewDataSet1.Tables(0).Rows.Count <> 0 Then
                    For rowCnt = 0 To NewDataSet1.Tables(0).Rows.Count - 1
                        ShowNamesList.Items.Add(NewDataSet1.Tables(0).Rows(rowCnt).Item("PackageName"))
                    Next
                    ' cameFromMenu is forced True here, so the name list stays enabled for
                    ' choosing a package and Exit shows no reminder.
                    cameFromMenu = True
                End If
            End If

            If ShowNamesList.Items.Count = 0 Then
                MsgBox("There are NO PACKAGES entered into this project yet....", MsgBoxStyle.Information, "Enter Packages First!")
                Me.GroupBox1.Enabled = False
                Exit Sub
            End If
        End If

        ' Setting SelectedIndex runs ShowNamesList_SelectedIndexChanged at once, and that handler
        ' sets wasInError on a failed read, so the flag is reset first and checked right after. In
        ' show mode opened from the menu the index is -1, so nothing is selected or loaded until
        ' the user picks a show.
        wasInError = False
        ShowNamesList.SelectedIndex = tmpStartIndex
        If wasInError = True Then
            Me.Enabled = False
            Exit Sub
        End If


        ' The menu state is saved before disabling it, so Exit can put it back.
        wasEnabled = frmMain.Form.mnuperProject.Enabled
        frmMain.Form.mnuperProject.Enabled = False
        ' The name list can be changed only when opened from the menu. Otherwise it stays fixed on
        ' the show or package the caller had selected.
        ShowNamesList.Enabled = False
        If cameFromMenu = True Then ShowNamesList.Enabled = True
        CatText(1).Focus()
    End Sub

    ''' <summary>
    ''' Replaces the single row of the category-names table: all rows are deleted, then one row is
    ''' inserted. Concatenating inPkg.Checked writes the literal True or False into the SQL.
    ''' </summary>
    Sub saveCategoryNames()
        ' With no entry selected there is no table name to build, so nothing is written.
        If ShowNamesList.Text = "" Then Exit Sub
        Dim tmpstr As String = Me.ShowNamesList.Text
        Dim Salias() As String = tmpstr.Split(New [Char]() {"|"c})
        Salias(0) = Salias(0).Trim
        theDBClass.doProjectExecute("DELETE FROM [" & ("PrModelCategoryNames_" & Salias(0)) & "]")

        theDBClass.doProjectExecute("INSERT INTO [" & ("PrModelCategoryNames_" & Salias(0)) & "] ([IsInPkg], [Category1Name],[Category2Name],[Category3Name],[Category4Name],[Category5Name],[Category6Name],[Category7Name],[Category8Name],[Category9Name]) VALUES (" & inPkg.Checked & ",'" & SqlQuote(CatNameText(1).Text) & "', '" & SqlQuote(CatNameText(2).Text) & "', '" & SqlQuote(CatNameText(3).Text) & "', '" & SqlQuote(CatNameText(4).Text) & "', '" & SqlQuote(CatNameText(5).Text) & "', '" & SqlQuote(CatNameText(6).Text) & "', '" & SqlQuote(CatNameText(7).Text) & "', '" & SqlQuote(CatNameText(8).Text) & "', '" & SqlQuote(CatNameText(9).Text) & "')")
    End Sub

    ''' <summary>
    ''' Rebuilds ListBox1 for the newly selected show or package. On a failed read it sets
    ''' wasInError for Load.
    ''' </summary>
    Private Sub ShowNamesList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowNamesList.SelectedIndexChanged
        ListBox1.Items.Clear()  ' Clean it up for the next;

        Dim NewDataSet4 As New DataSet
        Dim catCnt As Integer
        Dim catPlz As Boolean
        Dim rowCnt As Integer
        Dim SNameArr() As String

        ' Then fill in the categories names
        Dim tmpstr As String = Me.ShowNamesList.Text
        SNameArr = tmpstr.Split(New [Char]() {"|"c})
        SNameArr(0) = SNameArr(0).Trim
        ' Only the first row of the category-names table is read. DBNull titles become empty
        ' boxes.
        NewDataSet4 = theDBClass.getDataset(1, "PrModelCategoryNames_" & SNameArr(0), "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PrModelCategoryNames: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            wasInError = True
            Exit Sub
        End If
        If Not NewDataSet4 Is Nothing AndAlso NewDataSet4.Tables(0).Rows.Count <> 0 Then
            For catCnt = 1 To 9
                CatNameText(catCnt).Text = IIf(NewDataSet4.Tables(0).Rows(0)("Category" & catCnt & "Name") Is System.DBNull.Value, "", NewDataSet4.Tables(0).Rows(0)("Category" & catCnt & "Name"))
            Next
            ' Assigning inPkg fires its CheckedChanged handler, which shows or hides the
            ' allocation boxes to match the stored flag.
            inPkg.Checked = NewDataSet4.Tables(0).Rows(0)("IsInPkg")
            NewDataSet4.Clear()
            NewDataSet4.Dispose()
        End If

        ' NOW we will get the Price Models of the selected show
        NewDataSet4 = New DataSet
        ' The model rows are read in the order the table returns them. ListBox1 line numbers come
        ' from that order.
        NewDataSet4 = theDBClass.getDataset(1, "PriceModels_" & SNameArr(0), "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PriceModels: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            wasInError = True
            Exit Sub
        End If
        ' clear the input fields
        clearInput()
        ' and the filling has begun....
        If Not NewDataSet4 Is Nothing AndAlso NewDataSet4.Tables(0).Rows.Count <> 0 Then
            ' Every row gets a list line, a model whose amounts are all zero too, so that each
            ' line's position plus 1 stays its ModelID.
            For rowCnt = 0 To NewDataSet4.Tables(0).Rows.Count - 1
                catPlz = False
                ' Only the first row also fills the add-description box, and only for shows. In
                ' package mode the box stays disabled.
                If rowCnt = 0 Then
                    For catCnt = 1 To 9
                        CatText(catCnt).Text = IIf(NewDataSet4.Tables(0).Rows(rowCnt)("Category" & catCnt) Is System.DBNull.Value, "", NewDataSet4.Tables(0).Rows(rowCnt)("Category" & catCnt))
                        If Val(CatText(catCnt).Text) <> 0 Then catPlz = True
                    Next
                    PrMDescAddText.Text = "Not Necessary"
                    PrMDescAddText.Enabled = False
                    If PKG_or_NO = False Then
                        PrMDescAddText.Text = IIf(NewDataSet4.Tables(0).Rows(0)("Description") Is System.DBNull.Value, "", NewDataSet4.Tables(0).Rows(0)("Description"))
                        PrMDescAddText.Enabled = True
                    End If
                    ' second and further rows
                Else
                    For catCnt = 1 To 9
                        CatText(catCnt).Text = IIf(NewDataSet4.Tables(0).Rows(rowCnt)("Category" & catCnt) Is System.DBNull.Value, "", NewDataSet4.Tables(0).Rows(rowCnt)("Category" & catCnt))
                        If Val(CatText(catCnt).Text) <> 0 Then catPlz = True
                    Next
                End If
                ' CreateListBoxLine builds the line from whatever CatText now holds, so the boxes
                ' must be filled for this row first; its number is the line count plus 1.
                CreateListBoxLine()
            Next
            NewDataSet4.Clear()
            NewDataSet4.Dispose()
        End If

        ' check to see if GeneralAdmission is available for this show
        GenALbl.Visible = False
        If formLbl.Text = "NON-PACKAGE" Then
            NewDataSet4 = New DataSet
            ' The show's own table, named by the show name alone, is queried for rows flagged
            ' GeneralAdmission. If any exist, GenALbl is shown.
            NewDataSet4 = theDBClass.getDatasetSubset(1, "SELECT * FROM [" & SNameArr(0) & "] WHERE [GeneralAdmission]=True", "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the General Admin Status: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                wasInError = True
                Exit Sub
            End If
            GenALbl.Visible = False
            If Not NewDataSet4 Is Nothing AndAlso NewDataSet4.Tables(0).Rows.Count <> 0 Then
                GenALbl.Visible = True
                NewDataSet4.Clear()
                NewDataSet4.Dispose()
            End If
        End If
        ' Items.Clear already left the index at -1, so setting 0 is a real change. It fires
        ' ListBox1_SelectedIndexChanged, which loads the first model into the inputs.
        ListBox1.SelectedIndex = -1
        If ListBox1.Items.Count > 0 Then
            ListBox1.SelectedIndex = 0
        End If
        CatText(1).Focus()
    End Sub

    ''' <summary>
    ''' Loads the selected model into the inputs: titles and IsInPkg come from the names table,
    ''' amounts are parsed from the list line text, and for shows the allocations and description
    ''' are read by ModelID.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex = -1 Then Exit Sub

        Dim tmpN As Decimal
        Dim NewDataSet5 As DataSet
        Dim itemCnt As Integer
        Dim SNameArr() As String

        ' get the show name out of the selected entry
        Dim tmpstr As String = Me.ShowNamesList.Text
        SNameArr = tmpstr.Split(New [Char]() {"|"c})
        SNameArr(0) = SNameArr(0).Trim

        ' Clearing first means any amount that fails to parse below is left blank instead of
        ' keeping an old value.
        clearInput()

        ' get the price model names from the database
        NewDataSet5 = New DataSet
        NewDataSet5 = theDBClass.getDataset(1, "PrModelCategoryNames_" & SNameArr(0), "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PrModelCategoryNames: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If Not NewDataSet5 Is Nothing AndAlso NewDataSet5.Tables(0).Rows.Count <> 0 Then
            For itemCnt = 1 To 9
                CatNameText(itemCnt).Text = IIf(NewDataSet5.Tables(0).Rows(0)("Category" & itemCnt & "Name") Is System.DBNull.Value, "", NewDataSet5.Tables(0).Rows(0)("Category" & itemCnt & "Name"))
            Next
            inPkg.Checked = NewDataSet5.Tables(0).Rows(0)("IsInPkg")
            NewDataSet5.Clear()
            NewDataSet5.Dispose()
        End If

        ' strip the category amounts out of the listbox name
        Dim tmpstr2 As String = ListBox1.Text.Substring(10)

        ' The line text past the 10-character "#n" prefix starts with amount 1, which runs to its
        ' first space; e.g. "#2" + 8 spaces + "45.5" + padding gives 45.5. A zero is shown as "0".
        tmpN = tmpstr2.Substring(0, tmpstr2.IndexOf(" "))
        CatText(1).Text = IIf(tmpN = 0, "0", tmpN)
        ' Amount k starts at column 10 + (k-1)*15, e.g. amount 3 at column 40. A field that does
        ' not parse raises an error, which is caught so its box simply stays blank.
        For itemCnt = 2 To 9
            Try
                tmpstr2 = ListBox1.Text.Substring(10 + ((itemCnt - 1) * 15))
                tmpN = tmpstr2.Substring(0, tmpstr2.IndexOf(" "))
                CatText(itemCnt).Text = IIf(tmpN = 0, "0", tmpN)
            Catch ex As Exception

            End Try
        Next itemCnt

        CatText(1).Focus()
        CatText(1).SelectionStart = 0
        CatText(1).SelectionLength = CatText(1).Text.Length()

        'Now Fill the Allocation Amounts
        If formLbl.Text = "NON-PACKAGE" Then
            Dim tmpstr6 As String = Me.ShowNamesList.Text
            SNameArr = tmpstr6.Split(New [Char]() {"|"c})
            SNameArr(0) = SNameArr(0).Trim
            ' The model row is found by ModelID = list position + 1, e.g. the third line reads
            ' ModelID 3.
            NewDataSet5 = theDBClass.getDatasetSubset(1, "SELECT * FROM [" & ("PriceModels_" & SNameArr(0)) & "] WHERE [ModelID]=" & CStr(ListBox1.SelectedIndex + 1), "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the Price Model Info: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                Exit Sub
            End If
            If Not NewDataSet5 Is Nothing AndAlso NewDataSet5.Tables(0).Rows.Count <> 0 Then
                For itemCnt = 1 To 9
                    ' Missing allocations show as "0".
                    AllocAmountText(itemCnt).Text = IIf(NewDataSet5.Tables(0).Rows(0)("AllocAmount" & itemCnt) Is System.DBNull.Value, "0", NewDataSet5.Tables(0).Rows(0)("AllocAmount" & itemCnt))
                Next
                PrMDescModText.Text = NewDataSet5.Tables(0).Rows(0).Item("Description")
                NewDataSet5.Clear()
                NewDataSet5.Dispose()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Rewrites the selected model's row in place with the edited amounts and description, then
    ''' redraws its list line.
    ''' </summary>
    Private Sub ModifyButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyButn.Click
        ' Use this button to replace previous Pricing Model amounts after fixing the fields
        Dim SNameArr() As String
        ' Nothing is selected after an earlier Modify or Remove, so the user has to reselect a
        ' line before changing it again.
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        If PKG_or_NO = False Then
            If PrMDescModText.Text = "" Then
                MsgBox("You have forgotten to enter a price model description (i.e. 'Front Orchestra'): ", MsgBoxStyle.Information, "Input Error")
                PrMDescModText.Focus()
                Exit Sub
            End If
        End If
        ' These are the same checks Add uses. Allocations are checked only when a show is in a
        ' package.
        If checkCategoryInputs() = False Then Exit Sub
        If formLbl.Text = "NON-PACKAGE" And inPkg.Checked = True Then
            If checkAllocBoxes() = False Then Exit Sub
        End If

        Dim tmpstr As String = Me.ShowNamesList.Text
        SNameArr = tmpstr.Split(New [Char]() {"|"c})
        SNameArr(0) = SNameArr(0).Trim

        If formLbl.Text = "NON-PACKAGE" And inPkg.Checked = True Then
            ' The row is keyed by ModelID = selected position + 1, so the list order must match
            ' the ModelIDs.
            theDBClass.doProjectExecute("UPDATE [" & ("PriceModels_" & SNameArr(0)) & "] SET [Description]='" & IIf(PKG_or_NO = True, "", SqlQuote(PrMDescModText.Text)) & "', [Category1]=" & CDec(Val(CatText(1).Text)) & ",[Category2]=" & CDec(Val(CatText(2).Text)) & ",[Category3]=" & CDec(Val(CatText(3).Text)) & ",[Category4]=" & CDec(Val(CatText(4).Text)) & ",[Category5]=" & CDec(Val(CatText(5).Text)) & ",[Category6]=" & CDec(Val(CatText(6).Text)) & ",[Category7]=" & CDec(Val(CatText(7).Text)) & ",[Category8]=" & CDec(Val(CatText(8).Text)) & ",[Category9]=" & CDec(Val(CatText(9).Text)) & ",[AllocAmount1]=" & CDec(Val(AllocAmountText(1).Text)) & " ,[AllocAmount2]=" & CDec(Val(AllocAmountText(2).Text)) & " ,[AllocAmount3]=" & CDec(Val(AllocAmountText(3).Text)) & " ,[AllocAmount4]=" & CDec(Val(AllocAmountText(4).Text)) & " ,[AllocAmount5]=" & CDec(Val(AllocAmountText(5).Text)) & " ,[AllocAmount6]=" & CDec(Val(AllocAmountText(6).Text)) & " ,[AllocAmount7]=" & CDec(Val(AllocAmountText(7).Text)) & " ,[AllocAmount8]=" & CDec(Val(AllocAmountText(8).Text)) & " ,[AllocAmount9]=" & CDec(Val(AllocAmountText(9).Text)) & " WHERE [ModelID]=" & (ListBox1.SelectedIndex + 1))
        Else
            ' The zero allocations here overwrite any stored amounts once the show is no longer
            ' marked as in a package.
            theDBClass.doProjectExecute("UPDATE [" & ("PriceModels_" & SNameArr(0)) & "] SET [Description]='" & IIf(PKG_or_NO = True, "", SqlQuote(PrMDescModText.Text)) & "', [Category1]=" & CDec(Val(CatText(1).Text)) & ",[Category2]=" & CDec(Val(CatText(2).Text)) & ",[Category3]=" & CDec(Val(CatText(3).Text)) & ",[Category4]=" & CDec(Val(CatText(4).Text)) & ",[Category5]=" & CDec(Val(CatText(5).Text)) & ",[Category6]=" & CDec(Val(CatText(6).Text)) & ",[Category7]=" & CDec(Val(CatText(7).Text)) & ",[Category8]=" & CDec(Val(CatText(8).Text)) & ",[Category9]=" & CDec(Val(CatText(9).Text)) & ",[AllocAmount1]=0,[AllocAmount2]=0,[AllocAmount3]=0,[AllocAmount4]=0,[AllocAmount5]=0,[AllocAmount6]=0,[AllocAmount7]=0,[AllocAmount8]=0,[AllocAmount9]=0 WHERE [ModelID]=" & (ListBox1.SelectedIndex + 1))
        End If
        ' OverwriteListBoxLine runs before clearInput because it reads CatText and the current
        ' selection.
        saveCategoryNames()
        OverwriteListBoxLine()
        clearInput()
        PrMDescModText.Text = ""
        ' Then take away the selection so they cant do it again...
        ListBox1.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Deletes the selected model by emptying the table and re-inserting the remaining rows under
    ''' new contiguous ModelIDs, then reloads the list.
    ''' </summary>
    Private Sub RemoveButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButn.Click
        If ListBox1.SelectedIndex = -1 Then Exit Sub

        Dim tmpstr8 As String = Me.ShowNamesList.Text
        Dim SNameArr() As String = tmpstr8.Split(New [Char]() {"|"c})
        SNameArr(0) = SNameArr(0).Trim
        Dim NewDataSet8 As New DataSet

        ' All model rows are read before the DELETE, since their descriptions and allocations are
        ' needed for the re-insert.
        NewDataSet8 = theDBClass.getDataset(1, "PriceModels_" & SNameArr(0), "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the Price Model Info: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If Not NewDataSet8 Is Nothing AndAlso NewDataSet8.Tables(0).Rows.Count <> 0 Then
            ' First remove all rows from the index.
            theDBClass.doProjectExecute("DELETE FROM [" & ("PriceModels_" & SNameArr(0)) & "]")

            ' then remove the line from the listbox, and its row from a copy of the rows read
            ' above (DBClass clears the dataset it returned at its next read)
            NewDataSet8 = NewDataSet8.Copy()
            ' The row is removed from the copy before the list line is removed, because removing
            ' the line changes SelectedIndex.
            NewDataSet8.Tables(0).Rows.RemoveAt(ListBox1.SelectedIndex)
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)

            ' and re-fill the table 
            Dim itemCnt As Integer
            ' Rows are re-inserted with ModelID equal to the new list position plus 1, so IDs stay
            ' contiguous from 1. Selecting each line reloads its amounts into the input boxes, and
            ' the INSERT then reads them from there; the description and allocations come from the
            ' line's row read before the DELETE.
            For itemCnt = 0 To ListBox1.Items.Count - 1
                ' Setting SelectedIndex to the value it already has raises no event, so in that
                ' case the handler is called directly to load line itemCnt's amounts. Row itemCnt
                ' of the copy is paired with list line itemCnt. Example: removing model 2 of 3
                ' re-inserts old models 1 and 3 as ModelIDs 1 and 2.
                If ListBox1.SelectedIndex <> itemCnt Then
                    ListBox1.SelectedIndex = itemCnt
                Else
                    ListBox1_SelectedIndexChanged(sender, e)
                End If
                ' inPkg has just been reloaded from the names table by the selection handler, so
                ' it chooses between the stored allocations and zeros.
                If formLbl.Text = "NON-PACKAGE" And inPkg.Checked = True Then
                    theDBClass.doProjectExecute("INSERT INTO [" & ("PriceModels_" & SNameArr(0)) & "] ([Description], [ModelID], [Category1],[Category2],[Category3],[Category4],[Category5],[Category6],[Category7],[Category8],[Category9], [AllocAmount1], [AllocAmount2],[AllocAmount3],[AllocAmount4],[AllocAmount5],[AllocAmount6],[AllocAmount7],[AllocAmount8],[AllocAmount9])" & " VALUES ('" & IIf(PKG_or_NO = True, "", SqlQuote(NewDataSet8.Tables(0).Rows(itemCnt)("Description"))) & "'," & ListBox1.SelectedIndex + 1 & "," & CDec(Val(CatText(1).Text)) & ", " & CDec(Val(CatText(2).Text)) & ", " & CDec(Val(CatText(3).Text)) & ", " & CDec(Val(CatText(4).Text)) & ", " & CDec(Val(CatText(5).Text)) & ", " & CDec(Val(CatText(6).Text)) & ", " & CDec(Val(CatText(7).Text)) & ", " & CDec(Val(CatText(8).Text)) & ", " & CDec(Val(CatText(9).Text)) & ", " & CDec(NewDataSet8.Tables(0).Rows(itemCnt)("AllocAmount1")) & ", " & CDec(NewDataSet8.Tables(0).Rows(itemCnt)("AllocAmount2")) & ", " & CDec(NewDataSet8.Tables(0).Rows(itemCnt)("AllocAmount3")) & ", " & CDec(NewDataSet8.Tables(0).Rows(itemCnt)("AllocAmount4")) & ", " & CDec(NewDataSet8.Tables(0).Rows(itemCnt)("AllocAmount5")) & ", " & CDec(NewDataSet8.Tables(0).Rows(itemCnt)("AllocAmount6")) & ", " & CDec(NewDataSet8.Tables(0).Rows(itemCnt)("AllocAmount7")) & ", " & CDec(NewDataSet8.Tables(0).Rows(itemCnt)("AllocAmount8")) & ", " & CDec(NewDataSet8.Tables(0).Rows(itemCnt)("AllocAmount9")) & ")")
                Else
                    ' Here all allocations are written as zero and, for packages, the description
                    ' is empty.
                    theDBClass.doProjectExecute("INSERT INTO [" & ("PriceModels_" & SNameArr(0)) & "] ([Description], [ModelID], [Category1],[Category2],[Category3],[Category4],[Category5],[Category6],[Category7],[Category8],[Category9], [AllocAmount1], [AllocAmount2],[AllocAmount3],[AllocAmount4],[AllocAmount5],[AllocAmount6],[AllocAmount7],[AllocAmount8],[AllocAmount9])" & " VALUES ('" & IIf(PKG_or_NO = True, "", SqlQuote(NewDataSet8.Tables(0).Rows(itemCnt)("Description"))) & "'," & ListBox1.SelectedIndex + 1 & "," & CDec(Val(CatText(1).Text)) & ", " & CDec(Val(CatText(2).Text)) & ", " & CDec(Val(CatText(3).Text)) & ", " & CDec(Val(CatText(4).Text)) & ", " & CDec(Val(CatText(5).Text)) & ", " & CDec(Val(CatText(6).Text)) & ", " & CDec(Val(CatText(7).Text)) & ", " & CDec(Val(CatText(8).Text)) & ", " & CDec(Val(CatText(9).Text)) & ", 0,0,0,0,0,0,0,0,0)")
                End If
            Next
        End If
        ' Note: if alloc amounts are necessary and they were entered incorrectly
        ' then the seat seasons wont reflect the change until they reassign 
        ' them to the seats.
        ' 
        ' Finally, Save all the Category Title Info into the database
        ' regardless of wheter or not categories exist or not...
        saveCategoryNames()


        ' Reloading the selection rebuilds ListBox1 from the table, so the stale "#n" numbers are
        ' renumbered. It also selects the first line, and clearInput then blanks the amounts that
        ' selection loaded.
        ShowNamesList_SelectedIndexChanged(sender, e)
        ' and finally.... make him fill out the form anyway. 
        clearInput()
    End Sub

    ''' <summary>
    ''' Blanks the amount, allocation and add-description boxes. The category titles and
    ''' PrMDescModText are left as they are.
    ''' </summary>
    Sub clearInput()
        'Clean out the input fields...
        Dim itemCnt As Integer
        For itemCnt = 1 To 9
            CatText(itemCnt).Text = ""
            AllocAmountText(itemCnt).Text = ""
        Next itemCnt
        PrMDescAddText.Text = ""
        CatText(1).Focus()
    End Sub

    ''' <summary>
    ''' Builds a list line for a new model: "#" plus (count + 1), padded to 10 characters, then each
    ''' amount in a 15-character field. Blank or zero amounts show "0" and other text is kept as
    ''' typed. E.g. 12.5 and blank give "#3" + 8 spaces + "12.5" + 11 spaces + "0" + 14 spaces and
    ''' so on, 145 characters in all.
    ''' </summary>
    Sub CreateListBoxLine()
        Dim itemCnt As Integer
        Dim recString As String

        ' creates a line for the listbox display
        recString = "#" & CStr(ListBox1.Items.Count + 1)
        recString = recString & Space(8)
        For itemCnt = 1 To 9
            recString = recString & IIf(Val(CatText(itemCnt).Text) = 0, "0", CatText(itemCnt).Text)
            recString = recString & Space(30)
            ' Padding with 30 spaces and then cutting at 10 + k*15 ends field k at a fixed column.
            ' Text of 15 or more characters is cut, which leaves no space for the parser to stop
            ' at.
            recString = recString.Substring(0, 10 + (itemCnt * 15))
        Next itemCnt
        ListBox1.Items.Add(recString)
    End Sub

    ''' <summary>
    ''' Rebuilds the selected line in the same fixed-width layout as CreateListBoxLine, numbered
    ''' from the selected position.
    ''' </summary>
    Sub OverwriteListBoxLine()
        Dim itemCnt As Integer
        Dim recString As String

        recString = "#" & CStr(ListBox1.SelectedIndex + 1)
        recString = recString & Space(8)
        For itemCnt = 1 To 9
            recString = recString & IIf(Val(CatText(itemCnt).Text) = 0, "0", CatText(itemCnt).Text)
            recString = recString & Space(30)
            recString = recString.Substring(0, 10 + (itemCnt * 15))
        Next itemCnt
        ListBox1.Items(ListBox1.SelectedIndex) = recString
    End Sub

    ''' <summary>
    ''' Returns False at the first titled category whose allocation is blank or zero, after showing
    ''' a message and focusing that box. Untitled categories are not checked.
    ''' </summary>
    Function checkAllocBoxes() As Boolean
        checkAllocBoxes = True
        Dim aCnt As Integer
        For aCnt = 1 To 9
            If CatNameText(aCnt).Text <> "" And Val(AllocAmountText(aCnt).Text) = 0 Then
                MsgBox("You have forgotten to enter an Allocation value for the Category: '" & CatNameText(aCnt).Text & "'", MsgBoxStyle.Information, "Input Error")
                AllocAmountText(aCnt).Focus()
                checkAllocBoxes = False
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' The first loop rejects any amount without a title. The second loop only warns about a titled
    ''' category with a zero or blank amount: Yes moves on to the next category, and No focuses that
    ''' box and returns False. E.g. title "Balcony" with amount 0 asks once, and Yes still lets the
    ''' save go ahead.
    ''' </summary>
    Function checkCategoryInputs() As Boolean
        checkCategoryInputs = True
        Dim aCnt As Integer
        For aCnt = 1 To 9
            If Val(CatText(aCnt).Text) <> 0 And CatNameText(aCnt).Text = "" Then
                MsgBox("You have entered a Price for a category with out a title...", MsgBoxStyle.Information, "Input Error")
                CatNameText(aCnt).Focus()
                checkCategoryInputs = False
                Exit Function
            End If
        Next
        For aCnt = 1 To 9
            If CatNameText(aCnt).Text <> "" And Val(CatText(aCnt).Text) = 0 Then
                Dim promptMsg As DialogResult = MsgBox("You may have forgotten to enter a non-zero value for the Category: '" & CatNameText(aCnt).Text & "'" & vbCrLf & vbCrLf & "Click 'YES' to continue anyway...", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Input Error")
                If promptMsg = Windows.Forms.DialogResult.No Then
                    CatText(aCnt).Focus()
                    checkCategoryInputs = False
                    Exit For
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' With a single line, clicking it again does not change the index, so the click reloads that
    ''' line's values directly.
    ''' </summary>
    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        If ListBox1.Items.Count = 1 Then ListBox1_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

End Class
