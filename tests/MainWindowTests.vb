''' <summary>
''' The main window's jobs (shared/gaps/main-window.md §1): first start, centre, MASTER, login, operators and the
''' menus, each run through the handlers and procedures of Paginiz and of the forms it opens.
''' </summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Read after TestEnv.Avvia in the constructor, so the handlers in each test act on the Paginiz
    ''' that this start left in Maschere.
    ''' </summary>
    Private ReadOnly p As Paginiz

    Public Sub New()
        ' xUnit builds a new instance of the class for every Fact, so each test starts from its
        ' own TestEnv.Avvia before p is read.
        TestEnv.Avvia()
        p = Maschere.Paginiz
    End Sub

    ' First start as a new user: the centre in Personaliz, then the MASTER from the first-access panel.
    Private Sub CentroEMaster(Optional password As String = "Segreta1")
        Dim pz = Maschere.Personaliz
        pz.TextBox1.Text = "CENTRO PROVA" : pz.TextBox2.Text = "VIA ROMA 1"
        ' Button1 and then Button2: the first-start test shows that after these two clicks the
        ' centre's name is in DatiCentro and ACCESSOPRIMO is showing.
        Evento(pz.Button1)
        Evento(pz.Button2)
        ' The same password goes into TextBox13 and TextBox12 so the two match, and Button59 then
        ' creates the MASTER that the tests read back with Flag14='SI'.
        p.TextBox14.Text = "MARIO" : p.TextBox13.Text = password : p.TextBox12.Text = password
        Evento(p.Button59)
    End Sub

    ''' <summary>
    ''' Clicks Button57 and Button64 before it fills TextBox16 and TextBox15 and presses Button61. A
    ''' refused attempt leaves Label90 empty and MENUPrincipale disabled.
    ''' </summary>
    Private Sub Login(user As String, pass As String)
        Evento(p.Button57)
        Evento(p.Button64)
        p.TextBox16.Text = user : p.TextBox15.Text = pass
        Evento(p.Button61)
    End Sub

    <Fact>
    Public Sub PrimoAvvioRegistraIlCentroEChiedeLaLicenzaEIlMaster()
        Assert.True(Maschere.Personaliz.Visible)
        Dim pz = Maschere.Personaliz
        pz.TextBox1.Text = "CENTRO PROVA"
        Evento(pz.Button1)
        Evento(pz.Button2)
        Assert.Equal({"CENTRO PROVA"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT NomCentro FROM DatiCentro"))
        ' The first start writes the centre but no licence state, and the licence warning shows up
        ' in TestEnv.Messaggi.
        Assert.Equal({""}, TestEnv.Leggi("DatiCentro.mdb", "SELECT StatoLicenza FROM DatiCentro"))
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("LICENZA NON ATTIVA"))
        Assert.Equal("CENTRO PROVA", p.Label41.Text)
        ' Until the MASTER exists, the first-access panel stays up and the Soci menu stays
        ' disabled.
        Assert.True(p.ACCESSOPRIMO.Visible)
        Assert.False(p.Soci.Enabled)
    End Sub

    <Fact>
    Public Sub PrimoAccessoCreaIlMasterEdEntra()
        CentroEMaster()
        Assert.Equal({"MASTER"}, TestEnv.Leggi("Gestione_Utenti.mdb", "SELECT Ruolo FROM Utenti WHERE Username='MARIO' AND Passw='Segreta1' AND Flag14='SI'"))
        Assert.Equal("MARIO", p.Label90.Text)
        ' With Boolean operands, And and Or give the same result as AndAlso and OrElse. So all
        ' four menus must be enabled and neither access panel visible.
        Assert.True(p.Soci.Enabled And p.Contabil.Enabled And p.Utilita.Enabled And p.Documenti.Enabled)
        Assert.False(p.ACCESSOPRIMO.Visible Or p.ACCESSO.Visible)
    End Sub

    ' The first-access panel asks for eight characters, numbers and letters.
    <Fact>
    Public Sub PrimoAccessoRifiutaLaPasswordFuoriRegola()
        ' "abc" breaks the rule inside CentroEMaster itself and gives the first of the five
        ' expected messages. The loop adds four more: letters only, digits only, nine characters,
        ' and an underscore.
        CentroEMaster("abc")
        For Each password In {"abcdefgh", "12345678", "Segreta12", "Segret_1"}
            p.TextBox13.Text = password : p.TextBox12.Text = password
            Evento(p.Button59)
        Next
        Assert.Equal(5, TestEnv.Messaggi.Where(Function(m) m.Contains("otto caratteri")).Count())
        ' An empty Utenti table shows that no attempt saved a user, and the panel stays up for
        ' another try.
        Assert.Empty(TestEnv.Leggi("Gestione_Utenti.mdb", "SELECT Username FROM Utenti"))
        Assert.True(p.ACCESSOPRIMO.Visible)
    End Sub

    <Fact>
    Public Sub PasswordErrataRifiutata()
        CentroEMaster()
        Login("MARIO", "sbagliata")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("Password errati"))
        Assert.Equal("", p.Label90.Text)
        Assert.False(p.MENUPrincipale.Enabled)
        ' The user typed in lower case is still accepted, and Label90 shows the stored upper-case
        ' name.
        Login("mario", "Segreta1")
        Assert.Equal("MARIO", p.Label90.Text)
        Assert.True(p.MENUPrincipale.Enabled)
    End Sub

    <Fact>
    Public Sub OperatoreSenzaFlag6RifiutatoNeiSoci()
        CentroEMaster()
        ' inizia runs before the form is filled. The operator is saved with CheckBox6 cleared and
        ' then logs in with 123456, a password the test never types into NuovoOper.
        Maschere.NuovoOper.inizia()
        Maschere.NuovoOper.TextBox1.Text = "LUIGI"
        Maschere.NuovoOper.CheckBox6.Checked = False
        Evento(Maschere.NuovoOper.Button1)
        Login("LUIGI", "123456")
        Assert.Equal("LUIGI", p.Label90.Text)
        ' Clearing the messages leaves only what Button1 raises. Without Flag6, the operator gets
        ' the refusal and InsNomi never shows.
        TestEnv.Messaggi.Clear()
        Evento(p.Button1)
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("NON autorizzato"))
        Assert.False(Maschere.InsNomi.Visible)
    End Sub

    <Fact>
    Public Sub AmministraOperatoreSalvaIFlag()
        CentroEMaster()
        Maschere.NuovoOper.inizia()
        Maschere.NuovoOper.TextBox1.Text = "LUIGI"
        Evento(Maschere.NuovoOper.Button1)
        Evento(p.Button66)
        Maschere.AmminOper.ComboBox1.SelectedItem = "LUIGI"
        ' An operator saved without touching CheckBox6 comes up with it ticked when picked in
        ' AmminOper's ComboBox1.
        Assert.True(Maschere.AmminOper.CheckBox6.Checked)
        Maschere.AmminOper.CheckBox6.Checked = False
        Maschere.AmminOper.CheckBox14.Checked = True
        Evento(Maschere.AmminOper.Button1)
        ' The query joins the two flags with ||. CheckBox6 off gives Flag6 NO and CheckBox14 on
        ' gives Flag14 SI, hence the row NO|SI.
        Assert.Equal({"NO|SI"}, TestEnv.Leggi("Gestione_Utenti.mdb", "SELECT Flag6 || '|' || Flag14 FROM Utenti WHERE Username='LUIGI'"))
    End Sub

    <Fact>
    Public Sub CambioPasswordDellOperatore()
        CentroEMaster()
        Evento(p.Button67)
        ' The old password, then the new one twice. Nuova22 has seven characters, and the test
        ' still expects it saved, with the main window staying visible.
        Maschere.Camb_Pass.TextBox1.Text = "Segreta1" : Maschere.Camb_Pass.TextBox2.Text = "Nuova22" : Maschere.Camb_Pass.TextBox3.Text = "Nuova22"
        Evento(Maschere.Camb_Pass.Button1)
        Assert.Equal({"Nuova22"}, TestEnv.Leggi("Gestione_Utenti.mdb", "SELECT Passw FROM Utenti WHERE Username='MARIO'"))
        Assert.True(p.Visible)
    End Sub

    <Fact>
    Public Sub RicercaSociPerCittaRiempieListBox3()
        CentroEMaster()
        For Each s In {"0001|ROSSI ANNA|ROMA", "0002|VERDI LUCA|MILANO"}
            Dim v = s.Split("|"c)
            ' Fills the shared member fields before each RegistraSoci call: code 0001 in ROMA and
            ' code 0002 in MILANO.
            numcli = v(0) : nomecli = v(1) : cittacli = v(2) : viacli = "VIA ROMA 1" : datnasccli = "10/05/1950" : StatoAnag = "-"
            RegistraSoci()
        Next
        Evento(p.Ricerca)
        p.RadioButton2.Checked = True
        ' The town is typed as "Roma" and still matches the stored ROMA. The search runs on the
        ' Validated event, and TextBox10 shows the count, 1.
        p.TextBox9.Text = "Roma"
        Evento(p.TextBox9, "Validated")
        Assert.Equal(1, p.ListBox3.Items.Count)
        ' Code, then the name padded with spaces, then a trailing number; the pattern accepts any
        ' digits for that last field.
        Assert.Matches("^0001 - ROSSI ANNA +- \d+$", CStr(p.ListBox3.Items(0)))
        Assert.Equal("1", p.TextBox10.Text)
    End Sub

    <Fact>
    Public Sub CreditoNuovoRegistratoEListato()
        CentroEMaster()
        numcli = "0001" : nomecli = "ROSSI ANNA" : StatoAnag = "-"
        RegistraSoci()
        Evento(p.Button4)
        ' The credit date is 1 February of the shared year anno, and the amount uses a decimal
        ' comma. The saved row is expected to carry "-" as its repayment date.
        Maschere.Gest_Crediti.TextBox2.Text = "0001" : Maschere.Gest_Crediti.TextBox3.Text = anno : Maschere.Gest_Crediti.TextBox4.Text = "RP01-001"
        Maschere.Gest_Crediti.TextBox7.Text = "01/02/" & anno : Maschere.Gest_Crediti.TextBox8.Text = "15,00"
        Evento(Maschere.Gest_Crediti.Button1)
        Assert.Equal({"0001|15,00|-"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT SocioCredito || '|' || InportoCredito || '|' || DataRimbCredito FROM CreditoSoci"))
        Assert.Contains(p.ListBox4.Items.Cast(Of String), Function(r) r.Contains("ROSSI ANNA"))
    End Sub

    <Fact>
    Public Sub LicenzaNonAttivaAvvisaCheLeStampeSonoDisabilitate()
        CentroEMaster()
        ' With StatoLicenza forced to NOATTIVA, rerunning ContinuaAvvio repeats the start warning,
        ' and after login the Soci menu warns that prints are disabled.
        TestEnv.Scrivi("DatiCentro.mdb", "UPDATE DatiCentro SET StatoLicenza='NOATTIVA'")
        TestEnv.Messaggi.Clear()
        p.ContinuaAvvio()
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("LICENZA NON ATTIVA"))
        Login("MARIO", "Segreta1")
        Evento(p.Soci)
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("stampe sono Disabilitate"))
    End Sub

    <Fact>
    Public Sub OgniVoceDelMenuApreLaSuaFinestra()
        CentroEMaster()
        ' Each menu control is mapped to the Name of the form it must show; ResocontoGior and
        ' Consuntivi both lead to Resocont.
        Dim voci As New Dictionary(Of Control, String) From {
            {p.Button1, "InsNomi"}, {p.GestAttivita, "Frequenze"}, {p.EventiSTRA, "Contr_Soci"}, {p.RinnovoTess, "Tesserament"},
            {p.Statistiche, "Statistic"}, {p.Button4, "Gest_Crediti"}, {p.PrimaNota, "PrimNot"}, {p.ResocontoGior, "Resocont"},
            {p.Consuntivi, "Resocont"}, {p.MovimentiBar, "SITUBAR"}, {p.Scadensario, "Scadenzario"}, {p.ConteggiBil, "SituazBiliardo"},
            {p.Button66, "AmminOper"}, {p.Button67, "Camb_Pass"}, {p.Button65, "NuovoOper"}, {p.Button56, "CreaLogoStampa"},
            {p.Button52, "CaricaLoghi"}, {p.Button39, "GestNSoci"}, {p.DescrizMovim, "InsNote"}, {p.CreaMovim, "InsGruppiSpesa"},
            {p.PERSONALIZZA, "Personaliz"}, {p.GestioneTess, "GestTessAff"}, {p.GestProtocollo, "Protocollo"}, {p.Button3, "MANUALE"}}
        For Each v In voci
            Evento(v.Key)
            ' The form name is passed as the assertion message, so a failure says which form did
            ' not appear.
            Assert.True(Application.OpenForms.Cast(Of Form).Any(Function(f) f.Name = v.Value AndAlso f.Visible), v.Value)
            ' ToList takes the list first, so the loop does not enumerate OpenForms while hiding
            ' forms. Showing p again makes every menu entry start from the same state.
            For Each fm In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot p).ToList()
                fm.Hide()
            Next
            p.Show()
        Next
    End Sub

    ' SCEGLI CARTELLA DATI: the picker gives the path of the folder picked; an existing folder typed as the program
    ' writes paths ("\tmp\...") is confirmed, and the centre personalized there is what the next start shows.
    <Fact>
    Public Sub CartellaDatiSceltaUsataAlProssimoAvvio()
        CentroEMaster()
        ' parti(1) is the first folder below the root: for /tmp/x, Split gives "", "tmp" and "x",
        ' so parti(1) is tmp.
        Dim cartella = percorso, parti = cartella.Split("/"c)
        Directory.CreateDirectory(cartella & "/Nuova")
        Evento(p.ScegliCartella)
        Dim c = Maschere.CambiaIndirizzo
        c.DriveList.SelectedItem = c.DriveList.Items.Cast(Of DriveInfo).First(Function(d) d.Name = "/")
        c.FoldersList.SelectedItem = c.FoldersList.Items.Cast(Of DirectoryInfo).First(Function(d) d.Name = parti(1))
        ' After the "/" drive and that folder are picked, TextBox2 reads /tmp\ for the example
        ' above, ending in a backslash.
        Assert.Equal("/" & parti(1) & "\", c.TextBox2.Text)
        ' The chosen folder is then typed in backslash form with \Nuova appended, and Spunta
        ' confirms it.
        c.TextBox2.Text = cartella.Replace("/", "\") & "\Nuova"
        Evento(c.Spunta)
        Maschere.Personaliz.TextBox1.Text = "CENTRO NUOVO"
        Evento(Maschere.Personaliz.Button1)
        ' A second start from the old folder must follow the choice to Nuova. The centre name is
        ' read from Maschere.Paginiz after this start, not through p.
        TestEnv.Avvia(cartella)
        Assert.Equal(cartella & "/Nuova", percorso.Replace("\", "/"))
        Assert.Equal("CENTRO NUOVO", Maschere.Paginiz.Label41.Text)
    End Sub

    <Fact>
    Public Sub CreaLogoStampaScriveIlFileDelleStampe()
        CentroEMaster()
        Evento(p.Button56)
        Evento(Maschere.CreaLogoStampa.Button1)
        ' The logo made now (1000 wide), not the blank one the start put there.
        Using logo = Drawing.Image.FromFile(Path.Combine(percorso, "Logo-stampe", "LogoStampa.jpg"))
            Assert.Equal(1000, logo.Width)
        End Using
    End Sub

    <Fact>
    Public Sub DocumentiElencaIBilanciDellAnno()
        CentroEMaster()
        ' An empty file named Bilancio-<year>.pdf in CartelBil is enough, because the check after
        ' Documenti and Bilanci looks only at the names listed.
        IO.File.WriteAllText(CartelBil.Replace("\", "/") & "Bilancio-" & Now.Year & ".pdf", "")
        Evento(p.Documenti)
        Evento(p.Bilanci)
        Assert.Contains(p.ListBox2.Items.Cast(Of Object), Function(r) CStr(r).Contains("Bilancio-" & Now.Year))
    End Sub

    <Fact>
    Public Sub ImportoInLettere()
        ' The integer part is in words, then a slash and two-digit cents: 1.234,50 gives
        ' milleduecentotrentaquattro/50, and the Integer 21 gives ventuno/00.
        Assert.Equal("milleduecentotrentaquattro/50", NumeroInLettere("1.234,50"))
        Assert.Equal("ventuno/00", TrasformaNum_LETT.NumeroInLettere(21))
        Assert.Equal("duemilioniventitré/05", NumeroInLettere("2.000.023,05"))
    End Sub

    ' A birth date picked for a tax code is no longer taken as today by the daily report.
    <Fact>
    Public Sub ResocontoGiornalieroDelGiornoDopoUnaDataDiNascita()
        CentroEMaster()
        ' A 1950 date is set in the tax-code picker first. The daily report opened afterwards must
        ' still show today in TextBox5, compared through CStr(Today).
        Maschere.CODFIS.DateTimePicker1.Value = New Date(1950, 3, 5)
        Evento(p.ResocontoGior)
        Assert.Equal(CStr(Today), Maschere.Resocont.TextBox5.Text)
    End Sub
End Class
