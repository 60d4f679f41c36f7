''' <summary>
''' Pops up a preview near the bottom-right of the primary screen, fades it in, then fades it out
''' and closes it when the image is clicked or when killTimer first fires. Opacity changes by 0.05
''' per tick, so a full fade takes 20 ticks.
''' </summary>
Public NotInheritable Class ThumbnailPreview
    Private Sub ThumbnailPreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Opacity = 0
        Top = (Screen.PrimaryScreen.Bounds.Height - 303)
        Left = (Screen.PrimaryScreen.Bounds.Width - 123)
        killTimer.Enabled = True
        fadeInTimer.Enabled = True
    End Sub

    Private Sub fadeInTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fadeInTimer.Tick
        Opacity = Opacity + 0.05
        If Opacity >= 1 Then
            Opacity = 1
            fadeInTimer.Enabled = False
        End If
    End Sub

    Private Sub Image_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image.Click
        fadeOutTimer.Enabled = True
    End Sub

    Private Sub fadeOutTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fadeOutTimer.Tick
        ' Stops a fade-in still in progress, so a click or timeout mid-fade doesn't leave both
        ' timers pushing Opacity in opposite directions.
        fadeInTimer.Enabled = False
        Opacity = Opacity - 0.05
        If Opacity <= 0 Then
            Opacity = 0
            fadeOutTimer.Enabled = False
            Me.Close()
        End If
    End Sub

    Private Sub killTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles killTimer.Tick
        fadeOutTimer.Enabled = True
        killTimer.Enabled = False
    End Sub
End Class
