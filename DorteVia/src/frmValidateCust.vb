''' <summary>
''' Runs a set of data-quality checks over every non-deleted customer record, writes one row per
''' problem found into a scratch Access database, then reads those rows back sorted and lays them
''' out as a paginated report in the ViewPro1 viewer. Button2_Click does all of the work in order:
''' it copies the template database, opens a connection to the copy, scans the customers, closes the
''' connection, then renders, pages and footers the result. TopOfPage draws the heading on the first
''' page and on every page break, and PageNumbering stamps footers once the document is finished.
''' PScroll.Maximum is the shared page count that the render loop increments and that the footer,
''' scroll, label and print handlers read.
''' </summary>
Public Class frmValidateCust

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Builds the whole validation report in one pass: the checkbox states pick which checks run,
    ''' every failing check inserts a "Last, First|Problem" string into the Fields table, and the
    ''' second loop prints those strings. A customer can therefore appear several times, once per
    ''' failed check, because each check writes its own row.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i As Integer
        Dim J As Integer
        Dim TempDS7 As DataSet
        Dim FieldStr1 As String
        Dim FieldStr2 As String
        ' Used only by the credit card check to turn the stored card number back into plain text
        ' before its length is measured.
        Dim theCrypt As New cypher

        ' CheckBox4 is not counted here because it does not add a check of its own; it only skips
        ' customers that have no email.
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox5.Checked = False And _
        CheckBox6.Checked = False And CheckBox7.Checked = False And CheckBox8.Checked = False And CheckBox9.Checked = False Then
            MsgBox("Please select at least one criteria for the report...", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If

        ' Resets the page count to one for each run, so pressing the button again does not add the
        ' new pages to the count from the previous report.
        PScroll.Minimum = 1
        PScroll.Maximum = 1

        ' StartDoc opens a new viewer document, and every exit path below calls EndDoc before
        ' leaving so the viewer is not left with a document still open.
        Me.Cursor = Cursors.WaitCursor
        ViewPro1.StartDoc()
        ViewPro1.Orientation = 0

        'Add  Top Heading of Page
        TopOfPage("Customer Information Validation Report")

        Dim temp3 As String

        Try
            IO.File.Delete(Application.StartupPath & "\Reports\Report.mdb")
        Catch ex As Exception

        End Try

        ' File.Copy does not overwrite. If the old Report.mdb could not be deleted above (for
        ' example, because it is locked), the copy fails and the report stops here.
        Try
            IO.File.Copy(driveMap & "\MT_DBases\MT_Report.mdb", Application.StartupPath & "\Reports\Report.mdb")
        Catch ex As Exception
            MsgBox("There was an error preparing the report file: " & ex.Message, MsgBoxStyle.Information, "Sorry")
            ViewPro1.EndDoc()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Dim adoCommand As New OleDb.OleDbCommand

        ' The scratch copy is opened through the shared global connection, and every insert below
        ' reuses this one command object on that connection.
        theDBClass.ArchDBConnect(Application.StartupPath & "\Reports\Report.mdb")
        adoCommand.Connection = theDBClass.glbDBConn

        ' temp3 is rebuilt before each insert below, so this first value is always overwritten
        ' before it is used.
        temp3 = "INSERT INTO [Fields] ("

        ProgressBar1.Minimum = 0

        ' Customers arrive sorted by last name, but the printed order comes from the later sort on
        ' the Field1 text, not from this ORDER BY.
        FieldStr1 = "SELECT [lastname], [firstName], [Addline1], [MAddline1], [Addline2], [MAddline2], [City], [MCity], [State], [MState], [Zip], [MZip]," & _
        " [Telephone], [Email], [CreditCardNumber], [CardExpires] FROM [theCustomers] Where [Deleted]=False order by lastname"

        ' When IM_PELRADOR is set, customers whose Addline1 is 'PELRADOR' are left out of every check.
        If IM_PELRADOR = True Then
            FieldStr1 = "SELECT [lastname], [firstName], [Addline1], [MAddline1], [Addline2], [MAddline2], [City], [MCity], [State], [MState], [Zip], [MZip]," & _
            " [Telephone], [Email], [CreditCardNumber], [CardExpires] FROM [theCustomers] Where [Deleted]=False and [Addline1] <> 'PELRADOR' order by lastname"
        End If

        TempDS7 = New DataSet
        ' A non-empty DBErrorString is how a failed query is reported, so it is checked right
        ' after the call; on failure the global connection is closed and the viewer document ended
        ' before returning.
        TempDS7 = theDBClass.getDatasetSubset(0, FieldStr1, "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the THE_CUSTOMERs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, _
            "Sorry")
            theDBClass.CloseGlbDB()
            ViewPro1.EndDoc()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ' With no dataset or no customer rows, nothing is inserted and the report shows only its
        ' heading and the column header.
        If Not TempDS7 Is Nothing Then
            If TempDS7.Tables(0).Rows.Count <> 0 Then
                ' The bar runs from 0 to the row count, and its value is set to the zero-based row
                ' index, so it stops one step short of full on the last row.
                ProgressBar1.Maximum = TempDS7.Tables(0).Rows.Count
                ProgressBar1.Visible = True
                For i = 0 To TempDS7.Tables(0).Rows.Count - 1
                    ProgressBar1.Value = i

                    ' When CheckBox4 is ticked, a customer whose email is null or blank jumps
                    ' straight to getNextRow, so none of that customer's other checks run.
                    If CheckBox4.Checked = True Then
                        If TempDS7.Tables(0).Rows(i).Item("email") Is System.DBNull.Value Then GoTo getNextRow
                        If TempDS7.Tables(0).Rows(i).Item("email").ToString.Trim = "" Then GoTo getNextRow
                    End If


                    'No Last Name
                    If CheckBox7.Checked = True Then
                        ' OrElse stops the empty-string comparison from running on a DBNull. With
                        ' a blank last name and a first name of Ann, the row written is ", Ann|No
                        ' Last Name...".
                        If TempDS7.Tables(0).Rows(i).Item("LastName") Is System.DBNull.Value OrElse TempDS7.Tables(0).Rows(i).Item("LastName") = "" Then
                            FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                            TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                            FieldStr1 = FieldStr1 & "No Last Name..."

                            ' Each insert fills only Field1, and the pipe inside the value becomes
                            ' the column break when the row is printed into the two-column table.
                            temp3 = "INSERT INTO [Fields] ("

                            temp3 = temp3 & "[Field1]) VALUES (?)"
                            adoCommand.CommandText = temp3
                            ' The same command object is reused for every insert, so its parameter
                            ' collection is cleared first so that each insert carries only its own
                            ' value.
                            adoCommand.Parameters.Clear()
                            adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                            ' A failed insert is swallowed, so that problem line is simply missing
                            ' from the report and the scan continues with the next check.
                            Try
                                adoCommand.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try
                        End If
                    End If


                    'No First Name
                    If CheckBox6.Checked = True Then
                        If TempDS7.Tables(0).Rows(i).Item("FirstName") Is System.DBNull.Value OrElse TempDS7.Tables(0).Rows(i).Item("FirstName") = "" Then
                            FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                            TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                            FieldStr1 = FieldStr1 & "No First Name..."

                            temp3 = "INSERT INTO [Fields] ("

                            temp3 = temp3 & "[Field1]) VALUES (?)"
                            adoCommand.CommandText = temp3
                            adoCommand.Parameters.Clear()
                            adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                            Try
                                adoCommand.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try
                        End If
                    End If


                    'Improper email address
                    If CheckBox1.Checked = True Then

                        ' Only a non-blank email is tested; a null or empty email raises no email
                        ' problem here.
                        If TempDS7.Tables(0).Rows(i).Item("email") IsNot System.DBNull.Value AndAlso TempDS7.Tables(0).Rows(i).Item("email").ToString.Trim <> "" Then

                            FieldStr2 = TempDS7.Tables(0).Rows(i).Item("email").ToString.Trim

                            If FieldStr2.IndexOf("@") = -1 Or FieldStr2.Trim.IndexOf(" ") <> -1 Or FieldStr2.IndexOf(".") = -1 Or FieldStr2.IndexOf(" ") <> -1 Then
                                FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                FieldStr1 = FieldStr1 & "Improper Email address..."

                                temp3 = "INSERT INTO [Fields] ("

                                temp3 = temp3 & "[Field1]) VALUES (?)"
                                adoCommand.CommandText = temp3
                                adoCommand.Parameters.Clear()
                                adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                Try
                                    adoCommand.ExecuteNonQuery()
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    End If


                    'Wrong Mailing Address zip 
                    If CheckBox2.Checked = True Then
                        ' A blank mailing zip is not tested at all, and the address-line test
                        ' below runs whatever the zip result was.
                        If TempDS7.Tables(0).Rows(i).Item("MZip") IsNot System.DBNull.Value AndAlso TempDS7.Tables(0).Rows(i).Item("MZip").ToString.Trim <> "" Then

                            FieldStr1 = TempDS7.Tables(0).Rows(i).Item("MZip").ToString.Trim

                            ' The length test applies only when ZIPPOSTALStr is exactly "Zip";
                            ' with any other value no zip length check is made.
                            If ZIPPOSTALStr = "Zip" Then
                                ' Lengths 6 to 9 are flagged. "12345" (length 5) and "12345-6789"
                                ' (length 10) pass, "123456" is flagged, and codes shorter than
                                ' five characters are not flagged either.
                                If FieldStr1.Length > 5 And FieldStr1.Length < 10 Then
                                    FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                    TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                    FieldStr1 = FieldStr1 & "The Mailing Address " & ZIPPOSTALStr & " code seems improper (> Zip but < Zip+4)"

                                    temp3 = "INSERT INTO [Fields] ("

                                    temp3 = temp3 & "[Field1]) VALUES (?)"
                                    adoCommand.CommandText = temp3
                                    adoCommand.Parameters.Clear()
                                    adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                    Try
                                        adoCommand.ExecuteNonQuery()
                                    Catch ex As Exception
                                    End Try
                                End If
                            End If
                        End If

                        'Mailing Address Line 1
                        If TempDS7.Tables(0).Rows(i).Item("MAddLine1") Is System.DBNull.Value OrElse TempDS7.Tables(0).Rows(i).Item("MAddLine1").ToString.Trim = "" Then
                            FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                            TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                            FieldStr1 = FieldStr1 & "The Mailing Address Line seems improperly entered (no street number or PO Box?)"

                            temp3 = "INSERT INTO [Fields] ("

                            temp3 = temp3 & "[Field1]) VALUES (?)"
                            adoCommand.CommandText = temp3
                            adoCommand.Parameters.Clear()
                            adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                            Try
                                adoCommand.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try
                        Else
                            'Mailing Address 1 DOESN'T start with a number (or PO Box)?
                            If Not IsNumeric(TempDS7.Tables(0).Rows(i).Item("MAddLine1").ToString.Substring(0, 1)) Then
                                ' The searches match anywhere in the upper-cased line, so any line
                                ' containing the letters "PO" is accepted. For example, "Maple
                                ' Pointe" becomes "MAPLE POINTE" and passes.
                                If TempDS7.Tables(0).Rows(i).Item("MAddLine1").ToString.ToUpper.IndexOf("PO") = -1 And TempDS7.Tables(0).Rows(i).Item("MAddLine1").ToString.ToUpper.IndexOf("P O") = -1 _
                                And TempDS7.Tables(0).Rows(i).Item("MAddLine1").ToString.ToUpper.IndexOf("P.O.") = -1 Then

                                    'Mailing Address 2
                                    If Not IsDBNull(TempDS7.Tables(0).Rows(i).Item("MAddLine2")) AndAlso TempDS7.Tables(0).Rows(i).Item("MAddLine2").ToString() <> "" Then
                                        If Val(TempDS7.Tables(0).Rows(i).Item("MAddLine2")) = 0 Then
                                            If TempDS7.Tables(0).Rows(i).Item("MAddLine2").ToString.ToUpper.IndexOf("PO") = -1 And TempDS7.Tables(0).Rows(i).Item("MAddLine2").ToString.ToUpper.IndexOf("P O") = -1 _
                                            And TempDS7.Tables(0).Rows(i).Item("MAddLine2").ToString.ToUpper.IndexOf("P.O.") = -1 Then

                                                FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                                TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                                FieldStr1 = FieldStr1 & "The Mailing Address Line seems improperly entered (no street number or PO Box?)"

                                                temp3 = "INSERT INTO [Fields] ("

                                                temp3 = temp3 & "[Field1]) VALUES (?)"
                                                adoCommand.CommandText = temp3
                                                adoCommand.Parameters.Clear()
                                                adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                                Try
                                                    adoCommand.ExecuteNonQuery()
                                                Catch ex As Exception
                                                End Try
                                            End If
                                        End If
                                    Else
                                        FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                        TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                        FieldStr1 = FieldStr1 & "The Mailing Address Line seems improperly entered (no street number or PO Box?)"

                                        temp3 = "INSERT INTO [Fields] ("

                                        temp3 = temp3 & "[Field1]) VALUES (?)"
                                        adoCommand.CommandText = temp3
                                        adoCommand.Parameters.Clear()
                                        adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                        Try
                                            adoCommand.ExecuteNonQuery()
                                        Catch ex As Exception
                                        End Try
                                    End If
                                End If
                            End If
                        End If
                    End If


                    'Wrong Billing Address zip 
                    If CheckBox3.Checked = True Then
                        ' Same rules as the mailing zip test above, applied to the billing Zip
                        ' column.
                        If TempDS7.Tables(0).Rows(i).Item("Zip") IsNot System.DBNull.Value AndAlso TempDS7.Tables(0).Rows(i).Item("Zip").ToString.Trim <> "" Then

                            ' FieldStr1 holds the trimmed zip only long enough for its length to
                            ' be measured, and is then reused for the output text.
                            FieldStr1 = TempDS7.Tables(0).Rows(i).Item("Zip").ToString.Trim

                            If ZIPPOSTALStr = "Zip" Then
                                ' A billing zip of "1234567" (length 7) falls in the 6 to 9 range
                                ' and is reported, while 5-digit and Zip+4 forms pass.
                                If FieldStr1.Length > 5 And FieldStr1.Length < 10 Then
                                    FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                    TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                    FieldStr1 = FieldStr1 & "The Billing Address Zipcode seems improper (> Zip but < Zip+4)"

                                    temp3 = "INSERT INTO [Fields] ("

                                    temp3 = temp3 & "[Field1]) VALUES (?)"
                                    adoCommand.CommandText = temp3
                                    adoCommand.Parameters.Clear()
                                    adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                    Try
                                        adoCommand.ExecuteNonQuery()
                                    Catch ex As Exception
                                    End Try
                                End If
                            End If
                        End If

                        'Billing Address Line 1
                        If TempDS7.Tables(0).Rows(i).Item("AddLine1") Is System.DBNull.Value OrElse TempDS7.Tables(0).Rows(i).Item("AddLine1").ToString.Trim = "" Then
                            FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                            TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                            FieldStr1 = FieldStr1 & "The Billing Address Line seems improperly entered (no street number or PO Box?)"

                            temp3 = "INSERT INTO [Fields] ("

                            temp3 = temp3 & "[Field1]) VALUES (?)"
                            adoCommand.CommandText = temp3
                            adoCommand.Parameters.Clear()
                            adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                            Try
                                adoCommand.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try
                        Else
                            'Billing Address 1 DOESN'T start with a number (or PO Box)?
                            If Not IsNumeric(TempDS7.Tables(0).Rows(i).Item("AddLine1").ToString.Substring(0, 1)) Then
                                If TempDS7.Tables(0).Rows(i).Item("AddLine1").ToString.ToUpper.IndexOf("PO") = -1 And TempDS7.Tables(0).Rows(i).Item("AddLine1").ToString.ToUpper.IndexOf("P O") = -1 _
                                And TempDS7.Tables(0).Rows(i).Item("AddLine1").ToString.ToUpper.IndexOf("P.O.") = -1 Then

                                    'Billing Address 2
                                    If Not IsDBNull(TempDS7.Tables(0).Rows(i).Item("AddLine2")) AndAlso TempDS7.Tables(0).Rows(i).Item("AddLine2").ToString() <> "" Then
                                        If Val(TempDS7.Tables(0).Rows(i).Item("AddLine2")) = 0 Then
                                            If TempDS7.Tables(0).Rows(i).Item("AddLine2").ToString.ToUpper.IndexOf("PO") = -1 And TempDS7.Tables(0).Rows(i).Item("AddLine2").ToString.ToUpper.IndexOf("P O") = -1 _
                                            And TempDS7.Tables(0).Rows(i).Item("AddLine2").ToString.ToUpper.IndexOf("P.O.") = -1 Then

                                                FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                                TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                                FieldStr1 = FieldStr1 & "The Billing Address Line seems improperly entered (no street number or PO Box?)"

                                                temp3 = "INSERT INTO [Fields] ("

                                                temp3 = temp3 & "[Field1]) VALUES (?)"
                                                adoCommand.CommandText = temp3
                                                adoCommand.Parameters.Clear()
                                                adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                                Try
                                                    adoCommand.ExecuteNonQuery()
                                                Catch ex As Exception
                                                End Try
                                            End If
                                        End If
                                    Else
                                        FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                        TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                        FieldStr1 = FieldStr1 & "The Billing Address Line seems improperly entered (no street number or PO Box?)"

                                        temp3 = "INSERT INTO [Fields] ("

                                        temp3 = temp3 & "[Field1]) VALUES (?)"
                                        adoCommand.CommandText = temp3
                                        adoCommand.Parameters.Clear()
                                        adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                        Try
                                            adoCommand.ExecuteNonQuery()
                                        Catch ex As Exception
                                        End Try
                                    End If
                                End If
                            End If
                        End If

                    End If


                    'Wrong Telephone format
                    If CheckBox5.Checked = True Then

                        ' A null or blank telephone is not tested and produces no problem row.
                        If TempDS7.Tables(0).Rows(i).Item("telephone") IsNot System.DBNull.Value AndAlso TempDS7.Tables(0).Rows(i).Item("telephone").ToString.Trim <> "" Then

                            ' The trimmed value is measured, so spaces at either end do not count
                            ' toward the length.
                            FieldStr2 = TempDS7.Tables(0).Rows(i).Item("telephone").ToString.Trim

                            ' Anything under 12 characters is reported as too short.
                            ' "555-123-4567" is exactly 12 characters, so it goes on to the layout
                            ' test.
                            If FieldStr2.Length < 12 Then
                                FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                FieldStr1 = FieldStr1 & "The Telephone Number is too short"

                                temp3 = "INSERT INTO [Fields] ("

                                temp3 = temp3 & "[Field1]) VALUES (?)"
                                adoCommand.CommandText = temp3
                                adoCommand.Parameters.Clear()
                                adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                Try
                                    adoCommand.ExecuteNonQuery()
                                Catch ex As Exception
                                End Try
                            Else
                                ' The string must have at least 12 characters here, so indexes 3
                                ' and 7 always exist. "555-123-4567" has dashes at both and
                                ' passes, while "(555)1234567" has "5" at index 3 and is reported.
                                If FieldStr2.Substring(3, 1) <> "-" Or FieldStr2.Substring(7, 1) <> "-" Then
                                    FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                    TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                    FieldStr1 = FieldStr1 & "The Telephone Number is improperly formatted"

                                    temp3 = "INSERT INTO [Fields] ("

                                    temp3 = temp3 & "[Field1]) VALUES (?)"
                                    adoCommand.CommandText = temp3
                                    adoCommand.Parameters.Clear()
                                    adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                    Try
                                        adoCommand.ExecuteNonQuery()
                                    Catch ex As Exception
                                    End Try
                                End If
                            End If
                        End If
                    End If

                    'Credit Card Number problems
                    If CheckBox8.Checked = True Then

                        ' An empty or null card number is reported as empty instead of being
                        ' skipped, unlike the email, phone and expiry checks.
                        If TempDS7.Tables(0).Rows(i).Item("CreditCardNumber") IsNot System.DBNull.Value AndAlso TempDS7.Tables(0).Rows(i).Item("CreditCardNumber").ToString.Trim <> "" Then
                            'Decrypt the credit card number
                            FieldStr2 = TempDS7.Tables(0).Rows(i).Item("CreditCardNumber").ToString.Trim
                            ' The stored card number is decrypted with the given key and IV
                            ' strings, and only the plain-text length is tested; the card number
                            ' itself never reaches the report.
                            FieldStr2 = theCrypt.DecryptString(FieldStr2, "YOUR_CARD_KEY", "YOUR_CARD_IV")

                            ' A decrypted value of 14 characters or fewer is reported; 15 or more
                            ' passes without any further test.
                            If FieldStr2.Length < 15 Then
                                FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                FieldStr1 = FieldStr1 & "The Credit Card Number seems improperly formatted"

                                temp3 = "INSERT INTO [Fields] ("

                                temp3 = temp3 & "[Field1]) VALUES (?)"
                                adoCommand.CommandText = temp3
                                adoCommand.Parameters.Clear()
                                adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                Try
                                    adoCommand.ExecuteNonQuery()
                                Catch ex As Exception
                                End Try
                            End If
                        Else
                            ' This branch covers both a DBNull card number and one that is only
                            ' whitespace.
                            FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                            FieldStr1 = FieldStr1 & "The Credit Card Number is empty"

                            temp3 = "INSERT INTO [Fields] ("

                            temp3 = temp3 & "[Field1]) VALUES (?)"
                            adoCommand.CommandText = temp3
                            adoCommand.Parameters.Clear()
                            adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                            Try
                                adoCommand.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try
                        End If
                    End If

                    'Credit Card Expiration problems
                    If CheckBox9.Checked = True Then

                        ' A null or blank expiry is not tested and produces no problem row.
                        If TempDS7.Tables(0).Rows(i).Item("CardExpires") IsNot System.DBNull.Value AndAlso TempDS7.Tables(0).Rows(i).Item("CardExpires").ToString.Trim <> "" Then

                            FieldStr2 = TempDS7.Tables(0).Rows(i).Item("CardExpires").ToString.Trim

                            ' IsDate decides by the current culture's date parsing, so text it
                            ' cannot read as a date is reported and no expiry comparison is made
                            ' for it.
                            If IsDate(FieldStr2) = False Then
                                FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                FieldStr1 = FieldStr1 & "The Credit Card expiration is NOT a date"

                                temp3 = "INSERT INTO [Fields] ("

                                temp3 = temp3 & "[Field1]) VALUES (?)"
                                adoCommand.CommandText = temp3
                                adoCommand.Parameters.Clear()
                                adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                Try
                                    adoCommand.ExecuteNonQuery()
                                Catch ex As Exception
                                End Try
                            Else
                                ' CDate gives midnight for a date with no time, and Now includes
                                ' the time of day, so an expiry equal to today's date is already
                                ' counted as expired.
                                If CDate(FieldStr2) < Now() Then
                                    FieldStr1 = TempDS7.Tables(0).Rows(i).Item("LastName") & ", " & _
                                    TempDS7.Tables(0).Rows(i).Item("FirstName") & "|"

                                    FieldStr1 = FieldStr1 & "The Credit Card has expired"

                                    temp3 = "INSERT INTO [Fields] ("

                                    temp3 = temp3 & "[Field1]) VALUES (?)"
                                    adoCommand.CommandText = temp3
                                    adoCommand.Parameters.Clear()
                                    adoCommand.Parameters.AddWithValue("@Field1", FieldStr1)
                                    Try
                                        adoCommand.ExecuteNonQuery()
                                    Catch ex As Exception
                                    End Try
                                End If
                            End If
                        End If
                    End If

' Every skipped or fully checked customer ends here, which is the target of the CheckBox4 skip
' above.
getNextRow:
                    ' Lets the form repaint and move the progress bar between rows; the UI would
                    ' otherwise freeze until the whole scan ends.
                    Application.DoEvents()

                Next
            End If
        End If


        ' Prints the bold column header once, below the page heading, before the problem rows are
        ' read back.
        ViewPro1.FontSize = 12
        ViewPro1.FontBold = True
        ViewPro1.FontItalic = False
        ViewPro1.CurrentX = 500
        ViewPro1.ObjectAlign = 0
        ' The two column widths pair with the pipe in each Field1 string: the name goes in the
        ' first column and the problem text in the second.
        ViewPro1.TableFormat = "3300|100"
        ViewPro1.Table = "Last, First Name|Problem"
        ViewPro1.FontBold = False
        ' The 350 step leaves room below the header, while each data row below advances by 250.
        ViewPro1.CurrentY = ViewPro1.CurrentY + 350

        TempDS7 = New DataSet
        ' Reading back with ORDER BY Field1 sorts the rows by "Last, First", so all of a
        ' customer's problems print together and the names appear in alphabetical order.
        TempDS7 = theDBClass.getRPTDataset("\Reports\Report.mdb", "SELECT * FROM [Fields] ORDER BY [Field1]")

        ' On a read failure the report connection close is attempted and any error ignored, then
        ' the global connection is closed. The viewer document and the progress bar are left as
        ' they were.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the REPORTs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, _
            "Sorry")
            Me.Cursor = Cursors.Default
            Try
                theDBClass.CloseRPTDB()
            Catch ex As Exception
            End Try
            theDBClass.CloseGlbDB()
            Exit Sub
        End If

        If Not TempDS7 Is Nothing Then
            If TempDS7.Tables(0).Rows.Count <> 0 Then
                ' Each stored row becomes one printed table row at 8-point type, starting 500 from
                ' the left.
                For J = 0 To TempDS7.Tables(0).Rows.Count - 1

                    ViewPro1.FontSize = 8
                    ViewPro1.FontBold = False
                    ViewPro1.FontItalic = False
                    ViewPro1.CurrentX = 500

                    ' Assigning the whole "Last, First|Problem" string splits it at the pipe into
                    ' the two columns set by TableFormat.
                    ViewPro1.Table = TempDS7.Tables(0).Rows(J).Item("Field1")

                    ViewPro1.CurrentY = ViewPro1.CurrentY + 250

                    ' Once the vertical position passes 13680, a new page starts and receives the
                    ' full heading and column header again before the next row is printed.
                    If ViewPro1.CurrentY > 13680.0 Then
                        ViewPro1.NewPage()
                        TopOfPage("Customer Information Validation Report")
                        ViewPro1.FontSize = 12
                        ViewPro1.FontBold = True
                        ViewPro1.FontItalic = False
                        ViewPro1.CurrentX = 500
                        ViewPro1.ObjectAlign = 0
                        ViewPro1.TableFormat = "3300|100"
                        ViewPro1.Table = "Last, First Name|Problem"
                        ViewPro1.FontBold = False
                        ViewPro1.CurrentY = ViewPro1.CurrentY + 350

                        ViewPro1.FontSize = 8
                        ViewPro1.FontBold = False

                        ' The page count grows by one for each break, so it ends equal to the
                        ' number of pages, which the footer loop and print range depend on.
                        PScroll.Maximum = PScroll.Maximum + 1

                        ' The scroll bar and page label appear only once a second page exists; a
                        ' one-page report leaves them as they were.
                        PScroll.Visible = True
                        PageLbl.Visible = True

                    End If
                Next
            End If
        End If

        ' The global connection used for the inserts is closed only after the read-back, on the
        ' success path.
        theDBClass.CloseGlbDB()

        Try
            theDBClass.CloseRPTDB()
        Catch ex As Exception
        End Try

        ViewPro1.EndDoc()
        ' Footers are added after EndDoc, when the final page count in PScroll.Maximum is known,
        ' so each footer can print "of N" correctly.
        PageNumbering()
        ' The view always opens on page 1, matching the label set just after.
        ViewPro1.ShowPage(1)
        ViewPro1.Action = 0
        PageLbl.Text = "Page 1 of " & PScroll.Maximum
        ProgressBar1.Visible = False
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Draws a centered three-line heading at the top of the current page and leaves CurrentY 1150
    ''' below the top (450 + 450 + 250), where the caller places its column header.
    ''' </summary>
    Public Sub TopOfPage(ByVal Title As String)
        Dim TempStr As String

        ' Both positions are reset to zero, so the heading always starts at the top even when it
        ' is called right after NewPage.
        ViewPro1.CurrentX = 0
        ViewPro1.CurrentY = 0
        ViewPro1.FontName = 1
        ViewPro1.FontSize = 20
        ViewPro1.FontBold = True
        ViewPro1.FontItalic = False
        TempStr = "Ticket Selling Software"
        ViewPro1.CalcTextWidth = TempStr
        ' Centers the text by taking half the page width, subtracting half the measured text width
        ' and then the left margin. With a page width of 12240, a text width of 4000 and a margin
        ' of 720, CurrentX becomes 6120 - 2000 - 720 = 3400.
        ViewPro1.CurrentX = (ViewPro1.PageWidth / 2) - (ViewPro1.ObjectWidth / 2) - ViewPro1.MarginLeft
        ViewPro1.Text = TempStr
        ViewPro1.CurrentY = ViewPro1.CurrentY + 450

        ViewPro1.CalcTextWidth = Title
        ViewPro1.CurrentX = (ViewPro1.PageWidth / 2) - (ViewPro1.ObjectWidth / 2) - ViewPro1.MarginLeft
        ViewPro1.Text = Title
        ViewPro1.CurrentY = ViewPro1.CurrentY + 450

        ' The date line uses the time of generation, so a report printed later still shows the day
        ' it was built.
        TempStr = "As of " & Format(Now, "MM/dd/yyyy")
        ViewPro1.FontSize = 10
        ViewPro1.FontBold = True
        ViewPro1.FontItalic = False
        ViewPro1.CalcTextWidth = TempStr
        ViewPro1.CurrentX = (ViewPro1.PageWidth / 2) - (ViewPro1.ObjectWidth / 2) - ViewPro1.MarginLeft
        ViewPro1.Text = TempStr
        ' The last step of 250 is smaller than the 450 used after each title line, because this
        ' line is printed in 10-point type.
        ViewPro1.CurrentY = ViewPro1.CurrentY + 250

    End Sub

    ''' <summary>
    ''' Stamps a footer on every page from 1 to the final page count by opening an overlay per page,
    ''' so it must run after the document is complete and the count is final.
    ''' </summary>
    Public Sub PageNumbering()
        Dim i As Integer

        ViewPro1.FontSize = 8
        ViewPro1.FontBold = False
        ViewPro1.FontItalic = False
        ' Alignment is set once before the loop and applies to every footer written inside it.
        ViewPro1.ObjectAlign = 1
        For i = 1 To PScroll.Maximum
            ViewPro1.StartOverlay(i)
            ' The two pipes split the footer into sections, with the page counter first and the
            ' short date last; for example, "Page: 2 of 5||" followed by the date.
            ViewPro1.Footer = "Page: " & i & " of " & PScroll.Maximum & "||" & Format$(Now, "MM/dd/yy")
            ViewPro1.EndOverlay()
        Next

    End Sub

    ''' <summary>
    ''' Closes the form and then disposes it, so this form instance cannot be shown again after
    ''' Exit.
    ''' </summary>
    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        Me.Close()
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' PScroll doubles as the page selector: its value is the page shown and its maximum is the
    ''' total page count.
    ''' </summary>
    Private Sub PScroll_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PScroll.ValueChanged
        ViewPro1.ShowPage(PScroll.Value)
        ViewPro1.Action = 0
        PageLbl.Text = "Page " & PScroll.Value & " of " & PScroll.Maximum

    End Sub

    ''' <summary>
    ''' Prints every page, from 1 to the page count, after showing the print dialog.
    ''' </summary>
    Private Sub PrintButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButn.Click
        ViewPro1.PrintDialog = 1
        ViewPro1.PrintPages(1, PScroll.Maximum)
    End Sub

    ''' <summary>
    ''' Prints only the page now shown, using the scroll value as both the first and last page.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ViewPro1.PrintDialog = 1
        ViewPro1.PrintPages(PScroll.Value, PScroll.Value)
    End Sub

    ''' <summary>
    ''' Zooms in by steps of 10, capped at 100; for example, 95 becomes 105 and is then set back to
    ''' 100.
    ''' </summary>
    Private Sub zoomIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zoomIN.Click
        ViewPro1.Zoom = ViewPro1.Zoom + 10
        If ViewPro1.Zoom > 100 Then ViewPro1.Zoom = 100
        ViewPro1.Action = 0
    End Sub

    ''' <summary>
    ''' Zooms out by steps of 10, and any result below 20 is set to 10; for example, 25 becomes 15
    ''' and then 10, and 10 stays at 10.
    ''' </summary>
    Private Sub ZoomOUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomOUT.Click
        ViewPro1.Zoom = ViewPro1.Zoom - 10
        If ViewPro1.Zoom < 20 Then ViewPro1.Zoom = 10
        ViewPro1.Action = 0
    End Sub

End Class
