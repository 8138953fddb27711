Public Class Gest_Crediti
    Private Sub TextBox2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Validated
        ' A new credit for a member code that already has one opens that credit (Cerca_CreditoSoci).
        If Label10.Text <> "NUOVO" Or TextBox2.Text = "" Then Exit Sub
        Socio = ""
        Cerca_CreditoSoci()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Label10.Text = "VEDI" Then Exit Sub
        AnnoCred = TextBox3.Text
        CodCred = TextBox4.Text
        datCreaCred = TextBox7.Text
        ImpCred = TextBox8.Text
        ' In "Modifica" SocCred keeps the code read by Cerca_CreditoSoci (NONS/.. for non-members).
        If Label10.Text = "NUOVO" Then SocCred = TextBox2.Text
        If TextBox9.Text = "" Then TextBox9.Text = "-"
        ' Ticking "Rimborsa Credito" on an open credit records today as the repayment date.
        If CheckBox1.Checked And TextBox9.Text = "-" Then TextBox9.Text = Format(Now, "dd/MM/yyyy")
        datRimbCred = TextBox9.Text
        If Label10.Text = "NUOVO" Then scrivi_CreditoSoci() Else modifica_CreditoSoci()
        Leggi_CreditoSoci()
        Button2_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        For i = 1 To 9
            Controls("TextBox" & i).Text = ""
        Next
        CheckBox1.Checked = False
        Label11.Text = ""
        Label12.Visible = False
        Me.Hide()
    End Sub
End Class
