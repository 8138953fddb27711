''' <summary>
''' Button1 hides this form, then shows InsNomi only when Azione is "SOCI".
''' </summary>
Public Class SchedaSocio

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
        If Azione = "SOCI" Then InsNomi.Show()
    End Sub

End Class
