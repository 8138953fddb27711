Public Class led
    Private Sub led_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The work that follows Show runs on the same thread, so the window paints itself at once.
        If Visible Then Refresh()
    End Sub
End Class
