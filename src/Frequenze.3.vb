' Checks a member's monthly enrolment in two activities, gymnastics (activity 4, movement CS40)
' and group dance (activity 5, movement CS44), and prepares the amounts for the cash ledger. Each
' check clears the contribution labels and loads the movement note and group into text boxes. It
' then queries FregAttivita for member, activity, year and month. A match either stops with a
' message or, for gymnastics, loads the stored amount for modification. No match leads through
' numeramese, Cercacontrmese and contr_cont, which subtracts any discount and hands over to
' ControlloContrib to weigh extra costs against contributions. RegistraPrimNota later reads those
' fields and, by Azione, updates or writes the entry; all methods share form-level variables and
' the reused reader rst1.
Partial Public Class Frequenze
    Inherits System.Windows.Forms.Form


    Public Sub ControlloGinnastica()
        ' Closing first keeps a later Open from throwing if an earlier query left ConnessioneS
        ' open.
        ConnessioneS.Close()
        Istruttor.Close()
        ' Runs before attivi is assigned because it also clears attivi; swapping the two lines
        ' would leave it empty.
        pulisci_LabelContr()
        attivi = "GINNASTICA"
        If Azione = "MODIFICAATT" Then
            Istruttor.Show()
        End If
        ' In INSERISCICONTR mode the form is disabled and Inse_Contr opens preset to activity 4
        ' instead of running the check.
        If Azione = "INSERISCICONTR" Then
            Me.Enabled = False
            Inse_Contr.TextBox5.Text = "4"
            Inse_Contr.Show()
        Else

            If Trim(TextBox7.Text) = "" Then
                Exit Sub
            End If

            Socio = Trim(TextBox7.Text)
            ' Attiv_X selects the activity in the query below and is read again by contr_cont
            ' through Attiviti(Attiv_X) and CodiceAtt.
            Attiv_X = 4
            NumePre = "CS40"
            ' CercaNotaMovim and CercaGruppoMovim fill TextBox15, 16, 25 and TextBox17, 18; the
            ' empty-month branch below clears exactly these boxes again.
            CercaNotaMovim()
            CodGrupMov = "074"
            CercaGruppoMovim()
            CODICE = NumePre
            trovadescrizioni()
            TextBox25.Text = TipoPre
            MeseCorr = ComboBox2.Text
            If MeseCorr = "" Then
                MESSAGGIO = MsgBox("MESE NON DICHIARATO ", MsgBoxStyle.OkOnly, "CONTROLLO ATTIVITA'")
                TextBox25.Text = ""
                TextBox26.Text = ""
                TextBox15.Text = ""
                TextBox16.Text = ""
                TextBox17.Text = ""
                TextBox18.Text = ""
                RadioButton4.Checked = False

                Exit Sub
            End If
            ANNOCORR = TextBox8.Text
            ConnessioneS.Close()

            ' OLE DB binds ? placeholders by position, so the AddWithValue calls must stay in the
            ' order TesseraSocio, AttivitaSocio, AnnoAttivita, MeseAttivita.
            Dim cmd_ As New OleDb.OleDbCommand("SELECT * From FregAttivita Where FregAttivita.TesseraSocio=? and FregAttivita.AttivitaSocio=? and " & _
                                               "FregAttivita.AnnoAttivita=? and FregAttivita.MeseAttivita=?")
            cmd_.Parameters.AddWithValue("?", CStr(Socio & ""))
            cmd_.Parameters.AddWithValue("?", CStr(Attiv_X & ""))
            cmd_.Parameters.AddWithValue("?", CStr(ANNOCORR & ""))
            cmd_.Parameters.AddWithValue("?", CStr(MeseCorr & ""))
            ConnessioneS.Open()
            cmd_.Connection = ConnessioneS
            rst1 = cmd_.ExecuteReader

            If rst1.Read() Then
                TesSoc = (rst1.Item("TesseraSocio"))
                AttiSoc = (rst1.Item("AttivitaSocio"))
                MeseAtt = (rst1.Item("MeseAttivita"))
                AnnoAtt = (rst1.Item("AnnoAttivita"))
                InpoSoc = (rst1.Item("ImportoCentro"))


                ' Goes on to load the row only when MESSAGGIO already holds 6, the value of
                ' MsgBoxResult.Yes, from an earlier dialog; any other value reports the duplicate,
                ' shows CheckBox12 and stops.
                If Not MESSAGGIO = "6" Then

                    MESSAGGIO = MsgBox("ATTIVITA' GIA' REGISTRATA ", MsgBoxStyle.OkOnly, "CONTROLLO ATTIVITA '")
                    CheckBox12.Visible = True
                    Exit Sub
                End If

                ' For an existing record the amount comes from the stored ImportoCentro, not from
                ' CosAtt.
                cifra = InpoSoc
                TextBox11.Text = Format(cifra, "##,##0.00")
                Label17.Text = NumeroInLettere(TextBox11.Text)
                TextBox23.Text = Format(cifra, "##,##0.00")

                numeramese()
                ' The discount is ContCent(MsCor) only when AttivGinn is exactly "SI / SI", else
                ' 0; here it is shown in TextBox21 but not subtracted from TextBox11.
                If AttivGinn = "SI / SI" Then
                    cifra = ContCent(MsCor)
                Else
                    cifra = "0"
                End If
                TextBox21.Text = Format(cifra, "##,##0.00")
                Label19.Text = NumeroInLettere(TextBox21.Text)

                ' MODIFICA makes RegistraPrimNota call ModificaPrimaNotaAttivita instead of
                ' writing a new entry.
                Azione = "MODIFICA"
                Label11.Text = Azione
                Stampa.Visible = True

                Exit Sub
            End If

            ' No existing record: numeramese must run before CosAtt(MsCor) is read, since that
            ' lookup is indexed by the month number it sets.
            AnnoAtt = TextBox8.Text
            at = Attiv_X

            numeramese()
            Cercacontrmese()

            ' A zero cost for this month index means no price was entered; the lookup fields are
            ' cleared and the radio button unchecked.
            If CosAtt(MsCor) = 0 Then

                MsgBox("PER L'ATTIVITA' SCELTA NON E' STATO INSERITO NESSUN IMPORTO  ", MsgBoxStyle.OkOnly, "CONTROLLO ATTIVITA'")
                TextBox25.Text = ""
                TextBox26.Text = ""
                TextBox15.Text = ""
                TextBox16.Text = ""
                TextBox17.Text = ""
                TextBox18.Text = ""
                RadioButton4.Checked = False

                Exit Sub
            End If

            contr_cont()

        End If

    End Sub

    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        ControlloBalliGruppo()
    End Sub

    ''' <summary>
    ''' Same flow as ControlloGinnastica for activity 5 and movement CS44, except that
    ''' INSERISCICONTR exits explicitly and an existing record always stops with the duplicate
    ''' message, with no loading for modification.
    ''' </summary>
    Public Sub ControlloBalliGruppo()
        ConnessioneS.Close()
        Istruttor.Close()
        pulisci_LabelContr()
        attivi = "BALLI GRUPPO"
        If Azione = "MODIFICAATT" Then
            Istruttor.Show()
        End If
        If Azione = "INSERISCICONTR" Then
            Me.Enabled = False
            Inse_Contr.TextBox5.Text = "5"
            Inse_Contr.Show()
            Exit Sub
        Else
            If Trim(TextBox7.Text) = "" Then
                Exit Sub
            End If
            Socio = Trim(TextBox7.Text)
            Attiv_X = 5
            NumePre = "CS44"
            CercaNotaMovim()
            CodGrupMov = "074"
            CercaGruppoMovim()
            CODICE = NumePre
            trovadescrizioni()
            TextBox25.Text = TipoPre
            MeseCorr = ComboBox2.Text
            If MeseCorr = "" Then
                MESSAGGIO = MsgBox("MESE NON DICHIARATO ", MsgBoxStyle.OkOnly, "CONTROLLO ATTIVITA'")
                TextBox25.Text = ""
                TextBox26.Text = ""
                TextBox15.Text = ""
                TextBox16.Text = ""
                TextBox17.Text = ""
                TextBox18.Text = ""
                RadioButton5.Checked = False

                Exit Sub

            End If

            ANNOCORR = TextBox8.Text
            ConnessioneS.Close()
            Dim cmd_ As New OleDb.OleDbCommand("SELECT * From FregAttivita Where FregAttivita.TesseraSocio=? and FregAttivita.AttivitaSocio=? and " & _
                                               "FregAttivita.AnnoAttivita=? and FregAttivita.MeseAttivita=?")
            cmd_.Parameters.AddWithValue("?", CStr(Socio & ""))
            cmd_.Parameters.AddWithValue("?", CStr(Attiv_X & ""))
            cmd_.Parameters.AddWithValue("?", CStr(ANNOCORR & ""))
            cmd_.Parameters.AddWithValue("?", CStr(MeseCorr & ""))
            ConnessioneS.Open()
            cmd_.Connection = ConnessioneS
            rst1 = cmd_.ExecuteReader

            If rst1.Read() Then
                TesSoc = (rst1.Item("TesseraSocio"))
                AttiSoc = (rst1.Item("AttivitaSocio"))
                MeseAtt = (rst1.Item("MeseAttivita"))
                AnnoAtt = (rst1.Item("AnnoAttivita"))
                InpoSoc = (rst1.Item("ImportoCentro"))

                MESSAGGIO = MsgBox("ATTIVITA' GIA' REGISTRATA ", MsgBoxStyle.OkOnly, "CONTROLLO ATTIVITA '")
                CheckBox12.Visible = True

                Exit Sub
            End If

            AnnoAtt = TextBox8.Text
            at = Attiv_X

            numeramese()
            Cercacontrmese()

            If CosAtt(MsCor) = 0 Then

                MsgBox("PER L'ATTIVITA' SCELTA NON E' STATO INSERITO NESSUN IMPORTO  ", MsgBoxStyle.OkOnly, "CONTROLLO ATTIVITA'")
                TextBox25.Text = ""
                TextBox26.Text = ""
                TextBox15.Text = ""
                TextBox16.Text = ""
                TextBox17.Text = ""
                TextBox18.Text = ""
                RadioButton5.Checked = False
                Exit Sub

            End If

            contr_cont()

        End If
    End Sub

    ''' <summary>
    ''' Needs MsCor already set by the caller. TextBox11 and TextBox23 both start at CosAtt(MsCor),
    ''' the discount goes to TextBox21 and TextBox11 becomes cost minus discount. Example: cost 40
    ''' and ContCent 10 with "SI / SI" give TextBox21 10.00 and TextBox11 30.00.
    ''' </summary>
    Public Sub contr_cont()

        cifra = CosAtt(MsCor)
        TextBox11.Text = Format(cifra, "##,##0.00")

        cifra = CosAtt(MsCor)
        TextBox23.Text = Format(cifra, "##,##0.00")

        If Attiviti(Attiv_X) = "SI / SI" Then
            cifra = ContCent(MsCor)
        Else
            cifra = "0"

        End If
        ' A positive percentage in TextBox27 applies ContCent(MsCor) even when Attiviti(Attiv_X)
        ' is not "SI / SI"; non-numeric text gives Val 0 and keeps the earlier choice.
        percscont = TextBox27.Text
        If Val(percscont) > 0 Then
            cifra = ContCent(MsCor)
        End If
        TextBox21.Text = Format(cifra, "##,##0.00")
        Label19.Text = NumeroInLettere(TextBox21.Text)

        ' Works from the formatted text, so CSng must parse the "##,##0.00" output under the
        ' current culture.
        cifra = (CSng(TextBox11.Text) - CSng(TextBox21.Text))
        TextBox11.Text = Format(cifra, "##,##0.00")
        Label17.Text = NumeroInLettere(TextBox11.Text)
        ' NUOVO sends RegistraPrimNota down the ScriviPrimaNota path.
        Azione = "NUOVO"
        Label11.Text = Azione
        Stampa.Visible = False
        CheckBox1.Checked = False
        CodiceAtt = Attiv_X
        AnnoAtt = TextBox8.Text

        ' Runs last because it adds extra cost to the net amount just written to TextBox11.
        ControlloContrib()
        ConnessioneS.Close()
    End Sub


    ''' <summary>
    ''' Resets the contribution result labels and hides ContributoArr, so a previous member's
    ''' figures do not remain when the next check stops early.
    ''' </summary>
    Public Sub pulisci_LabelContr()
        Label21.Text = ""
        Label24.Text = ""
        Label26.Text = ""
        Label30.Text = ""
        attivi = ""
        ContributoArr.Visible = False
      
    End Sub

    ''' <summary>
    ''' Uses Connessione, not ConnessioneS. Each matching row overwrites the variables and text
    ''' boxes, so the last row wins; with no match they keep their previous values.
    ''' </summary>
    Public Sub CercaNotaMovim()
        Connessione.Close()
        Dim cmd_ As New OleDb.OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
        cmd_.Parameters.AddWithValue("?", CStr(NumePre & ""))
        Connessione.Open()
        cmd_.Connection = Connessione
        rst1 = cmd_.ExecuteReader
        Do While rst1.Read()
            NumePre = (rst1.Item("CodicePrest"))
            NotaPre = (rst1.Item("Notaprest"))
            VoceCosti = (rst1.Item("VoceCostoPrest"))
            TipoPre = (rst1.Item("Movimento"))
            TextBox15.Text = NumePre
            TextBox16.Text = NotaPre
            TextBox25.Text = TipoPre
        Loop
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Same pattern for group code CodGrupMov in GruppoMov, filling TextBox17 and TextBox18.
    ''' </summary>
    Public Sub CercaGruppoMovim()
        Connessione.Close()
        Dim cmd_ As New OleDb.OleDbCommand("SELECT * From GruppoMov Where GruppoMov.CodiceGruppo=?")
        cmd_.Parameters.AddWithValue("?", CStr(CodGrupMov & ""))
        Connessione.Open()
        cmd_.Connection = Connessione
        rst1 = cmd_.ExecuteReader
        Do While rst1.Read()
            CodGrupMov = (rst1.Item("CodiceGruppo"))
            DescGrupMov = (rst1.Item("DescrizioneGruppo"))
          
            TextBox17.Text = CodGrupMov
            TextBox18.Text = DescGrupMov

        Loop
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Reads the member's contributions for the year from ContrAttiv, keyed by SocioAtt and
    ''' AnnoAtt, and compares each with the month total in TextBox11.
    ''' </summary>
    Public Sub ControlloContrib()
        ConnessioneS.Close()

        CostMagg = 0

        ' Default for no matching row, which makes RegistraPrimNota use TextBox11 as the amount.
        ContributoAttivo = "NO"
        Dim cmd_ As New OleDb.OleDbCommand("SELECT * From ContrAttiv Where ContrAttiv.CodicSoc=? and  ContrAttiv.AnnoAtt=?")
        cmd_.Parameters.AddWithValue("?", CStr(SocioAtt & ""))
        cmd_.Parameters.AddWithValue("?", CStr(AnnoAtt & ""))
        ConnessioneS.Open()
        cmd_.Connection = ConnessioneS
        rst1 = cmd_.ExecuteReader

        Do While rst1.Read()
            CodAtt = (rst1.Item("CodicAtt"))
            CodSocAtt = (rst1.Item("CodicSoc"))
            AnnAtt = (rst1.Item("AnnoAtt"))
            ImpContrAtt = (rst1.Item("ImportContr"))
            CostMagg = (rst1.Item("costomagg"))

            If ImpContrAtt > 0 Then
                ContributoArr.Visible = True

            End If

            cifra = ImpContrAtt

            Label21.Text = Format(cifra, "##,##0.00")

            ' The extra cost is added only for the row whose activity code equals CdAtt (empty counts 0).
            If CodAtt = CdAtt Then
                ' TextBox11 is read back and rewritten on each row, so extra costs from several
                ' matching rows accumulate.
                SommaMese = CSng(TextBox11.Text) + CSng("0" & CostMagg)
            Else
                SommaMese = CSng(TextBox11.Text)
            End If

            TextBox11.Text = Format(SommaMese, "##,##0.00")
            Label17.Text = NumeroInLettere(TextBox11.Text)
            cifra = SommaMese

           
            Label26.Text = Format(cifra, "##,##0.00")

            ' Contribution minus total. Example: contribution 20 and total 30 give -10, so Label24
            ' shows 10.00 and Label30 0.00; contribution 50 and total 30 give 20, so Label24 0.00
            ' and Label30 20.00.
            SommaDebi = (ImpContrAtt - SommaMese)

            If Val(SommaDebi) <= 0 Then
                cifra = (SommaDebi * -1)
                Label24.Text = Format(cifra, "##,##0.00")
                cifra = "0"
                Label30.Text = Format(cifra, "##,##0.00")
            Else
                cifra = "0"
                Label24.Text = Format(cifra, "##,##0.00")
                cifra = SommaDebi
                Label30.Text = Format(cifra, "##,##0.00")
            End If

            ' Becomes SI if any row has a positive contribution, while the labels reflect only the
            ' last row read.
            If ImpContrAtt > 0 Then
                ContributoAttivo = "SI"
            End If

        Loop
        ConnessioneS.Close()
    End Sub

    ''' <summary>
    ''' Collects the ledger fields from the form and the state left by the checks, then acts on
    ''' Azione: MODIFICA updates and NUOVO writes; any other value writes nothing.
    ''' </summary>
    Public Sub RegistraPrimNota()
        MeseAtt = (ComboBox2.SelectedItem)
        AnnoAtt = TextBox8.Text
        CodSocMov = (numercli)
        ' With an active contribution the amount is Label24, the total minus the contribution
        ' floored at 0, instead of the full TextBox11.
        If ContributoAttivo = "SI" Then
            ImMov = Label24.Text
        Else
            ImMov = TextBox11.Text
        End If
        Movim = TextBox15.Text
        MotMov = TextBox16.Text
        DaMov = TextBox19.Text
        docMov = "Contanti"
        If CheckBox12.Checked = False Then
            TipMov = TextBox25.Text
        Else
            TipMov = TextBox25.Text
        End If
        NumAss = "-"

        ' TextBox8 must hold the two years at characters 1 to 4 and 6 to 9 for the Mid calls
        ' below.
        If MeseAtt = "OTTOBRE" Or MeseAtt = "NOVEMBRE" Or MeseAtt = "DICEMBRE" Then
            'Se il mese è compreso tra Ottobre e Dicembre l'anno di gestione ed il mese è quello iniziale
            AnnoGest = Mid(TextBox8.Text, 1, 4)
        Else
            'Se il mese è compreso tra gennaio e settembre l'anno di gestione è quello iniziale+1 ed il mese è quello finale
            AnnoGest = Mid(TextBox8.Text, 6, 4)
        End If
        CodGrup = TextBox17.Text
        DescrizDoc = "-"
        OperatoreMov = (Paginiz.Label90.Text)
        If Azione = "MODIFICA" Then

            ModificaPrimaNotaAttivita()


        End If

        If Azione = "NUOVO" Then
            ' NRicevStra is "-" for entries from ATTIVITA, otherwise the next number after NFreg.
            If provenienza = "ATTIVITA" Then
                NRicevStra = "-"
            Else
                NRicevStra = NFreg + 1
            End If
            ScriviPrimaNota()

        End If

    End Sub

    ''' <summary>
    ''' Hides rather than closes, so the form and its fields persist when Paginiz shows it again.
    ''' </summary>
    Private Sub Uscita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita.Click


        Paginiz.Show()

        Me.Hide()
    End Sub

    ''' <summary>
    ''' Maps the month name to the season index used by CosAtt and ContCent, from October = 1 to May
    ''' = 8; for example GENNAIO gives 4. Names not listed leave MsCor at its previous value.
    ''' </summary>
    Public Sub numeramese()
        If MeseCorr = "OTTOBRE" Then
            MsCor = 1
        End If
        If MeseCorr = "NOVEMBRE" Then
            MsCor = 2
        End If
        If MeseCorr = "DICEMBRE" Then
            MsCor = 3
        End If
        If MeseCorr = "GENNAIO" Then
            MsCor = 4
        End If
        If MeseCorr = "FEBBRAIO" Then
            MsCor = 5
        End If
        If MeseCorr = "MARZO" Then
            MsCor = 6
        End If
        If MeseCorr = "APRILE" Then
            MsCor = 7
        End If
        If MeseCorr = "MAGGIO" Then
            MsCor = 8
        End If

    End Sub

End Class
