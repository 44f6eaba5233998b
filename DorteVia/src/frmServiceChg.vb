''' <summary>
''' Edits the ServiceCharges table through a list box whose fixed-width strings are the only working
''' copy of the rows. Load turns each database row into such a string; double-clicking an entry
''' parses it back into the editor controls; the add button writes the editor out as a new or
''' replacement string; and OK parses every string again and rewrites the table. The layout shared
''' by all these steps is the name padded to 24 columns, then the amount, then padding to 36
''' columns, a Y/N flag at column 36, and for fixed amounts 100 spaces and a PerTicket or PerSale
''' tag. Nothing reaches the database until OK, so Cancel discards every edit.
''' </summary>
Public Class frmServiceChg

    Private Sub CancelButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButn.Click
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub frmServiceChg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DS As New DataSet
        Dim I As Integer
        Dim S As String
        Dim J As Integer

        ' whichLbl0 shows the currency symbol beside the amount box, and ChargeOpt_CheckedChanged
        ' toggles it.
        whichLbl0.Text = theDBClass.GetCurrencySymbol
        J = 0
        DS = theDBClass.getDataset(1, "ServiceCharges", "")
        ' With no dataset the list stays empty, and OK would then delete every row and insert
        ' none.
        If DS Is Nothing Then
            Exit Sub
        End If

        For I = 0 To DS.Tables(0).Rows.Count - 1
            ' J marks the two reserved entries. Assigning True stores -1 in this Integer, which
            ' CBool later reads as True.
            J = 0
            S = DS.Tables(0).Rows(I).Item("CardType")

            If S = "ALWAYS" Then J = True
            ' The stored key MAILINGFEE is shown with a space, and OK converts it back before
            ' inserting.
            If S = "MAILINGFEE" Then
                J = True
                S = "MAILING FEE"
            End If
            ' Padding puts the amount at column 24 for every row, which is the offset the
            ' double-click handler and OK read from.
            S = S & Space(24 - Len(S))
            ' Types 0 (per ticket) and 2 (per sale) are fixed amounts marked by the currency
            ' symbol, and type 1 is a percentage marked by "%". The parsers tell them apart only
            ' by the symbol.
            If DS.Tables(0).Rows(I).Item("ServiceChargeType") = 0 Or DS.Tables(0).Rows(I).Item("ServiceChargeType") = 2 Then
                S = S & theDBClass.GetCurrencySymbol
            End If
            ' Invariant culture writes a dot as the decimal separator, which Val in the parsers
            ' reads in any locale.
            S = S & Convert.ToString(DS.Tables(0).Rows(I).Item("ServiceChargeAmt"), System.Globalization.CultureInfo.InvariantCulture)
            If DS.Tables(0).Rows(I).Item("ServiceChargeType") = 1 Then
                S = S & "%"
            End If
            ' For example, "VISA", type 0, amount 1.5 and symbol "$" give "VISA", 20 spaces and
            ' "$1.5", padded to 36 columns so the flag lands at index 36.
            S = S & Space(36 - Len(S))
            ' Reserved entries get N whatever Use_CID holds.
            If Not CBool(J) Then
                If DS.Tables(0).Rows(I).Item("Use_CID") Then
                    S = S & "Y"
                Else
                    S = S & "N"
                End If
            Else
                S = S & "N"
            End If

            ' Percentage rows carry no tag. The double-click handler and OK find a tag with
            ' IndexOf, not by position.
            If DS.Tables(0).Rows(I).Item("ServiceChargeType") = 0 Then S = S & Space(100) & "PerTicket"
            If DS.Tables(0).Rows(I).Item("ServiceChargeType") = 2 Then S = S & Space(100) & "PerSale"
            List1.Items.Add(S)

        Next

        DS.Clear()
        DS = Nothing

    End Sub

    Private Sub RemoveButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButn.Click

        If List1.SelectedIndex = -1 Then Exit Sub

        ' Reserved entries cannot be removed, so once loaded they stay in the list that OK writes
        ' back.
        If List1.SelectedItem.IndexOf("ALWAYS") <> -1 Or _
            List1.SelectedItem.IndexOf("MAILING FEE") <> -1 Then
            MsgBox("This 'Service Charge' may not be removed...", MsgBoxStyle.Information, _
                   "Sorry")
            Exit Sub
        End If
        ' Only the list changes here; the table follows when OK rewrites it.
        List1.Items.RemoveAt(List1.SelectedIndex)

    End Sub

    Private Sub List1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.DoubleClick

        If List1.SelectedIndex = -1 Then Exit Sub

        AddNewButn.Visible = False
        ' Locking the name box keeps the reserved names exactly as the remove check and OK expect
        ' them.
        If List1.SelectedItem.Substring(0, 6) = "ALWAYS" Then
            NewCardText.Text = "ALWAYS"
            NewCardText.Enabled = False
            AddNewButn.Text = "Update ALWAYS Charge"
        ElseIf List1.SelectedItem.ToString.Substring(0, 11) = "MAILING FEE" Then
            NewCardText.Text = "MAILING FEE"
            NewCardText.Enabled = False
            AddNewButn.Text = "Update MAILING FEE"
        Else
            ' Columns 0 to 23 hold the padded name.
            NewCardText.Text = List1.SelectedItem.ToString.Substring(0, 24).Trim
            AddNewButn.Text = "Update Selected Card"
        End If

        ' A symbol anywhere in the entry means a fixed amount; PerSale selects ChargeOpt2 and
        ' anything else the per-ticket ChargeOpt.
        If List1.SelectedItem.IndexOf(theDBClass.GetCurrencySymbol) <> -1 Then
            If List1.SelectedItem.indexof("PerSale") <> -1 Then
                ChargeOpt.Checked = False
                ChargeOpt1.Checked = False
                ChargeOpt2.Checked = True
            Else
                ChargeOpt.Checked = True
                ChargeOpt1.Checked = False
                ChargeOpt2.Checked = False
            End If
            ' Skips the symbol that starts at column 24. Val stops at the padding, e.g. "1.5    "
            ' gives 1.5.
            ChrgText.Text = Convert.ToString(Val(List1.SelectedItem.Substring(24 + Len(theDBClass.GetCurrencySymbol), 8)), System.Globalization.CultureInfo.InvariantCulture)
            ChargeOpt1.Checked = False
        Else
            ' For a percentage the amount runs from column 24 up to the "%", e.g. "2.5%" gives a
            ' length of 3 and the value 2.5.
            ChrgText.Text = Convert.ToString(Val(List1.SelectedItem.Substring(24, _
                                List1.SelectedItem.indexof("%") - 24)), System.Globalization.CultureInfo.InvariantCulture)
            ChargeOpt.Checked = False
            ChargeOpt1.Checked = True
            ChargeOpt2.Checked = False
        End If

        ' Use_CID comes from column 36 only for ordinary cards; reserved entries leave it
        ' unchecked.
        Use_CID_Chk.Checked = False
        If List1.SelectedItem.indexof("ALWAYS") = -1 And _
            List1.SelectedItem.indexof("MAILING") = -1 Then
            If List1.SelectedItem.substring(36, 1) = "Y" Then _
                Use_CID_Chk.Checked = True
        End If
        AddNewButn.Visible = True

    End Sub

    Private Sub AddNewButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewButn.Click
        Dim S As String
        Dim I As Integer

        If Len(NewCardText.Text) = 0 Then
            MsgBox("Please enter a card name, such as, 'VISA'", , "Sorry")
            NewCardText.Focus()
            Exit Sub
        End If

        ' Builds the same layout as Load, so double-click and OK can parse entries made here.
        S = NewCardText.Text & Space(24 - Len(NewCardText.Text))
        ' ChargeOpt (per ticket) and ChargeOpt2 (per sale) both take the symbol; any other choice
        ' is written as a percentage.
        If ChargeOpt.Checked Then
            S = S & theDBClass.GetCurrencySymbol & _
            Convert.ToString(Val(ChrgText.Text), System.Globalization.CultureInfo.InvariantCulture)
        ElseIf ChargeOpt2.Checked Then
            S = S & theDBClass.GetCurrencySymbol & _
            Convert.ToString(Val(ChrgText.Text), System.Globalization.CultureInfo.InvariantCulture)
        Else
            S = S & Convert.ToString(Val(ChrgText.Text), System.Globalization.CultureInfo.InvariantCulture) & "%"
        End If
        S = S & Space(36 - Len(S))
        S = S & IIf(Use_CID_Chk.Checked, "Y", "N")
        If ChargeOpt.Checked Then
            S = S & Space(100) & "PerTicket"
        ElseIf ChargeOpt2.Checked Then
            S = S & Space(100) & "PerSale"
        End If

        ' The caption, set by the double-click handler or by a reset, picks replace or append. The
        ' index is saved before RemoveAt, and the insert puts the new string back at the same
        ' position.
        If AddNewButn.Text = "Update Selected Card" Or _
            AddNewButn.Text = "Update ALWAYS Charge" Or _
            AddNewButn.Text = "Update MAILING FEE" Then
            I = List1.SelectedIndex
            List1.Items.RemoveAt(List1.SelectedIndex)
            List1.Items.Insert(I, S)
        ElseIf AddNewButn.Text = "Add New Card" Then
            List1.Items.Add(S)
        End If

        ' Returns the editor to add mode with per-ticket as the default charge type.
        ChrgText.Text = ""
        NewCardText.Text = ""
        NewCardText.Enabled = True
        Use_CID_Chk.Checked = False
        ChargeOpt.Checked = True
        ChargeOpt1.Checked = False
        ChargeOpt2.Checked = False
        AddNewButn.Text = "Add New Card"

    End Sub

    Private Sub ClrButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrButn.Click

        NewCardText.Text = ""
        NewCardText.Enabled = True
        ChrgText.Text = ""
        AddNewButn.Text = "Add New Card"
        List1.SelectedIndex = -1
        Use_CID_Chk.Checked = False
        ChargeOpt.Checked = True
        ChargeOpt1.Checked = False

    End Sub

    Private Sub OKButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButn.Click
        Dim I As Integer, S As String, J As Integer
        Dim Res As MsgBoxResult
        Dim T As String, U As Double

        ' The table is emptied and rebuilt from the list, so any row missing from the list is gone
        ' after OK.
        theDBClass.doProjectExecute("DELETE * FROM [ServiceCharges]")

        For I = 0 To List1.Items.Count - 1
            T = List1.Items(I).substring(0, 24).trim
            If List1.Items(I).IndexOf(theDBClass.GetCurrencySymbol) <> -1 Then
                ' Reverses Load's mapping: a PerTicket tag gives type 0, and a symbol without it
                ' gives type 2.
                U = Val(List1.Items(I).Substring(24 + Len(theDBClass.GetCurrencySymbol), 8))
                If List1.Items(I).indexof("PerTicket") <> -1 Then
                    J = 0
                Else
                    J = 2
                End If
            Else
                U = Val(List1.Items(I).Substring(24, _
                                    List1.Items(I).indexof("%") - 24))
                J = 1
            End If

            ' S is inserted unquoted as the literal True or False. Only entries without ALWAYS
            ' read the flag at column 36.
            S = "False"
            If List1.Items(I).ToString.IndexOf("ALWAYS") = -1 Then
                If List1.Items(I).Substring(36, 1) = "Y" Then S = "True"
            End If
            If T = "MAILING FEE" Then T = "MAILINGFEE"
            ' Doubling single quotes keeps a name that contains an apostrophe inside its SQL
            ' string literal, and the invariant amount keeps a dot decimal in the statement.
            theDBClass.doProjectExecute("INSERT INTO [ServiceCharges] ([CardType]," & _
                 "[ServiceChargeType],[ServiceChargeAmt], [Use_CID]) VALUES " & _
                              "('" & _
                              Replace(T, "'", "''") & "', " & J & ", " & Convert.ToString(U, System.Globalization.CultureInfo.InvariantCulture) & ", " & S & ")")
        Next
        Res = MsgBox("Make these settings the default for all *new* projects and " & _
                     "*new archive* files?", _
                     MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                     "Set as Default?")

        If Res = MsgBoxResult.Yes Then
            ' Repeats the same parse and insert against the store written by doMTProjectExecute,
            ' which the prompt offers as the default for new projects and archives.
            theDBClass.doMTProjectExecute("DELETE * FROM [ServiceCharges]")
            For I = 0 To List1.Items.Count - 1
                T = List1.Items(I).substring(0, 24).trim
                If List1.Items(I).IndexOf(theDBClass.GetCurrencySymbol) <> -1 Then
                    U = Val(List1.Items(I).Substring(24 + Len(theDBClass.GetCurrencySymbol), 8))
                    If List1.Items(I).indexof("PerTicket") <> -1 Then
                        J = 0
                    Else
                        J = 2
                    End If
                Else
                    U = Val(List1.Items(I).Substring(24, _
                                        List1.Items(I).indexof("%") - 24))
                    J = 1
                End If

                S = "False"
                If List1.Items(I).ToString.IndexOf("ALWAYS") = -1 Then
                    If List1.Items(I).Substring(36, 1) = "Y" Then S = "True"
                End If

                If T = "MAILING FEE" Then T = "MAILINGFEE"
                theDBClass.doMTProjectExecute("INSERT INTO [ServiceCharges] ([CardType]," & _
                     "[ServiceChargeType],[ServiceChargeAmt], [Use_CID]) VALUES " & _
                                  "('" & _
                                  Replace(T, "'", "''") & "', " & J & ", " & Convert.ToString(U, System.Globalization.CultureInfo.InvariantCulture) & ", " & S & ")")

            Next
        End If
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Only ChargeOpt's event runs this handler, so clearing the other two options here does not
    ''' re-enter it. It shows whichLbl0 (symbol) for fixed amounts and whichLbl1 for percentages.
    ''' </summary>
    Private Sub ChargeOpt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargeOpt.CheckedChanged
        whichLbl0.Visible = False
        whichLbl1.Visible = False
        If ChargeOpt.Checked Then
            ChargeOpt1.Checked = False
            ChargeOpt2.Checked = False
            whichLbl0.Visible = True
        ElseIf ChargeOpt1.Checked Then
            ChargeOpt.Checked = False
            ChargeOpt2.Checked = False
            whichLbl1.Visible = True
        ElseIf ChargeOpt2.Checked Then
            ChargeOpt.Checked = False
            ChargeOpt1.Checked = False
            whichLbl0.Visible = True
        End If

    End Sub

End Class
