Public Class Statistic

    Public Sub INIZIO()
        controlladate()
        ' CONTANOSOCI leaves anno at "TUTTI"; the working year is put back.
        anno = Paginiz.AnnGest.Text
    End Sub

    Public Sub puliscitext()
        For Each c As Control In Controls
            If TypeOf c Is TextBox Then c.Text = ""
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Paginiz.Show()
        Me.Hide()
    End Sub

End Class
