' Builds and outputs show tickets. On load it fills the seat-plan, section and ticket-template
' lists from the database. The buttons then either preview or print one sample ticket, or print
' one page per seat of a chosen section. Each ticket is drawn on the ViewPro1 control: the
' template's height and width size the page, then every row of the [tickets] table for that
' template is placed as a text object whose content comes from its objTypeID and the form's
' fields. Section and template list entries carry their database ID after a '|', which the
' handlers split out again, so the lists filled on load feed every button.
Imports VIEWPR32Lib

Public Class frmPrintHouse
    ''' <summary>
    ''' Holds the open instance from Load until the exit button disposes it and resets it to
    ''' Nothing.
    ''' </summary>
    Public Shared form As System.Windows.Forms.Form

    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        form.Dispose()
        form = Nothing
    End Sub

    ''' <summary>
    ''' Fills the three pick lists in turn. A database error on any query shows a message and
    ''' returns, leaving the later lists empty.
    ''' </summary>
    Private Sub frmPrintHouse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        form = Me

        SeatPlanList.Items.Clear()

        Dim Count As Integer

        Dim MTData As New DataSet
        ' A non-empty DBErrorString after the call is the failure signal this handler checks; the
        ' returned dataset is not inspected for errors.
        MTData = theDBClass.getMT_ProjectTbl("SELECT * FROM seatPlans")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the SEAT_PLANs: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        ElseIf MTData IsNot Nothing AndAlso MTData.Tables(0).Rows.Count() Then
            For Count = 0 To MTData.Tables(0).Rows.Count - 1
                SeatPlanList.Items.Add(MTData.Tables(0).Rows(Count).Item("planName"))
            Next
            MTData.Clear()
            MTData.Dispose()
            MTData = Nothing
        End If
        ' No plan is preselected, and Button3 refuses to run until the user picks one.
        SeatPlanList.SelectedIndex = -1

        SectionList.Items.Clear()
        MTData = New DataSet
        MTData = theDBClass.getMT_ProjectTbl("SELECT * FROM theaterSections")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the THEATER_SECTIONs: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        ElseIf MTData IsNot Nothing AndAlso MTData.Tables(0).Rows.Count() Then
            For Count = 0 To MTData.Tables(0).Rows.Count - 1
                ' Each entry is the description, 200 spaces, a '|' and the SectionID. Handlers
                ' later Split on '|' to take the ID from index 1 and Trim index 0 to get the
                ' description back, so a description containing '|' would shift the ID out of
                ' index 1.
                SectionList.Items.Add(MTData.Tables(0).Rows(Count).Item("SectionDesc") & Space(200) & "|" & MTData.Tables(0).Rows(Count).Item("SectionID"))
            Next
            MTData.Clear()
            MTData.Dispose()
            MTData = Nothing
        End If
        SectionList.SelectedIndex = -1

        TicketList.Items.Clear()
        MTData = New DataSet
        ' Templates come from a separate Access file through getGlbDataset, ordered by anID.
        ' Entries use the same name, padding, '|', ID form as the sections.
        MTData = theDBClass.getGlbDataset("MT_Dbases\Tickets.mdb", "SELECT * FROM [TTemplateIDs] ORDER BY [anID]")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the TICKET_TEMPLATEs: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        ElseIf MTData IsNot Nothing AndAlso MTData.Tables(0).Rows.Count() Then
            For Count = 0 To MTData.Tables(0).Rows.Count - 1
                TicketList.Items.Add(MTData.Tables(0).Rows(Count).Item("TicketTemplateName") & Space(200) & "|" & MTData.Tables(0).Rows(Count).Item("anID"))
            Next
            MTData.Clear()
            MTData.Dispose()
            MTData = Nothing
        End If
        TicketList.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Hides the preview frame by making it invisible and parking it off-screen at Left -1000;
    ''' ViewOrPrint moves it back to 54,52 for a preview.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        VPFrame.Visible = False
        VPFrame.Left = -1000
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ViewOrPrint(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ViewOrPrint(1)
    End Sub

    ''' <summary>
    ''' Renders a single sample ticket for the chosen template from the form's fields, then previews
    ''' it when which is 0 or sends it straight to print for any other value. Unlike Button3 it
    ''' needs no seat plan or section selection, though the Section object type still reads
    ''' SectionList.
    ''' </summary>
    Private Sub ViewOrPrint(ByVal which As Integer)
        'which == 0 then view, else print
        Dim Height As Double
        Dim Width As Double
        Dim Count As Integer

        Dim MTData As DataSet
        Dim T As String
        Dim strBuf() As String

        Dim strAmount As String = ""
        strAmount = AmountText.Text

        If TicketList.SelectedIndex = -1 Then
            MsgBox("You must select a Ticket Template...", MsgBoxStyle.Information, "Sorry")
            TicketList.Focus()
            Exit Sub
        End If

        ' Both fields are checked with IsDate so the later CDate calls in the object loop receive
        ' parseable text.
        If Not IsDate(DateText.Text) Then
            MsgBox("the DATE field appears invalid...", MsgBoxStyle.Information, "Sorry")
            DateText.Focus()
            Exit Sub
        End If

        If Not IsDate(TimeText.Text) Then
            MsgBox("the TIME field appears invalid...", MsgBoxStyle.Information, "Sorry")
            TimeText.Focus()
            Exit Sub
        End If

        '---------------------------------------------------------
        ViewPro1.BringToFront()
        ' StartDoc opens the document before any page settings or text are applied; EndDoc further
        ' down closes it before preview or print.
        ViewPro1.StartDoc()
        'first, get the template for the Font Face,sizes, etc...
        '---------------------------------------------------------
        MTData = New DataSet
        ' strBuf(1) is the template's anID from the list entry. It is read here and for the
        ' [tickets] query before the loop can overwrite strBuf in the Section case.
        strBuf = TicketList.Text.Split("|")
        MTData = theDBClass.getGlbDataset("MT_Dbases\Tickets.mdb", "SELECT * FROM [ttemplateIDs] WHERE [anID]=" & CInt(strBuf(1)))
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the TICKET_TEMPLATEs: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        ElseIf MTData IsNot Nothing AndAlso MTData.Tables(0).Rows.Count() Then
            ' This orientation is replaced further down when the page size is applied; only Height
            ' and Width carry forward.
            If MTData.Tables(0).Rows(0).Item("Height") > MTData.Tables(0).Rows(0).Item("Width") Then ViewPro1.Orientation = enumOrientation.Portrait

            Height = CDbl(MTData.Tables(0).Rows(0).Item("Height"))
            Width = CDbl(MTData.Tables(0).Rows(0).Item("Width"))
            MTData.Clear()
            MTData.Dispose()
            MTData = Nothing
        Else
            MsgBox("This TICKET_TEMPLATE was not found! ", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        'get the objects for the ticket....
        MTData = New DataSet
        ' Each row of [tickets] is one text object on the ticket, giving its type, static text,
        ' font, justification, size and position.
        MTData = theDBClass.getGlbDataset("MT_Dbases\Tickets.mdb", "SELECT * FROM [tickets] WHERE [TicketTemplateID]=" & CInt(strBuf(1)))
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the Ticket Entries: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        ElseIf MTData IsNot Nothing AndAlso MTData.Tables(0).Rows.Count() Then
            'cool, same strategy, pull the data for the seat and the ticket items, print one at a time...
        Else
            MsgBox("There were no Ticket Entries found: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        ' Margins are zeroed so the template's object coordinates are not shifted by any margin.
        ViewPro1.ObjectMarginHorz = 0
        ViewPro1.ObjectMarginVert = 0
        ViewPro1.MarginTop = 0
        ViewPro1.MarginLeft = 0
        ViewPro1.MarginRight = 0
        ViewPro1.MarginBottom = 0
        ' With DONOTSET_PAPERSIZE set, only landscape orientation is applied and the current page
        ' size stays in effect.
        If DONOTSET_PAPERSIZE Then
            ViewPro1.Orientation = enumOrientation.Landscape
        Else
            ViewPro1.PageSize = VIEWPR32Lib.enumPageSize.PaperCustomSize
            ' Template sizes are scaled by 1440. When the ticket is wider than tall, orientation
            ' is Landscape and the two values are swapped into PageHeight and PageWidth: width 5.5
            ' and height 2 give PageHeight 7920 and PageWidth 2880. Equal sides take the Portrait
            ' branch.
            If Width > Height Then
                ViewPro1.Orientation = enumOrientation.Landscape
                ViewPro1.PageHeight = 1440 * Width
                ViewPro1.PageWidth = 1440 * Height
            Else
                ViewPro1.Orientation = enumOrientation.Portrait
                ViewPro1.PageHeight = 1440 * Height
                ViewPro1.PageWidth = 1440 * Width
            End If
        End If

        For Count = 0 To MTData.Tables(0).Rows.Count - 1
            T = ""
            ' objTypeID picks the text source. A type not listed leaves T empty, but the object's
            ' font and position are still applied and the empty text is drawn.
            Select Case CInt(MTData.Tables(0).Rows(Count).Item("objTypeID"))
                Case 12   '//static text
                    T = MTData.Tables(0).Rows(Count).Item("objObjectText")
                Case 1   '//Show Name
                    T = ShowNameText.Text
                Case 2   '//Show Date
                    T = Format(CDate(DateText.Text), "dddd MMMM dd, yyyy")
                Case 3   '//Seat ID
                    ' The sample ticket shows the fixed seat label 'A101', or 'Gen Adm' when
                    ' general admission is ticked.
                    T = "A101"
                    If GenAdmCheck.Checked Then T = "Gen Adm"
                Case 4   '//Venue Time 
                    T = Format(CDate(TimeText.Text), "h:mm tt")
                Case 5   '//Section
                    ' Index 0 is the section description with its 200-space padding, which Trim
                    ' removes.
                    strBuf = SectionList.Text.Split("|")
                    T = strBuf(0).Trim
                Case 6   '//Amt Paid
                    T = Format(AmountText.Text, "currency")
                Case 18   '//SSTF1
                    T = SSTF1.Text
                Case 19   '//SSTF2   
                    T = SSTF2.Text
                Case 20   '//SSTF3
                    T = SSTF3.Text
                Case 21   '//SSTF4
                    T = SSTF4.Text
                Case 17   '//show date MM/DD/YY
                    T = Format(CDate(DateText.Text), "MM/dd/yyyy")
            End Select

            ViewPro1.FontName = VIEWPR32Lib.enumFontName.FontCustom
            ViewPro1.SetCustomFontName(MTData.Tables(0).Rows(Count).Item("objFontFace"))
            ViewPro1.FontSize = CShort(MTData.Tables(0).Rows(Count).Item("objFontSize"))
            ViewPro1.FontBold = CBool(MTData.Tables(0).Rows(Count).Item("objFontBold"))
            ViewPro1.FontItalic = CBool(MTData.Tables(0).Rows(Count).Item("objFontItalic"))

            ' CalcTextWidth is given the text before ObjectWidth is read in the centering formula,
            ' so the width used matches T in the font set just above.
            ViewPro1.CalcTextWidth = T
            ' HorizontalAlignment.Left is 0, so this is the same test Button3 makes. Any other
            ' stored value, including Right, is centered.
            If MTData.Tables(0).Rows(Count).Item("ObjJustify") = Windows.Forms.HorizontalAlignment.Left Then
                ViewPro1.CurrentX = CInt(MTData.Tables(0).Rows(Count).Item("objLocationX"))
            Else   ' //center justification...calc the center of the object against the text width...
                ' Centered X is the object's box centre minus half the text width: objLocationX
                ' 1000, objSizeWidth 2000 and ObjectWidth 600 give 1000 + 1000 - 300 = 1700.
                ViewPro1.CurrentX = CInt((MTData.Tables(0).Rows(Count).Item("objLocationX") + (0.5 * MTData.Tables(0).Rows(Count).Item("objSizeWidth"))) - (0.5 * ViewPro1.ObjectWidth))
            End If
            ViewPro1.CurrentY = CInt(MTData.Tables(0).Rows(Count).Item("objLocationY"))
            ViewPro1.Text = T
        Next
        '
        ViewPro1.EndDoc()
        ' The frame is hidden first in both modes, and only the preview branch brings it back.
        VPFrame.Left = -1000
        VPFrame.Visible = False

        If which = 0 Then
            VPFrame.Left = 54
            VPFrame.Top = 52
            VPFrame.Visible = True
            ViewPro1.Action = enumAction.Preview
            ViewPro1.Visible = True
            VPFrame.BringToFront()
        Else
            ViewPro1.Action = VIEWPR32Lib.enumAction.Print
        End If
    End Sub

    ''' <summary>
    ''' Prints one ticket page per seat in the chosen section of the chosen seat plan, in KnownAs
    ''' order. All four selections and both date fields must pass before any database work starts.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '//step 1...check for project selection
        Dim Loop1 As Integer
        Dim Count As Integer
        Dim Height As Double
        Dim Width As Double
        Dim IsFirstTicket As Boolean = True
        '
        If SeatPlanList.SelectedIndex = -1 Then
            MsgBox("You must select a Seating Plan...", MsgBoxStyle.Information, "Sorry")
            SeatPlanList.Focus()
            Exit Sub
        End If

        If SectionList.SelectedIndex = -1 Then
            MsgBox("You must select a Section...", MsgBoxStyle.Information, "Sorry")
            SectionList.Focus()
            Exit Sub
        End If

        If TicketList.SelectedIndex = -1 Then
            MsgBox("You must select a Ticket Template...", MsgBoxStyle.Information, "Sorry")
            TicketList.Focus()
            Exit Sub
        End If

        If Not IsDate(DateText.Text) Then
            MsgBox("the DATE field appears invalid...", MsgBoxStyle.Information, "Sorry")
            DateText.Focus()
            Exit Sub
        End If

        If Not IsDate(TimeText.Text) Then
            MsgBox("the TIME field appears invalid...", MsgBoxStyle.Information, "Sorry")
            TimeText.Focus()
            Exit Sub
        End If

        'get the SectionID...
        Dim strBuf() As String
        strBuf = SectionList.Text.Split("|")
        ' The SectionID comes from the pipe-separated list entry built in Load.
        Dim secID As Integer = CInt(strBuf(1))

        Dim MTData As New DataSet
        ' Seat plans live in tables named SEAT_PLAN_ followed by the plan name, so the selected
        ' name is spliced into the table name. Seats whose KnownAs is '$REMOVE$' are left out. No
        ' rows means the section has no seats in this plan, and nothing is printed.
        MTData = theDBClass.getMT_ProjectTbl("Select [KnownAs] from [SEAT_PLAN_" & SeatPlanList.Text & "] Where [SectionID]=" & secID & " and [KnownAs]<>'$REMOVE$' ORDER BY [KnownAs]")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the SEAT_PLAN: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        ElseIf MTData Is Nothing OrElse MTData.Tables(0).Rows.Count() = 0 Then
            MsgBox("The section you have chosen DOES NOT exist in the Seat Plan you've selected...", MsgBoxStyle.Information, "Sorry")
            SectionList.Focus()
            Exit Sub
        End If

        '---------------------------------------------------------
        ViewPro1.BringToFront()
        ViewPro1.StartDoc()
        ' From here on, every early exit resets the cursor to Default before returning.
        Me.Cursor = Cursors.WaitCursor

        'MTData is now the objects for the selected section based on the seat plan...
        Dim inObsIndex As Integer
        Dim inAdaIndex As Integer

        Dim MTSeatingObjects As DataSet
        MTSeatingObjects = New DataSet
        ' The seat rows are copied into their own dataset because MTData is reused below for the
        ' template and ticket-object queries.
        MTSeatingObjects = MTData.Copy
        MTData.Clear()
        MTData.Dispose()
        MTData = Nothing

        strBuf = TicketList.Text.Split("|")
        ' The template ID is fixed here, since strBuf is overwritten by the Section case inside
        ' the loop.
        Dim tktTempID As Integer = CInt(strBuf(1))

        '//start the loop here to print all the selected seats...
        For Loop1 = 0 To MTSeatingObjects.Tables(0).Rows.Count() - 1
            'get the Ticket Template Definitions on the first count only....
            If IsFirstTicket Then
                ' Template height and width are read once, on the first seat, and reused for every
                ' later page.
                IsFirstTicket = False
                MTData = New DataSet
                MTData = theDBClass.getGlbDataset("MT_Dbases\Tickets.mdb", "SELECT * FROM [ttemplateIDs] WHERE [anID]=" & tktTempID)
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error retrieving the Ticket Template: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf MTData IsNot Nothing AndAlso MTData.Tables(0).Rows.Count() Then
                    If MTData.Tables(0).Rows(0).Item("Height") > MTData.Tables(0).Rows(0).Item("Width") Then ViewPro1.Orientation = enumOrientation.Portrait

                    Height = CDbl(MTData.Tables(0).Rows(0).Item("Height"))
                    Width = CDbl(MTData.Tables(0).Rows(0).Item("Width"))
                    MTData.Clear()
                    MTData.Dispose()
                    MTData = Nothing
                Else
                    MsgBox("This TICKET_TEMPLATE was not found! ", MsgBoxStyle.Information, "Sorry")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            MTData = New DataSet
            ' The ticket objects are queried again for every seat, and the page setup below is
            ' reapplied each time.
            MTData = theDBClass.getGlbDataset("MT_Dbases\Tickets.mdb", "SELECT * FROM [tickets] WHERE [TicketTemplateID]=" & tktTempID)
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the Ticket Entries: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                Me.Cursor = Cursors.Default
                Exit Sub
            ElseIf MTData Is Nothing OrElse MTData.Tables(0).Rows.Count() = 0 Then
                MsgBox("There were no Ticket Entries found: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ViewPro1.ObjectMarginHorz = 0
            ViewPro1.ObjectMarginVert = 0
            ViewPro1.MarginTop = 0
            ViewPro1.MarginLeft = 0
            ViewPro1.MarginRight = 0
            ViewPro1.MarginBottom = 0
            If DONOTSET_PAPERSIZE Then
                ViewPro1.Orientation = enumOrientation.Landscape
            Else
                ViewPro1.PageSize = VIEWPR32Lib.enumPageSize.PaperCustomSize
                If Width > Height Then
                    ViewPro1.Orientation = enumOrientation.Landscape
                    ViewPro1.PageHeight = 1440 * Width
                    ViewPro1.PageWidth = 1440 * Height
                Else
                    ViewPro1.Orientation = enumOrientation.Portrait
                    ViewPro1.PageHeight = 1440 * Height
                    ViewPro1.PageWidth = 1440 * Width
                End If
            End If

            Dim T As String
            For Count = 0 To MTData.Tables(0).Rows.Count - 1
                'look for the special object id's here for, say, show name, and the KnownAs for the seat, etc....
                T = ""
                Select Case CInt(MTData.Tables(0).Rows(Count).Item("objTypeID"))
                    Case 12   '//static text
                        T = MTData.Tables(0).Rows(Count).Item("objObjectText")
                    Case 1   '//Show Name
                        T = ShowNameText.Text
                    Case 2   '//Show Date
                        T = Format(CDate(DateText.Text), "dddd MMMM dd, yyyy")
                    Case 3   '//Seat ID
                        ' The seat label starts as the raw KnownAs, and general admission replaces
                        ' it with 'Gen Adm'.
                        T = MTSeatingObjects.Tables(0).Rows(Loop1).Item("KnownAs")
                        If GenAdmCheck.Checked Then
                            T = "Gen Adm"
                        Else
                            ' A KnownAs carrying a $OBS$ or $ADA$ marker prints only the text
                            ' after the five-character marker, so '$ADA$B12' prints 'B12'. Both
                            ' searches use the raw value, so when both markers appear the $ADA$
                            ' result wins.
                            inObsIndex = CType(MTSeatingObjects.Tables(0).Rows(Loop1).Item("KnownAs").ToString.IndexOf("$OBS$"), Integer)
                            If inObsIndex <> -1 Then
                                T = MTSeatingObjects.Tables(0).Rows(Loop1).Item("KnownAs").ToString.Substring(inObsIndex + 5)
                            End If
                            inAdaIndex = CType(MTSeatingObjects.Tables(0).Rows(Loop1).Item("KnownAs").ToString.IndexOf("$ADA$"), Integer)
                            If inAdaIndex <> -1 Then
                                T = MTSeatingObjects.Tables(0).Rows(Loop1).Item("KnownAs").ToString.Substring(inAdaIndex + 5)
                            End If
                        End If
                    Case 4   '//Venue Time 
                        T = Format(CDate(TimeText.Text), "h:mm tt")
                    Case 5   '//Section
                        strBuf = SectionList.Text.Split("|")
                        T = strBuf(0).Trim
                    Case 6   '//Amt Paid
                        T = Format(AmountText.Text, "currency")
                    Case 18   '//SSTF1
                        T = SSTF1.Text
                    Case 19   '//SSTF2   
                        T = SSTF2.Text
                    Case 20   '//SSTF3
                        T = SSTF3.Text
                    Case 21   '//SSTF4
                        T = SSTF4.Text
                    Case 17   '//show date MM/DD/YY
                        T = Format(CDate(DateText.Text), "MM/dd/yyyy")
                End Select

                ViewPro1.FontName = VIEWPR32Lib.enumFontName.FontCustom
                ViewPro1.SetCustomFontName(MTData.Tables(0).Rows(Count).Item("objFontFace"))
                ViewPro1.FontSize = CShort(MTData.Tables(0).Rows(Count).Item("objFontSize"))
                ViewPro1.FontBold = CBool(MTData.Tables(0).Rows(Count).Item("objFontBold"))
                ViewPro1.FontItalic = CBool(MTData.Tables(0).Rows(Count).Item("objFontItalic"))

                ViewPro1.CalcTextWidth = T
                ' Zero means left-justified; any other value is centered with the same formula as
                ' in ViewOrPrint.
                If MTData.Tables(0).Rows(Count).Item("objJustify") = 0 Then
                    ViewPro1.CurrentX = CInt(MTData.Tables(0).Rows(Count).Item("objLocationX"))
                Else   ' //center justification...calc the center of the object against the text width...
                    ViewPro1.CurrentX = CInt((MTData.Tables(0).Rows(Count).Item("objLocationX") + (0.5 * MTData.Tables(0).Rows(Count).Item("objSizeWidth"))) - (0.5 * ViewPro1.ObjectWidth))
                End If
                ViewPro1.CurrentY = CInt(MTData.Tables(0).Rows(Count).Item("objLocationY"))
                ' Once every object of this seat is placed, the loop starts a new page, so each
                ' seat gets its own page.
                ViewPro1.Text = T
            Next
            '
            ViewPro1.NewPage()
        Next
        Me.Cursor = Cursors.Default
        VPFrame.Left = -1000
        VPFrame.Visible = False
        ViewPro1.EndDoc()
        ' Rewinds to the first page after EndDoc, and the print setup dialog is selected before
        ' printing.
        ViewPro1.CurrentPage = 1
        ViewPro1.PrintDialog = enumPrintDialog.PrintDlgSetup
        ' When the For loop ends, Loop1 holds the seat row count. For example, 40 seats leave
        ' Loop1 at 40, so pages 1 through 40 are printed.
        ViewPro1.PrintPages(1, Loop1)

    End Sub

End Class
