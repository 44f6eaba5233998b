''' <summary>
''' Shows the stored access code and renewal key from the TheKey table, decrypts both, and derives a
''' coloured status and an expiry date from the decrypted renewal text. The user can then edit,
''' restore or save the two values. Load fills the two private fields with the loaded text. Restore
''' reads those fields to undo edits, and Exit compares against them to decide whether to offer a
''' save, so both depend on Load having run first.
''' </summary>
Public Class frmRenewal
    ''' <summary>
    ''' Renewal box text as loaded, or "[none]"; set only in Load.
    ''' </summary>
    Private lRenewal As String
    ''' <summary>
    ''' Access code box text as loaded, or "[none]"; set only in Load.
    ''' </summary>
    Private lAccessCode As String

    Private Sub frmRenewal_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles MyBase.Load

        Dim ZALVINIAKey As DataSet

        ' Nothing means the key record could not be read. The boxes get "[none]" and stay enabled
        ' so a new key can be typed and saved.
        ZALVINIAKey = theDBClass.getDataset(0, "TheKey", "")
        If ZALVINIAKey Is Nothing Then
            AccessText.Text = "[none]"
            lAccessCode = AccessText.Text
            RenewText.Text = "[none]"
            lRenewal = RenewText.Text
            StatusText.BackColor = Color.Red
            StatusText.Text = "CORRUPT KEY"
            MsgBox( _
                "Your renewal key is missing or appears corrupted!" & vbCrLf & vbCrLf & _
                "Please contact Contoso Software,Inc. for a new key.", _
                MsgBoxStyle.Critical, _
                "Warning!")
            RenewText.Enabled = True
            AccessText.Enabled = True
            SaveButn.Enabled = True
            RestoreButn.Enabled = True
            Exit Sub
        End If

        ' Only the first row of the first table is read, and a DBNull column is shown as "[none]".
        If ZALVINIAKey.Tables(0).Rows(0)("AccessCode") IsNot DBNull.Value Then
            AccessText.Text = ZALVINIAKey.Tables(0).Rows(0)("AccessCode")
        Else
            AccessText.Text = "[none]"
        End If
        lAccessCode = AccessText.Text

        Dim KeyIndex As Integer
        Dim DecrapedText As String
        Dim BusinessKey As String


        Dim DecrapVar As New cypher
        ' The decrypted access code is later compared with the part of the renewal text before
        ' "=".
        BusinessKey = DecrapVar.DecryptString(AccessText.Text, "PLACEHOLDER_KEY", "PLACEHOLDER_IV")

        If ZALVINIAKey.Tables(0).Rows(0)("RenewalKey") IsNot DBNull.Value Then
            RenewText.Text = ZALVINIAKey.Tables(0).Rows(0)("RenewalKey")
        Else
            RenewText.Text = "[none]"
        End If
        lRenewal = RenewText.Text
        DecrapedText = DecrapVar.DecryptString(RenewText.Text, "PLACEHOLDER_KEY", "PLACEHOLDER_IV")
        ' Status starts as green "Valid Key" and is only downgraded by the checks below. The
        ' controls are enabled here so that every early exit still leaves them usable.
        StatusText.BackColor = Color.Green
        StatusText.Text = "Valid Key"
        RenewText.Enabled = True
        AccessText.Enabled = True
        SaveButn.Enabled = True
        RestoreButn.Enabled = True

        ' "Alway$Valid" ends with "[Never]" and a green status. "FREE" and the "TempKey" prefix
        ' set a yellow status but still fall through to the "=" parsing below.
        If DecrapedText = "Alway$Valid" Then
            ExpiresText.Text = "[Never]"
            Exit Sub
        ElseIf DecrapedText = "FREE" Then
            StatusText.BackColor = Color.Yellow
            StatusText.Text = "ZALVINIA FREE !"
        ElseIf DecrapedText.StartsWith("TempKey", StringComparison.Ordinal) Then
            StatusText.BackColor = Color.Yellow
            StatusText.Text = "Temporary Grace Period Key"
        End If

        ' The expected form is business key, "=", then date text. For "ABC=" plus a date, IndexOf
        ' returns 3, Substring(0, 3) is "ABC", and the date text starts at index 4. With no "=",
        ' the expiry box is left unset.
        KeyIndex = DecrapedText.IndexOf("=")
        If KeyIndex <> -1 Then
            ' A mismatch only marks a grace period; the date is still checked.
            If DecrapedText.Substring(0, KeyIndex) <> BusinessKey Then
                StatusText.BackColor = Color.Yellow
                StatusText.Text = "Temporary Grace Period Key"
            End If

            ' IsDate is tested before CDate so malformed date text gives a corrupt status instead
            ' of an exception.
            If Not IsDate(DecrapedText.Substring(KeyIndex + 1)) Then
                StatusText.BackColor = Color.Red
                StatusText.Text = "CORRUPT KEY"
                MsgBox( _
                    "Your renewal key appears corrupted!" & vbCrLf & vbCrLf & _
                    "Please contact Contoso Software,Inc. for a new key.", _
                    MsgBoxStyle.Critical, _
                    "Warning!")
                Exit Sub
            End If

            Dim KeyDate As Date

            KeyDate = CDate(DecrapedText.Substring(KeyIndex + 1))

            Dim ccurDate As Date = System.DateTime.Now
            ' Now includes the time of day, so a date-only key, which converts to midnight, reads
            ' as expired from the start of its own day.
            If ccurDate > KeyDate Then
                StatusText.BackColor = Color.Red
                StatusText.Text = "EXPIRED"
            End If
            ' The date is shown even when the status is expired.
            ExpiresText.Text = KeyDate
        End If
    End Sub

    Private Sub RestoreButn_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles RestoreButn.Click

        ' Only the text is restored; the status and expiry boxes keep their values.
        AccessText.Text = lAccessCode
        RenewText.Text = lRenewal

    End Sub

    Private Sub ExitButn_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles ExitButn.Click

        Dim Answer As DialogResult

        ' The access code is checked first. Answering Yes saves only that column and closes, so a
        ' renewal key changed at the same time gets no prompt. Answering No falls through to the
        ' renewal check.
        If lAccessCode <> AccessText.Text Then
            Answer = MsgBox( _
                "The Access Code has been modified..." & vbCrLf & vbCrLf & _
                "Do you want to save these changes?", _
                MsgBoxStyle.Question Or MsgBoxStyle.YesNo, _
                "Key Change")

            If Answer = DialogResult.Yes Then
                ' Single quotes are doubled to keep the text inside the SQL literal. doExecute
                ' returning False shows DBErrorString.
                If Not theDBClass.doExecute( _
                    "MT_Dbases\Customer.mdb", _
                    "UPDATE TheKey SET AccessCode='" & _
                    Replace(AccessText.Text, "'", "''") & _
                    "'") _
                    Then
                    MsgBox( _
                        "There was an error updating the Access Code: " & _
                        theDBClass.DBErrorString, _
                        MsgBoxStyle.Critical, _
                        "Key Change")
                End If
                ' The form closes whether or not the update succeeded.
                Me.Close()
                Me.Dispose()
                Exit Sub
            End If
        End If

        If lRenewal <> RenewText.Text Then
            Answer = MsgBox( _
                "The Renewal Key has been modified..." & vbCrLf & vbCrLf & _
                "Do you want to save these changes?", _
                MsgBoxStyle.Question Or MsgBoxStyle.YesNo, _
                "Key Change")

            If Answer = DialogResult.Yes Then
                If Not theDBClass.doExecute( _
                    "MT_Dbases\Customer.mdb", _
                    "UPDATE TheKey SET RenewalKey='" & _
                    Replace(RenewText.Text, "'", "''") & _
                    "'") _
                    Then
                    MsgBox( _
                        "There was an error updating the Renewal Key: " & _
                        theDBClass.DBErrorString, _
                        MsgBoxStyle.Critical, _
                        "Key Change")
                End If
                Me.Close()
                Me.Dispose()
                Exit Sub
            End If
        End If

        ' Reached when nothing changed or every prompt was answered No, so the form closes without
        ' saving.
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub RenewText_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles RenewText.Click

        ' Selecting everything on click lets a pasted key replace the old text.
        RenewText.SelectAll()

    End Sub

    Private Sub StatusText_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles StatusText.Click

        ' Clicking the status box writes both boxes back as two separate updates, each reporting
        ' its own error, and the form stays open.
        If Not theDBClass.doExecute( _
            "MT_Dbases\Customer.mdb", _
            "UPDATE TheKey SET AccessCode='" & _
            Replace(AccessText.Text, "'", "''") & _
            "'") _
            Then
            MsgBox( _
                "There was an error updating the Access Code: " & _
                theDBClass.DBErrorString, _
                MsgBoxStyle.Critical, _
                "Key Change")
        End If
        If Not theDBClass.doExecute( _
            "MT_Dbases\Customer.mdb", _
            "UPDATE TheKey SET RenewalKey='" & _
            Replace(RenewText.Text, "'", "''") & _
            "'") _
            Then
            MsgBox( _
                "There was an error updating the Renewal Key: " & _
                theDBClass.DBErrorString, _
                MsgBoxStyle.Critical, _
                "Key Change")
        End If

    End Sub

    Private Sub SaveButn_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles SaveButn.Click

        ' Both columns are written in one statement, so one error message covers both. The form
        ' closes afterwards regardless of the outcome.
        If Not theDBClass.doExecute( _
            "MT_Dbases\Customer.mdb", _
            "UPDATE TheKey SET AccessCode='" & _
            Replace(AccessText.Text, "'", "''") & _
            "', RenewalKey='" & _
            Replace(RenewText.Text, "'", "''") & _
            "'") _
            Then
            MsgBox( _
                "There was an error updating the Renewal Key: " & _
                theDBClass.DBErrorString, _
                MsgBoxStyle.Critical, _
                "Key Change")
        End If
        Me.Close()
        Me.Dispose()

    End Sub

End Class
