' A form for building subscription packages: it creates named packages, attaches show performances
' to them, removes them, and opens the pricing forms for them. Load fills PKGList with package
' names and HiddenList with their PackageIDs at matching indexes, and fills showList with shows
' and SeatPlanList with each show's seat plan at matching indexes. Picking a show fills PerfList
' with its performances. Picking a package rebuilds TheList from its [Packages] rows. Each list
' entry puts a visible label first, then 200 spaces, then "|" and a key, so handlers split on "|"
' and trim to get names and IDs back. Performances can only join a package whose first listed show
' has the same seat plan.
Option Strict Off
Option Explicit On

Public Class frmMakePKG

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to the running instance in Load, so other code can reach the open form through the
    ''' class.
    ''' </summary>
    Public Shared form As frmMakePKG
    ''' <summary>
    ''' When True, showList_SelectedIndexChanged returns at once and leaves PerfList and the seat
    ''' plan selection unchanged.
    ''' </summary>
    Dim ignoreThis As Boolean
    ''' <summary>
    ''' Trimmed name of the selected show, used as the bracketed table name when its performances
    ''' are queried.
    ''' </summary>
    Dim thisShowsName As String
    ''' <summary>
    ''' Seat plan that a performance's show must share to join the current package. It is set on
    ''' load, on each show selection, after a package is created, and from the package's first show
    ''' in AddToPKG. Its "SC_PKG_" table is the one copied for a new package.
    ''' </summary>
    Dim theOrigPlanName As String

    Private Sub frmMakePKG_Load(ByVal sender As Object, _
              ByVal e As System.EventArgs) _
              Handles MyBase.Load

        form = Me
        Me.TheList.Items.Clear()
        Me.showList.Items.Clear()
        ' HiddenList is filled in step with PKGList below, so index n of HiddenList always holds
        ' the PackageID of the name at index n of PKGList.
        PKGList.Items.Clear()

        Dim x As Integer
        Dim z As String

        Dim thePKGDS As New DataSet
        ' Failures come back as a non-empty DBErrorString, not as exceptions; on an error, loading
        ' stops and the later lists stay empty.
        thePKGDS = theDBClass.getDataset(1, "PackageNames", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PackageNames Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        ' A Nothing result or an empty table adds no packages, and the form still opens.
        If thePKGDS Is Nothing Then
        ElseIf Not thePKGDS.Tables(0).Rows.Count = 0 Then
            For x = 0 To thePKGDS.Tables(0).Rows.Count - 1
                PKGList.Items.Add(thePKGDS.Tables(0).Rows(x)("PackageName"))
                HiddenList.Items.Add(thePKGDS.Tables(0).Rows(x)("PackageID"))
            Next
            thePKGDS.Clear()
            thePKGDS.Dispose()
            thePKGDS = New DataSet
        End If

        'this next bit makes the package add button available
        AddShowButn.Enabled = True
        If PKGList.Items.Count > 0 Then
            ' Setting the index raises PKGList_SelectedIndexChanged, which fills TheList for the
            ' first package.
            PKGList.SelectedIndex = 0
        End If

        thePKGDS = theDBClass.getDataset(1, "theShows", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving theShows Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If Not thePKGDS Is Nothing Then
            If Not thePKGDS.Tables(0).Rows.Count = 0 Then
                For x = 0 To thePKGDS.Tables(0).Rows.Count - 1
                    z = thePKGDS.Tables(0).Rows(x)("theShows")
                    ' Stored names end in "_0" or "_1". LastIndexOf cuts at the final underscore
                    ' only, so "Gala_Night_1" becomes "Gala_Night". The final character is kept
                    ' after "|" on the entry: "Gala_Night" + 200 spaces + "|1".
                    z = z.Substring(0, z.LastIndexOf("_")) 'cut out the _0 or _1 part (superceded or not)
                    showList.Items.Add(z & Space(200) & "|" & thePKGDS.Tables(0).Rows(x)("theShows").ToString.Substring(thePKGDS.Tables(0).Rows(x)("theShows").ToString.Length - 1))
                    ' SeatPlanList stays index-aligned with showList; the show selection and the
                    ' AddToPKG plan check look up plans by showList's index.
                    SeatPlanList.Items.Add(thePKGDS.Tables(0).Rows(x)("SeatPlanName"))
                Next
            End If
        End If
        If SeatPlanList.Items.Count > 0 Then
            ' Default reference plan before any show is picked: the first show's plan.
            theOrigPlanName = SeatPlanList.Items(0).ToString
        End If
        ' AddToPKG stays disabled unless at least one package exists to add to.
        AddToPKG.Enabled = False
        If PKGList.Items.Count > 0 Then
            PKGList.SelectedIndex = 0
            AddToPKG.Enabled = True
        End If
    End Sub

    Private Sub ExitButn_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
                               Handles ExitButn.Click

        ' Disposing closes the form; nothing pending is saved here.
        Me.Dispose()

    End Sub

    Private Sub showList_SelectedIndexChanged(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles showList.SelectedIndexChanged
        ' An early exit here also skips the seat plan sync below.
        If ignoreThis Then Exit Sub
        AddShowButn.Enabled = True
        RemoveShowButn.Enabled = True
        Dim tempArray() As String

        ' Keeps the seat plan list on the same index, so the selected show's plan becomes the
        ' reference plan.
        SeatPlanList.SelectedIndex = showList.SelectedIndex
        theOrigPlanName = SeatPlanList.SelectedItem.ToString
        Dim makeArray = showList.SelectedItem.ToString
        ' An entry "Hamlet" + spaces + "|0" splits into "Hamlet" and "0"; trimming drops the
        ' padding before the name is used as a table name.
        tempArray = makeArray.Split("|"c)
        tempArray(0) = tempArray(0).Trim
        thisShowsName = tempArray(0)

        Dim thePerfDS As New DataSet
        Dim i As Integer

        PerfList.Items.Clear()

        ' Each show has its own table of performances, read in date order.
        thePerfDS = theDBClass.getDatasetSubset(1, "Select [Performances], [PerfID], [GeneralAdmission] FROM [" & thisShowsName & "] ORDER BY [Performances]", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving data from " & thisShowsName & ": " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        If Not thePerfDS Is Nothing Then
            If Not thePerfDS.Tables(0).Rows.Count = 0 Then
                For i = 0 To thePerfDS.Tables(0).Rows.Count - 1
                    'don't add this GA
                    If Not thePerfDS.Tables(0).Rows(i)("GeneralAdmission") Then
                        ' Label is the day name, month abbreviation, day, year, two spaces and
                        ' 12-hour time, then padding and "|PerfID". AddToPKG's duplicate check
                        ' relies on this exact format.
                        PerfList.Items.Add(Format(thePerfDS.Tables(0).Rows(i)("Performances"), "ddd MMM dd, yyyy  hh:mm tt") & Space(200) & _
                            "|" & thePerfDS.Tables(0).Rows(i)("PerfID"))
                    End If
                Next
                thePerfDS.Clear()
                thePerfDS.Dispose()
            End If
        End If
        ' No performance starts selected, so the add buttons refuse until the user picks one.
        PerfList.SelectedIndex = -1
    End Sub

    Private Sub RemoveShowPerfButn_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles RemoveShowPerfButn.Click

        ' Nothing is selected in the package contents, so there is nothing to remove.
        If TheList.SelectedIndex = -1 Then Exit Sub

        Dim theShowName As String = TheList.Items(TheList.SelectedIndex).ToString

        ' TheList entries read "Show ~ date   |PerfID"; cutting one character before "~" drops the
        ' space added in " ~ ".
        theShowName = theShowName.Substring(0, theShowName.IndexOf("~") - 1) 'this is the show name

        Dim theShowPerf As String = TheList.Items(TheList.SelectedIndex).ToString
        Dim tempArray() As String 'something went meh here. splitting it in-line...
        Dim splitchar() As Char = {"|"c}
        ' Element 1 is the PerfID after the padding.
        tempArray = theShowPerf.Split(splitchar) 'array is now [0]:show name and [1]: perf ID

        ' Only the row matching this package, show and performance is deleted; quotes in the name
        ' are doubled for the SQL literal. HiddenList.SelectedItem holds the current package's ID
        ' because PKGList_SelectedIndexChanged keeps it aligned.
        theDBClass.doProjectExecute("DELETE FROM [Packages] WHERE [ShowName]='" & Replace(theShowName, "'", "''") & "' and [PackageID]=" & CInt(HiddenList.SelectedItem) & " and [PerfID]=" & CInt(tempArray(1)))
        ' The list is updated locally rather than reloaded from the database.
        TheList.Items.RemoveAt(TheList.SelectedIndex)
        MsgBox("The Show/Performance has been removed", , "Subscription Package Addition")
    End Sub

    Private Sub AddShowButn_Click(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) _
                          Handles AddShowButn.Click

        ' A show must be chosen and have performances loaded before a package can be created.
        If showList.Text = "" Then Exit Sub
        If PerfList.Items.Count = 0 Then Exit Sub

        'first, we check for double quote/single quote, comma, semi-colon, colon, slash, backslash, 
        'equal sign, ampersand, asterisk, hyphen, percent-sign, question mark, underscore
        'or none at all-- if any then...
        If NoneOfTheseChars(PKGList.Text) = False Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma}, ~ in the PACKAGE NAME", MsgBoxStyle.Information, "Sorry")
            PKGList.Focus()
            Exit Sub
        End If

        If PerfList.SelectedIndex = -1 Then
            MsgBox("Please select a performance...", , "Can not add a package without a performance!")
            Exit Sub
        End If

        Dim z As String

        ' The new package starts with empty contents; this happens before the checks, so a
        ' rejected name also leaves TheList cleared.
        TheList.Items.Clear()


        'the package name must NOT already exist as a package or as a show name
        Dim thePkgDS As New DataSet
        ' First uniqueness check: no existing package may have this name.
        thePkgDS = theDBClass.getDatasetSubset(1, "SELECT * FROM [PackageNames] WHERE [PackageName]='" & Replace(PKGList.Text, "'", "''") & "'", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PackageNames Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If Not thePkgDS Is Nothing Then
            If Not thePkgDS.Tables(0).Rows.Count = 0 Then
                MsgBox("A Package with that name already exists!", MsgBoxStyle.Critical, "Sorry")
                thePkgDS.Clear()
                thePkgDS.Dispose()
                Exit Sub
            End If
        End If
        thePkgDS = New DataSet
        ' Second check: the name may not equal a show's name either. Shows are stored with a
        ' suffix, so "Gala" is tested as both "Gala_1" and "Gala_0".
        thePkgDS = theDBClass.getDatasetSubset(1, "SELECT [showID] FROM [theShows] WHERE ([theShows]='" & Replace(PKGList.Text, "'", "''") & "_1' or [theShows]='" & Replace(PKGList.Text, "'", "''") & "_0')", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PackageNames Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If Not thePkgDS Is Nothing Then
            If Not thePkgDS.Tables(0).Rows.Count = 0 Then
                MsgBox("A Package (or Show) with that name already exists!", MsgBoxStyle.Critical, "Sorry")
                thePkgDS.Clear()
                thePkgDS.Dispose()
                Exit Sub
            End If
        End If

        ' If a new PACKAGE, first add the name to the Package Table and get the PackageID
        'add to [PackageNames] table: INSERT INTO [PackageNames] ([PackageName]) VALUES ('Package Name').. --this auto generates the new [PackageID].
        theDBClass.doProjectExecute("INSERT INTO [PackageNames] ([PackageName]) VALUES ('" & Replace(PKGList.Text, "'", "''") & "')")

        'now get this new ID (the autoNumber) from [PackageNames]
        thePkgDS = New DataSet
        thePkgDS = theDBClass.getDatasetSubset(1, "SELECT [PackageID] FROM [PackageNames] WHERE [PackageName]='" & Replace(PKGList.Text, "'", "''") & "'", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PackageNames Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        'Now put the show (w/ just the actual name NOT #_# on the ending) into the Packages table
        Dim theShowName = showList.SelectedItem.ToString 'this is the show name
        Dim tempArray() As String 'something went meh here. splitting it in-line...
        tempArray = theShowName.Split("|"c)
        tempArray(0) = tempArray(0).Trim

        z = PerfList.Items(PerfList.SelectedIndex).ToString
        Dim tempArray2() As String
        ' Element 1 of the performance entry is the PerfID.
        tempArray2 = z.Split("|"c)

        ' The membership row is written only if the new PackageID was found.
        If Not thePkgDS Is Nothing Then
            If Not thePkgDS.Tables(0).Rows.Count = 0 Then
                theDBClass.doProjectExecute("INSERT INTO [Packages] ([PackageID],[ShowName],[PerfID]) VALUES (" _
                                            & thePkgDS.Tables(0).Rows(0)("PackageID") & ",'" _
                                            & Replace(tempArray(0), "'", "''") & "'," _
                                            & CInt(tempArray2(1)) & ")")
            End If
        End If

        ' Records the chosen show's plan; its "SC_PKG_" table is the one copied below.
        theOrigPlanName = CStr(SeatPlanList.Items(showList.SelectedIndex))

        ' Name and ID are appended at the same index. Selecting the new entry raises
        ' PKGList_SelectedIndexChanged, which reloads TheList with the row just inserted.
        PKGList.Items.Add(PKGList.Text)
        HiddenList.Items.Add(thePkgDS.Tables(0).Rows(0)("PackageID"))
        PKGList.SelectedIndex = PKGList.Items.Count - 1

        'and we now have to clone the seat/price tables...
        'PackagesTable
        theDBClass.copyTableAndDataToNew("Projects\" & thisProject & ".mdb", "SC_PKG_" & theOrigPlanName, driveMap & "\Projects\" & thisProject & ".mdb", "PSC_" & PKGList.Text)
        theDBClass.copyTableAndDataToNew("Projects\" & thisProject & ".mdb", "PriceModels", driveMap & "\Projects\" & thisProject & ".mdb", "PriceModels_" & PKGList.Text)
        theDBClass.copyTableAndDataToNew("Projects\" & thisProject & ".mdb", "PrModelCategoryNames", driveMap & "\Projects\" & thisProject & ".mdb", "PrModelCategoryNames_" & PKGList.Text)

        MsgBox("A new package has been created and the Show/Performance has been added." & vbCrLf & vbCrLf & "You may now proceed to add additional performances.", MsgBoxStyle.Information, "New Subscription Package Created")
        PKGList.SelectedIndex = PKGList.Items.Count - 1
        AddToPKG.Enabled = True
        ' Further performances go through AddToPKG; the next show selection enables this button
        ' again.
        AddShowButn.Enabled = False
    End Sub

    Private Sub PKGList_SelectedIndexChanged(ByVal sender As Object, _
                                ByVal e As System.EventArgs) _
                                Handles PKGList.SelectedIndexChanged

        Dim x As Integer
        Dim thePkgDS As New DataSet
        Dim theMainDS As New DataSet

        ' An empty list has no package to show.
        If PKGList.Items.Count = 0 Then Exit Sub

        ' Keeps HiddenList's selection on the same index, so HiddenList.SelectedItem gives the
        ' current PackageID to the other handlers.
        HiddenList.SelectedIndex = PKGList.SelectedIndex
        TheList.Items.Clear()

        AddToPKG.Enabled = True

        ' All rows of this package; each names a show table and a PerfID.
        thePkgDS = theDBClass.getDatasetSubset(1, "SELECT * FROM [Packages] WHERE [PackageID]=" & CInt(HiddenList.SelectedItem), "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PACKAGEs Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        If Not thePkgDS Is Nothing Then
            If Not thePkgDS.Tables(0).Rows.Count = 0 Then
                ' A copy is looped over while each row's performance date is looked up.
                theMainDS = thePkgDS.Copy
                For x = 0 To theMainDS.Tables(0).Rows.Count - 1
                    Dim iDS As New DataSet
                    ' The date comes from the show's own table by PerfID. A row whose performance
                    ' is no longer found adds no entry and shows no message.
                    iDS = theDBClass.getDatasetSubset(1, "SELECT [Performances] FROM [" & theMainDS.Tables(0).Rows(x)("ShowName") & "] WHERE [PerfID]=" & theMainDS.Tables(0).Rows(x)("PerfID"), "")
                    If theDBClass.DBErrorString <> "" Then
                        MsgBox("There was an error retrieving this Packages Performances: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                        thePkgDS.Clear()
                        thePkgDS.Dispose()
                        Exit Sub
                    End If
                    If Not iDS Is Nothing Then
                        If Not iDS.Tables(0).Rows.Count = 0 Then
                            ' Builds "Show ~ date" + padding + "|PerfID", the same shape AddToPKG
                            ' appends and RemoveShowPerfButn parses.
                            TheList.Items.Add(theMainDS.Tables(0).Rows(x)("ShowName") & " ~ " & Format(iDS.Tables(0).Rows(0)("Performances"), "ddd MMM dd, yyyy  hh:mm tt") & Space(200) & "|" & theMainDS.Tables(0).Rows(x)("PerfID"))
                            iDS.Clear()
                            iDS.Dispose()
                        End If
                    End If
                Next
                theMainDS.Clear()
                theMainDS.Dispose()
                thePkgDS.Clear()
                thePkgDS.Dispose()
            End If
        End If
        If TheList.Items.Count > 0 Then
            ' The first entry is preselected, so Remove works without a click.
            TheList.SelectedIndex = 0
        End If

    End Sub

    Private Sub RemoveShowButn_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles RemoveShowButn.Click

        Dim iResult As DialogResult 'this is for the MsgBox

        ' Any answer other than No goes ahead with the removal.
        iResult = MsgBox("You are about to remove all references to: " & PKGList.Text & "...ARE YOU SURE?", _
                         MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "REMOVE A Subscription Package")

        If iResult = DialogResult.No Then
            Exit Sub
        End If

        ' Membership rows are deleted first, then the package name itself.
        theDBClass.doProjectExecute("DELETE FROM [Packages] WHERE [PackageID]=" & CInt(HiddenList.SelectedItem))
        theDBClass.doProjectExecute("DELETE FROM [PackageNames] WHERE [PackageID]=" & CInt(HiddenList.SelectedItem))

        'and remove the PackageModel,PSC and PrModelCategoryNames tables!
        theDBClass.doProjectExecute("DROP TABLE [PriceModels_" & PKGList.Text & "];")
        theDBClass.doProjectExecute("DROP TABLE [PSC_" & PKGList.Text & "];")
        theDBClass.doProjectExecute("DROP TABLE [PrModelCategoryNames_" & PKGList.Text & "];")

        ' HiddenList is trimmed first, while PKGList.SelectedIndex still points at the removed
        ' package, so the two lists stay aligned.
        HiddenList.Items.RemoveAt(PKGList.SelectedIndex)
        PKGList.Items.RemoveAt(PKGList.SelectedIndex)
        PKGList.Text = ""

        TheList.Items.Clear()
        If PKGList.Items.Count > 0 Then
            ' Selecting the first remaining package reloads TheList through
            ' PKGList_SelectedIndexChanged.
            PKGList.SelectedIndex = 0
        End If
        MsgBox("The package has been removed", , "Subsription Package Removed")
    End Sub

    Private Sub AddToPKG_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles AddToPKG.Click

        If PKGList.SelectedIndex = -1 Then
            MsgBox("Please select a Package (drop down the list to select)", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If showList.SelectedIndex = -1 Then
            MsgBox("Please select a Show to get the Performance list...", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If PerfList.SelectedIndex = -1 Then
            MsgBox("Please select a performance...", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        ' A package holds at most 25 performances, counted from TheList.
        If TheList.Items.Count >= 25 Then
            MsgBox("You have reached the '25 Performances / Package' Limit!", , "Sorry")
            Exit Sub
        End If

        Dim tempArray() As String
        Dim tempString As String

        'the same performance can not be added to the same package twice
        Dim i As Integer
        ' The text after "~", trimmed, is the full formatted date and time. It is compared with
        ' the same-length start of PerfList.Text, which uses the same format. So a performance at
        ' the same date and time as any listed entry, even of another show, is rejected.
        For i = 0 To TheList.Items.Count - 1
            tempString = TheList.Items(i).ToString
            tempString = tempString.Substring(tempString.IndexOf("~") + 1) 'this is the perf.
            tempArray = tempString.Split("|"c)
            tempArray(0) = tempArray(0).Trim
            If tempArray(0) = PerfList.Text.Substring(0, tempArray(0).Length) Then 'the idea is to cut off the time...
                MsgBox("This performance (" & tempArray(0) & ") is already part of this package.", MsgBoxStyle.Information, "Sorry")
                Exit Sub
            End If
        Next

        'the last seatplan added must match the current seatplan
        ' The reference is the seat plan of the package's first listed show.
        Dim firstShow As Integer = If(TheList.Items.Count = 0, -1, showList.FindString(TheList.Items(0).ToString.Split("~"c)(0).Trim & Space(200) & "|"))
        If firstShow <> -1 Then theOrigPlanName = CStr(SeatPlanList.Items(firstShow))
        ' Under Option Strict Off, the selected item is compared with the plan name as text.
        If Not SeatPlanList.SelectedItem = theOrigPlanName Then
            MsgBox("This show's SEAT PLAN does not match the first show added." & vbCrLf & vbCrLf & "You can not 'cross' seat plans!", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        'same plan, go ahead and add it...
        Dim tempStr = showList.SelectedItem.ToString 'this is the show name
        Dim tempArray2() As String
        tempArray2 = tempStr.Split("|"c)
        tempArray2(0) = tempArray2(0).Trim
        tempString = PerfList.SelectedItem.ToString
        tempArray = tempString.Split("|"c)
        ' The PackageID comes from HiddenList, the show name has its padding removed, and the
        ' PerfID comes after "|" in the performance entry.
        theDBClass.doProjectExecute("INSERT INTO [Packages] ([PackageID],[ShowName],[PerfID]) VALUES (" & CInt(HiddenList.SelectedItem) & ",'" & Replace(tempArray2(0), "'", "''") & "'," & CInt(tempArray(1)) & ")")

        ' PerfList.Text already holds the date, padding and "|PerfID", so this entry matches those
        ' built on load.
        TheList.Items.Add(tempArray2(0) & " ~ " & PerfList.Text)
        MsgBox("The Show/Performance has been added", MsgBoxStyle.Information, "Subscription Package Addition")
    End Sub

    Private Sub AssignPricesButn_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles AssignPricesButn.Click

        If Me.PKGList.Items.Count = 0 Then
            MsgBox("You must NAME this package...", MsgBoxStyle.Information, "Sorry")
            PKGList.Focus()
            Exit Sub
        End If
        ' Prices can be assigned only once the package has at least one performance.
        If Me.TheList.Items.Count = 0 Then
            MsgBox("You must ADD Shows and Performances to this package...", MsgBoxStyle.Information, "Sorry")
            showList.Focus()
            Exit Sub
        End If

        ' Shared flag set to True before the pricing form is created and shown.
        PKG_or_NO = True

        'Make the frmPriceModels Form... and set it up...
        Dim f4 As New frmPriceModels
        ' The form opens as an MDI child of frmMain.Form; the matching show is selected after Show
        ' so its list is already filled.
        f4.MdiParent = frmMain.Form
        f4.Show()

        'SET THE SHOW AS SELECTED...
        Dim theShowName = Me.showList.Text
        Dim tempArray() As String
        tempArray = theShowName.Split("|"c)
        ' Case is ignored: both sides are upper-cased, and the first ShowNamesList entry whose
        ' part before "|" matches is selected.
        tempArray(0) = tempArray(0).Trim.ToUpper

        Dim i As Integer
        Dim tempArray2() As String

        For i = 0 To f4.ShowNamesList.Items.Count - 1
            tempArray2 = f4.ShowNamesList.Items(i).ToString.Split("|"c)
            tempArray2(0) = tempArray2(0).Trim.ToUpper
            If tempArray(0) = tempArray2(0) Then
                f4.ShowNamesList.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    Private Sub AssignPrModelButn_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles AssignPrModelButn.Click

        If Me.PKGList.Text = "" Then
            MsgBox("Please select a Package...")
            PKGList.Focus()
            Exit Sub
        End If

        Dim counter As Integer
        'Make the frmAssignPR Form... and set it up...
        Dim f4 As New frmAssignPR
        f4.MdiParent = frmMain.Form
        ' Both shared flags are set before Show, so they are in place when the form loads.
        cameFromMenu = False
        PKG_or_NO = True
        f4.Show()

        'SET THE SHOW AS SELECTED...
        Dim theShowName = Me.PKGList.Text
        Dim tempArray() As String
        Dim tempArray2() As String

        ' The loop runs over as many indexes as PKGList has items. It compares the upper-cased
        ' package name with the part before "|" of each ShowNamesList entry and selects the first
        ' match.
        For counter = 0 To Me.PKGList.Items.Count - 1
            tempArray = f4.ShowNamesList.Items(counter).ToString.Split("|"c)
            tempArray(0) = tempArray(0).Trim.ToUpper
            tempArray2 = theShowName.Split("|"c)
            tempArray2(0) = tempArray2(0).Trim.ToUpper
            If tempArray2(0) = tempArray(0) Then
                f4.ShowNamesList.SelectedIndex = counter
                Exit For
            End If
        Next
    End Sub

End Class
