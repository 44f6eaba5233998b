Public Class frmMediaSource
    Inherits System.Windows.Forms.Form
    Public Shared Form As frmMediaSource

    Private GridText() As TextBox
    Private oldIndex, thisIndex As Integer

    Private Sub frmMediaSource_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form = Me
        Dim n, ind As Integer
        Dim got10 As Boolean
        ReDim GridText(0)
        GridText(0) = GridText0
        GridText(0).Visible = True
        GridText(0).Left = GridText0.Left
        GridText(0).Width = GridText0.Width
        GridText(0).Tag = 0
        AddHandler GridText(0).Click, AddressOf GridText_Click
        AddHandler GridText(0).KeyPress, AddressOf GridText_KeyPress
        ' Slots 0-9 are the heading boxes in Panel2 and 10-109 are the 10 x 10 data boxes in
        ' Panel1. A data box index is row*10 + column, with rows 1-10 and columns 0-9, so row 3,
        ' column 4 is index 34.
        ReDim Preserve GridText(109)
        'set up blue textboxes for top headings of cell matrix
        For n = 1 To 9
            GridText(n) = New TextBox
            GridText(n).Top = GridText0.Top
            GridText(n).Width = GridText0.Width
            GridText(n).Font = GridText0.Font
            ' The 2 pixel gap spaces the headings evenly. With a width of 95 and a left of 8,
            ' heading 3 sits at 8 + 3*97 = 299.
            GridText(n).Left = GridText(0).Left + n * (GridText0.Width + 2)
            GridText(n).Tag = n
            AddHandler GridText(n).Click, AddressOf GridText_Click
            AddHandler GridText(n).KeyPress, AddressOf GridText_KeyPress
            Panel2.Controls.Add(GridText(n))
        Next n
        'set up the remainder of the text boxes - actual data input section of matrix
        Dim boxIndex As Integer = 10
        For n = 1 To 10
            For ind = 1 To 10
                'first set up grid array variables so they work
                GridText(boxIndex) = New TextBox
                ' The row pitch is 31 pixels, so row 10 sits at a top of 283. That fits inside
                ' Panel1, which is 317 high.
                GridText(boxIndex).Top = ((n - 1) * 31) + 4
                GridText(boxIndex).Width = GridText0.Width
                GridText(boxIndex).Font = GridText0.Font
                GridText(boxIndex).Left = GridText(0).Left + (ind - 1) * (GridText0.Width + 2)
                'set colors and initial state
                GridText(boxIndex).BackColor = Color.LightBlue
                GridText(boxIndex).ForeColor = Color.Yellow
                ' Tag holds the array index. The Click and KeyPress handlers read it back to find
                ' which box fired.
                GridText(boxIndex).Tag = boxIndex
                AddHandler GridText(boxIndex).Click, AddressOf GridText_Click
                AddHandler GridText(boxIndex).KeyPress, AddressOf GridText_KeyPress
                Panel1.Controls.Add(GridText(boxIndex))
                boxIndex = boxIndex + 1
            Next ind 'next box
        Next n

        'retrieve data
        Dim Dset As New DataSet
        ' The table normally holds 11 rows. Row 0 fills the headings and rows 1-10 fill the
        ' data rows, matched by position in [ID] order.
        Dset = theDBClass.getDatasetSubset(1, "SELECT * FROM [MediaSources] ORDER BY [ID]", "")
        'display form
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the MEDIA_SOURCES: " & theDBClass.DBErrorString, vbInformation, "Sorry")
            Exit Sub
        ElseIf Not Dset Is Nothing AndAlso Dset.Tables(0).Rows.Count <> 0 Then 'we found it... populate the grid
            For n = 0 To 9
                GridText(n).Text = Dset.Tables(0).Rows(0).Item("MediaSource" & n + 1)
            Next n
            For n = 1 To Math.Min(10, Dset.Tables(0).Rows.Count - 1)
                For ind = 0 To 9
                    GridText((n * 10) + ind).Text = Dset.Tables(0).Rows(n).Item("MediaSource" & (ind + 1))
                    ' got10 is set on the first pass, so only box 10 is ever tested. If box 10 is
                    ' empty, oldIndex stays 0.
                    If Not got10 Then 'asign values for the current selection
                        got10 = True
                        If GridText((n * 10) + ind).Text <> "" Then 'set the traversal values
                            GridText((n * 10) + ind).BackColor = Color.Yellow
                            GridText((n * 10) + ind).ForeColor = Color.LightBlue
                            oldIndex = (n * 10) + ind
                        End If
                    End If
                Next ind
            Next n
            'dispose of unused values
            Dset.Clear()
            Dset.Dispose()
            Dset = Nothing
        Else
            MsgBox("There does not appear to be a Media Source Matrix in this project... ", vbInformation, "Sorry")
            Exit Sub
        End If
    End Sub

    Private Sub DoneButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoneButn.Click 'quit
        Dispose()
        Form = Nothing
    End Sub

    Public Sub GridText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        thisIndex = sender.tag
        ' Heading boxes never take the highlight.
        If thisIndex < 10 Then Exit Sub
        'actual grid text selection  -- get it and change color
        'turn off old entry
        GridText(oldIndex).BackColor = Color.LightBlue
        GridText(oldIndex).ForeColor = Color.Yellow
        'turn on new entry
        If GridText(thisIndex).Text <> "" Then
            GridText(thisIndex).BackColor = Color.Yellow
            GridText(thisIndex).ForeColor = Color.LightBlue
            oldIndex = thisIndex
        End If
    End Sub

    Public Sub GridText_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        thisIndex = sender.tag
        If e.KeyChar = Chr(13) Then  'user pressed enter - advance to the next input cell
            'disable the current textbox
            GridText(thisIndex).BackColor = Color.LightBlue
            GridText(thisIndex).ForeColor = Color.Yellow
            'find the next textbox
            'set focus to the appropriate next text (textbox)
            Select Case thisIndex
                Case 0 To 8
                    GridText(thisIndex + 1).Focus()
                Case 9
                    GridText(10).Focus()
                Case 100
                    thisIndex = 11
                    GridText(thisIndex).Focus()
                Case 109  'bottom right corner of the array
                    thisIndex = 10
                    GridText(thisIndex).Focus()
                Case Else
                    thisIndex = thisIndex + 10
                    ' The bottom-row cells 101-108 land here. For example 105 + 10 = 115, and 115
                    ' Mod 100 + 1 = 16, which is the top of the next column.
                    If thisIndex > 110 Then thisIndex = (thisIndex Mod 100) + 1
                    GridText(thisIndex).Focus()
            End Select
            If GridText(thisIndex).Text <> "" Then
                GridText(thisIndex).BackColor = Color.Yellow
                GridText(thisIndex).ForeColor = Color.LightBlue
                oldIndex = thisIndex
            End If
            ' Marking Enter handled stops it reaching the TextBox.
            e.Handled = True
        End If
    End Sub

    Private Sub preFilledButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles preFilledButn.Click
        'preload the input form with a preset from another project
        'get the chosen database as a dataset and remap the items into the current form
TryAgain:
        OpenFileDialog1.Title = "Load this Martix from Another Project..."
        ' The ShowDialog result is ignored, so Cancel is detected by FileName still being empty
        ' after this reset.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Project Databases (*.mdb)|*.mdb"
        OpenFileDialog1.InitialDirectory = driveMap & "\Projects"
        OpenFileDialog1.ShowDialog()

        If OpenFileDialog1.FileName = "" Then 'they pressed cancel.. get out
            Exit Sub
        Else
            'check to see if it's a Project database
            If UCase(OpenFileDialog1.FileName.Substring(OpenFileDialog1.FileName.Length - 4)) <> ".MDB" Then
                MsgBox("This does not appear to be a Project Database file... Please try again.", MsgBoxStyle.Critical, "Sorry")
                ' This loops back to the dialog until the user cancels or picks a valid file.
                GoTo TryAgain
            ElseIf OpenFileDialog1.FileName.Replace("/", "\").IndexOf(driveMap.Replace("/", "\") & "\Projects") = -1 Then 'if this project isn't in the ZALVINIA\Projects folder
                MsgBox("The project must be selected from the ZALVINIA \Projects Folder... Please try again.", MsgBoxStyle.Critical, "Sorry")
                GoTo TryAgain
            End If
        End If

        'retrieve the project's media source records
        Dim Dset As New DataSet
        Dim fle As String = OpenFileDialog1.FileName.Replace("/", "\")
        ' This keeps the path from "Projects" on. For example "P:\Projects\Alpha\alpha.mdb"
        ' becomes "Projects\Alpha\alpha.mdb".
        fle = fle.Substring(fle.LastIndexOf("\Projects") + 1)
        Dset = theDBClass.getGlbDataset(fle, "SELECT * FROM [MediaSources] ORDER BY [ID]")
        'display form
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the MEDIA_SOURCES: " & theDBClass.DBErrorString, vbInformation, "Sorry")
            Exit Sub
        ElseIf Not Dset Is Nothing AndAlso Dset.Tables(0).Rows.Count <> 0 Then 'we found it... populate the grid
            Dim n, ind As Integer
            For n = 0 To 9
                GridText(n).Text = Dset.Tables(0).Rows(0).Item("MediaSource" & n + 1)
            Next n
            For n = 1 To 10
                For ind = 0 To 9
                    ' This only fills the boxes. Nothing is written to this project until Save
                    ' Matrix is pressed.
                    GridText((n * 10) + ind).Text = Dset.Tables(0).Rows(n).Item("MediaSource" & (ind + 1))
                Next ind
            Next n
            'dispose of unused values
            Dset.Clear()
            Dset.Dispose()
            Dset = Nothing
        Else
            MsgBox("There does not appear to be a Media Source Matrix in this project... ", MsgBoxStyle.Critical, "Sorry")
            Exit Sub
        End If
    End Sub

    Private Sub UpdateButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButn.Click
        'update or add the entry
        Dim n, ind As Integer
        Dim Dset As New DataSet
        Dim cmd As OleDb.OleDbCommand
        ' The dataset is used only to choose between updating and inserting.
        Dset = theDBClass.getDatasetSubset(1, "SELECT * FROM [MediaSources] ORDER BY [ID]", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the MEDIA_SOURCES: " & theDBClass.DBErrorString, vbInformation, "Sorry")
            Exit Sub
        ElseIf Not Dset Is Nothing AndAlso Dset.Tables(0).Rows.Count <> 0 Then 'we found it... update the record
            ' OleDb binds "?" placeholders by position. The parameters below must be added in the
            ' same column order as the placeholders.
            Dim Sqq As String = "UPDATE [MediaSources] SET "
            For n = 0 To 9
                Sqq = Sqq & "[MediaSource" & (n + 1) & "]= ?" & IIf(n = 9, "", ", ")
            Next n
            ' Loading maps rows by position in [ID] order, and saving targets the [ID] of the row
            ' at the same position.
            Sqq = Sqq & " WHERE [ID]=" & Dset.Tables(0).Rows(0).Item("ID")
            cmd = New OleDb.OleDbCommand(Sqq, theDBClass.ProjectDBConn)
            For n = 0 To 9
                cmd.Parameters.AddWithValue("?", GridText(n).Text)
            Next n
            Try
                ' Each row is its own command. If a later row fails, the rows before it stay
                ' written.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("There was an error updating the MEDIA_SOURCES: " & ex.Message, vbInformation, "Sorry")
                Exit Sub
            End Try
            For n = 1 To 10
                Sqq = "UPDATE [MediaSources] SET "
                For ind = 0 To 9
                    Sqq = Sqq & "[MediaSource" & ind + 1 & "]= ?, "
                Next ind
                ' This drops the trailing ", " left by the loop.
                Sqq = Sqq.Substring(0, Sqq.Length - 2)
                Sqq = Sqq & " WHERE [ID]=" & If(n < Dset.Tables(0).Rows.Count, Dset.Tables(0).Rows(n).Item("ID"), n + 1)
                cmd = New OleDb.OleDbCommand(Sqq, theDBClass.ProjectDBConn)
                For ind = 0 To 9
                    cmd.Parameters.AddWithValue("?", GridText((n * 10) + ind).Text)
                Next ind
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("There was an error updating the MEDIA_SOURCES: " & ex.Message, vbInformation, "Sorry")
                    Exit Sub
                End Try
            Next n
            'dispose of unused values
            Dset.Clear()
            Dset.Dispose()
            Dset = Nothing
        Else  'we need to add the record
            'create the SQL command string
            Dim Sqq As String = "INSERT INTO [MediaSources] ("
            For n = 0 To 9
                Sqq = Sqq & "[MediaSource" & (n + 1) & IIf(n = 9, "]", "], ")
            Next n
            'now add the value placeholders and complete the paren
            Sqq = Sqq & ") VALUES ("
            For n = 0 To 9
                Sqq = Sqq & "?" & IIf(n = 9, ")", ", ")
            Next n
            cmd = New OleDb.OleDbCommand(Sqq, theDBClass.ProjectDBConn)
            For n = 0 To 9
                cmd.Parameters.AddWithValue("?", GridText(n).Text)
            Next n
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("There was an error updating the MEDIA_SOURCES: " & ex.Message, vbInformation, "Sorry")
                Exit Sub
            End Try
            'sequentially enter the remainder of the lists
            For n = 1 To 10
                'create the SQL command string
                Sqq = "INSERT INTO [MediaSources] ("
                For ind = 0 To 9
                    Sqq = Sqq & "[MediaSource" & (ind + 1) & IIf(ind <> 9, "], ", "]")
                Next ind
                'now add the value placeholders and complete the paren
                Sqq = Sqq & ") VALUES ("
                For ind = 0 To 9
                    Sqq = Sqq & "?" & IIf(ind = 9, ")", ", ")
                Next ind
                cmd = New OleDb.OleDbCommand(Sqq, theDBClass.ProjectDBConn)
                For ind = 0 To 9
                    cmd.Parameters.AddWithValue("?", GridText((n * 10) + ind).Text)
                Next ind
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("There was an error updating the MEDIA_SOURCES: " & ex.Message, vbInformation, "Sorry")
                    Exit Sub
                End Try
            Next n
        End If
        MsgBox("Media Source Matrix Saved... ", vbInformation, "Matrix Saved")
        'done
    End Sub

End Class
