' Builds a sample ticket from the editor's layout and hands it to the ViewPro1 control, which
' either prints it or shows it in a preview frame depending on doView. The routine starts from
' placeholder show, customer and price values. If a show uses the selected template, it replaces
' them with values read through theDBClass from tables named after that show. It then walks the
' layout objects in aTextObject, picks each one's text by the object type stored in its Tag, and
' places it in twips offset by the LMARG and TMARG margins. Finally it adds the picture and an
' optional preview border, and closes the document with EndDoc before the print or preview Action.
' The close button empties the document and hides the frame, and Paint redraws the tick marks.
Option Strict Off
Option Explicit On

Partial Public Class frmTicketEditor
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Relies on form-level state: theSelectedTemplateID, thisProject, theObjectCount,
	''' DONOTSET_PAPERSIZE, useROW_SEAT_Words and IM_PELRADOR. A database error in any lookup after
	''' the show query shows a message and leaves before StartDoc, so nothing is drawn.
	''' </summary>
	Sub printOrShowTicket()
		'NOTE: If doView=0 then print, otherwise preview
		Dim theShowID As Integer

		Dim thePrintString As String
		Dim thePointerPosition As Integer
		Dim theNext As Integer
		Dim theObjectType As Double

		Dim theLen As Integer
		Dim theX As Integer
		Dim theI As Integer

		' Set only from the performance's GeneralAdmission column; when True the seat field prints
		' "Gen Adm".
		Dim isGENERAL_ADMISSION As Boolean

		Dim TEMPLATE_ID As String
		TEMPLATE_ID = "A101"
		' Margins are read in inches and turned into twips later by multiplying by 1440, so "0.25"
		' becomes a 360-twip offset. Val yields 0 for non-numeric text, which means no margin.
		TMARG = CDec(Val(Me.txtMargTOP.Text))
		LMARG = CDec(Val(Me.txtMargLEFT.Text))

		Dim theBarCode As String
		theBarCode = "*01-01-123456*"
		Dim thetype As String
		thetype = "A"

		Dim theString As String
		Dim theSERIESCode As String


		theSERIESCode = "AA101"
		Dim theNAME As String
		theNAME = "Joseph H. Bloe"
		Dim theLastNAME As String
		theLastNAME = "Bloe"
		Dim theADDRESS1 As String
		theADDRESS1 = "1313 Mocking Bird Ln"
		Dim theADDRESS2 As String
		theADDRESS2 = ""
		Dim theCITY_STATE As String
		theCITY_STATE = "NoWhere, Man"
		Dim theZIP As String
		theZIP = "09090"
		Dim tempCustomer As String
		tempCustomer = "XXXX XXXX XXXX 1234"
		Dim tempCustomerDescription As String
		Dim thePriceModelDescription As String
		Dim theActualPrice As String
		Dim theDateDescription As String
		Dim theSectionDescription As String
		Dim tempHEADER_STRING As String
		tempHEADER_STRING = "This Is Your Receipt"
		thePriceModelDescription = "Front Orchestra"
		tempCustomerDescription = "Full Price"
		theActualPrice = "35.00"
		theDateDescription = "Sat Jan 1, 2007 08:00 PM"
		theSectionDescription = "Front Orchestra"
		Dim theShowName_D As String
		theShowName_D = "PETER PAN"
		Dim theNonGeneralAdmissionString As String
		theNonGeneralAdmissionString = ""
		Dim theShowTicketName As String
		theShowTicketName = "PETER PAN"
		Dim theDS As System.Data.DataSet
		Dim theSectionID As Integer
		theDS = New System.Data.DataSet
		' Looks for a show that uses this template. If the query fails, placeholder data is used
		' and drawing still goes ahead without Exit Sub.
		theDS = theDBClass.getDatasetSubset(1, "SELECT * FROM [theShows] where [ShowTicketTemplateID]=" & theSelectedTemplateID, "")
		If theDBClass.DBErrorString <> "" OrElse theDS Is Nothing Then
			If thisProject = "NO OPEN PROJECT" Then
				MsgBox("If you select a PROJECT from the main menu, " & _
				 "info from a show using this ticket template can be used for some ticket data, dummy ticket data will be used for now...", MsgBoxStyle.Information, "Sorry")
			Else
				MsgBox("There is no show yet assigned to this Ticket Template, dummy ticket data will be used...", MsgBoxStyle.Information, "Sorry")
			End If
		Else
			If Not (theDS Is Nothing) Then
				' With no matching row, the placeholder show name is kept and the following table
				' names are built from it.
				If theDS.Tables(0).Rows.Count <> 0 Then
					theShowName_D = CStr(theDS.Tables(0).Rows(0).Item("theShows"))
					' The SC_ table name takes the full stored name, but the name used for the
					' other tables drops its last two characters, so a stored "ABCXY" gives
					' "SC_ABCXY" and "PriceModels_ABC".
					theNonGeneralAdmissionString = "SC_" & theShowName_D
					theShowName_D = theShowName_D.Substring(0, theShowName_D.Length - 2)
					theShowTicketName = CStr(theDS.Tables(0).Rows(0).Item("ShowTicketName"))
					' Kept for the ShowTicketField lookups made while drawing; it stays 0 when no
					' show row was found.
					theShowID = CInt(theDS.Tables(0).Rows(0).Item("ShowID"))
					theDS.Clear()
					theDS.Dispose()
					theDS = Nothing
				End If
			End If
			theDS = New System.Data.DataSet
			' Only price model 1 is read. Category1 goes through Val and back to a string, so 35.5
			' becomes "35.5" and is shown as "35.50" by the ticket-amount field.
			theDS = theDBClass.getDatasetSubset(1, "SELECT * FROM [PriceModels_" & theShowName_D & "] WHERE [ModelID]=1", "")
			If theDBClass.DBErrorString <> "" Then
				MsgBox("There was an error retrieving the PRICE_MODELs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
				Exit Sub
			Else
				If Not (theDS Is Nothing) Then
					If theDS.Tables(0).Rows.Count <> 0 Then
						thePriceModelDescription = CStr(theDS.Tables(0).Rows(0).Item("Description"))
						theActualPrice = CStr(Val(theDS.Tables(0).Rows(0).Item("Category1")))
						theDS.Clear()
						theDS.Dispose()
						theDS = Nothing
					End If
				End If
			End If
			theDS = New System.Data.DataSet
			theDS = theDBClass.getDatasetSubset(1, "SELECT * FROM [PrModelCategoryNames_" & theShowName_D & "]", "")
			If theDBClass.DBErrorString <> "" Then
				MsgBox("There was an error retrieving the PRICE_CATEGORIES: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
				Exit Sub
			Else
				If Not (theDS Is Nothing) Then
					If theDS.Tables(0).Rows.Count <> 0 Then
						tempCustomerDescription = CStr(theDS.Tables(0).Rows(0).Item("Category1Name"))
						theDS.Clear()
						theDS.Dispose()
						theDS = Nothing
					End If
				End If
			End If
			theDS = New System.Data.DataSet
			' No WHERE clause is used, so the first performance row returned supplies the date.
			' Its format, e.g. "Sat Jan 01, 2007 08:00PM", is reparsed below by dropping the first
			' four characters (weekday and space).
			theDS = theDBClass.getDatasetSubset(1, "SELECT [Performances] FROM [" & theShowName_D & "]", "")
			If theDBClass.DBErrorString <> "" Then
				MsgBox("There was an error retrieving a PERFORMANCE: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
				Exit Sub
			Else
				If Not (theDS Is Nothing) Then
					If theDS.Tables(0).Rows.Count <> 0 Then
						theDateDescription = Format(CDate(theDS.Tables(0).Rows(0).Item("Performances")), "ddd MMM dd, yyyy hh:mmtt")
						theDS.Clear()
						theDS.Dispose()
						theDS = Nothing
					End If
				End If
			End If
			' Reset before the lookup so that a missing performance row means reserved seating.
			isGENERAL_ADMISSION = False
			theDS = New System.Data.DataSet
			' The performance is matched with # date delimiters, the date written month-first as Jet
			' reads it, whatever the machine's format.
			theDS = theDBClass.getDatasetSubset(1, "SELECT [GeneralAdmission] FROM [" & theShowName_D & "] WHERE [Performances]=#" & CDate(theDateDescription.Substring(4)).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#", "")
			If theDBClass.DBErrorString <> "" Then
				MsgBox("There was an error retrieving the GENERAL_ADMIN: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
				Exit Sub
			Else
				If Not (theDS Is Nothing) Then
					If theDS.Tables(0).Rows.Count <> 0 Then
						If CBool(theDS.Tables(0).Rows(0).Item("GeneralAdmission")) Then
							isGENERAL_ADMISSION = True
						End If
						theDS.Clear()
						theDS.Dispose()
						theDS = Nothing
					End If
				End If
			End If

			theDS = New System.Data.DataSet
			' Any row in the SC_ table sets the section ID to 1 and the aisle letter to "D", and
			' the section description is then looked up in TheaterSections for that ID.
			theDS = theDBClass.getDatasetSubset(1, "SELECT [SectionID], [AisleIndicator] FROM [" & theNonGeneralAdmissionString & "]", "")
			If theDBClass.DBErrorString <> "" Then
				MsgBox("There was an error retrieving the SECTION_ID: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
				Exit Sub
			Else
				If Not (theDS Is Nothing) Then
					If theDS.Tables(0).Rows.Count <> 0 Then
						theSectionID = 1
						thetype = "D"
						theDS.Clear()
						theDS.Dispose()
						theDS = Nothing

						theDS = New System.Data.DataSet
						theDS = theDBClass.getDatasetSubset(1, "SELECT [SectionDesc] FROM [TheaterSections] WHERE [SectionID]=" & theSectionID, "")
						If theDBClass.DBErrorString <> "" Then
							MsgBox("There was an error retrieving the SECTION_DESC: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
							Exit Sub
						Else
							If Not (theDS Is Nothing) Then
								If theDS.Tables(0).Rows.Count <> 0 Then
									theSectionDescription = CStr(theDS.Tables(0).Rows(0).Item("SectionDesc"))
									theDS.Clear()
									theDS.Dispose()
									theDS = Nothing
								End If
							End If
						End If
					End If
				End If
			End If
		End If


		' Keeps the price text for the ticket-amount field.
		theString = theActualPrice

		ViewPro1.BringToFront()
		' Every margin is zeroed, so each position is set explicitly through CurrentX and
		' CurrentY, with LMARG and TMARG added in twips.
		ViewPro1.StartDoc()
		ViewPro1.ObjectMarginHorz = 0
		ViewPro1.ObjectMarginVert = 0
		ViewPro1.MarginTop = 0
		ViewPro1.MarginLeft = 0
		ViewPro1.MarginRight = 0
		ViewPro1.MarginBottom = 0
		' When the paper size must not be set, only landscape is applied and the printer's own
		' page size is kept.
		If DONOTSET_PAPERSIZE Then
			ViewPro1.Orientation = VIEWPR32Lib.enumOrientation.Landscape
		Else
			ViewPro1.PageSize = VIEWPR32Lib.enumPageSize.PaperCustomSize
			' Width and height are in inches at 1440 twips each. In landscape the page height
			' takes the ticket width plus the left margin. For example, width 5.5 and LMARG 0.25
			' give 1440*5.5+360 = 8280.
			If Val(WidthText.Text) > Val(HeightText.Text) Then
				'Landscape
				ViewPro1.Orientation = VIEWPR32Lib.enumOrientation.Landscape
				ViewPro1.PageHeight = CDbl(1440.0#) * CDbl(Val(WidthText.Text)) + CDbl(LMARG * 1440)
				ViewPro1.PageWidth = CDbl(1440.0#) * CDbl(Val(HeightText.Text)) + CDbl(TMARG * 1440)
			Else
				ViewPro1.Orientation = VIEWPR32Lib.enumOrientation.Portrait
				ViewPro1.PageHeight = CDbl(1440.0#) * CDbl(Val(HeightText.Text)) + CDbl(TMARG * 1440)
				ViewPro1.PageWidth = CDbl(1440.0#) * CDbl(Val(WidthText.Text)) + CDbl(LMARG * 1440)
			End If
		End If

		ViewPro1.CurrentX = 0
		ViewPro1.CurrentY = 0

		' Layout objects are indexed from 1 up to theObjectCount.
		For theI = 1 To theObjectCount
			ViewPro1.CurrentX = doCoordsX(aTextObject(theI).Left)
			ViewPro1.CurrentY = doCoordsY(aTextObject(theI).Top)
			' The font follows the on-screen control's font. CShort rounds a fractional size to a
			' whole number.
			ViewPro1.FontName = 15
			ViewPro1.SetCustomFontName(aTextObject(theI).Font.Name)
			ViewPro1.FontSize = CShort(aTextObject(theI).Font.Size)
			ViewPro1.FontBold = aTextObject(theI).Font.Bold
			ViewPro1.FontItalic = aTextObject(theI).Font.Italic

			' The Tag holds pipe-separated fields, and element 1 is the object type that selects
			' the case below.
			Dim SVAL() As String = aTextObject(theI).Tag.ToString.Split("|")
			thePrintString = ""

			ViewPro1.TextAngle = 0
			theObjectType = Val(SVAL(1))
			Select Case theObjectType
				Case objTypeBarCode ' THIS IS THE BarCode ITEM

					ViewPro1.FontName = 15
					ViewPro1.SetCustomFontName("FREE 3 of 9")
					ViewPro1.FontSize = 18
					ViewPro1.FontBold = False
					ViewPro1.FontItalic = False
					' The barcode prints this fixed sample in the 3-of-9 font, not the value set
					' at the top.
					theBarCode = "*01-02-345678*"

					' The margins are added as for the other fields, and the barcode 150 twips
					' further down.
					ViewPro1.CurrentX = CInt(doCoordsX(aTextObject(theI).Left) + LMARG * 1440)
					ViewPro1.CurrentY = CInt(doCoordsY(aTextObject(theI).Top) + 150 + TMARG * 1440)

					' Each character is measured with CalcTextWidth, which fills ObjectWidth. The
					' position is advanced by that width plus 30 twips before the character is
					' printed, so the first character already sits one step past the start. In
					' landscape the step runs up the page (Y decreases) and the text uses
					' TextAngle 900.
					For theX = 0 To theBarCode.Length - 1
						thePrintString = theBarCode.Substring(theX, 1)
						ViewPro1.CalcTextWidth = thePrintString
						If (ViewPro1.Orientation = VIEWPR32Lib.enumOrientation.Portrait) Then
							ViewPro1.TextAngle = 0
							ViewPro1.CurrentX = ViewPro1.CurrentX + ViewPro1.ObjectWidth + 30
						Else
							ViewPro1.CurrentY = ViewPro1.CurrentY - (ViewPro1.ObjectWidth + 30)
							ViewPro1.TextAngle = 900
						End If
						ViewPro1.Text = thePrintString
					Next
				Case Else
					Select Case theObjectType
						Case objTypeTextBox
							thePrintString = aTextObject(theI).Text
						Case objTypePKGTextBox
							thePrintString = aTextObject(theI).Text
						Case objTypeShowName
							thePrintString = theShowTicketName
						Case objTypePerformanceDate
							thePrintString = Format(CDate(theDateDescription.Substring(4)), "dddd, MMMM d, yyyy")
						Case objTypeSeat
							' The seat text comes from TEMPLATE_ID. Of the $PKG$, $OBS$ and $ADA$
							' markers, the last one found in the order checked supplies the text
							' after the marker.
							thePrintString = TEMPLATE_ID

							If isGENERAL_ADMISSION = True Then
								thePrintString = "Gen Adm"
							Else
								thePrintString = TEMPLATE_ID
								thePointerPosition = TEMPLATE_ID.IndexOf("$PKG$")
								If thePointerPosition <> -1 Then
									thePrintString = TEMPLATE_ID.Substring(thePointerPosition + 5)
								End If
								theNext = TEMPLATE_ID.IndexOf("$OBS$")
								If theNext <> -1 Then
									thePrintString = TEMPLATE_ID.Substring(theNext + 5)
								End If
								theLen = TEMPLATE_ID.IndexOf("$ADA$")
								If theLen <> -1 Then
									thePrintString = TEMPLATE_ID.Substring(theLen + 5)
								End If
								' The row/seat split moves back while the tail is numeric. For
								' "A101" the tails "1", "01" and "101" are numeric and "A101" is
								' not, so theLen ends at 1, giving row "A" and seat "101".
								theLen = Len(thePrintString)
								Do While IsNumeric(thePrintString.Substring(theLen - 1))
									theLen -= 1
								Loop
								' An $OBS$ marker labels the seat "PO: ". Otherwise a $PKG$ marker
								' found after position 0 adds a leading "*".
								If theNext <> -1 Then
									If useROW_SEAT_Words Then
										thePrintString = "Row " & thePrintString.Substring(0, theLen) & " Seat " & thePrintString.Substring(theLen)
									Else
										thePrintString = "PO: " & thePrintString.Substring(0, theLen) & "        " & thePrintString.Substring(theLen)
									End If
								Else
									If useROW_SEAT_Words Then
										thePrintString = IIf(thePointerPosition > 0, "*", "") & _
										 "Row " & thePrintString.Substring(0, theLen) & " Seat " & thePrintString.Substring(theLen)
									Else
										If IM_PELRADOR Then
											thePrintString = IIf(thePointerPosition > 0, "*", "") & _
											 thePrintString.Substring(0, theLen) & "            " & thePrintString.Substring(theLen)
										Else
											thePrintString = IIf(thePointerPosition > 0, "*", "") & _
											 thePrintString
										End If
									End If
								End If
							End If
						Case objTypePerformanceTime
							' The last eight characters hold the time, e.g. " 08:00PM", which
							' reformats to "8:00PM".
							thePrintString = Format(CDate(theDateDescription.Substring(theDateDescription.Length - 8)), "h:mmtt")
						Case objTypeTheaterSection
							thePrintString = theSectionDescription
						Case objTypeTicketAmount
							' The price string is reparsed so that "35.00" or "35.5" prints with
							' two decimals after the currency symbol.
							thePrintString = theDBClass.GetCurrencySymbol & Format(CDbl(theString), "0.00")
						Case objTypePKGAllocAmt '$PKG.$$ THIS IS THE ITEM LABEL FOR PACKAGE ITEMS ONLY...
							thePrintString = "$PKG.$$"
						Case objTypeServiceCharge '$SVC THIS IS THE ITEM LABEL FOR PACKAGE ITEMS WITH SERVICES ONLY...
							thePrintString = "$SVC"
						Case objTypeCustName
							thePrintString = theNAME
						Case objTypeCustAddr1
							thePrintString = theADDRESS1
						Case objTypeCustAddr2
							thePrintString = theADDRESS2
						Case objTypeCustCityState
							thePrintString = theCITY_STATE
							' Only names longer than 17 characters whose last space lies past
							' index 16 are rewritten.
							If thePrintString.Length > 17 Then
								theNext = thePrintString.Trim.LastIndexOf(" ")
								If theNext > 16 Then
									thePrintString = thePrintString.Substring(17) & " " & thePrintString.Substring(thePrintString.Length - 2)
								End If
							End If
						Case objTypeCustZip
							thePrintString = theZIP
						Case objTypeCardNumber
							thePrintString = "0000-0000-0000-0000"
						Case objTypeThisIsYourReceipt
							thePrintString = "This Is Your Receipt"
						Case objTypePrModelDesc
							thePrintString = thePriceModelDescription
						Case objTypePrCatDesc
							thePrintString = tempCustomerDescription
						Case objTypeAisleIndicator
							thePrintString = thetype
						Case objTypeSFT1
							'ShowTicketField1
							theDS = New System.Data.DataSet
							' Each ShowTicketField case runs its own query by theShowID and keeps
							' the first row's value. When there is no row, the field prints empty.
							theDS = theDBClass.getDatasetSubset(1, "SELECT [ShowTicketField1] FROM [theShows] WHERE [ShowID]=" & theShowID, "")
							If theDBClass.DBErrorString <> "" Then
								MsgBox("There was an error retrieving the SHOW_TICKET_FIELD: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
								Exit Sub
							Else
								If Not (theDS Is Nothing) Then
									If theDS.Tables(0).Rows.Count <> 0 Then
										thePrintString = CStr(theDS.Tables(0).Rows(0).Item("ShowTicketField1"))
										theDS.Clear()
										theDS.Dispose()
										theDS = Nothing
									End If
								End If
							End If
						Case objTypeSFT2
							'ShowTicketField2
							theDS = New System.Data.DataSet
							theDS = theDBClass.getDatasetSubset(1, "SELECT [ShowTicketField2] FROM [theShows] WHERE [ShowID]=" & theShowID, "")
							If theDBClass.DBErrorString <> "" Then
								MsgBox("There was an error retrieving the SHOW_TICKET_FIELD: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
								Exit Sub
							Else
								If Not (theDS Is Nothing) Then
									If theDS.Tables(0).Rows.Count <> 0 Then
										thePrintString = CStr(theDS.Tables(0).Rows(0).Item("ShowTicketField2"))
										theDS.Clear()
										theDS.Dispose()
										theDS = Nothing
									End If
								End If
							End If
						Case objTypeSFT3
							'ShowTicketField3
							theDS = New System.Data.DataSet
							theDS = theDBClass.getDatasetSubset(1, "SELECT [ShowTicketField3] FROM [theShows] WHERE [ShowID]=" & theShowID, "")
							If theDBClass.DBErrorString <> "" Then
								MsgBox("There was an error retrieving the SHOW_TICKET_FIELD: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
								Exit Sub
							Else
								If Not (theDS Is Nothing) Then
									If theDS.Tables(0).Rows.Count <> 0 Then
										thePrintString = CStr(theDS.Tables(0).Rows(0).Item("ShowTicketField3"))
										theDS.Clear()
										theDS.Dispose()
										theDS = Nothing
									End If
								End If
							End If
						Case objTypeSFT4
							'ShowTicketField4
							theDS = New System.Data.DataSet
							theDS = theDBClass.getDatasetSubset(1, "SELECT [ShowTicketField4] FROM [theShows] WHERE [ShowID]=" & theShowID, "")
							If theDBClass.DBErrorString <> "" Then
								MsgBox("There was an error retrieving the SHOW_TICKET_FIELD: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
								Exit Sub
							Else
								If Not (theDS Is Nothing) Then
									If theDS.Tables(0).Rows.Count <> 0 Then
										thePrintString = CStr(theDS.Tables(0).Rows(0).Item("ShowTicketField4"))
										theDS.Clear()
										theDS.Dispose()
										theDS = Nothing
									End If
								End If
							End If
						Case objTypePerfDateShort
							'"CURRENT DATE"
							thePrintString = Format(CDate(theDateDescription.Substring(4)), "MM/dd/yyyy")
						Case objTypeLastNameOnly
							thePrintString = "Bloe"
					End Select

					' Measures the final text into ObjectWidth. Any alignment other than Left
					' centres the text on the object's midpoint: left 100 and width 80 centre on
					' 140, and half the measured width is then subtracted.
					ViewPro1.CalcTextWidth = thePrintString
					If aTextObject(theI).TextAlign = HorizontalAlignment.Left Then
						ViewPro1.CurrentX = doCoordsX(aTextObject(theI).Left)
					Else
						ViewPro1.CurrentX = CInt(doCoordsX(CInt(aTextObject(theI).Left + 0.5 * aTextObject(theI).Width)) - (0.5 * ViewPro1.ObjectWidth))
					End If
					' The margins are added after the alignment step, so they shift left-aligned
					' and centred text alike.
					ViewPro1.CurrentX = CInt(ViewPro1.CurrentX + LMARG * 1440)
					ViewPro1.CurrentY = doCoordsY(aTextObject(theI).Top)
					ViewPro1.CurrentY = CInt(ViewPro1.CurrentY + TMARG * 1440)

					ViewPro1.Text = thePrintString
			End Select
		Next theI

		' The picture keeps its offset from TicketOutline, converted from pixels to twips, plus
		' the same margins as the text.
		If PictureBox1.Visible Then
			ViewPro1.ObjectWidth = TwipsFromPixelsX(PictureBox1.Width)
			ViewPro1.ObjectHeight = TwipsFromPixelsY(PictureBox1.Height)
			ViewPro1.CurrentX = TwipsFromPixelsX(PictureBox1.Left - TicketOutline.Left)
			ViewPro1.CurrentX = CInt(ViewPro1.CurrentX + LMARG * 1440)
			ViewPro1.CurrentY = TwipsFromPixelsY(PictureBox1.Top - TicketOutline.Top)
			ViewPro1.CurrentY = CInt(ViewPro1.CurrentY + TMARG * 1440)
			ViewPro1.Picture = PictureBox1.Image
		End If

		If doView <> 0 Then 'SHOW A BORDER FOR A PRINT PREVIEW
			Dim tmpS0, tmpS1 As Double
			' Ticket size plus margin, in inches, becomes the border extent: width 5.5 and LMARG
			' 0.25 give 5.75*1440+10 = 8290. The border starts 10 twips inside the margin corner.
			tmpS0 = CDbl(Val(WidthText.Text) + LMARG) ' width plus left margin
			tmpS1 = CDbl(Val(HeightText.Text) + TMARG) ' height plus top margin

			tmpS0 = CDbl(tmpS0 * 1440.0# + 10.0#)
			tmpS1 = CDbl(tmpS1 * 1440.0# + 10.0#)

			ViewPro1.PenStyle = VIEWPR32Lib.enumPenStyle.Solid
			ViewPro1.DrawRectangle2(CInt(10 + LMARG * 1440), CInt(10 + TMARG * 1440), CInt(tmpS0), CInt(tmpS1))
		End If

		' Action must come after EndDoc so that the finished document is what gets printed or
		' previewed.
		ViewPro1.EndDoc()

		' The frame is parked off-screen and hidden on every run. Only a preview brings it back at
		' 10,10 in front of the form.
		VPFrame.Left = -1000
		VPFrame.Visible = False

		If doView <> 0 Then

			VPFrame.Left = 10
			VPFrame.Top = 10
			VPFrame.Visible = True
			ViewPro1.Action = VIEWPR32Lib.enumAction.Preview
			ViewPro1.Visible = True
			VPFrame.BringToFront()
		Else
			ViewPro1.Action = VIEWPR32Lib.enumAction.Print
		End If


	End Sub

	Private Sub ENDVPFrameButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ENDVPFrameButn.Click
		' An empty StartDoc/EndDoc pair replaces the previewed ticket before the frame is hidden
		' and moved off-screen.
		ViewPro1.StartDoc()
		ViewPro1.EndDoc()
		VPFrame.Visible = False
		VPFrame.Left = -1000
	End Sub

	Private Sub frmTicketEditor_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		' The tick marks are redrawn on every paint, since repainting the form clears anything
		' drawn on it.
		doTickMarks()
	End Sub
End Class
