''' <summary>
''' Shows a splash screen that closes itself after about four seconds, or as soon as its panel, any
''' of its images or any of its labels is clicked. A one-second timer started on load counts ticks
''' in clockTics. At two ticks it hides image1, and at four it calls JustLeave, which stops the
''' timer and closes the form.
''' </summary>
Public Class FrmSplash

    Private clockTics As Integer

    Private Sub FrmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set up a one second timer
        clockTics = 0
        Timer1.Interval = 1000
        Timer1.Enabled = True

        ' The version text comes from the running application's product version, not from a fixed
        ' string.
        RevLabel.Text = "Version " & Application.ProductVersion.ToString
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Count the clock tics; This timer also controls
        ' when the splash screen leaves.
        clockTics += 1

        ' The >= tests keep acting on later ticks too: tick 2 hides image1, tick 3 hides it again,
        ' and tick 4 leaves.
        If clockTics >= 2 Then
            image1.Visible = False
        End If
        If clockTics >= 4 Then
            JustLeave()
        End If
    End Sub

    ''' <summary>
    ''' The timer is stopped first so no later tick calls JustLeave again on a form that has already
    ''' closed.
    ''' </summary>
    Public Sub JustLeave()
        ' Controls the splash screen exit
        Timer1.Enabled = False

        ' Close ends ShowDialog; a modal form that is only disposed leaves its owner disabled
        ' under Mono.
        Me.Close()
        Me.Dispose()
        Return
    End Sub


    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        JustLeave()
    End Sub

    Private Sub image1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles image1.Click
        JustLeave()
    End Sub

    Private Sub image2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles image2.Click
        JustLeave()
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        JustLeave()
    End Sub

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        JustLeave()
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        JustLeave()
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        JustLeave()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        JustLeave()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
