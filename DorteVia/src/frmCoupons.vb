' Maintains discount coupons for the current project in a shared Coupons database and links each
' coupon to chosen performances of a show. Every list item stores its display text, 100 padding
' spaces, a "|" and a record ID, and handlers parse the ID back out of the text after the last
' "|". fillListbox fills the coupon list for the selected filter. Picking a show loads its
' performances, and picking a coupon fills the editor fields and highlights that coupon's
' performances for the current show. The add, update, remove, activate and delete buttons write
' through theDBClass, then reload the lists so the highlighting matches the database again.
Option Strict Off
Option Explicit On 

Imports System.Data.OleDb
Imports System.io

Partial Public Class frmCoupons

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Re-enables the first menu item on the main form, then closes and disposes this form.
    ''' </summary>
    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        frmMain.Form.MenuItem1.Enabled = True
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the show list and the "applies to" choices, then loads the coupon list with
    ''' fillListbox. If the shows cannot be read or none exist, both group boxes are disabled and
    ''' the coupon list is not loaded.
    ''' </summary>
    Private Sub frmCoupons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ms As String, s1 As String, i As Integer
        Dim ds As New DataSet
        Dim theCurSym As String

        ' get the current currency symbol
        '
        theCurSym = theDBClass.GetCurrencySymbol
        ' The currency symbol appears beside the amount field and is also the prefix that marks a
        ' fixed-amount coupon value when one is saved or read back.
        DollarSign.Text = theCurSym
        '

        ds = theDBClass.getDataset(1, "theShows", "")
        ' The error string is checked before the Nothing test, so a failed query reports its error
        ' instead of claiming there are no shows.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the SHOWS: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            Exit Sub
        End If
        If ds Is Nothing Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            MsgBox("There are no SHOWS in this project.", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        For i = 0 To ds.Tables(0).Rows.Count - 1
            s1 = ds.Tables(0).Rows(i)("theShows")
            ' Drops the last two characters of the stored show name. The trimmed name is later
            ' used as a table name in ShowList_SelectedIndexChanged, so it must match that table
            ' exactly.
            s1 = s1.Substring(0, s1.Length - 2)
            ' The padding keeps the ID out of view. The show name is recovered as the text before
            ' the first "|", trimmed, and the ID as the text after the last "|", so a show name
            ' containing "|" would break both.
            s1 = s1 & Space(100) & "|" & ds.Tables(0).Rows(i)("ShowID")
            ShowList.Items.Add(s1)
        Next
        ds.Clear()
        ds.Dispose()

        ' The order matters: index 0 is TICKET and index 1 is SALE, and
        ' ListBox1_SelectedIndexChanged picks the index from the stored text.
        AppliesTo.Items.Add("TICKET")
        AppliesTo.Items.Add("SALE")
        AppliesTo.SelectedIndex = 0

        Call fillListbox()

    End Sub

    ''' <summary>
    ''' Reloads the coupon list for the chosen radio button and sets up DeactivateButn to match.
    ''' Performance highlighting is cleared first because it belongs to the coupon that was selected
    ''' before the reload.
    ''' </summary>
    Private Sub fillListbox()
        Dim i As Integer, s1 As String
        Dim ds As New DataSet
        Dim cmnd As String

        Me.ListBox1.Items.Clear()

        ' de-select allt he Performiances
        '
        For i = 0 To PerfList.Items.Count - 1
            PerfList.SetSelected(i, False)
        Next

        ' The first button lists active coupons that have not expired. The second lists inactive
        ' coupons whatever their date. The third lists expired coupons whatever their active flag.
        ' Every query is limited to rows whose Project is the current project name plus ".mdb".
        If ActiveOpt1.Checked = True Then

            ' The current time is written as an Access date literal between # signs in invariant
            ' month/day/year form, so the comparison does not depend on the machine's regional
            ' date settings.
            ds = theDBClass.getGlbDataset("\MT_DBases\Coupons.mdb", _
                                                "Select * FROM [theCoupons] WHERE [CouponActive]=True and #" & Now.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "# < [couponExpires] and [Project]='" & thisProject & ".mdb'")
            DeactivateButn.Enabled = True
            ' The button caption is the only thing DeactivateButn_Click reads to decide whether to
            ' set couponActive to True or False, so these strings must match the text tested
            ' there.
            DeactivateButn.Text = "Deactivate Selections"

        ElseIf ActiveOpt2.Checked = True Then

            ds = theDBClass.getGlbDataset("\MT_DBases\Coupons.mdb", _
                                                "Select * FROM [theCoupons] WHERE [CouponActive]=False and [Project]='" & thisProject & ".mdb'")
            DeactivateButn.Enabled = True
            DeactivateButn.Text = "Activate Selections"

        Else

            ' Expired coupons can be neither activated nor deactivated from this view.
            DeactivateButn.Enabled = False

            ds = theDBClass.getGlbDataset("\MT_DBases\Coupons.mdb", _
                                                "Select * FROM [theCoupons] WHERE #" & Now.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "# > [couponExpires] and [Project]='" & thisProject & ".mdb'")
        End If

        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the DISCOUNT CODES: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If

        ' A Nothing result leaves the list empty. An error has already been reported above.
        If ds Is Nothing Then Exit Sub

        For i = 0 To ds.Tables(0).Rows.Count - 1

            ' Shows the code, expiry and stored value, where the value carries its "%" or currency
            ' prefix. The couponID is appended after the "|" for later lookups.
            s1 = "NUMBER: " & ds.Tables(0).Rows(i)("couponNumber") & "  EXPIRES: " & ds.Tables(0).Rows(i)("couponExpires") & _
                "  VALUE: " & ds.Tables(0).Rows(i)("couponValue")
            s1 = s1 & Space(100) & "|" & ds.Tables(0).Rows(i)("couponID")
            ListBox1.Items.Add(s1)

        Next
        ds.Clear()
        ds.Dispose()

    End Sub

    ''' <summary>
    ''' Shows the currency sign for a fixed-amount discount and the percent sign otherwise. The same
    ''' toggle runs when ListBox1_SelectedIndexChanged sets AmountOpt1 from a stored value.
    ''' </summary>
    Private Sub AmountOpt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmountOpt1.CheckedChanged
        If AmountOpt1.Checked = True Then
            PercentSign.Visible = False
            DollarSign.Visible = True
        Else
            PercentSign.Visible = True
            DollarSign.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' All three filter radio buttons share this handler, so changing the filter reloads the coupon
    ''' list.
    ''' </summary>
    Private Sub ActiveOpt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ActiveOpt1.CheckedChanged, ActiveOpt2.CheckedChanged, ActiveOpt3.CheckedChanged

        Call fillListbox()
    End Sub

    Private Sub RefreshButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButn.Click
        Call fillListbox()
    End Sub

    ''' <summary>
    ''' Loads the performances of the chosen show. If a coupon is also selected, it selects exactly
    ''' those performances already linked to that coupon. The add, update and remove handlers also
    ''' call this to redraw the selection after writing.
    ''' </summary>
    Private Sub ShowList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowList.SelectedIndexChanged
        Dim i As Integer, s1 As String
        Dim ds As New DataSet

        PerfList.Items.Clear()

        ' The show's performances live in a table named after the show, and that name is taken
        ' from the list text before the "|".
        ds = theDBClass.getDatasetSubset(1, "SELECT Performances, perfID FROM [" & _
                                                ShowList.Text.Substring(0, ShowList.Text.IndexOf("|")).Trim & "] ORDER BY performances", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving this Show's Performances: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If

        If ds Is Nothing Then Exit Sub


        For i = 0 To ds.Tables(0).Rows.Count - 1
            ' Each performance date is shown with weekday, month, day and 12-hour time, for
            ' example "Friday March 07, 08:00 PM", followed by the hidden perfID.
            s1 = Format(ds.Tables(0).Rows(i)("Performances"), "dddd MMMM dd, hh:mm tt")
            s1 = s1 & Space(100) & "|" & ds.Tables(0).Rows(i)("PerfID")
            PerfList.Items.Add(s1)
        Next
        ds.Clear()
        ds.Dispose()

        ' Highlighting needs a selected coupon. Without one, every performance stays unselected.
        If ListBox1.Items.Count > 0 Then
            If ListBox1.SelectedIndex <> -1 Then

                ' highlight / reset all the show's performances that are used in the
                ' selected Discount Code
                '
                For i = 0 To PerfList.Items.Count - 1
                    ds = New DataSet

                    Dim strSQL As String
                    ' A performance counts as linked when a thePerfs row matches all three IDs:
                    ' show, coupon and performance.
                    strSQL = "SELECT * FROM thePerfs WHERE [showID]=" & ShowList.Text.Substring(ShowList.Text.LastIndexOf("|") + 1) & " and couponID=" & _
                        ListBox1.Text.Substring(ListBox1.Text.LastIndexOf("|") + 1) & " and [PerfID]= " & PerfList.Items(i).Substring(PerfList.Items(i).LastIndexOf("|") + 1)

                    ds = theDBClass.getGlbDataset("\MT_DBases\Coupons.mdb", strSQL)

                    ' Each item is cleared before it is tested, so performances linked to a
                    ' previously chosen coupon do not stay selected.
                    PerfList.SetSelected(i, False)
                    If Not ds Is Nothing Then
                        If ds.Tables(0).Rows.Count <> 0 Then
                            PerfList.SetSelected(i, True)
                        End If
                    End If

                    ' The dataset can be Nothing when the query fails, so the cleanup error is
                    ' ignored and the loop goes on.
                    Try
                        ds.Clear()
                        ds.Dispose()
                    Catch ex As Exception
                    End Try
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the chosen coupon's stored fields into the editor, then re-marks which of the current
    ''' show's performances belong to it.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim i As Integer
        Dim ds As New DataSet

        Dim strSQL As String
        strSQL = "SELECT * FROM theCoupons WHERE [couponID]=" & ListBox1.Text.Substring(ListBox1.Text.LastIndexOf("|") + 1)

        ds = theDBClass.getGlbDataset("\MT_DBases\Coupons.mdb", strSQL)

        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count <> 0 Then

                ExpiresText.Text = ds.Tables(0).Rows(0)("CouponExpires")

                ' The stored value is a one-character prefix followed by the number. For example,
                ' "%15" puts "15" in the amount box, and "$5" with "$" as the currency symbol puts
                ' "5".
                DiscAmountText.Text = ds.Tables(0).Rows(0)("CouponValue").ToString.Substring(1)

                AmountOpt1.Checked = False
                ' Fixed-amount mode is chosen only when the prefix equals the current currency
                ' symbol. Any other prefix, such as "%", leaves percent mode selected.
                If ds.Tables(0).Rows(0)("CouponValue").ToString.Substring(0, 1) = theDBClass.GetCurrencySymbol Then AmountOpt1.Checked = True

                AppliesTo.SelectedIndex = 0
                ' Any couponApplys text other than SALE falls back to TICKET.
                If ds.Tables(0).Rows(0)("couponApplys").ToString = "SALE" Then AppliesTo.SelectedIndex = 1

                CodeNametext.Text = ds.Tables(0).Rows(0)("couponNumber")

                Try
                    ds.Clear()
                    ds.Dispose()
                Catch ex As Exception
                End Try
            End If
        End If

        ' highief/ reset all the show's performances that are used in the
        ' selected Discount Code
        '
        For i = 0 To PerfList.Items.Count - 1
            ' Same matching rule as in ShowList_SelectedIndexChanged: one thePerfs lookup per
            ' listed performance, selecting it when a row exists.
            ds = New DataSet

            strSQL = "SELECT * FROM thePerfs WHERE [showID]=" & ShowList.Text.Substring(ShowList.Text.LastIndexOf("|") + 1) & " and couponID=" & _
                     ListBox1.Text.Substring(ListBox1.Text.LastIndexOf("|") + 1) & " and [PerfID]= " & PerfList.Items(i).Substring(PerfList.Items(i).LastIndexOf("|") + 1)

            ds = theDBClass.getGlbDataset("\MT_DBases\Coupons.mdb", strSQL)

            PerfList.SetSelected(i, False)
            If Not ds Is Nothing Then
                If ds.Tables(0).Rows.Count <> 0 Then
                    PerfList.SetSelected(i, True)
                End If
            End If

            Try
                ds.Clear()
                ds.Dispose()
            Catch ex As Exception
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Flips the active flag of one coupon. The new value depends on the button caption set by
    ''' fillListbox. The list is then reloaded, so the coupon moves out of the current filter.
    ''' </summary>
    Private Sub DeactivateButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeactivateButn.Click
        Dim i As Integer
        For i = 0 To ListBox1.Items.Count - 1
            ' SelectedIndex is the first selected coupon, and Exit For stops after it, so one
            ' coupon is updated per click.
            If ListBox1.SelectedIndex = i Then
                If DeactivateButn.Text = "Activate Selections" Then
                    If Not theDBClass.doExecute("\MT_Dbases\Coupons.mdb", _
                                                "UPDATE [theCoupons] SET [couponActive]=" & True & " WHERE [couponID]=" & _
                                                ListBox1.Items(i).ToString.Substring(ListBox1.Items(i).ToString.LastIndexOf("|") + 1)) Then
                        MsgBox("There was an error updating this Discount Code: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                    End If
                Else
                    If Not theDBClass.doExecute("\MT_Dbases\Coupons.mdb", _
                                                "UPDATE [theCoupons] SET [couponActive]=" & False & " WHERE [couponID]=" & _
                                                ListBox1.Items(i).ToString.Substring(ListBox1.Items(i).ToString.LastIndexOf("|") + 1)) Then
                        MsgBox("There was an error updating this Discount Code: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                    End If
                End If
                Exit For
            End If
        Next
        Call fillListbox()
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the first selected coupon's row and then its performance links,
    ''' and reloads the list. If the coupon delete fails, its links are left in place.
    ''' </summary>
    Private Sub DeleteButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButn.Click
        Dim i As Integer
        Dim answer As DialogResult
        answer = MsgBox("This will permanently remove the selected discount coupon from the Database..." & vbCrLf & vbCrLf & _
                   "Click 'OK' to continue... 'CANCEL' otherwise", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "Are You Sure?")
        ' Only Cancel aborts. Any other result of the OK/Cancel box carries on with the delete.
        If answer = DialogResult.Cancel Then Exit Sub
        For i = 0 To ListBox1.Items.Count - 1
            If ListBox1.SelectedIndex = i Then
                If Not theDBClass.doExecute("\MT_Dbases\Coupons.mdb", "DELETE * FROM [theCoupons] WHERE [couponID]=" & _
                                             ListBox1.Items(i).ToString.Substring(ListBox1.Items(i).ToString.LastIndexOf("|") + 1)) Then
                    MsgBox("There was an error deleting this Discount Code: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                    Exit For
                End If
                ' This runs only once the coupon row has been deleted, so its performance rows
                ' are removed together with the coupon.
                If Not theDBClass.doExecute("\MT_Dbases\Coupons.mdb", "DELETE * FROM [thePerfs] WHERE [couponID]=" & _
                                             ListBox1.Items(i).ToString.Substring(ListBox1.Items(i).ToString.LastIndexOf("|") + 1)) Then
                    MsgBox("There was an error deleting the performances from this Discount Code: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                End If
                Exit For
            End If
        Next
        Call fillListbox()
    End Sub


    ''' <summary>
    ''' Checks the editor input, refuses a code name already used in this project, inserts the
    ''' coupon as active, reads back its couponID, and links every selected performance of the
    ''' current show to it.
    ''' </summary>
    Private Sub AddNewCodeButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewCodeButn.Click
        Dim i As Integer, j As Integer, ms As String, thisCode As Integer
        Dim ds As DataSet, answer As DialogResult

        If CodeNametext.Text = "" Then
            MsgBox("Please enter a Discount Code (name)...", MsgBoxStyle.Exclamation, "Sorry")
            CodeNametext.Focus()
            Exit Sub
        End If

        answer = MsgBox("This will add a *new* discount code consisting of the currently selected performances in the currently selected Show..." & vbCrLf & vbCrLf & _
                         "Click 'Yes' to continue.", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, "Add New Code")
        If answer <> DialogResult.Yes Then Exit Sub

        ' When nothing is selected, SelectedIndex is -1, no index matches, and the loop ends with
        ' i equal to the item count. For example, with 3 items i ends at 3 and the message is
        ' shown.
        For i = 0 To PerfList.Items.Count - 1
            If PerfList.SelectedIndex = i Then Exit For
        Next
        If i = PerfList.Items.Count Then
            MsgBox("Please select one or more Performances...", MsgBoxStyle.Exclamation, "Sorry")
            PerfList.Focus()
            Exit Sub
        End If

        If Not IsDate(ExpiresText.Text) Then
            MsgBox("The Expiration Date appears malformed...", MsgBoxStyle.Exclamation, "Sorry")
            ExpiresText.Focus()
            Exit Sub
        End If

        If AmountOpt2.Checked = True Then
            ' Val reads the leading number of the text, so "abc" gives 0. A percentage must be
            ' from 1 to 100, and an amount must be above 0. For example, "150" fails as a
            ' percentage but passes as an amount.
            If Val(DiscAmountText.Text) < 1 Or Val(DiscAmountText.Text) > 100 Then
                MsgBox("The coupon's discount percentage appears malformed...", MsgBoxStyle.Exclamation, "Sorry")
                DiscAmountText.Focus()
                Exit Sub
            End If
        Else
            If Val(DiscAmountText.Text) <= 0 Then
                MsgBox("The coupon's discount amount appears malformed...", MsgBoxStyle.Exclamation, "Sorry")
                DiscAmountText.Focus()
                Exit Sub
            End If
        End If

        If ShowList.SelectedIndex = -1 Then
            MsgBox("Please select a SHOW to with which to associate this coupon...", MsgBoxStyle.Exclamation, "Sorry")
            ShowList.Focus()
            Exit Sub
        End If

        ' make sure code isn't already there
        '
        ds = New DataSet
        ' Single quotes are doubled so a code name containing an apostrophe stays one SQL string
        ' literal. Duplicates are checked within the current project only.
        ms = "SELECT * FROM [theCoupons] WHERE [couponNumber] = '" & Replace(CodeNametext.Text, "'", "''") & "' and [Project]='" & thisProject & ".mdb'"

        ds = theDBClass.getGlbDataset("\MT_Dbases\Coupons.mdb", ms)

        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                MsgBox("This coupon number: " & CodeNametext.Text & " already exists..." & vbCrLf & vbCrLf & _
                       "Please choose another number, or use the 'UPDATE' button to add this show and performances to this Coupon.", _
                       MsgBoxStyle.Exclamation, "Sorry")
                CodeNametext.Focus()
                ds.Clear()
                ds.Dispose()
                Exit Sub
            End If
        End If

        ' Add this code
        '
        ms = "INSERT INTO [theCoupons] ([couponNumber], [couponValue], [couponExpires], [couponApplys], [Project], [couponActive]) VALUES ('" & _
             Replace(CodeNametext.Text, "'", "''") & "', '" & IIf(AmountOpt1.Checked = True, theDBClass.GetCurrencySymbol, "%") & _
             Replace(DiscAmountText.Text, "'", "''") & "', #" & ExpiresText.Text & "#, '" & AppliesTo.Text & "', '" & thisProject & ".mdb', " & _
             CStr(True) & ")"

        ' The stored value is the prefix followed by the amount text, for example "%" and "10"
        ' giving "%10", which is the form ListBox1_SelectedIndexChanged splits apart again. The
        ' expiry text goes into an Access # date literal as typed.
        If Not theDBClass.doExecute("\MT_Dbases\Coupons.mdb", ms) Then
            MsgBox("There was an error adding this Discount Code: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If

        ' The dataset may be Nothing or already disposed by the duplicate check, so any cleanup
        ' error is ignored.
        Try
            ds.Clear()
            ds.Dispose()
        Catch ex As Exception
        End Try

        ' get the couponcode just entered so as to avoid a passing zero in case
        ' the indexing of this table gets messed up;
        ' this will zer if not found
        '
        ms = "SELECT * FROM [theCoupons] WHERE [couponNumber] = '" & Replace(CodeNametext.Text, "'", "''") & "' and [Project]='" & thisProject & ".mdb'"

        ' The couponID comes from reading back the row by code name and project. That pair was
        ' just shown to be unique, so the first row is the new coupon.
        ds = theDBClass.getGlbDataset("\MT_Dbases\Coupons.mdb", ms)

        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                thisCode = ds.Tables(0).Rows(0)("couponID")

                ds.Clear()
                ds.Dispose()
            End If
        End If

        ' Iterate thru the performance listbox and save
        ' marked performance occurence in the ThePerfs table
        '
        For i = 0 To PerfList.Items.Count - 1
            ' Unselecting the matched item makes SelectedIndex move to the next selected item,
            ' which has a higher index. A later pass of the loop then matches it, so every
            ' selected performance is processed in one sweep. For example, with items 1 and 4
            ' selected, i=1 inserts item 1 and clears it, SelectedIndex becomes 4, and i=4 inserts
            ' item 4.
            If PerfList.SelectedIndex = i Then

                If Not theDBClass.doExecute("\MT_Dbases\Coupons.mdb", "INSERT INTO [thePerfs] ([couponID], [showID], [perfID]) VALUES (" & _
                                            thisCode & ", " & ShowList.Text.Substring(ShowList.Text.LastIndexOf("|") + 1) & "," & _
                                            PerfList.Items(i).Substring(PerfList.Items(i).LastIndexOf("|") + 1) & ")") Then

                    MsgBox("There was an error adding performaces to this Discount Code: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                End If

                PerfList.SetSelected(i, False)
            End If
        Next

        ' The coupon list and the performance highlighting are both rebuilt, so the new coupon and
        ' its links appear from the database.
        Call fillListbox()
        Call ShowList_SelectedIndexChanged(sender, e)

        MsgBox("Discount Code: " & CodeNametext.Text & " has been added.", MsgBoxStyle.Information, "Add Successful")

    End Sub

    ''' <summary>
    ''' Replaces the selected coupon's links for the current show with the performances now
    ''' selected. Existing links for that show are deleted first, and a failed delete stops the
    ''' handler before anything is inserted. Links to other shows are left untouched.
    ''' </summary>
    Private Sub AddToCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToCode.Click
        Dim i As Integer, j As Integer, ms As String, thisCode As Integer
        Dim answer As DialogResult

        answer = MsgBox("This will add the selected additional performances in the currently selected Show to this code..." & vbCrLf & vbCrLf & _
                         "Click 'Yes' to continue.", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, _
                         "Add Additional Performances to Code")
        If answer <> DialogResult.Yes Then Exit Sub

        For i = 0 To PerfList.Items.Count - 1
            If PerfList.SelectedIndex = i Then Exit For
        Next
        If i = PerfList.Items.Count Then
            MsgBox("Please select one or more Performances...", MsgBoxStyle.Exclamation, "Sorry")
            PerfList.Focus()
            Exit Sub
        End If

        If ListBox1.SelectedIndex = -1 Then
            MsgBox("Please select one of the Discount Codes, on left side, to update...", MsgBoxStyle.Exclamation, "Sorry")
            ListBox1.Focus()
            Exit Sub
        End If

        ' The coupon ID is parsed from the list text after the last "|". CInt fails if that text
        ' is not a number.
        thisCode = CInt(ListBox1.SelectedItem.ToString.Substring(ListBox1.SelectedItem.ToString.LastIndexOf("|") + 1))

        ' First delete all previous entries
        ' for this code in the thePerfs table
        '
        If Not theDBClass.doExecute("\MT_Dbases\Coupons.mdb", "DELETE * FROM [thePerfs] WHERE [couponID]=" & thisCode & _
                                    " and [ShowID]=" & ShowList.Text.Substring(ShowList.Text.LastIndexOf("|") + 1)) Then
            MsgBox("There was an error updating/deleting performances from this Discount Code: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If


        ' Iterate thru the perofrmance listbox and save
        ' marked performance occurences  in the ThePerfs table
        '
        For i = 0 To PerfList.Items.Count - 1
            ' Same deselect-as-you-go sweep as in AddNewCodeButn_Click, so each selected
            ' performance gets one new link row.
            If PerfList.SelectedIndex = i Then

                If Not theDBClass.doExecute("\MT_Dbases\Coupons.mdb", "INSERT INTO [thePerfs] ([couponID], [showID], [perfID]) VALUES (" & _
                                             thisCode & ", " & ShowList.Text.Substring(ShowList.Text.LastIndexOf("|") + 1) & "," & _
                                             PerfList.Items(i).Substring(PerfList.Items(i).LastIndexOf("|") + 1) & ")") Then

                    MsgBox("There was an error adding the performaces to this Discount Code: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                End If

                PerfList.SetSelected(i, False)
            End If
        Next

        ' Redraws the highlighting from the database, so the performances shown as selected are
        ' the ones the coupon now covers.
        Call ShowList_SelectedIndexChanged(sender, e)

        MsgBox("Discount Code: " & CodeNametext.Text & " has been updated.", MsgBoxStyle.Information, "Update Successful")

    End Sub

    ''' <summary>
    ''' Deletes only the links between the selected coupon and the selected performances of the
    ''' current show. Other links and the coupon row remain.
    ''' </summary>
    Private Sub RemovePerfsButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemovePerfsButn.Click
        Dim i As Integer, j As Integer, ms As String, thisCode As Integer
        Dim answer As DialogResult

        answer = MsgBox("This will remove the selected performances from this code..." & vbCrLf & vbCrLf & _
                         "Click 'Yes' to continue.", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, _
                         "Add Additional Performances to Code")
        If answer <> DialogResult.Yes Then Exit Sub

        For i = 0 To PerfList.Items.Count - 1
            If PerfList.SelectedIndex = i Then Exit For
        Next
        If i = PerfList.Items.Count Then
            MsgBox("Please select one or more Performances...", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, "Sorry")
            PerfList.Focus()
            Exit Sub
        End If

        If ListBox1.SelectedIndex = -1 Then
            MsgBox("Please select one of the Discount Codes, on left side, to update...", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, "Sorry")
            ListBox1.Focus()
            Exit Sub
        End If

        thisCode = CInt(ListBox1.SelectedItem.ToString.Substring(ListBox1.SelectedItem.ToString.LastIndexOf("|") + 1))

        ' Iterate thru the perofrmance listbox and delete
        ' marked performance occurences from the ThePerfs table
        '
        For i = 0 To PerfList.Items.Count - 1
            ' Each matched item is unselected after its delete, which lets SelectedIndex step to
            ' the next selected performance, as in the add handlers.
            If PerfList.SelectedIndex = i Then

                If Not theDBClass.doExecute("\MT_Dbases\Coupons.mdb", "DELETE * FROM [thePerfs] WHERE [couponID]=" & thisCode & _
                                             " and [showID]=" & ShowList.Text.Substring(ShowList.Text.LastIndexOf("|") + 1) & _
                                             " and [perfID]=" & PerfList.Items(i).Substring(PerfList.Items(i).LastIndexOf("|") + 1)) Then
                    MsgBox("There was an error deleting performances from this Discount Code: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                End If

                PerfList.SetSelected(i, False)
            End If
        Next

        ' Re-reading the performances clears the removed ones from the highlighting and keeps the
        ' remaining links selected.
        Call ShowList_SelectedIndexChanged(sender, e)

        MsgBox("Discount Code: " & CodeNametext.Text & " has been updated.", MsgBoxStyle.Information, "Update Successful")

    End Sub

End Class
