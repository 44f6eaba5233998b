Imports DorteVia

''' <summary>Seat plans: the wizard frmMakeSC (new and edit), Theater Sections and Comp Seat Categories.</summary>
Public Class SeatPlanTests
    Implements IClassFixture(Of DorteViaData)

    ' Shown once (splash, grace key): MDI children load only in a shown main window.
    Private Shared window As frmMain

    Public Sub New(ByVal data As DorteViaData)
        If window Is Nothing Then
            window = New frmMain()
            Dialogs.Run(Sub() window.Show())
        End If
        frmMain.Form = window
        theDBClass.doMTProjectExecute("DELETE FROM SeatPlans")
    End Sub

    ''' <summary>Points at the seat in the shown block's row and column (1-based) and clicks it; right = block select.</summary>
    Private Shared Sub ClickSeat(ByVal plan As frmMakeSC, ByVal row As Integer, ByVal col As Integer, Optional ByVal right As Boolean = False)
        Dialogs.Raise(plan.mainPicture, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 12 * (col + 1) + 5, 14 * row + 5, 0))
        Dialogs.Raise(plan.ImgMagnify, "MouseDown", New MouseEventArgs(If(right, MouseButtons.Right, MouseButtons.Left), 1, 1, 1, 0))
        Dialogs.Raise(plan.ImgMagnify, "Click", EventArgs.Empty)
    End Sub

    Private Shared Function Rows(ByVal sql As String) As DataRowCollection
        Return theDBClass.getMT_ProjectTbl(sql).Tables(0).Rows
    End Function

    ''' <summary>New plan: row 1 keeps 10 centred seats (columns 34-43), named A1..A10; row 2 is removed; saved as name.</summary>
    Private Function MakeAndSavePlan(ByVal name As String) As frmMakeSC
        window.mnuNewPlan.PerformClick()
        Dim plan = frmMakeSC.form
        plan.RefreshViewButn.PerformClick()
        plan.NumbText.Text = "10"
        plan.DoSeatsButn.PerformClick()
        plan.NumbText.Text = "0"
        plan.DoSeatsButn.PerformClick()
        plan.TabControl1.SelectedIndex = 3
        ClickSeat(plan, 1, 34)
        ClickSeat(plan, 1, 43, right:=True)
        plan.StartWithText.Text = "A1"
        Dialogs.Run(Sub() plan.GOButn.PerformClick(), "OK")
        plan.TabControl1.SelectedIndex = 5
        Dim said = Dialogs.Run(Sub() plan.SaveWorkButn.PerformClick(), "a/b", "OK", name)
        Assert.StartsWith("Please do not use any of these", said(1).Text)
        Assert.Equal("This Seating Plan (" & name & ") Has Been Saved!", said.Last().Text)
        Return plan
    End Function

    <Fact>
    Public Sub NewPlanLaysOutRowsNamesSeatsAndSaves()
        Dim plan = MakeAndSavePlan("Main Hall")
        Assert.Equal("Seating For: 2560", plan.SeatsLbl.Text)
        Assert.Equal("MAIN HALL", Rows("SELECT * FROM SeatPlans").Cast(Of DataRow).Single()("planName"))
        Dim seats = Rows("SELECT * FROM [SEAT_PLAN_Main Hall] ORDER BY Seats")
        Assert.Equal(2700, seats.Count)
        Assert.Equal({"$REMOVE$", "A1", "A10", "$REMOVE$"}, {"R001C033", "R001C034", "R001C043", "R002C050"}.Select(Function(s) seats.Cast(Of DataRow).Single(Function(r) r("Seats") = s)("KnownAs")))
        Dim chart = Rows("SELECT * FROM [SC_Main Hall_0]")
        Assert.Equal({"R001_010", "R001C034"}, {chart(0)("Seats"), chart(1)("Seats")})
        Assert.Equal(2560 + 35, chart.Count)
        Assert.Equal(2560 + 35, Rows("SELECT * FROM [SC_PKG_Main Hall]").Count)
    End Sub
End Class
