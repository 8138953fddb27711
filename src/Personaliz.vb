Public Class Personaliz
    ''' <summary>
    ''' True while the centre has no name yet (first start): closing then lets Paginiz finish its start.
    ''' </summary>
    Dim PrimoAvvio As Boolean

    Private Sub Personaliz_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        leggiCentro()
        PrimoAvvio = (NomeCentro = "")
        NomeCentroVecchio = NomeCentro
        Dim valori() As String = {NomeCentro, Via_Ce, cap_Ce, Citta_Ce, Prov_Ce, Telefono_Ce, Quota_Ce, pativa_Ce, responsabile_Ce, telresp_Ce, email_Ce, Premio_Ce, GruppoAffigl, ImportoAffigl, IBAN_CE, CodAddTess, DatVers, CodTesAFF, QuoTesAFF, NumVers, IndirURL, CFPres, TipoAssoc, ContrAttiv, PercServBar}
        For i = 1 To 25
            Controls("TextBox" & i).Text = valori(i - 1)
        Next
    End Sub

    Private Sub TextBox3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Validated, TextBox4.Validated
        ' CAP or town: cercacitta fills TextBox3-5, or ListBox1 when several towns match.
        If Trim(sender.Text) = "" Then Exit Sub
        Azione = "PERSONAL"
        If Val(sender.Text) > 0 Then capcity = sender.Text : city = "" Else city = UCase(sender.Text) : capcity = ""
        cercacitta()
    End Sub

    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        ' Rows are "town-province-cap" (TrovadatiComune).
        elem = Split(ListBox1.SelectedItem, "-")
        TextBox4.Text = UCase(Trim(elem(0)))
        TextBox5.Text = UCase(Trim(elem(1)))
        TextBox3.Text = Trim(elem(2))
        ListBox1.Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(TextBox1.Text) = "" Then MsgBox("Inserire il Nome del Centro", MsgBoxStyle.Exclamation, "PERSONALIZZA") : Exit Sub
        NomeCentro = TextBox1.Text : Via_Ce = TextBox2.Text : cap_Ce = TextBox3.Text : Citta_Ce = TextBox4.Text : Prov_Ce = TextBox5.Text
        Telefono_Ce = TextBox6.Text : Quota_Ce = TextBox7.Text : pativa_Ce = TextBox8.Text : responsabile_Ce = TextBox9.Text : telresp_Ce = TextBox10.Text
        email_Ce = TextBox11.Text : Premio_Ce = TextBox12.Text : GruppoAffigl = TextBox13.Text : ImportoAffigl = TextBox14.Text : IBAN_CE = TextBox15.Text
        CodAddTess = TextBox16.Text : DatVers = TextBox17.Text : CodTesAFF = TextBox18.Text : QuoTesAFF = TextBox19.Text : NumVers = TextBox20.Text
        IndirURL = TextBox21.Text : CFPres = TextBox22.Text : TipoAssoc = TextBox23.Text : ContrAttiv = TextBox24.Text : PercServBar = TextBox25.Text
        ' StatoLice is not on the form: the licence state read by leggiCentro is written back unchanged.
        If NomeCentroVecchio = "" Then ScriviCentro() Else ModificaCentro()
        NomeCentroVecchio = NomeCentro
        MsgBox("Dati del Centro registrati.", MsgBoxStyle.Information, "PERSONALIZZA")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
        Paginiz.Show()
        verifica_personaliz()
        ' At first start Paginiz_Load stopped before the licence check and the users: they run now.
        If PrimoAvvio And NomeCentro <> "" Then Paginiz.ContinuaAvvio()
    End Sub
End Class
