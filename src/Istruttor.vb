Public Class Istruttor

    ''' <summary>
    ''' Opened by an activity radio of Frequenze in "MODIFICAATT": CercaAttivita fills the form with
    ''' the activity named by attivi for the season.
    ''' </summary>
    Private Sub Istruttor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Azione = "MODIFICAATT" Then CercaAttivita()
    End Sub

    ''' <summary>
    ''' Saves the activity (same mapping as NuovaAttivita) with ModificaAttivita, keyed by season and
    ''' code, then hides the form; Frequenze stays open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        AnnoAtt = TextBox25.Text
        CdAtt = TextBox1.Text
        DsAtt = TextBox2.Text
        NmIstr = TextBox4.Text
        RsIstr = TextBox5.Text
        CtIstr = TextBox6.Text
        CfIstr = TextBox7.Text
        IvIstr = TextBox8.Text
        IbIstr = TextBox9.Text
        CosAtt(1) = TextBox3.Text
        CosAtt(2) = TextBox12.Text
        CosAtt(3) = TextBox14.Text
        CosAtt(4) = TextBox16.Text
        CosAtt(5) = TextBox18.Text
        CosAtt(6) = TextBox20.Text
        CosAtt(7) = TextBox22.Text
        CosAtt(8) = TextBox24.Text
        ContCent(1) = TextBox10.Text
        ContCent(2) = TextBox11.Text
        ContCent(3) = TextBox13.Text
        ContCent(4) = TextBox15.Text
        ContCent(5) = TextBox17.Text
        ContCent(6) = TextBox19.Text
        ContCent(7) = TextBox21.Text
        ContCent(8) = TextBox23.Text
        ModificaAttivita()
        Me.Hide()
    End Sub

End Class
