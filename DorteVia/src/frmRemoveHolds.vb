''' <summary>
''' Lists seat holds (rows with PurchCategory -9) across show performances and lets the user clear
''' the checked ones. On load, show names from TheSHOWS lead to each show's performances, and each
''' performance's SC_ table is searched for holds; each hold becomes one checked-list line, with the
''' show name added to HiddenList at the same index. OK rebuilds each table name from HiddenList and
''' the PerfID after the "|" in the line, then resets PurchCategory to 0 for that KnownAs. OK and
''' Cancel both re-enable the main menu item before closing.
''' </summary>
Public Class frmRemoveHolds

    Private Sub NoneButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoneButn.Click
        Dim i As Integer
        For i = 0 To ListBox.Items.Count - 1
            ListBox.SetItemChecked(i, False)
        Next i
    End Sub

    Private Sub ALLButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ALLButn.Click
        Dim i As Integer
        For i = 0 To ListBox.Items.Count - 1
            ListBox.SetItemChecked(i, True)
        Next i
    End Sub

    Private Sub frmRemoveHolds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, j, k As Integer
        Dim ds As New DataSet

        ' In LIKE the underscore matches any single character, so this skips every name of two or
        ' more characters that ends in 0.
        ds = theDBClass.getDataset(1, "TheSHOWS", "Where TheShows not like '%_0'")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving theSHOWS: " + theDBClass.DBErrorString, MsgBoxStyle.Critical, "Sorry")
            Exit Sub
        End If

        Dim shownum, tablename, linestr As String
        Dim dbclass1, dbclass2 As New DBClass
        Dim dsinside As DataSet
        Dim ds2 As DataSet

        For i = 0 To ds.Tables(0).Rows.Count - 1
            shownum = ds.Tables.Item(0).Rows(i).Item("TheShows").ToString()
            ' Drops the last underscore and everything after it, so "Gala_1" becomes "Gala".
            shownum = shownum.Substring(0, shownum.LastIndexOf("_"))
            dsinside = New DataSet
            ' Doubling "]" keeps the show name valid inside the bracket-quoted table identifier.
            dsinside = dbclass1.getDatasetSubset(1, "SELECT [PerfID], [Performances] FROM [" & shownum.Replace("]", "]]") & "]", "")
            If dbclass1.DBErrorString <> "" Then
                MsgBox("There was an error retrieving a PERFID: " + dbclass1.DBErrorString, MsgBoxStyle.Critical, "Sorry")
                ds.Dispose()
                ds = Nothing
                dbclass1 = Nothing
                dbclass2 = Nothing
                Exit Sub
            End If
            If Not dsinside Is Nothing Then
                For j = 0 To dsinside.Tables(0).Rows.Count - 1
                    ' For show "Gala" and PerfID 3 this gives "SC_Gala_3", the table OKButn_Click
                    ' rebuilds later.
                    tablename = "SC_" + shownum + "_" & dsinside.Tables(0).Rows(j).Item("PerfID")
                    ds2 = New DataSet
                    ds2 = dbclass2.getDatasetSubset(1, "SELECT [KnownAs] FROM [" + tablename.Replace("]", "]]") + "] WHERE [PurchCategory]=-9", "")
                    If dbclass2.DBErrorString <> "" Then
                        MsgBox("There was an error retrieving a TEMP HOLDs: " + dbclass2.DBErrorString, MsgBoxStyle.Critical, "Sorry")
                        ds.Dispose()
                        ds = Nothing
                        dsinside.Dispose()
                        dsinside = Nothing
                        dbclass1 = Nothing
                        dbclass2 = Nothing
                        Exit Sub
                    End If
                    If ds2 Is Nothing Then
                    ElseIf ds2.Tables(0).Rows.Count = 0 Then
                    Else
                        For k = 0 To ds2.Tables(0).Rows.Count - 1
                            ' HiddenList stays index-aligned with ListBox because the visible line
                            ' truncates the show name to 17 characters, and OK needs the full
                            ' name.
                            HiddenList.Items.Add(shownum)
                            linestr = shownum.Substring(0, IIf(shownum.Length > 17, 17, shownum.Length))
                            ' Pads the show column so the performance text starts at index 18.
                            linestr = linestr & Space(18 - Len(linestr))
                            linestr = linestr & dsinside.Tables(0).Rows(j).Item("Performances")
                            ' Pads or cuts the line to exactly 57 characters so KnownAs always
                            ' starts at index 57, where OK reads it back.
                            linestr = Microsoft.VisualBasic.Left(linestr & Space(57), 57)
                            linestr = linestr & ds2.Tables(0).Rows(k).Item("KnownAs")
                            ' The 100 spaces push the "|PerfID" suffix out of view; OK splits on
                            ' "|" to recover it.
                            linestr = linestr & Space(100) & "|" & dsinside.Tables(0).Rows(j).Item("PerfID")
                            ListBox.Items.Add(linestr)
                        Next k
                        ds2.Dispose()
                        ds2 = Nothing
                    End If
                Next j
                dsinside.Dispose()
                dsinside = Nothing
            End If
        Next i
        ds.Dispose()
        ds = Nothing
        dbclass1 = Nothing
        dbclass2 = Nothing

    End Sub

    Private Sub CancelButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButn.Click
        ' The main menu item is re-enabled on both close paths so the form can be opened again.
        frmMain.Form.MenuItem1.Enabled = True
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub OKButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButn.Click
        Dim i As Integer
        Dim j As Boolean
        Dim tableName, PerfID, TheString As String
        Dim arr() As String
        j = False
        For i = 0 To ListBox.Items.Count - 1
            If ListBox.GetItemCheckState(i) = CheckState.Checked Then
                tableName = Me.HiddenList.Items.Item(i).ToString
                TheString = ListBox.Items.Item(i).ToString
                Dim sep(0) As Char
                sep(0) = "|"
                arr = TheString.Split(sep)
                tableName = "SC_" + tableName + "_" + arr(1)

                ' Despite its name, PerfID here receives the KnownAs text: everything from index
                ' 57 up to the "|", trimmed of the padding.
                PerfID = arr(0).Substring(57).Trim
                ' Only this KnownAs's rows still at -9 are reset, and single quotes are doubled
                ' for the SQL literal.
                theDBClass.doProjectExecute("UPDATE [" + tableName.Replace("]", "]]") + "] SET [PurchCategory]=0 WHERE [PurchCategory]=-9 and [KnownAs]='" + PerfID.Replace("'", "''") + "'")
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error clearing a TEMP HOLD: " + theDBClass.DBErrorString, MsgBoxStyle.Critical, "Sorry")
                    ' Updates already run for earlier checked lines stay applied, and the form
                    ' stays open.
                    Exit Sub
                End If
                j = True
            End If
        Next i
        ' The confirmation appears only if at least one update ran.
        If j Then
            MsgBox("The seats were cleared.", MsgBoxStyle.Information, "Action Complete")
        End If
        frmMain.Form.MenuItem1.Enabled = True
        Me.Close()
        Me.Dispose()
    End Sub
End Class
