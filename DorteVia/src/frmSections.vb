''' <summary>
''' Maintains the TheaterSections table: it lists every section and lets the user add, rename or
''' delete one. loadList packs each row into a single list string: the description, 100 spaces, a
''' pipe, then the SectionID. The delete, update and double-click handlers split that string on the
''' pipe to get back the ID or the text. Double-clicking an entry copies its description into
''' SectionMODText and enables the update and delete buttons. Each successful change reloads the
''' list from the database.
''' </summary>
Public Class frmSections
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to the open instance in Load and reset to Nothing by the exit button, so other classes
    ''' can reach this form while it is open.
    ''' </summary>
    Public Shared Form As frmSections

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#End Region

    Private Sub frmSections_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'make this visible to other classes
        Form = Me
        'populate the list box
        loadList()

    End Sub

    Private Sub loadList()
        Dim i As Integer
        Dim myds As New DataSet

        ' Clear the list
        sectionList.Items.Clear()

        ' The whole table is reread on every call, so the list shows the result of each add,
        ' update or delete. If Nothing comes back, the list stays empty.
        myds = theDBClass.getMT_ProjectTbl("SELECT * FROM TheaterSections")

        If Not myds Is Nothing Then

            For i = 0 To myds.Tables(0).Rows.Count - 1

                ' For example, "Balcony" with SectionID 3 becomes "Balcony", 100 spaces, then
                ' "|3". The padding pushes the ID out of view, and splitting on the pipe gives the
                ' padded text in x(0) and "3" in x(1).
                sectionList.Items.Add(myds.Tables(0).Rows(i).Item("SectionDesc") & Space(100) & "|" & myds.Tables(0).Rows(i).Item("SectionID"))


            Next
        End If

        ' Keeps a selection in place after each reload. When the table is empty, nothing is
        ' selected.
        If sectionList.Items.Count > 0 Then
            sectionList.SelectedIndex = 0
        End If

    End Sub

    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        Me.Dispose()
        Form = Nothing
    End Sub


    Private Sub DelSecButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelSecButn.Click
        If sectionList.SelectedItem Is Nothing Then Exit Sub

        ' MsgBoxResult and DialogResult share the same numeric values for Yes and No, so the cast
        ' result can be compared with DialogResult.No.
        Dim answer As System.Windows.Forms.DialogResult = CType(MsgBox("You are about to remove all references to this section name: " & sectionList.SelectedItem & "...ARE YOU SURE?", MsgBoxStyle.YesNo, "REMOVE A SECTION NAME"), System.Windows.Forms.DialogResult)
        If answer = System.Windows.Forms.DialogResult.No Then Exit Sub

        Dim str As String
        Dim x() As String

        'get the ID for the section name
        str = sectionList.SelectedItem.ToString()

        ' x(1) is the SectionID, which goes into the DELETE statement unquoted as a number.
        x = str.Split("|"c)

        'execute the delete query
        If Not theDBClass.doMTProjectExecute("DELETE FROM [TheaterSections] WHERE [SectionID]=" & x(1)) Then
            MsgBox("There was a problem removing this section: " & theDBClass.DBErrorString, MsgBoxStyle.OkOnly, "REMOVE A SECTION NAME")
            Exit Sub
        End If

        'reload the list
        loadList()
        ' Both boxes are cleared because either may still hold text tied to the deleted section.
        SectionMODText.Text = ""
        NewText.Text = ""

    End Sub

    Private Sub ADDSecButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADDSecButn.Click

        If NewText.Text = "" Then
            MsgBox("Please enter a SECTION NAME", MsgBoxStyle.OkOnly, "ADD A SECTION NAME")
            NewText.Focus()

            Exit Sub
        End If

        'check for invalid characters
        If Not DorteViaMODULE.NoneOfTheseChars(NewText.Text) Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the  SECTION NAME", MsgBoxStyle.Information, "Sorry")
            NewText.Focus()
            Exit Sub
        End If


        'execute the insert query
        If Not theDBClass.doMTProjectExecute("INSERT INTO TheaterSections ([SectionDesc]) VALUES ('" & NewText.Text.Replace("'", "''") & "')") Then
            MsgBox("There was a problem adding this section: " & theDBClass.DBErrorString, MsgBoxStyle.OkOnly, "REMOVE A SECTION NAME")
            Exit Sub
        End If

        'reload the list
        loadList()
        NewText.Text = ""
    End Sub

    ''' <summary>
    ''' The update targets whichever list entry is selected at click time and gives it the text from
    ''' SectionMODText.
    ''' </summary>
    Private Sub UpdateSecButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateSecButn.Click
        'if nothing has been entered, simply exit

        If SectionMODText.Text = "" Then
            Exit Sub
        End If
        'check for invalid characters
        If Not DorteViaMODULE.NoneOfTheseChars(SectionMODText.Text) Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the  SECTION NAME", MsgBoxStyle.Information, "Sorry")
            NewText.Focus()
            Exit Sub
        End If
        Dim str As String
        Dim x() As String

        'get the ID for the section name
        str = sectionList.SelectedItem.ToString()

        x = str.Split("|"c)

        'execute the update command
        If Not theDBClass.doMTProjectExecute("UPDATE [TheaterSections] SET [SectionDesc]='" & SectionMODText.Text.Replace("'", "''") & "' WHERE [SectionID]=" & x(1)) Then
            MsgBox("There was a problem adding this section: " & theDBClass.DBErrorString, MsgBoxStyle.OkOnly, "REMOVE A SECTION NAME")
            Exit Sub
        End If

        'reload the list
        loadList()
        ' Cleared only after a successful update. On failure the typed text remains so the user
        ' can retry.
        SectionMODText.Text = ""

    End Sub

    Private Sub sectionList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sectionList.DoubleClick
        Dim str As String
        Dim x() As String

        If sectionList.SelectedItem Is Nothing Then Exit Sub

        'get the selected value
        str = sectionList.SelectedItem.ToString()
        x = str.Split("|"c)

        'load the selected item text into the change box
        Me.SectionMODText.Text = x(0).Trim
        'enable the change button
        SectionMODText.Enabled = True
        UpdateSecButn.Enabled = True
        DelSecButn.Enabled = True


    End Sub


End Class
