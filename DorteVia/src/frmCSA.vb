''' <summary>
''' Edits the list of comp seat categories and the single on/off setting kept in the CSA table,
''' using theDBClass queries and commands. On load the form stores itself in the shared Form field,
''' reads the setting into two check controls kept in opposite states, and then fills the list. Add
''' and delete each run one command and then rebuild the list from the database. Each list entry
''' carries its category ID after a pipe, which delete splits back out. Update replaces the whole
''' CSA table with one row.
''' </summary>
Public Class frmCSA
    ''' <summary>
    ''' Set on load and reset to Nothing on exit, so it refers to this form only while it is open.
    ''' </summary>
    Public Shared Form As frmCSA

    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        Me.Dispose()
        ' Clearing the shared reference after disposal keeps Form from pointing at a disposed
        ' instance.
        frmCSA.Form = Nothing
    End Sub

    Private Sub frmCSA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmCSA.Form = Me

        Dim theDataset As New DataSet
        theDataset = theDBClass.getDatasetSubset(1, "SELECT * FROM CSA", "")
        ' A Nothing dataset is treated as the CSA table being absent, so the category group is
        ' disabled and the list is never loaded.
        If theDataset Is Nothing Then
            MsgBox("This Project has not been updated to contain the 'Comp Seat Categories' feature, please contact Example Software, Inc. at 555.010.0100", MsgBoxStyle.Information, "Sorry")
            GroupBox1.Enabled = False
            Exit Sub
        End If

        ' Disabled is the default. It changes only when at least one CSA row exists and the first
        ' row's useCSA is true, and any further rows are ignored.
        FDisabled.Checked = True : FEnabled.Checked = False
        ' check the USECSA
        If theDataset.Tables(0).Rows.Count > 0 AndAlso CBool(theDataset.Tables(0).Rows(0).Item("useCSA")) Then
            FDisabled.Checked = False : FEnabled.Checked = True
        End If

        theDataset.Dispose() : theDataset = Nothing
        refreshList()
    End Sub

    Private Sub refreshList()
        CSList.Items.Clear()
        ' get a dataset
        Dim theDataset As New DataSet
        theDataset = theDBClass.getDatasetSubset(1, "SELECT * FROM [CSCategories] order by CSCategories", "")
        If theDataset Is Nothing Then
            Exit Sub
        End If
        For lnCtr As Integer = 0 To theDataset.Tables(0).Rows.Count - 1
            ' Each item is the name, 100 spaces, a pipe and then CSCatID, which sets the ID far to
            ' the right of the name. DelButn splits on the pipe to recover the ID.
            CSList.Items.Add(theDataset.Tables(0).Rows(lnCtr).Item("CSCategories") & Space(100) & "|" & theDataset.Tables(0).Rows(lnCtr).Item("CSCatID"))
        Next
        theDataset.Dispose() : theDataset = Nothing
    End Sub

    Private Sub DelButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelButn.Click
        If CSList.SelectedItem Is Nothing Then Exit Sub
        Dim theValue As String = CSList.SelectedItem.ToString
        Dim results As DialogResult
        ' s(0) is the padded name, trimmed for the prompt, and s(1) is the ID. For example, "Box"
        ' plus spaces plus "|7" deletes CSCatID 7.
        Dim s() As String = theValue.Split("|"c)

        ' MsgBoxResult and DialogResult share values for Yes and No, so the cast keeps the answer.
        results = CType(MsgBox("You are about to remove this COMP SEAT Category: " & s(0).Trim & "...ARE YOU SURE?", MsgBoxStyle.YesNo, "REMOVE A SECTION NAME"), DialogResult)
        If results = DialogResult.No Then Exit Sub
        If theDBClass.doProjectExecute("DELETE FROM CSCategories WHERE [CSCatID]=" & CLng(s(1))) = False Then
            MsgBox("There was an error removing this category: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
        End If
        ' The list is rebuilt even when the delete fails.
        refreshList()
    End Sub

    Private Sub AddButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButn.Click
        If CatText.Text = "" Then
            MsgBox("Please enter a COMP SEAT Category Name", , "ADD A COMP SEAT Category")
            CatText.Focus()
            Exit Sub
        End If

        If NoneOfTheseChars(CatText.Text) = False Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the Category NAME", MsgBoxStyle.Information, "Sorry")
            CatText.Focus()
            Exit Sub
        End If

        ' Single quotes are doubled so the name stays inside the quoted SQL literal. For example,
        ' O'Neil is sent as 'O''Neil'.
        If theDBClass.doProjectExecute("INSERT INTO CSCategories ([CSCategories]) VALUES ('" & CatText.Text.Replace("'", "''") & "')") = False Then
            MsgBox("There was a problem adding this Category: " & theDBClass.DBErrorString, , "ADD A CATEGORY NAME")
            Exit Sub
        End If
        refreshList()

    End Sub

    Private Sub FEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FEnabled.Click
        ' Each click handler sets both controls, so exactly one is checked.
        FDisabled.Checked = False : FEnabled.Checked = True
    End Sub

    Private Sub FDisabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FDisabled.Click
        FDisabled.Checked = True : FEnabled.Checked = False
    End Sub

    Private Sub UpdateButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButn.Click

        ' All CSA rows are deleted before a single row is inserted, so the first row that load
        ' reads is the only row. If the insert then fails, the table is left empty, which load
        ' treats as disabled.
        If theDBClass.doProjectExecute("DELETE FROM CSA") = False Then
            MsgBox("There was a problem deleting the USE_CSA: " & theDBClass.DBErrorString, , "ADD A CATEGORY NAME")
            Exit Sub
        End If
        If FEnabled.Checked = True Then
            ' CStr(True) yields "True", which goes into the SQL text unquoted. The two branches
            ' differ only in this literal.
            If theDBClass.doProjectExecute("INSERT INTO CSA ([useCSA]) VALUES (" & CStr(True) & ")") = False Then
                MsgBox("There was a problem inserting the USE_CSA: " & theDBClass.DBErrorString, , "ADD A CATEGORY NAME")
                Exit Sub
            End If
        Else
            If theDBClass.doProjectExecute("INSERT INTO CSA ([useCSA]) VALUES (" & CStr(False) & ")") = False Then
                MsgBox("There was a problem inserting the USE_CSA: " & theDBClass.DBErrorString, , "ADD A CATEGORY NAME")
                Exit Sub
            End If
        End If
        MsgBox("Update Succeeded!", MsgBoxStyle.Information, "COMP SEAT Catgeory Update")

    End Sub
End Class
