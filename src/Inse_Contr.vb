Public Class Inse_Contr

    ''' <summary>
    ''' The total is the contribution on file plus the added amount (an empty box counts 0).
    ''' </summary>
    Private Sub TextBox4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Validated
        cifra = If(TextBox3.Text = "", 0, CSng(TextBox3.Text)) + If(TextBox4.Text = "", 0, CSng(TextBox4.Text))
        TextBox6.Text = Format(cifra, "##,##0.00")
    End Sub

    ''' <summary>
    ''' Writes the member's back contribution for the activity in TextBox5 and the season of
    ''' Frequenze: a new ContrAttiv row for "NUOVO", an update for "MODIFICA".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CodAtt = TextBox5.Text
        CodSocAtt = TextBox1.Text
        AnnAtt = Frequenze.TextBox8.Text
        ImpContrAtt = TextBox6.Text
        CostMagg = TextBox7.Text
        If Label8.Text = "NUOVO" Then registraContrArretrato()
        If Label8.Text = "MODIFICA" Then ModificaContrArretrato()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Frequenze disabled itself when it opened this form.
    ''' </summary>
    Private Sub Inse_Contr_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Frequenze.Enabled = True
    End Sub

End Class
