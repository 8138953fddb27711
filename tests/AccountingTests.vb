''' <summary>Cash book (PrimNot), reports (Resocont and its side forms) and the bar (SITUBAR), jobs J1-J11.</summary>
Public Class AccountingTests
    Private ReadOnly Fm As Global.ELSAVO.My.MyProject.MyForms = Global.ELSAVO.My.MyProject.Forms

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        TestEnv.Avvia()
        AttivoFlag2 = "SI" : AttivoFlag3 = "SI" : AttivoFlag4 = "SI"
    End Sub

    ''' <summary>Runs an event handler of a form as its control would, e.g. Clic(Fm.PrimNot, "Salvacli_Click").</summary>
    Private Shared Sub Clic(f As Form, gestore As String, Optional controllo As Object = Nothing)
        f.GetType().GetMethod(gestore, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(f, {If(controllo, f), EventArgs.Empty})
    End Sub

    Private Shared Function Db(sql As String) As List(Of String)
        Return TestEnv.Leggi("DatiCentro.mdb", sql)
    End Function

    ''' <summary>Opens the cash book from Paginiz and saves one movement: note, group, amount, payment button.</summary>
    Private Sub Registra(nota As String, gruppo As String, importo As String, pagamento As RadioButton, Optional data As String = Nothing, Optional costoBonifico As String = "")
        Dim p = Fm.PrimNot
        If Not p.Visible Then Clic(Fm.Paginiz, "PrimaNota_Click")
        p.ComboBox1.SelectedIndex = p.ComboBox1.FindString(nota)
        p.ComboBox2.SelectedIndex = p.ComboBox2.FindString(gruppo)
        If data IsNot Nothing Then p.TextBox8.Text = data
        p.TextBox13.Text = importo : Clic(p, "TextBox13_Validated")
        pagamento.Checked = True
        Clic(p, pagamento.Name & "_Click", pagamento)
        p.TextBox32.Text = costoBonifico
        Clic(p, "Salvacli_Click")
    End Sub

    <Fact>
    Public Sub J1_EntrataInContantiEUscitaConBonificoEDIlSuoCosto()
        Registra("Incasso BAR", "Gestione Centro", "100", Fm.PrimNot.RadioButton3)
        Registra("Francobolli", "Gestione Centro", "20", Fm.PrimNot.RadioButton5, costoBonifico:="1,50")
        Assert.Equal({"I001 100,00 E Contanti", "VB01 20,00 U Bonifico", "0043 1,50 U Bonifico"},
                     Db("SELECT Movimento||' '||ImportoMov||' '||TipoMov||' '||DocumentoMov From PrimaNota ORDER BY NumeroMov"))
        Assert.Equal({"VB01 -20,00", "0043 -1,50"}, Db("SELECT MovimentoConto||' '||ImpoertMovContoC From ContoCorrente"))
        Assert.Equal("PRIMANOTA", Fm.PrimNot.Label6.Text)
    End Sub

    <Fact>
    Public Sub J1_SenzaGruppoNonRegistra()
        Clic(Fm.Paginiz, "PrimaNota_Click")
        Fm.PrimNot.ComboBox1.SelectedIndex = Fm.PrimNot.ComboBox1.FindString("Incasso BAR")
        Fm.PrimNot.TextBox13.Text = "100"
        Clic(Fm.PrimNot, "Salvacli_Click")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("CODICE CONTO IMPUTAZIONE ASSENTE"))
        Assert.Empty(Db("SELECT * From PrimaNota"))
    End Sub

    <Fact>
    Public Sub J1_SenzaAutorizzazioneLaPrimaNotaNonSiApre()
        AttivoFlag2 = "NO"
        Clic(Fm.Paginiz, "PrimaNota_Click")
        Assert.False(Fm.PrimNot.Visible)
    End Sub

    <Fact>
    Public Sub J2_TrovaEModificaUnMovimento()
        Registra("Incasso BAR", "Gestione Centro", "100", Fm.PrimNot.RadioButton3)
        Dim p = Fm.PrimNot
        Clic(p, "Button1_Click")
        Assert.Equal(1, p.ListBox2.Items.Count)
        p.ListBox2.SelectedIndex = 0
        Assert.Equal("MODIFICA", p.Label6.Text)
        p.TextBox13.Text = "150" : Clic(p, "TextBox13_Validated")
        Clic(p, "Salvacli_Click")
        Assert.Equal({"I001 150,00"}, Db("SELECT Movimento||' '||ImportoMov From PrimaNota"))
    End Sub

    <Fact>
    Public Sub J3_ControlloCassa()
        Registra("Incasso BAR", "Gestione Centro", "100", Fm.PrimNot.RadioButton3)
        Clic(Fm.PrimNot, "Button5_Click")
        Assert.Equal("100,00", Fm.PrimNot.TextBox7.Text)
        Assert.True(Fm.PrimNot.GroupBox4.Visible)
    End Sub

    <Fact>
    Public Sub J4_LicenzaNonAttivaTogliePrimaNotaEResocontiDallaStampa()
        StatoLice = "NOATTIVA"
        Clic(Fm.Paginiz, "PrimaNota_Click")
        Clic(Fm.Paginiz, "Consuntivi_Click")
        Assert.False(Fm.PrimNot.STAMPA.Enabled)
        Assert.False(Fm.Resocont.STAMPA.Enabled)
    End Sub

    <Fact>
    Public Sub J5_NuovaDescrizioneConCodiceNuovo()
        Clic(Fm.Paginiz, "PrimaNota_Click")
        Dim p = Fm.PrimNot
        p.TextBox10.Text = "Pulizie straordinarie"
        Clic(p, "TextBox10_Validated")
        Assert.True(p.INSNOT.Visible)
        p.TextBox28.Text = "I001" : Clic(p, "TextBox28_Validated")
        Assert.Equal("", p.TextBox28.Text)
        p.TextBox28.Text = "77" : Clic(p, "TextBox28_Validated")
        p.ComboBox4.SelectedIndex = 0
        p.TextBox31.Text = "U"
        Clic(p, "Button7_Click")
        Assert.Equal({"Pulizie straordinarie"}, Db("SELECT Notaprest From noteprest Where CodicePrest='0077'"))
        Assert.False(p.INSNOT.Visible)
    End Sub

    <Fact>
    Public Sub J6_FornitoreNuovoInseritoDalloScontrino()
        Clic(Fm.Paginiz, "PrimaNota_Click")
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        Fm.PrimNot.TextBox34.Text = "FERRAMENTA ZETA"
        Assert.Contains("FERRAMENTA ZETA", Db("SELECT NomeFornitore From fornitori"))
    End Sub

    <Fact>
    Public Sub J7_GruppoNuovoEContoCorrente()
        Registra("Francobolli", "Gestione Centro", "20", Fm.PrimNot.RadioButton5)
        Dim p = Fm.PrimNot
        Clic(p, "Button8_Click")
        Assert.False(p.Enabled)
        Fm.InsGruppiSpesa.TextBox2.Text = "Gite"
        Clic(Fm.InsGruppiSpesa, "Command1_Click")
        Clic(Fm.InsGruppiSpesa, "USCITA_Click")
        Assert.True(p.Enabled)
        Assert.Contains("Gite", p.ComboBox2.Items.Cast(Of String))
        Clic(p, "Button9_Click")
        Assert.Equal("1", Fm.ResocontBanc.Label7.Text)
        Assert.Contains("-20,00", Fm.ResocontBanc.ListBox1.Items(0).ToString())
    End Sub

    <Fact>
    Public Sub J8_ResocontoAnnualeTotalizzaEntrateEUscite()
        Registra("Incasso BAR", "Gestione Centro", "100", Fm.PrimNot.RadioButton3)
        Registra("Francobolli", "Gestione Centro", "20", Fm.PrimNot.RadioButton3)
        Clic(Fm.Paginiz, "Consuntivi_Click")
        Dim r = Fm.Resocont
        Assert.Contains(r.ListBox1.Items.Cast(Of String), Function(l) l.Contains("TOTALE   GENERALE") And l.Contains("100,00") And l.Contains("20,00"))
        Assert.Equal("80,00", r.TextBox14.Text)
        r.ListBox1.SelectedIndex = r.ListBox1.Items.Cast(Of String).ToList().FindIndex(Function(l) l.Contains("Incasso BAR"))
        Clic(r, "ListBox1_Click")
        Assert.Contains(r.ListBox2.Items.Cast(Of String), Function(l) l.Contains("TOTALE") And l.Contains("100,00"))
    End Sub

    <Fact>
    Public Sub J9_ResocontoGiornalieroCancellaUnMovimento()
        Registra("Incasso BAR", "Gestione Centro", "100", Fm.PrimNot.RadioButton3)
        Registra("Francobolli", "Gestione Centro", "20", Fm.PrimNot.RadioButton3)
        Clic(Fm.Paginiz, "ResocontoGior_Click")
        Dim r = Fm.Resocont
        Assert.Contains(r.ListBox1.Items.Cast(Of String), Function(l) l.Contains("Francobolli per lettere"))
        Clic(r, "Cancella_Click")
        r.ListBox1.SelectedIndex = r.ListBox1.Items.Cast(Of String).ToList().FindIndex(Function(l) l.Contains("Francobolli"))
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        Clic(r, "ListBox1_Click")
        Assert.Equal({"I001"}, Db("SELECT Movimento From PrimaNota"))
        Assert.DoesNotContain(r.ListBox1.Items.Cast(Of String), Function(l) l.Contains("Francobolli"))
    End Sub

    <Fact>
    Public Sub J10_TrasferimentoInArchivioERendicontoPerCassa()
        Registra("Incasso BAR", "Gestione Centro", "100", Fm.PrimNot.RadioButton3)
        Clic(Fm.Paginiz, "Consuntivi_Click")
        Clic(Fm.Resocont, "Chiudigestione_Click")
        Clic(Fm.TrasfPrimNota, "Command1_Click")
        Assert.Equal({"I001"}, TestEnv.Leggi("ArchivioConteggi" & Now.Year & ".mdb", "SELECT Movimento From PrimaNota"))
        Clic(Fm.TrasfPrimNota, "USCITA_Click")
        Clic(Fm.Resocont, "Button1_Click")
        Assert.Equal(CStr(Now.Year), Fm.RendicontoCassa.Label249.Text)
        Assert.Contains(Fm.RendicontoCassa.ListBox1.Items.Cast(Of String), Function(l) l.StartsWith("TOTALE ENTRATE"))
    End Sub

    <Fact>
    Public Sub J11_CompensoBarPrimaQuindicina()
        Clic(Fm.Paginiz, "PrimaNota_Click")
        Clic(Fm.PrimNot, "Button8_Click")
        Fm.InsGruppiSpesa.TextBox1.Text = "019" : Fm.InsGruppiSpesa.TextBox2.Text = "Bar"
        Clic(Fm.InsGruppiSpesa, "Command1_Click") : Clic(Fm.InsGruppiSpesa, "USCITA_Click")
        Registra("Incasso BAR", "Bar", "200", Fm.PrimNot.RadioButton3, "05/" & Format(Now.Month, "00") & "/" & Now.Year)
        Clic(Fm.Paginiz, "MovimentiBar_Click")
        Dim s = Fm.SITUBAR
        Assert.Equal("200,00", s.TextBox7.Text)
        s.RadioButton1.Checked = True : Clic(s, "RadioButton1_Click")
        s.TextBox12.Text = "30" : Clic(s, "Button6_Click")
        Assert.Equal("60,00", s.TextBox13.Text)
        s.TextBox15.Text = "0001"
        Clic(s, "SalvaRim_Click")
        Assert.Equal({"Prima Quindicina - " & s.TextBox4.Text & " - " & Now.Year & " 60,00"}, Db("SELECT PeriodoRimborso||' '||InportoRimborso From Rimborsi"))
        s.Inizio()
        Assert.False(s.RadioButton1.Enabled)
    End Sub
End Class
