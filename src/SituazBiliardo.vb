''' <summary>
''' INIZIO sets DateTimePicker2 to now; Button1 returns to Paginiz and hides this form.
''' </summary>
Public Class SituazBiliardo
    Public Sub INIZIO()
        DateTimePicker2.Value = Now
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Paginiz.Show()
        Me.Hide()
    End Sub
End Class
