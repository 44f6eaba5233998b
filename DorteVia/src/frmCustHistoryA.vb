''' <summary>
''' Lists one customer's ticket transactions from every non-archived project database as
''' fixed-column text lines. On load, the form copies the customer ID, contact fields and card data
''' from the customer info form, splits and groups the card number, then calls loadList sorted by
''' time. The sort radio buttons call loadList again with another ordering. loadList scans the
''' Projects folder for .mdb files and queries each file's financials table for rows with the stored
''' customer ID. It writes a header line per project, one line per transaction, and a second line
''' for any transaction that has an update timestamp. CustIDText, set during load, is the state
''' every query depends on, so it must be set before the list is built.
''' </summary>
Public Class frmCustHistoryA
    ''' <summary>
    ''' Customer ID copied at load; loadList puts it straight into its query text.
    ''' </summary>
    Dim CustIDText As Integer

    'OFFSETS FOR SPACING
    Const AmountOffset As Integer = 88
    ''' <summary>
    ''' Character columns where the seat amount and the sale total start; loadList pads each line
    ''' with spaces to reach them.
    ''' </summary>
    Const TotalSaleOffset As Integer = 97

    'SORT OPTIONS
    Const byTime As Integer = 1
    ''' <summary>
    ''' Sort codes for loadList, each mapped to an ORDER BY clause; every ordering except bySeat
    ''' breaks ties by Seat.
    ''' </summary>
    Const byStatus As Integer = 2
    Const bySeat As Integer = 3
    Const byShow As Integer = 4
    Const byPerformance As Integer = 5
    Const byAmount As Integer = 6

    ''' <summary>
    ''' Rebuilds the list from scratch; a code with no matching Case leaves DblList empty, so rows
    ''' come back in no requested order.
    ''' </summary>
    Public Sub loadList(ByVal byWhat As Integer)
        Dim I, X As Integer
        Dim TStr As String
        Dim DblList As String = ""
        Dim SeatAmt As Decimal
        Dim OBJDS As DataSet
        Dim DBPath As String

        List1.Items.Clear()

        'SORT BY OPTIONS
        Select Case byWhat
            Case byTime
                DblList = " ORDER BY [Timestamp], [Seat]"
            Case byStatus
                DblList = " ORDER BY [TransactionType], [Seat]"
            Case bySeat
                DblList = " ORDER BY [Seat]"
            Case byShow
                DblList = " ORDER BY [Show], [Seat]"
            Case byPerformance
                DblList = " ORDER BY [Performance], [Seat]"
            Case byAmount
                DblList = " ORDER BY [AmountThisSeat], [Seat]"
        End Select

        'GO THRU ALL PROJECTS FOR THAT CUSTOMER ID
        Dim strItems() As String = System.IO.Directory.GetFiles(driveMap & "\Projects\", "*.mdb")
        For I = 0 To UBound(strItems)
            ' Keeps the file name with its leading separator, so "...\Projects\Show1.mdb" gives
            ' "\Show1.mdb"; this is used for both the archive check and the header.
            TStr = strItems(I).Substring(strItems(I).LastIndexOfAny("\/".ToCharArray()))

            'IGNORE ARCHIVE FILES
            If TStr.LastIndexOf("_ARC") = -1 Then
                List1.Items.Add("-----------------------  " & TStr.ToUpper & "  -----------------------")

                ' Relative form passed to getGlbDataset; the same example gives
                ' "Projects\Show1.mdb".
                DBPath = strItems(I).Substring(strItems(I).LastIndexOf("Projects\"))

                OBJDS = New DataSet

                'GET LIST OF FINANCIAL TRANSACTIONS
                OBJDS = theDBClass.getGlbDataset(DBPath, "SELECT * FROM [financials] WHERE [CustomerID]=" & CustIDText & DblList)
                ' A non-empty error string means the query failed; Exit Sub skips all remaining
                ' projects and leaves the lines already added.
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error retrieving the FINANCIALS: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                    Exit Sub
                Else

                    'IF DATA RETURNED
                    If Not (OBJDS Is Nothing) Then
                        ' A project with no matching rows keeps only its header line.
                        If OBJDS.Tables(0).Rows.Count <> 0 Then

                            'LOAD LIST
                            For X = 0 To OBJDS.Tables(0).Rows.Count - 1

                                ' Columns are padded to 20 (seat), 40 (show), 60 (performance), 88
                                ' (amount) and 97 (total); Math.Max gives zero padding when the
                                ' text is already past a column.
                                TStr = Format(OBJDS.Tables(0).Rows(X).Item("Timestamp"), "MM/dd/yy")
                                TStr &= Space(1)
                                TStr &= "Sold"

                                ' One of the three SOLD/ types adds its word directly after
                                ' "Sold"; any other type leaves just "Sold".
                                If OBJDS.Tables(0).Rows(X).Item("TransactionType") = "SOLD/CANCEL" Then
                                    TStr &= "Canceled"
                                ElseIf OBJDS.Tables(0).Rows(X).Item("TransactionType") = "SOLD/EXCHANGE" Then
                                    TStr &= "Exchange"
                                ElseIf OBJDS.Tables(0).Rows(X).Item("TransactionType") = "SOLD/REFUND" Then
                                    TStr &= "Refund"
                                End If

                                ' ToString turns a null Memo into empty text, so InStr returns 0
                                ' and no tag is added.
                                If InStr(OBJDS.Tables(0).Rows(X).Item("Memo").ToString(), "Reserved") <> 0 Then
                                    TStr &= "(Rsrvd)"
                                End If
                                TStr &= Space(Math.Max(0, 20 - TStr.Length))
                                TStr &= OBJDS.Tables(0).Rows(X).Item("Seat")
                                TStr &= Space(40 - TStr.Length)
                                TStr &= OBJDS.Tables(0).Rows(X).Item("Show")
                                TStr &= Space(Math.Max(0, 60 - TStr.Length))
                                TStr &= OBJDS.Tables(0).Rows(X).Item("Performance")
                                TStr &= Space(Math.Max(0, AmountOffset - TStr.Length))

                                ' Rows whose PurchCategory is -97 show a zero amount whatever
                                ' their stored values.
                                If OBJDS.Tables(0).Rows(X).Item("PurchCategory") = -97 Then
                                    SeatAmt = 0
                                Else
                                    SeatAmt = OBJDS.Tables(0).Rows(X).Item("AmountThisSeat")

                                    Try
                                        ' For example, 25.00 with a 5.00 discount shows as 20.00;
                                        ' if DiscountAmt fails to convert, for instance when null,
                                        ' the empty Catch keeps the undiscounted amount.
                                        SeatAmt = SeatAmt - OBJDS.Tables(0).Rows(X).Item("DiscountAmt")
                                    Catch ex As Exception
                                    End Try
                                End If

                                ' Formatted with the current culture's currency style.
                                TStr &= Format(SeatAmt, "currency")

                                TStr &= Space(Math.Max(0, TotalSaleOffset - TStr.Length))
                                ' The total is appended as stored, without currency formatting.
                                TStr &= OBJDS.Tables(0).Rows(X).Item("TotalForSale")
                                List1.Items.Add(TStr)

                                'IF THERE IS AN UPDATE VERSION OF TRANSACTION, SHOW IT	
                                If OBJDS.Tables(0).Rows(X).Item("TimestampUpdate") IsNot System.DBNull.Value Then
                                    ' The update line shows the update date and the status word
                                    ' without "Sold". It uses the same seat, show and performance
                                    ' columns and has no amounts.
                                    TStr = Format(OBJDS.Tables(0).Rows(X).Item("TimestampUpdate"), "MM/dd/yy")
                                    TStr &= Space(1)

                                    If OBJDS.Tables(0).Rows(X).Item("TransactionType") = "SOLD/CANCEL" Then
                                        TStr &= "Canceled"
                                    ElseIf OBJDS.Tables(0).Rows(X).Item("TransactionType") = "SOLD/EXCHANGE" Then
                                        TStr &= "Exchange"
                                    ElseIf OBJDS.Tables(0).Rows(X).Item("TransactionType") = "SOLD/REFUND" Then
                                        TStr &= "Refund"
                                    End If

                                    TStr &= Space(20 - TStr.Length)
                                    TStr &= OBJDS.Tables(0).Rows(X).Item("Seat")
                                    TStr &= Space(40 - TStr.Length)
                                    TStr &= OBJDS.Tables(0).Rows(X).Item("Show")
                                    TStr &= Space(Math.Max(0, 60 - TStr.Length))
                                    TStr &= OBJDS.Tables(0).Rows(X).Item("Performance")
                                    List1.Items.Add(TStr)
                                End If
                            Next

                            ' Released after each project; the next query supplies a new dataset.
                            OBJDS.Clear()
                            OBJDS.Dispose()
                            OBJDS = Nothing
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub EXITButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXITButn.Click
        Me.Close()
        Dispose()
    End Sub

    Private Sub frmCustHistoryA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TStr As String
        Dim CardInfo() As String

        SortByOpt5.Visible = False

        'IMPORT CUSTOMER INFO FROM PARENT FORM
        CustIDText = frmCustomerInfoA.form.CustIDText.Text
        Infotext0.Text = frmCustomerInfoA.form.InfoText0.Text
        Infotext1.Text = frmCustomerInfoA.form.InfoText1.Text
        Infotext2.Text = frmCustomerInfoA.form.InfoText2.Text
        Infotext3.Text = frmCustomerInfoA.form.InfoText3.Text
        Infotext4.Text = frmCustomerInfoA.form.InfoText4.Text
        Infotext5.Text = frmCustomerInfoA.form.InfoText5.Text
        Infotext6.Text = frmCustomerInfoA.form.InfoText6.Text
        ' Holds the card number and expiry joined by "|"; element 1 is read without a check, so
        ' the text must contain a "|".
        TStr = frmCustomerInfoA.form.HCardNum.Text

        'SPLIT CARD NUM/EXP INTO EXP AND NUMBER
        CardInfo = TStr.Split("|")

        CardNumText.Text = ""
        ExpText.Text = CardInfo(1)

        If CardInfo(0) <> "" Then
            ' Takes four characters at a time, each followed by "-", so "1234567890" becomes
            ' "1234-5678-90-".
            Do While CardInfo(0) <> ""
                CardNumText.Text = CardNumText.Text & CardInfo(0).Substring(0, Math.Min(4, CardInfo(0).Length)) & "-"
                CardInfo(0) = CardInfo(0).Substring(Math.Min(4, CardInfo(0).Length))
            Loop
            ' Removes the trailing dash: "1234-5678-90-" becomes "1234-5678-90".
            CardNumText.Text = CardNumText.Text.Substring(0, Len(CardNumText.Text) - 1)
        End If

        ' State and zip come from the values STATEStr and ZIPPOSTALStr, not from the customer
        ' form.
        Label6.Text = STATEStr
        Label7.Text = ZIPPOSTALStr

        'LOAD DATA
        loadList(byTime)
    End Sub

    ''' <summary>
    ''' One handler serves five buttons. Switching buttons raises CheckedChanged for both the button
    ''' turning off and the one turning on, so loadList can run more than once. The sort used is
    ''' that of the first checked button in this order.
    ''' </summary>
    Private Sub SortByOpt0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortByOpt0.CheckedChanged, SortByOpt1.CheckedChanged, SortByOpt2.CheckedChanged, SortByOpt3.CheckedChanged, SortByOpt4.CheckedChanged
        If SortByOpt0.Checked Then
            loadList(byTime)
        ElseIf SortByOpt1.Checked Then
            loadList(byStatus)
        ElseIf SortByOpt2.Checked Then
            loadList(bySeat)
        ElseIf SortByOpt3.Checked Then
            loadList(byShow)
        ElseIf SortByOpt4.Checked Then
            loadList(byPerformance)
        End If
    End Sub

End Class
