Public Class frmMakeGroups

#Region "Class Constructor"
    Public Shared form As frmMakeGroups
#End Region

#Region "Form Events"

    '*****************************************************************
    'Form Load Event
    '*****************************************************************
    Private Sub frmMakeGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        form = Me
        ' The menu item stays disabled while this form is open and is re-enabled only by Exit, the
        ' only way out since the form has no control box or border.
        frmMain.Form.mnuARMGroups.Enabled = False
        Dim theDataset As DataSet = New DataSet

        '******************************************
        'Load the CURRENT Alarm Relays Groups
        '******************************************
        theDataset = theDBClass.getDataset(0, "GroupText", "")
        ' Errors are reported through DBErrorString, so it is checked before any table is read.
        If (theDBClass.DBErrorString <> "") Then
            MsgBox("There was an error retrieving the GROUP Info: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ' After a load error the boxes stay empty, so Update is disabled to keep the six
            ' stored descriptions from being blanked.
            UpdateSecButn.Enabled = False
            Exit Sub
        Else
            ' With no row in GroupText the boxes stay blank, and Update adds the row.
            If theDataset IsNot Nothing AndAlso (theDataset.Tables(0).Rows.Count <> 0) Then
                ' CStr throws on a NULL column, so each column must hold a string; an empty one
                ' keeps that group off the displays.
                GPText1.Text = CStr(theDataset.Tables(0).Rows(0).Item("Group1Text"))
                GPText2.Text = CStr(theDataset.Tables(0).Rows(0).Item("Group2Text"))
                GPText3.Text = CStr(theDataset.Tables(0).Rows(0).Item("Group3Text"))
                GPText4.Text = CStr(theDataset.Tables(0).Rows(0).Item("Group4Text"))
                GPText5.Text = CStr(theDataset.Tables(0).Rows(0).Item("Group5Text"))
                GPText6.Text = CStr(theDataset.Tables(0).Rows(0).Item("Group6Text"))
            End If
        End If
    End Sub

    '*****************************************************************
    'Exit Button
    '*****************************************************************
    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        frmMain.Form.mnuARMGroups.Enabled = True
        Me.Dispose()
        form = Nothing
    End Sub

    '*****************************************************************
    'Update Security Button
    '*****************************************************************
    Private Sub UpdateSecButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateSecButn.Click
        '***********************************************************
        'Save the GROUP Text values
        '***********************************************************
        ' The update only changes a row, so a missing row is added first.
        If theDBClass.getDataset(0, "GroupText", "") Is Nothing Then theDBClass.doCustomerExecute("INSERT INTO [GroupText] ([Group1Text]) VALUES ('')")

        theDBClass.doCustomerExecute("UPDATE" & " [GroupText]" & " SET" & " [Group1Text]='" & GPText1.Text.Replace("'", "''") & "'," & " [Group2Text]='" & GPText2.Text.Replace("'", "''") & "'," & " [Group3Text]='" & GPText3.Text.Replace("'", "''") & "'," & " [Group4Text]='" & GPText4.Text.Replace("'", "''") & "'," & " [Group5Text]='" & GPText5.Text.Replace("'", "''") & "'," & " [Group6Text]='" & GPText6.Text.Replace("'", "''") & "'")
        If (theDBClass.DBErrorString <> "") Then
            MsgBox("There was an error updating the GROUP Info: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
        Else
            MsgBox("The Groups have been updated", MsgBoxStyle.Information, "Thanks")
        End If
    End Sub

#End Region

End Class
