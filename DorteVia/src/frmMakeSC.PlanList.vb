' Handles three actions on the seating-plan form: switching plans, toggling how one quad's seats
' are painted, and saving with a plan kind of zero. Switching plans checks WorkWasSaved and keeps
' the last loaded index in OldSeatPlanListIndex so that a refusal can restore it. The toggle
' repaints one 2700-image block of ctlImage chosen by thisQuad, keyed on the second character of
' each image's Tag, then calls endPaint.
Imports System.Drawing.Printing
Imports System.Math

Partial Public Class frmMakeSC
    Inherits System.Windows.Forms.Form

    Private Sub SeatPlanList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeatPlanList.SelectedIndexChanged
        ' ignoreThis is set while this handler restores the old selection, so that change comes
        ' back here and exits without prompting again.
        If ignoreThis Then Exit Sub
        If SeatPlanList.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' An old index of -1 means no plan has been loaded yet, so there is no unsaved work to
        ' warn about.
        If OldSeatPlanListIndex <> -1 Then
            If WorkWasSaved = False Then
                Dim result As DialogResult = MsgBox("You have made changes without saving them... do you want to load another seating plan anyway?" & vbCrLf & vbCrLf & "Click 'NO' to remain on this plan to be able to save your work.", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Are You Sure?")
                If result = DialogResult.No Then
                    ignoreThis = True
                    SeatPlanList.SelectedIndex = OldSeatPlanListIndex
                    ignoreThis = False
                    Exit Sub
                End If
            End If
        End If

        OldSeatPlanListIndex = SeatPlanList.SelectedIndex
        seatsLoaded = 0
        loadseats()
    End Sub

    Private Sub ViewLiveButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLiveButn.Click
        ' Each quad owns 36*75 = 2700 consecutive images starting at 1, so thisQuad 2 covers
        ' images 2701 through 5400.
        Dim whereToLoadFrom As Integer = ((thisQuad - 1) * 36 * 75) + 1

        Dim i As Integer
        ' The button text holds the toggle state; "Go Back" means the alternate view is showing,
        ' so this branch restores the normal images and then reruns the tab handler.
        If ViewLiveButn.Text = "Go Back" Then
            ViewLiveButn.Text = "Actual"
            For i = whereToLoadFrom To whereToLoadFrom + 2700 - 1
                Dim seatSection As String = ctlImage(i).Tag.Substring(1, 1)
                Select Case seatSection
                    Case "0"
                        PaintSeat(i, ASeatImg)
                    Case "2"
                        PaintSeat(i, RsrvdImg)
                    Case "3"
                        PaintSeat(i, ADAImage)
                    Case "8"
                        PaintSeat(i, AOImage)
                End Select
            Next
            TabControl1_SelectedIndexChanged(sender, e)
        Else
            ViewLiveButn.Text = "Go Back"
            ' In this view, sections other than 0, 3 and 8, including 2, are painted empty.
            For i = whereToLoadFrom To whereToLoadFrom + 2700 - 1
                Dim seatSection As String = ctlImage(i).Tag.Substring(1, 1)
                Select Case seatSection
                    Case "0"
                        PaintSeat(i, ASeatImg)
                    Case "3"
                        PaintSeat(i, ADAImage)
                    Case "8"
                        PaintSeat(i, AOImage)
                    Case Else
                        PaintSeat(i, MT_Image)
                End Select
            Next
        End If

        endPaint()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Sets the plan kind to zero, then reuses the save button's handler.
        whichKindofPlan = 0
        SaveWorkButn_Click(sender, e)
    End Sub


End Class
