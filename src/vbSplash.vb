''' <summary>
''' Fades the form in by 0.05 opacity every 25 ms and, once it is fully opaque, keeps it shown for
''' three seconds before closing it.
''' </summary>
Public Class vbSplash

    Private Sub vbSplash_Load(sender As Object, e As EventArgs) Handles Me.Load
        AllowTransparency = True
        timerFADE.Interval = 25
        timerFADE.Enabled = True
    End Sub

    Private Sub timerFADE_Tick(sender As Object, e As EventArgs) Handles timerFADE.Tick

        Opacity += 0.05

        ' A set opacity above 1.0 is clamped to 1.0, so the exact comparison still succeeds even
        ' when the repeated 0.05 steps carry rounding error.
        If Opacity = 1.0R Then
            timerFADE.Enabled = False
            timerLIFE.Interval = 3000

            timerLIFE.Enabled = True
        End If

    End Sub

    Private Sub timerLIFE_Tick(sender As Object, e As EventArgs) Handles timerLIFE.Tick
        timerLIFE.Enabled = False

        Close()
    End Sub

End Class
