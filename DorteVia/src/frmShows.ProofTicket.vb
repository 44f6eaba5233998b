' Builds and prints a proof of a ticket template for the selected show's first listed performance,
' and holds a few helpers for this form. The proof handler reads the template ID and venue from
' the form's lists and fills literal customer, seat and price values. It then replaces price,
' category, general-admission and section values from the venue's tables when those queries return
' rows. Next it sizes the page from the template's stored dimensions, draws each template object
' at its stored position and font, and prints the pages through a setup dialog. Pixel-to-twip
' converters, a handler that opens the price-model assignment form with the current show
' preselected, and two help buttons complete the file.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing

Partial Public Class frmShows
    Inherits System.Windows.Forms.Form


    Private Sub proofButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proofButn.Click


        Dim theKey As String
        Dim continuationMark As String = ""
        ' The form stays disabled while the proof is built, and each early exit after a reported
        ' problem sets Enabled back to True before leaving.
        Me.Enabled = False

        Dim theTicketTemplate As String
        Dim theCustomText As String
        theTicketTemplate = Me.TicketTemplate.Text

        Dim theCustName As String
        Dim theCustLName As String
        Dim theCustStreet As String
        Dim theCustStreet2 As String
        Dim theCustCity As String
        Dim theCustZip As String
        Dim thePerfString As String
        Dim theShowName As String
        Dim theShowCode As String
        Dim theChDesc As String
        Dim thePrice As Decimal
        Dim thePriceString As String
        Dim theSectionDesc As String
        Dim theGensAdmis As Boolean
        Dim theTicketImage As String
        Dim theTicketImageID As Integer
        Dim theDblTotal As Decimal

        Dim textParts() As String
        Dim thisRec As Integer
        Dim FirstComma As Integer
        Dim theRow As Integer
        Dim thisPerfVenue As String

        Dim theRightNow As Date

        ' The template entry must contain "|" with a numeric template ID after it, and a
        ' performance must be listed, or no proof is built.
        textParts = theTicketTemplate.Split("|"c)
        ' OrElse short-circuits, so textParts(1) is read only when the split gave at least two
        ' parts; an entry such as "Standard | 7" yields template ID 7.
        If textParts.Length < 2 OrElse Not IsNumeric(textParts(1).Trim()) OrElse Me.PerfList.Items.Count = 0 Then
            MsgBox("Please select a ticket template and a performance...", MsgBoxStyle.Information, "Sorry")
            Me.Enabled = True
            Exit Sub
        End If
        theTicketImageID = CInt(textParts(1).Trim())
        theRow = -1
        theRightNow = Now
        ' The show entry's text before the first "|" is taken as the venue name, which is appended
        ' to table names in the queries below, as in PriceModels_<venue>.
        textParts = Me.ShowList.Text.Split("|"c)
        thisPerfVenue = Trim(textParts(0))
        ' Only the first listed performance is proofed. Its text before "|" must parse as a date,
        ' and the format puts the weekday abbreviation and a space in the first four characters
        ' and the hh:mmtt time, such as 08:00PM, in the last eight, which the later Substring
        ' calls rely on.
        textParts = Me.PerfList.Items(0).ToString().Split("|"c)
        thePerfString = Format(CDate(textParts(0)), "ddd MMM dd, yyyy hh:mmtt")

        ' Literal values fill every field; those with database counterparts are replaced below
        ' only when a matching row comes back.
        theCustName = "Joseph H. Bloe"
        theCustLName = "Bloe"
        theCustStreet2 = ""
        theCustStreet = "1313 Mocking Bird Ln"
        theCustCity = "NoWhere, Man"
        theCustZip = "09090"
        theTicketImage = "A"
        theShowCode = "AA101"
        theShowName = "Front Orchestra"
        theChDesc = "Full Price"
        thePriceString = "35.00"
        theCustomText = Me.TicketNameText.Text
        theSectionDesc = "Front Orchestra"
        'Get PRICE_MODELs
        Dim thisPrRS As New DataSet
        ' Reads price model 1 of the venue: Description replaces theShowName, and Category1
        ' becomes the price string through Val, so a non-numeric entry gives "0".
        thisPrRS = theDBClass.getDatasetSubset(1, "SELECT * FROM [PriceModels_" & thisPerfVenue & "] WHERE [ModelID]=1", "")
        ' Each query follows this pattern: a non-empty DBErrorString aborts after re-enabling the
        ' form, a Nothing result or zero rows keeps the earlier value, and a row overwrites it.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PRICE_MODELs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Enabled = True
            Exit Sub
        End If
        If Not thisPrRS Is Nothing Then
            If thisPrRS.Tables(0).Rows.Count = 0 Then
            Else
                theShowName = thisPrRS.Tables(0).Rows(0).Item("Description")
                thePriceString = CStr(Val(thisPrRS.Tables(0).Rows(0).Item("Category1")))
                thisPrRS.Clear()
                thisPrRS.Dispose()
                thisPrRS = Nothing
            End If
        End If

        'Get PRICE_MODEL_CATEGORYx_NAMEs
        thisPrRS = New DataSet
        thisPrRS = theDBClass.getDatasetSubset(1, "SELECT * FROM [PrModelCategoryNames_" & thisPerfVenue & "]", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PRICE_MODELs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Enabled = True
            Exit Sub
        End If
        If Not thisPrRS Is Nothing Then
            If thisPrRS.Tables(0).Rows.Count = 0 Then
            Else
                ' Only the first category-name row is used, and only its Category1Name column.
                theChDesc = thisPrRS.Tables(0).Rows(0).Item("Category1Name")
                thisPrRS.Clear()
                thisPrRS.Dispose()
                thisPrRS = Nothing
            End If
        End If

        'Get GENERL_ADMISS
        theGensAdmis = False
        thisPrRS = New DataSet
        ' The performance is matched by re-parsing thePerfString without its weekday prefix and
        ' writing it with invariant culture inside # delimiters. Seconds are always 00 because the
        ' string holds only hours and minutes.
        thisPrRS = theDBClass.getDatasetSubset(1, "SELECT [GeneralAdmission] FROM [" & thisPerfVenue & "] WHERE [Performances]=#" & CDate(thePerfString.Substring(4)).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the GENERAL_ADMIN: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Enabled = True
            Exit Sub
        End If
        If Not thisPrRS Is Nothing Then
            If thisPrRS.Tables(0).Rows.Count = 0 Then
            Else
                If CBool(thisPrRS.Tables(0).Rows(0).Item("GeneralAdmission")) Then
                    theGensAdmis = True
                End If
                thisPrRS.Clear()
                thisPrRS.Dispose()
                thisPrRS = Nothing
            End If
        End If
        'Get SECTION_DESC
        thisPrRS = New DataSet
        ' Section 1's description replaces the literal section text.
        thisPrRS = theDBClass.getDatasetSubset(1, "SELECT [SectionDesc] FROM [TheaterSections] WHERE [SectionID]=1", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the SECTION_DESC: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Enabled = True
            Exit Sub
        End If
        If Not thisPrRS Is Nothing Then
            If thisPrRS.Tables(0).Rows.Count = 0 Then
            Else
                theSectionDesc = thisPrRS.Tables(0).Rows(0).Item("SectionDesc")
                thisPrRS.Clear()
                thisPrRS.Dispose()
                thisPrRS = Nothing
            End If
        End If
        ' The conversion comes after all lookups, so thePrice reflects the database price when one
        ' was read.
        thePrice = CDec(thePriceString)
        '++++++++++++++++++++++++++++++++++++
        'SEND THE VIEW COMMAND
        ViewPro1.StartDoc()
        '++++++++++++++++++++++++++++++++++++
        thisPrRS = New DataSet
        ' The template's page dimensions are read from Tickets.mdb by template ID; the document
        ' has already been started, so page settings are applied before any text is placed.
        thisPrRS = theDBClass.getGlbDataset("MT_Dbases\Tickets.mdb", "SELECT * FROM [ttemplateIDs] WHERE [anID]=" & theTicketImageID)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the Ticket Template Info: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Enabled = True
            Exit Sub
        End If
        If Not thisPrRS Is Nothing Then
            If thisPrRS.Tables(0).Rows.Count = 0 Then
            Else
                ' When DONOTSET_PAPERSIZE is set, only landscape orientation is applied and the
                ' page size is left unchanged.
                If DONOTSET_PAPERSIZE Then
                    ViewPro1.Orientation = VIEWPR32Lib.enumOrientation.Landscape
                Else
                    ViewPro1.PageSize = VIEWPR32Lib.enumPageSize.PaperCustomSize

                    'First change the width and height
                    If Val(thisPrRS.Tables(0).Rows(0).Item("Width").ToString()) > Val(thisPrRS.Tables(0).Rows(0).Item("Height").ToString()) Then
                        'Landscape
                        ViewPro1.Orientation = VIEWPR32Lib.enumOrientation.Landscape
                        ' Dimensions are stored in inches and multiplied by 1440 twips per inch:
                        ' Width 5.5 and Height 2 take this branch and give PageHeight 7920 and
                        ' PageWidth 2880, the stored width going to the page height.
                        ViewPro1.PageHeight = 1440 * Val(thisPrRS.Tables(0).Rows(0).Item("Width").ToString())
                        ViewPro1.PageWidth = 1440 * Val(thisPrRS.Tables(0).Rows(0).Item("Height").ToString())
                    Else
                        'Portrait
                        ViewPro1.Orientation = VIEWPR32Lib.enumOrientation.Portrait
                        ViewPro1.PageHeight = 1440 * Val(thisPrRS.Tables(0).Rows(0).Item("Height").ToString())
                        ViewPro1.PageWidth = 1440 * Val(thisPrRS.Tables(0).Rows(0).Item("Width").ToString())
                    End If
                End If


                thisPrRS.Clear()
                thisPrRS.Dispose()
                thisPrRS = Nothing
            End If
        End If

        ' Zeroing all object and page margins lets each object's stored coordinates map directly
        ' onto the page.
        ViewPro1.ObjectMarginHorz = 0
        ViewPro1.ObjectMarginVert = 0

        ViewPro1.MarginTop = 0
        ViewPro1.MarginLeft = 0
        ViewPro1.MarginRight = 0
        ViewPro1.MarginBottom = 0


        thisPrRS = New DataSet
        ' Each row of this table is one object on the template, and objects are drawn in row
        ' order.
        thisPrRS = theDBClass.getGlbDataset("MT_Dbases\Tickets.mdb", "SELECT * FROM [tickets] WHERE [TicketTemplateID]=" & theTicketImageID)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the Ticket Template Info: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Enabled = True
            Exit Sub
        End If
        If Not thisPrRS Is Nothing Then
            If thisPrRS.Tables(0).Rows.Count = 0 Then
            Else
                For thisRec = 0 To thisPrRS.Tables(0).Rows.Count - 1
                    theKey = ""
                    ' objTypeID picks the text each object shows: literal text from the row,
                    ' values gathered above, the four SSTF text boxes, or fixed strings.
                    Select Case CInt(thisPrRS.Tables(0).Rows(thisRec).Item("objTypeID"))
                        Case objTypeTextBox
                            theKey = CStr(thisPrRS.Tables(0).Rows(thisRec).Item("objObjectText"))
                        Case objTypePKGTextBox
                            theKey = CStr(thisPrRS.Tables(0).Rows(thisRec).Item("objObjectText"))

                        Case objTypeShowName
                            theKey = theCustomText
                        Case objTypePerformanceDate
                            theKey = Format(CDate(thePerfString.Substring(4)), "dddd MMMM d, yyyy")
                        Case objTypeSeat
                            theKey = theShowCode
                        Case objTypePerformanceTime
                            ' The last eight characters are the hh:mmtt time, so 08:00PM is
                            ' re-parsed and written as 08:00 PM.
                            theKey = Format(CDate(thePerfString.Substring(thePerfString.Length - 8, 8)), "hh:mm tt")
                        Case objTypeTheaterSection
                            theKey = theSectionDesc
                        Case objTypeTicketAmount
                            theKey = Format(thePrice, "Currency")
                            ' Every ticket-amount object adds the price to theDblTotal, so a
                            ' template with two such objects adds it twice.
                            theDblTotal = theDblTotal + thePrice
                        Case objTypePKGAllocAmt
                            theKey = "$PKG.$$"
                        Case objTypeCustName
                            theKey = theCustName
                        Case objTypeCustAddr1
                            theKey = theCustStreet
                        Case objTypeCustAddr2
                            theKey = theCustStreet2
                        Case objTypeCustCityState
                            theKey = theCustCity
                            ' A city line longer than 17 characters whose last space lies past
                            ' index 16 is cut to its first 17 characters, a space and its last two
                            ' characters; a 25-character line whose last space is at index 22
                            ' becomes 20 characters.
                            If Len(theKey) > 17 Then
                                FirstComma = theKey.LastIndexOf(" ")
                                If FirstComma > 16 Then
                                    theKey = theKey.Substring(0, 17) & " " & theKey.Substring(theKey.Length - 2, 2)
                                End If
                            End If
                        Case objTypeCustZip
                            theKey = theCustZip
                        Case objTypeCardNumber
                            theKey = "xxxx-xxxx-xxxx-0000"
                        Case objTypeThisIsYourReceipt
                            theKey = "This Is Your Receipt"
                        Case objTypePrModelDesc
                            theKey = theShowName
                        Case objTypePrCatDesc
                            theKey = theChDesc
                        Case objTypeAisleIndicator
                            theKey = theTicketImage
                        Case objTypeSFT1
                            theKey = SSTF1.Text
                        Case objTypeSFT2
                            theKey = SSTF2.Text
                        Case objTypeSFT3
                            theKey = SSTF3.Text
                        Case objTypeSFT4
                            theKey = SSTF4.Text
                        Case objTypePerfDateShort
                            theKey = Format(CDate(thePerfString.Substring(4)), "MM/dd/yyyy")
                        Case objTypeSeat
                            theKey = continuationMark
                    End Select
                    ' Font settings come from each row and are set before CalcTextWidth, so the
                    ' width the control measures uses that row's font.
                    ViewPro1.FontName = VIEWPR32Lib.enumFontName.FontCustom
                    ViewPro1.SetCustomFontName(thisPrRS.Tables(0).Rows(thisRec).Item("objFontFace"))
                    ViewPro1.FontSize = thisPrRS.Tables(0).Rows(thisRec).Item("objFontSize")
                    ViewPro1.FontBold = thisPrRS.Tables(0).Rows(thisRec).Item("objFontBold")
                    ViewPro1.FontItalic = thisPrRS.Tables(0).Rows(thisRec).Item("objFontItalic")
                    ViewPro1.CalcTextWidth = theKey
                    ' Left-justified objects start at ObjLocationX. Any other justification
                    ' centres the text in the object's box using ObjectWidth as the measured text
                    ' width: X 100, box width 2000 and text width 800 give CurrentX 100 + 1000 -
                    ' 400 = 700.
                    If thisPrRS.Tables(0).Rows(thisRec).Item("ObjJustify") = System.Windows.Forms.HorizontalAlignment.Left Then
                        ViewPro1.CurrentX = thisPrRS.Tables(0).Rows(thisRec).Item("ObjLocationX")
                    Else
                        ViewPro1.CurrentX = thisPrRS.Tables(0).Rows(thisRec).Item("ObjLocationX") + (0.5 * thisPrRS.Tables(0).Rows(thisRec).Item("objSizeWidth")) - (0.5 * ViewPro1.ObjectWidth)
                    End If
                    ViewPro1.CurrentY = thisPrRS.Tables(0).Rows(thisRec).Item("ObjLocationY")
                    ' Assigning Text places theKey at CurrentX and CurrentY.
                    ViewPro1.Text = theKey
                Next   'RECORDs
            End If
        End If


        ' The document is closed before printing; the print setup dialog is offered and pages 1
        ' through TotalPages are sent.
        ViewPro1.EndDoc()
        ViewPro1.CurrentPage = 1
        ViewPro1.PrintDialog = VIEWPR32Lib.enumPrintDialog.PrintDlgSetup
        ViewPro1.PrintPages(1, ViewPro1.TotalPages)
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Converts a horizontal pixel offset to twips; doCoordsY does the same vertically.
    ''' </summary>
    Function doCoordsX(ByVal theLeftEdge As Integer) As Integer
        Dim i As Integer

        i = TwipsFromPixelsX(theLeftEdge)
        Return i
    End Function
    Function doCoordsY(ByVal theTopEdge As Integer) As Integer
        Dim i As Integer

        i = TwipsFromPixelsY(theTopEdge)
        Return i
    End Function
    ''' <summary>
    ''' Divides by the form's horizontal DPI: at 96 DPI, 96 pixels give 1440 twips and 10 pixels
    ''' give 150. A Graphics object is created on each call and disposed before returning.
    ''' </summary>
    Public Function TwipsFromPixelsX(ByVal thePixels As Integer) As Integer
        Dim theGraphics As Graphics
        Dim ptTwips As PointF = New PointF

        theGraphics = CreateGraphics()
        ptTwips.X = thePixels * 1440.0F / theGraphics.DpiX
        Dim retVal As Integer = CInt(ptTwips.X)
        theGraphics.Dispose()
        Return retVal
    End Function
    ''' <summary>
    ''' Same as the X conversion but uses the vertical DPI, which can differ from the horizontal
    ''' one.
    ''' </summary>
    Public Function TwipsFromPixelsY(ByVal thePixels As Integer) As Integer
        Dim theGraphics As Graphics
        Dim ptTwips As PointF = New PointF

        theGraphics = CreateGraphics()
        ptTwips.Y = thePixels * 1440.0F / theGraphics.DpiY
        Dim retVal As Integer = CInt(ptTwips.Y)
        theGraphics.Dispose()
        Return retVal
    End Function
    Private Sub AssignPrModelButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignPrModelButn.Click
        ' An empty show selection stops the handler before the assignment form is created.
        If Me.ShowList.Text = "" Then
            MsgBox("Please select a Show...")
            Me.ShowList.Focus()
            Exit Sub
        End If
        Dim thefrmAssignPR As New frmAssignPR
        thefrmAssignPR.MdiParent = frmMain.Form
        ' These shared flags are set before Show is called on the new MDI child.
        cameFromMenu = False
        PKG_or_NO = False
        comingBack = True
        thefrmAssignPR.Show()
        Dim textParts1() As String
        Dim textParts2() As String
        Dim i As Integer
        'preselect the desired show (if any)
        'in the chooser
        For i = 0 To Me.ShowList.Items.Count - 1
            textParts1 = thefrmAssignPR.ShowNamesList.Items(i).ToString().Split("|"c)
            textParts1(0) = textParts1(0).Trim().ToUpper
            textParts2 = Me.ShowList.Text.Split("|"c)
            textParts2(0) = textParts2(0).Trim().ToUpper
            If textParts2(0) = textParts1(0) Then
                thefrmAssignPR.ShowNamesList.SelectedIndex = i
                Exit For
            End If
        Next

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Shows an example of the two text fields used on the internet sales screen.
        MsgBox("These are the text fields, which, if not empty, will be displayed on the Internet Purchase Sales screen as (1) 'The Show Name' and (2) 'Other' information ..." & vbCrLf & vbCrLf & vbCrLf & "EXAMPLE:  (1) Great Expectations  (2) One Night Only!", MsgBoxStyle.Information, "Example")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Explains show groups and how a web link can filter by them.
        MsgBox("You may assign a show to be a member of up to 3 groups." & vbCrLf & vbCrLf & "The web link to the Internet Sales Module can then specify which 'Groups' will be displayed when that link is used." & vbCrLf & vbCrLf & "If no 'Groups' are passed, then all sales avaiable for sale are shown." & vbCrLf & vbCrLf & "For example: a show could be in the 'CHILDRENS_SHOWS' and the 'MUSICALS' groups", MsgBoxStyle.Information, "Example")
    End Sub
End Class
