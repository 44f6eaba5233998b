Imports DorteVia

''' <summary>Printing tickets from a seating plan (frmPrintHouse), opened from frmMain's Database menu.</summary>
Public Class PrintHouseTests
    Inherits ShownMainWindow

    ''' <summary>
    ''' The print form that the menu opens in the constructor, taken from its shared form field and
    ''' closed again in Dispose.
    ''' </summary>
    Private ReadOnly ph As frmPrintHouse

    ''' <summary>A saved plan "Main": seats A1, A2 and $ADA$A3 in section Stalls (1); Balcony (2) has none. DEFAULT has a logo, as doImageInsert stores it.</summary>
    Public Sub New()
        theDBClass.doExecute("MT_DBases\Tickets.mdb", "INSERT INTO Tickets (TicketTemplateID, objTypeID, objLocationX, objLocationY, objSizeWidth, objSizeHeight, objObjectText) VALUES (1, 24, 0, 0, 100, 50, 'IMAGE')")
        ' The $REMOVE$ row is in Stalls but gets no ticket, and $ADA$A3 prints as A3, as the
        ' section-print test shows.
        For Each statement In {"INSERT INTO SeatPlans VALUES ('Main')", "INSERT INTO TheaterSections (SectionDesc) VALUES ('Stalls'), ('Balcony')",
                         "CREATE TABLE [SEAT_PLAN_Main] (KnownAs TEXT, SectionID INT)",
                         "INSERT INTO [SEAT_PLAN_Main] VALUES ('A1', 1), ('A2', 1), ('$ADA$A3', 1), ('$REMOVE$', 1)"}
            theDBClass.doMTProjectExecute(statement)
        Next
        ' The menu click opens frmPrintHouse as a child of the shown main window.
        window.mnuPrintFromPlan.PerformClick()
        ph = frmPrintHouse.form
        ph.ShowNameText.Text = "HAMLET"
        ph.TimeText.Text = "8:00 PM"
        ph.AmountText.Text = "35"
    End Sub

    ''' <summary>
    ''' Closes the print form before the base class's Dispose runs.
    ''' </summary>
    Public Overrides Sub Dispose()
        ph.ExitButn.PerformClick()
        MyBase.Dispose()
    End Sub

    Private Function Says(ByVal button As Button) As String
        ' Text of the one message raised by the click; Single fails if there is none or more than
        ' one.
        Return Dialogs.Run(Sub() button.PerformClick()).Single().Text
    End Function

    <Fact>
    Public Sub ViewsAndPrintsATestTicketOnceTemplateDateAndTimeAreGood()
        ' The date is invalid, but the template is checked first, so the first message is about
        ' the template.
        ph.DateText.Text = "13/45/2026"
        Assert.Equal("You must select a Ticket Template...", Says(ph.Button1))
        ph.TicketList.SelectedIndex = 0
        Assert.Equal("the DATE field appears invalid...", Says(ph.Button1))
        ph.DateText.Text = "10/31/2026"
        ph.TimeText.Text = "25:99"
        Assert.Equal("the TIME field appears invalid...", Says(ph.Button2))
        ph.TimeText.Text = "8:00 PM"
        ph.SectionList.SelectedIndex = 0

        ' A valid preview raises no message. Its output lists each field with its style, including
        ' the test seat A101 and the amount formatted as $35.00.
        Dim shown = Printed(Sub() ph.Button1.PerformClick())
        Assert.Empty(said)
        Assert.StartsWith("ViewPro preview page 1 of 1", shown)
        For Each item In {"bold: HAMLET", ": Saturday October 31, 2026", ": 8:00 PM", ": Stalls", "bold: A101", "bold: $35.00"}
            Assert.Contains(item, shown)
        Next
        Assert.True(ph.VPFrame.Visible)
        ' Button4 hides the preview frame that the view opened.
        ph.Button4.PerformClick()
        Assert.False(ph.VPFrame.Visible)
        Assert.StartsWith("ViewPro print page 1 of 1", Printed(Sub() ph.Button2.PerformClick()))
    End Sub

    <Fact>
    Public Sub PrintsOneTicketPerSeatOfAChosenSectionInThePlan()
        ph.TicketList.SelectedIndex = 0
        ph.DateText.Text = "10/31/2026"
        ' The checks run in order: plan, then section, then whether that section has seats.
        ' Balcony (index 1) has none in Main.
        Assert.Equal("You must select a Seating Plan...", Says(ph.Button3))
        ph.SeatPlanList.SelectedItem = "Main"
        Assert.Equal("You must select a Section...", Says(ph.Button3))
        ph.SectionList.SelectedIndex = 1
        Assert.StartsWith("The section you have chosen DOES NOT exist in the Seat Plan", Says(ph.Button3))

        ph.SectionList.SelectedIndex = 0
        ' One page per seat, split on the print header. The seat text is read from the line at
        ' x=4320 y=1320, giving A3, A1, A2.
        Dim pages = Printed(Sub() ph.Button3.PerformClick()).Split({"ViewPro print "}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal({"A3", "A1", "A2"}, pages.Select(Function(p) p.Split(vbLf).Single(Function(l) l.Contains("x=4320 y=1320 ")).Split(":").Last().Trim()))
        Assert.All(pages, Sub(p) Assert.Contains(": HAMLET", p))
    End Sub
End Class
