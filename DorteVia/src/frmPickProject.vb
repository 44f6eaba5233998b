' Lets the user pick a project database from the Projects folder under driveMap and makes it the
' current project. Load lists each .mdb file by its bare name. OK, or a double-click, stores the
' choice in thisProject, updates the main window and reconnects theDBClass to that file. It then
' enables the seat plan menus only if the SeatPlans table can be queried.
Imports VB = Microsoft.VisualBasic

Public Class frmPickProject

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmPickProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim tempArray() As String
        Dim i As Integer
        Dim number As Integer

        tempArray = System.IO.Directory.GetFiles(DorteViaMODULE.driveMap & "\Projects\", "*.mdb")
        For i = 0 To UBound(tempArray)
            ' Keeps the text after the last slash or backslash, then drops the last four
            ' characters (the .mdb extension), so Projects\Alpha.mdb becomes Alpha.
            number = tempArray(i).LastIndexOfAny("\/".ToCharArray())
            tempArray(i) = tempArray(i).Substring(number + 1)
            tempArray(i) = tempArray(i).Substring(0, tempArray(i).Length - 4)
            ListBox1.Items.Add(tempArray(i))
        Next
        If ListBox1.Items.Count > 0 Then
            ListBox1.SelectedIndex = 0
        End If

    End Sub

    Private Sub CancelButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButn.Click

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub OKButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButn.Click

        ' With nothing selected, the form stays open and no state changes.
        If ListBox1.SelectedIndex <> -1 Then

            frmMain.Form.Text = "Ticket Selling Software - " & ListBox1.Items(ListBox1.SelectedIndex)
            thisProject = ListBox1.Items(ListBox1.SelectedIndex)
            frmMain.Form.mnuShows.Enabled = True

        Else
            Exit Sub
        End If

        'Reconnect Directly to this PROJECTS.MDB file 
        theDBClass.ProjectDBConnect(thisProject & ".mdb")

        ' Edit Plan is disabled before the test, so a failed SeatPlans query, whether reported
        ' through DBErrorString or an exception, leaves it off.
        frmMain.Form.mnuEditPlan.Enabled = False
        Try
            Dim theSeatPlanTbl As New System.Data.DataSet
            theSeatPlanTbl = theDBClass.getMT_ProjectTbl("SELECT * FROM SeatPlans")
            If theDBClass.DBErrorString = "" Then
                frmMain.Form.mnuNewProject.Enabled = True
                frmMain.Form.mnuEditPlan.Enabled = True
                theSeatPlanTbl?.Clear()
                theSeatPlanTbl?.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick

        OKButn_Click(sender, e)

    End Sub
End Class
