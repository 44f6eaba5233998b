' Lays out a ticket design on screen. TicketOutline is a rectangle sized from the inch values in
' WidthText and HeightText, and text objects in aTextObject or the single PictureBox1 image are
' moved within it. Inches become twips (1440 per inch), and twips become pixels through the form's
' DPI; doCoordsX and doCoordsY turn a screen edge back into a twip offset from the outline. The
' shared selection state is theSelectedObjectIndex, where -2 means the image and other values
' index aTextObject. Each nudge button shifts the selected control, doPosition clamps it inside
' the outline, and doSelect redraws the selection frame around it.
Partial Public Class frmTicketEditor
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' The size boxes hold inches, and multiplying by this constant turns them into twips for
    ''' PixelsFromTwipsX and PixelsFromTwipsY.
    ''' </summary>
    Private Const VPtwipsPerInch As Integer = 1440

    Private Sub DelAllButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelAllButn.Click
        Dim RetVal As DialogResult

        ' The dialog offers only Yes and No, so any answer other than No goes on to clear the
        ' design.
        RetVal = MsgBox("This action will remove ALL OBJECTS from the design...", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "Are You Sure?")
        If RetVal = Windows.Forms.DialogResult.No Then Exit Sub

        ' Removes every placed object box from the form (slot 0, the placeholder, stays).
        For i As Integer = 1 To theObjectCount
            Me.Controls.Remove(aTextObject(i))
        Next
        theSelectedObjectIndex = -1
        ' Nothing is selected now, so the nudge and delete buttons go off until an object is picked.
        NudgeFrame.Enabled = False
        DelObjButn.Enabled = False

        grpIMAGE.Visible = False
        If PictureBox1.Visible Then
            ' A visible image gets an entry in TicketObjList in the same padded form as the
            ' template list: a label, 100 spaces, a bar, then objTypeImage as the value after the
            ' bar.
            TicketObjList.Items.Add("Image" & Space(100) & "|" & CStr(objTypeImage))
            PictureBox1.Image = Nothing
            PictureBox1.Visible = False
        End If

        ' The count is reset only after the loop, which used the old count as its upper bound.
        theObjectCount = 0
    End Sub

#Region "Misc Subroutines"

    Private Sub WidthText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WidthText.TextChanged
        ' Val reads the leading number of the text and gives 0 for empty or non-numeric input,
        ' which makes the outline zero wide. For example, at 96 DPI a width of 2.5 inches is 3600
        ' twips, and 3600 / 1440 * 96 gives 240 pixels.
        TicketOutline.Width = PixelsFromTwipsX(Val(WidthText.Text) * VPtwipsPerInch)
        ' Any edit sets the horizontal nudge step to a fixed 15 pixels. The nudge handlers check
        ' for a non-zero step before moving anything.
        NudgeIncrementX = 15
        doTickMarks()
    End Sub

    Private Sub HeightText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HeightText.TextChanged
        TicketOutline.Height = PixelsFromTwipsY(Val(HeightText.Text) * VPtwipsPerInch)
        NudgeIncrementY = 15
        doTickMarks()
    End Sub


    ''' <summary>
    ''' Fills TicketList from the TTemplateIDs table in anID order and clears the template and
    ''' object state. On a database failure getGlbDataset returns Nothing, the error text is shown,
    ''' and the method returns with the list left empty and the selection state untouched.
    ''' </summary>
    Public Sub loadTicketTemplates()
        Dim i As Integer
        Dim GRDS As DataSet = New DataSet

        TicketList.Items.Clear()

        GRDS = theDBClass.getGlbDataset("MT_Dbases\Tickets.mdb", "SELECT * FROM [TTemplateIDs] ORDER BY [anID]")
        If GRDS Is Nothing Then
            MsgBox("There was an error retrieving the Ticket Templates: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If

        For i = 0 To (GRDS.Tables(0).Rows.Count - 1)
            ' Each item is the template name, 100 spaces, a bar and the anID. The id sits far to
            ' the right of the name and is recovered as the text after the bar.
            TicketList.Items.Add(GRDS.Tables(0).Rows(i).Item("TicketTemplateName") & Space(100) & "|" & GRDS.Tables(0).Rows(i).Item("anID"))
        Next

        GRDS.Dispose()
        GRDS = Nothing

        ' Nothing is selected after a reload, and theSelectedTemplateID is set to -1 to match the
        ' cleared list.
        TicketList.SelectedIndex = -1
        theSelectedTemplateID = -1

        theObjectCount = 0
    End Sub

    ''' <summary>
    ''' Treats -2 as the image and any other value as an index into aTextObject.
    ''' </summary>
    Public Sub doSelect()
        If theSelectedObjectIndex = -2 Then
            ' Calling doPosition with the control's own coordinates clamps it back inside the
            ' outline and refreshes the position labels without moving it otherwise.
            doPosition(PictureBox1, PictureBox1.Left, PictureBox1.Top)
            txtIMGWidth.Text = PictureBox1.Width
            txtIMGHeight.Text = PictureBox1.Height

            ' The frame starts 50 twips before the control's left and top edges. At 96 DPI that is
            ' 3 pixels, while the 100 twips added to the size rounds to 7 pixels, so the frame
            ' ends 4 pixels past the right and bottom edges.
            SelectShape.Left = PictureBox1.Left - PixelsFromTwipsX(50)
            SelectShape.Top = PictureBox1.Top - PixelsFromTwipsY(50)
            SelectShape.Width = PictureBox1.Width + PixelsFromTwipsX(100)
            SelectShape.Height = PictureBox1.Height + PixelsFromTwipsY(100)
            ' The frame is brought forward first and the image above it, so the frame shows only
            ' as a border around the image.
            SelectShape.BringToFront()
            PictureBox1.BringToFront()

            PictureBox1.Refresh()
            Exit Sub
        End If

        doPosition(aTextObject(theSelectedObjectIndex), aTextObject(theSelectedObjectIndex).Left, aTextObject(theSelectedObjectIndex).Top)

        SelectShape.Left = aTextObject(theSelectedObjectIndex).Left - PixelsFromTwipsX(50)
        SelectShape.Top = aTextObject(theSelectedObjectIndex).Top - PixelsFromTwipsY(50)
        SelectShape.Width = aTextObject(theSelectedObjectIndex).Width + PixelsFromTwipsX(100)
        SelectShape.Height = aTextObject(theSelectedObjectIndex).Height + PixelsFromTwipsY(100)


        aTextObject(theSelectedObjectIndex).Refresh()


        LeftJustify.Checked = False
        CenterJustify.Checked = False

        ' Left alignment checks LeftJustify; any other alignment, right included, checks
        ' CenterJustify.
        If aTextObject(theSelectedObjectIndex).TextAlign = HorizontalAlignment.Left Then
            LeftJustify.Checked = True
            CenterJustify.Checked = False
        Else
            LeftJustify.Checked = False
            CenterJustify.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Clamps (x, Y) so that Source lies inside TicketOutline, moves it there, and shows its offset
    ''' from the outline's corner in pixels. For example, with an outline at Left 20 and Width 240,
    ''' a Source 60 wide and x = 250, the upper limit is 20 + 240 - 60 = 200, so Left becomes 200
    ''' and PosXLbl shows 180.00. If Source is wider than the outline, the upper limit is applied
    ''' last and places it left of the outline.
    ''' </summary>
    Public Sub doPosition(ByVal Source As Control, ByVal x As Single, ByVal Y As Single)
        If x < TicketOutline.Left Then x = TicketOutline.Left
        If x > ((TicketOutline.Left + TicketOutline.Width) - Source.Width) Then x = (TicketOutline.Left + TicketOutline.Width) - Source.Width

        If Y < TicketOutline.Top Then Y = TicketOutline.Top
        If Y > ((TicketOutline.Top + TicketOutline.Height) - Source.Height) Then Y = (TicketOutline.Top + TicketOutline.Height) - Source.Height


        ' CInt rounds half to even, so a Single of 12.5 lands on 12.
        Source.Left = CInt(x)
        Source.Top = CInt(Y)

        On Error Resume Next
        PosXLbl.Text = Format((x - TicketOutline.Left), "0.00")
        PosYLbl.Text = Format((Y - TicketOutline.Top), "0.00")

    End Sub

    ''' <summary>
    ''' Draws red ruler marks directly on the form around TicketOutline, pointing outward from all
    ''' four edges: 10-pixel marks at each whole inch and 5-pixel marks at each tenth. Marks drawn
    ''' through CreateGraphics are not part of the form's painting, so a repaint of that area erases
    ''' them until this method runs again.
    ''' </summary>
    Public Sub doTickMarks()
        Dim theValue As Double
        Dim P As Pen
        Dim z As Integer
        Dim theX, theY As Single

        P = New Pen(Color.Red, 1)
        ' One drawing surface for all the marks; it and the pen are released at the end.
        Dim g As Graphics = Me.CreateGraphics

        theValue = Val(WidthText.Text)
        ' Clearing to white wipes the previous marks before the new sizes are drawn.
        g.Clear(Color.White)

        ' Int drops the fraction, so a 2.5-inch width gives whole-inch marks for z = 0 to 2 and
        ' tenth marks for z = 0 to 25.
        For z = 0 To CInt(Int(theValue))
            'Top
            theX = ((TicketOutline.Left + PixelsFromTwipsX((z * VPtwipsPerInch)))) - IIf(z = 0, 0, 1)
            theY = TicketOutline.Top
            g.DrawLine(P, theX, theY, theX, theY - 10)
            'Bottom
            theY = ((TicketOutline.Top + TicketOutline.Height)) - IIf(z = 0, 0, 1)
            g.DrawLine(P, theX, theY, theX, theY + 10)
        Next

        For z = 0 To CInt(Int(theValue * 10))
            'Top
            theX = ((TicketOutline.Left + PixelsFromTwipsX(CInt(((z / 10) * VPtwipsPerInch))))) - IIf(z = 0, 0, 1)
            theY = TicketOutline.Top
            g.DrawLine(P, theX, theY, theX, theY - 5)
            'Bottom
            theY = ((TicketOutline.Top + TicketOutline.Height)) - IIf(z = 0, 0, 1)
            g.DrawLine(P, theX, theY, theX, theY + 5)
        Next

        ' The vertical marks repeat the same scheme, using HeightText, along the left and right
        ' edges.
        theValue = Val(HeightText.Text)
        For z = 0 To CInt(Int(theValue))
            'Left
            theY = ((TicketOutline.Top + PixelsFromTwipsY((z * VPtwipsPerInch)))) - IIf(z = 0, 0, 1)
            theX = TicketOutline.Left
            g.DrawLine(P, theX, theY, theX - 10, theY)
            'Right
            theX = ((TicketOutline.Left + TicketOutline.Width)) - IIf(z = 0, 0, 1)
            g.DrawLine(P, theX, theY, theX + 10, theY)
        Next
        For z = 0 To CInt(Int(theValue * 10))
            'Left
            theY = ((TicketOutline.Top + PixelsFromTwipsY(CInt((z / 10) * VPtwipsPerInch)))) - IIf(z = 0, 0, 1)
            theX = TicketOutline.Left
            g.DrawLine(P, theX, theY, theX - 5, theY)
            'Right
            theX = ((TicketOutline.Left + TicketOutline.Width)) - IIf(z = 0, 0, 1)
            g.DrawLine(P, theX, theY, theX + 5, theY)
        Next
        g.Dispose()
        P.Dispose()

    End Sub

    ''' <summary>
    ''' Converts a screen left edge into twips measured from the outline's left side. At 96 DPI an
    ''' edge 96 pixels right of the outline gives 1440, one inch, and an edge left of the outline
    ''' gives a negative value.
    ''' </summary>
    Public Function doCoordsX(ByVal theLeftEdge As Integer) As Integer
        Dim X As Integer

        X = TwipsFromPixelsX(theLeftEdge - TicketOutline.Left)

        Return X
    End Function

    Public Function doCoordsY(ByVal theTopEdge As Integer) As Integer
        Dim Y As Integer

        Y = TwipsFromPixelsY(theTopEdge - TicketOutline.Top)

        Return Y
    End Function

    ''' <summary>
    ''' Each call creates a Graphics on the form only to read its horizontal DPI, then releases it.
    ''' CInt rounds the result, so small inputs can round to 0: 7 twips at 96 DPI is 0.47 pixels and
    ''' returns 0.
    ''' </summary>
    Public Function PixelsFromTwipsX(ByVal theTwips As Integer) As Integer
        Dim g As Graphics
        Dim p As System.Drawing.PointF
        Dim iPTx As Integer

        p = New System.Drawing.PointF
        g = Me.CreateGraphics

        p.X = (theTwips / 1440.0F) * (g.DpiX)
        iPTx = CInt(p.X)
        g.Dispose()

        Return iPTx
    End Function

    ''' <summary>
    ''' Because both directions round, a round trip need not return the starting value. At 96 DPI,
    ''' 50 twips becomes 3 pixels, and 3 pixels converts back to 45 twips.
    ''' </summary>
    Public Function TwipsFromPixelsX(ByVal thePixels As Integer) As Integer
        Dim g As Graphics
        Dim p As System.Drawing.PointF
        Dim iTPx As Integer

        p = New System.Drawing.PointF
        g = Me.CreateGraphics

        p.X = (thePixels * 1440.0F) / (g.DpiX)
        iTPx = CInt(p.X)
        g.Dispose()

        Return iTPx
    End Function

    ''' <summary>
    ''' Same as PixelsFromTwipsX but uses the vertical DPI, so the two give different results only
    ''' where DpiX and DpiY differ.
    ''' </summary>
    Public Function PixelsFromTwipsY(ByVal theTwips As Integer) As Integer
        Dim g As Graphics
        Dim p As System.Drawing.PointF
        Dim iPTy As Integer

        p = New System.Drawing.PointF
        g = Me.CreateGraphics

        p.Y = (theTwips / 1440.0F) * (g.DpiY)
        iPTy = CInt(p.Y)
        g.Dispose()

        Return iPTy
    End Function

    Public Function TwipsFromPixelsY(ByVal thePixels As Integer) As Integer
        Dim g As Graphics
        Dim p As System.Drawing.PointF
        Dim iTPy As Integer

        p = New System.Drawing.PointF
        g = Me.CreateGraphics

        p.Y = (thePixels * 1440.0F) / (g.DpiY)
        iTPy = CInt(p.Y)
        g.Dispose()

        Return iTPy
    End Function

#End Region

#Region "Nudge Subroutines"

    ''' <summary>
    ''' Both nudge steps must be non-zero before any button moves anything, so even a horizontal
    ''' nudge needs HeightText to have set NudgeIncrementY.
    ''' </summary>
    Private Sub NButnL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NButnL.Click
        If NudgeIncrementX = 0 Then
            MsgBox("There is no Ticket Stock Width Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If
        If NudgeIncrementY = 0 Then
            MsgBox("There is no Ticket Stock Height Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If

        ' The control is moved first and doPosition then pulls it back inside the outline, so a
        ' nudge past an edge stops at that edge.
        If theSelectedObjectIndex = -2 Then
            PictureBox1.Left = PictureBox1.Left - NudgeIncrementX
            doPosition(PictureBox1, PictureBox1.Left, PictureBox1.Top)
        Else
            aTextObject(theSelectedObjectIndex).Left = aTextObject(theSelectedObjectIndex).Left - NudgeIncrementX
            doPosition(aTextObject(theSelectedObjectIndex), aTextObject(theSelectedObjectIndex).Left, aTextObject(theSelectedObjectIndex).Top)
        End If

        ' doSelect redraws the selection frame at the new position and refreshes the labels.
        doSelect()
    End Sub

    Private Sub NButnR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NButnR.Click
        If NudgeIncrementX = 0 Then
            MsgBox("There is no Ticket Stock Width Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If
        If NudgeIncrementY = 0 Then
            MsgBox("There is no Ticket Stock Height Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If

        If theSelectedObjectIndex = -2 Then
            PictureBox1.Left = PictureBox1.Left + NudgeIncrementX
            doPosition(PictureBox1, PictureBox1.Left, PictureBox1.Top)
        Else
            aTextObject(theSelectedObjectIndex).Left = aTextObject(theSelectedObjectIndex).Left + NudgeIncrementX
            doPosition(aTextObject(theSelectedObjectIndex), aTextObject(theSelectedObjectIndex).Left, aTextObject(theSelectedObjectIndex).Top)
        End If

        doSelect()
    End Sub

    Private Sub NButnU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NButnU.Click
        If NudgeIncrementX = 0 Then
            MsgBox("There is no Ticket Stock Width Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If
        If NudgeIncrementY = 0 Then
            MsgBox("There is no Ticket Stock Height Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If

        If theSelectedObjectIndex = -2 Then
            PictureBox1.Top = PictureBox1.Top - NudgeIncrementY
            doPosition(PictureBox1, PictureBox1.Left, PictureBox1.Top)
        Else
            aTextObject(theSelectedObjectIndex).Top = aTextObject(theSelectedObjectIndex).Top - NudgeIncrementY
            doPosition(aTextObject(theSelectedObjectIndex), aTextObject(theSelectedObjectIndex).Left, aTextObject(theSelectedObjectIndex).Top)
        End If

        doSelect()
    End Sub

    Private Sub NButnD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NButnD.Click
        If NudgeIncrementX = 0 Then
            MsgBox("There is no Ticket Stock Width Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If
        If NudgeIncrementY = 0 Then
            MsgBox("There is no Ticket Stock Height Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If

        If theSelectedObjectIndex = -2 Then
            PictureBox1.Top = PictureBox1.Top + NudgeIncrementY
            doPosition(PictureBox1, PictureBox1.Left, PictureBox1.Top)
        Else
            aTextObject(theSelectedObjectIndex).Top = aTextObject(theSelectedObjectIndex).Top + NudgeIncrementY
            doPosition(aTextObject(theSelectedObjectIndex), aTextObject(theSelectedObjectIndex).Left, aTextObject(theSelectedObjectIndex).Top)
        End If
        doSelect()
    End Sub

    ''' <summary>
    ''' Fine nudges move a tenth of the step. The division gives a Double, and assigning it to the
    ''' integer Top rounds half to even. With a step of 15, the 1.5-pixel move from Top 100 lands on
    ''' 102, and from Top 101 it also lands on 102.
    ''' </summary>
    Private Sub smallnButnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smallnButnd.Click
        If NudgeIncrementX = 0 Then
            MsgBox("There is no Ticket Stock Width Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If
        If NudgeIncrementY = 0 Then
            MsgBox("There is no Ticket Stock Height Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If

        If theSelectedObjectIndex = -2 Then
            PictureBox1.Top = PictureBox1.Top + (NudgeIncrementY / 10)
            doPosition(PictureBox1, PictureBox1.Left, PictureBox1.Top)
        Else
            aTextObject(theSelectedObjectIndex).Top = aTextObject(theSelectedObjectIndex).Top + (NudgeIncrementY / 10)
            doPosition(aTextObject(theSelectedObjectIndex), aTextObject(theSelectedObjectIndex).Left, aTextObject(theSelectedObjectIndex).Top)
        End If

        doSelect()
    End Sub

    ''' <summary>
    ''' The same tenth-step rounding applies to the left: from Left 100, the move to 98.5 rounds to
    ''' 98.
    ''' </summary>
    Private Sub smallnButnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smallnButnl.Click
        If NudgeIncrementX = 0 Then
            MsgBox("There is no Ticket Stock Width Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If
        If NudgeIncrementY = 0 Then
            MsgBox("There is no Ticket Stock Height Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If

        If theSelectedObjectIndex = -2 Then
            PictureBox1.Left = PictureBox1.Left - (NudgeIncrementX / 10)
            doPosition(PictureBox1, PictureBox1.Left, PictureBox1.Top)
        Else
            aTextObject(theSelectedObjectIndex).Left = aTextObject(theSelectedObjectIndex).Left - (NudgeIncrementX / 10)
            doPosition(aTextObject(theSelectedObjectIndex), aTextObject(theSelectedObjectIndex).Left, aTextObject(theSelectedObjectIndex).Top)
        End If

        doSelect()
    End Sub

    Private Sub smallnButnr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smallnButnr.Click
        If NudgeIncrementX = 0 Then
            MsgBox("There is no Ticket Stock Width Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If
        If NudgeIncrementY = 0 Then
            MsgBox("There is no Ticket Stock Height Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If

        If theSelectedObjectIndex = -2 Then
            PictureBox1.Left = PictureBox1.Left + (NudgeIncrementX / 10)
            doPosition(PictureBox1, PictureBox1.Left, PictureBox1.Top)
        Else
            aTextObject(theSelectedObjectIndex).Left = aTextObject(theSelectedObjectIndex).Left + (NudgeIncrementX / 10)
            doPosition(aTextObject(theSelectedObjectIndex), aTextObject(theSelectedObjectIndex).Left, aTextObject(theSelectedObjectIndex).Top)
        End If

        doSelect()
    End Sub

    Private Sub smallnButnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smallnButnu.Click
        If NudgeIncrementX = 0 Then
            MsgBox("There is no Ticket Stock Width Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If
        If NudgeIncrementY = 0 Then
            MsgBox("There is no Ticket Stock Height Size parameter specified yet...", , "Sorry")
            Exit Sub
        End If

        ' The image moves up by a tenth of the vertical step, while the text-object branch below
        ' subtracts a fixed single pixel.
        If theSelectedObjectIndex = -2 Then
            PictureBox1.Top = PictureBox1.Top - (NudgeIncrementY / 10)
            doPosition(PictureBox1, PictureBox1.Left, PictureBox1.Top)
        Else
            aTextObject(theSelectedObjectIndex).Top = aTextObject(theSelectedObjectIndex).Top - 1
            doPosition(aTextObject(theSelectedObjectIndex), aTextObject(theSelectedObjectIndex).Left, aTextObject(theSelectedObjectIndex).Top)
        End If

        doSelect()

    End Sub
#End Region

#Region "PRINT and VIEW JOBS"

    Private Sub PrintButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButn.Click
        ' printOrShowTicket reads doView, so the mode flag is set before each call.
        doView = 0   'Send to Printer
        printOrShowTicket()
    End Sub

    Private Sub ViewButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButn.Click
        doView = -1   'Show Image On Screen
        printOrShowTicket()
    End Sub

#End Region

End Class
