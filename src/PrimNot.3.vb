' Records a cash-book movement from the form's fields. The save handler copies field values into
' shared variables and calls writers for the cash-book row, a bank-account row for non-cash
' payments, a cheque record, a transfer-cost movement, membership card updates and receipt
' printing. It then resets the form through NUOVO. NUOVO counts the rows of PrimaNota and
' ContoCorrente into TextBox1 and TextBox3, and insert numbers are those counts plus one, so NUOVO
' must run before an insert. Most routines share Connessione: they close it, open it, read and
' close it again.
Imports System.Data.OleDb
Partial Public Class PrimNot
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Search mode for the member field; set to "NOME" when TextBox20 is double-clicked so the
    ''' member is picked by name from ComboBox3.
    ''' </summary>
    Dim ricerca As String
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox3 holds the ContoCorrente row count loaded by NUOVO; on insert TextBox4 gets this
    ''' count plus one as the bank-account row number.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' While checked, the save handler writes nothing and shows no message.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receipt number for a purchase; NUOVO sets it to a single space, and only a lone space counts
    ''' as "no receipt" when DescrizDoc is built.
    ''' </summary>
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox

#Region "OK"
    ''' <summary>
    ''' Saves only when the account code (TextBox15), amount, description and movement type are all
    ''' filled and CheckBox1 is clear. An empty account code shows a message; any other gap returns
    ''' silently. Azione (from Label6) chooses between insert and update for every write below.
    ''' </summary>
    Private Sub Salvacli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salvacli.Click
        ' DescrizDoc encodes the document that TrovaFattura later splits on "-". With member
        ' "0012" it becomes "-0012-RIC" and the receipt box is blanked, so a member code wins over
        ' a receipt. Otherwise receipt "57" with supplier "0042" gives "57-0042-SC".
        DescrizDoc = "-"
        Dim ua As Integer
        If Val(TextBox20.Text) > 0 Then
            DescrizDoc = "-" & TextBox20.Text & "-RIC"
            TextBox35.Text = " "
        End If
        If TextBox35.Text <> " " Then DescrizDoc = TextBox35.Text & "-" & CodFornitore & "-SC"
        NRicevStra = "-"
        NumAss = "-"
        Button8.Visible = True
        ' The operator recorded on the movement is read from the main menu form's label.
        OperatoreMov = Paginiz.Label90.Text
        If TextBox15.Text = "" Then
            risposta = ""
            risposta = MsgBox("CODICE CONTO IMPUTAZIONE ASSENTE" & vbCr & " CONTROLLA DESCRIZIONE  ", , "CONTROLLO DESCRIZIONE CONTO IMP.")
        ElseIf TextBox13.Text = "" Or TextBox10.Text = "" Or TextBox15.Text = "" Or TextBox37.Text = "" Then
        ElseIf CheckBox1.Checked Then
        Else
            ' Every exit from here to the first write leaves the database untouched, so a rejected
            ' save can simply be corrected and retried.
            Azione = Label6.Text
            ' A blank transfer cost is written back as 0 so that spbn and the later TextBox32.Text
            ' > 0 test both get a number.
            If TextBox32.Text = "" Then TextBox32.Text = 0
            spbn = If(IsNumeric(TextBox32.Text), CSng(TextBox32.Text), 0)
            ' The zero-cost warning applies only to transfers while the Bonifico panel is visible.
            If RadioButton5.Checked And Bonifico.Visible = True And spbn <= 0 Then
                ' No leaves before anything is written.
                risposta = MsgBox("IL COSTO DEL BONIFICO E' A ZERO" & vbCr & " -SI- Conferma    -NO- Correggi", MsgBoxStyle.YesNo, "COSTO BONIFICO")
                If risposta = MsgBoxResult.No Then Exit Sub
            End If
            ' Group 074 needs the activity period that ListBox6_SelectedIndexChanged writes into
            ' TextBox40. Focus goes back there so the user can pick it.
            If CodGrupMov = "074" And TextBox40.Text = "" Then
                risposta = MsgBox("Attenzione !!!!  Per pagamento Attività " & vbCr & " Deve essere Scelto il mese e il numero Attività ")
                TextBox40.Focus()
                Exit Sub
            End If
            ' The movement is passed to the writers through shared variables, not arguments. The
            ' same set is filled again before each later write, as PagaBonificoPN does.
            NumMov = nmov
            CodSocMov = TextBox20.Text
            Movim = TextBox9.Text
            ImMov = TextBox13.Text
            MotMov = TextBox10.Text
            DaMov = TextBox8.Text
            NumAss = TextBox12.Text
            ' An empty cheque number is stored as "-", the placeholder used for all empty text
            ' fields here.
            If NumAss = "" Then NumAss = "-"
            AnnoGest = TextBox14.Text
            CodGrup = TextBox15.Text
            If CodGrupMov = "074" Then
                NRicevStra = TextBox40.Text
            Else
                NRicevStra = "-"
            End If
            ' An empty or "-" document description is stored as "-"; any other value is kept.
            If DescrizDoc = "" Or DescrizDoc = "-" Then
                DescrizDoc = "-"
            Else
                DescrizDoc = DescrizDoc
            End If
            ' RadioButton1/2 give the direction and take the type from TextBox37; RadioButton3–8
            ' give the document type.
            If RadioButton1.Checked Then TipMov = TextBox37.Text
            If RadioButton2.Checked Then TipMov = TextBox37.Text
            If RadioButton3.Checked Then docMov = "Contanti"
            If RadioButton4.Checked Then docMov = "Assegno"
            If RadioButton5.Checked Then docMov = "Bonifico"
            If RadioButton6.Checked Then
                docMov = "Ritiro CC"
                ' A bank withdrawal goes into the cash book at 0,00. The bank-account block below
                ' still reads the amount from TextBox13, so that row carries the real figure.
                ImMov = "0,00"
            End If
            If RadioButton7.Checked Then docMov = "Vers.Cont."
            If RadioButton8.Checked Then docMov = "Carta Credito"
            MovimR = TextBox22.Text
            DaMovR = TextBox21.Text
            If Azione = "PRIMANOTA" Then
                ' A lone space in the amount skips the cash-book write. An empty amount was
                ' already rejected above.
                If ImMov <> " " Then ScriviPrimaNota()
            End If
            If Azione = "MODIFICA" Then
                If ImMov <> " " Then ModificaPrimaNota()
            End If
            '-----------------------------------------------------------------------------------*
            '       BLOCCO RIGA PER VERSAMENTO IN CONTANTI IN CONTO CORRENTE E 1 RIGA PN        *
            '------------------------------------------------------------------------------------
            If RadioButton7.Checked Then
                ' A cash deposit writes a second cash-book row typed "E". On insert its number is
                ' TextBox1 + 1; on modify TextBox2 keeps its loaded number, and the row is not
                ' written again (ModificaPrimaNota above has updated the movement's rows).
                If Azione = "PRIMANOTA" Then TextBox2.Text = Val(TextBox1.Text) + 1
                ' The second row uses the number in TextBox2, computed from the count NUOVO left
                ' in TextBox1.
                cl = Val(TextBox2.Text)
                CodSocMov = TextBox20.Text
                Movim = TextBox9.Text
                ImMov = TextBox13.Text
                MotMov = TextBox10.Text
                DaMov = TextBox8.Text
                NumAss = TextBox12.Text
                TipMov = "E"
                docMov = "Vers.Cont."
                AnnoGest = TextBox14.Text
                CodGrup = TextBox15.Text
                If Azione = "PRIMANOTA" Then ScriviPrimaNota()

            End If
            '------------------------------------------------------------------------------------*
            '       BLOCCO PER IL TRATTAMENTO DEL CONTO CORRENTE PER TUTTI I PAGAMENTI         *
            '------------------------------------------------------------------------------------
            If RadioButton4.Checked Or RadioButton5.Checked Or RadioButton6.Checked Or RadioButton7.Checked Or RadioButton8.Checked Then
                ' On insert the bank row number is the ContoCorrente count plus one; on modify
                ' TextBox4 keeps the number loaded with the movement.
                If Azione = "PRIMANOTA" Then TextBox4.Text = Val(TextBox3.Text) + 1
                Dip = Val(TextBox4.Text)
                DaMovCont = TextBox8.Text
                MovimCont = TextBox9.Text
                ImMovCont = TextBox13.Text
                NumAssCont = TextBox12.Text
                If NumAssCont = "" Then NumAssCont = "-"
                AnnoGestCont = TextBox14.Text
                '---------------GESTIONE IMPORTO CONTO CORRENTE-------------------
                If RadioButton7.Checked And RadioButton2.Checked Then
                    ' A cash deposit leaves the cash and goes into the bank account as positive.
                    cifra = ImMovCont
                ElseIf RadioButton6.Checked And RadioButton1.Checked Then
                    ' A withdrawal marked RadioButton1 is negated. The branch order matters: the
                    ' cash-deposit test comes first because RadioButton2 alone would make its
                    ' amount negative.
                    cifra = ImMovCont * -1
                ElseIf RadioButton2.Checked Then
                    ' RadioButton2 turns an amount of "50,00" into -50, stored as "-50,00".
                    cifra = Trim(ImMovCont) * -1
                ElseIf RadioButton1.Checked Then
                    cifra = ImMovCont
                ElseIf MovimCont = "CC02" Then
                    cifra = Trim(ImMovCont) * -1
                ElseIf MovimCont = "CC01" Then
                    cifra = ImMovCont
                End If
                ' Under a comma-decimal culture, 1234,5 becomes "1.234,50".
                ImMovCont = Format(cifra, "##,##0.00")
                If Azione = "PRIMANOTA" Then ScriviContoCorrente()
                If Azione = "MODIFICA" Then ModificaContoCorrente()
                '---------------SCRITTURA MOVIMENTI ASSEGNO ---------------------
                If Azione = "PRIMANOTA" And RadioButton4.Checked Then ScriviMovAss()
            End If
            '------------------------------------------------------------------------------------*
            '                         BLOCCO PER PAGARE BONIFICO BANCARIO                        *
            '------------------------------------------------------------------------------------
            If RadioButton5.Checked And TextBox32.Text > 0 Then PagaBonificoPN()
            '------------------------------------------------------------------------------------*
            '          BLOCCO MODIFICA TESSERE. Controlla se è stata pagata una quota            *
            '------------------------------------------------------------------------------------
            If Azione = "MODIFICA" And Trim(TextBox20.Text) <> "0000" And Trim(TextBox9.Text) = "QD01" Then
                ' On modify, a QD01 movement for a real member (not "0000") updates that member's
                ' card for the year in TextBox23.
                CodSoc = Trim(TextBox20.Text)
                annotessera = TextBox23.Text
                ModificaTessere()
            End If

            ' "0000" means no member, so no receipt is offered; otherwise a receipt is offered
            ' only for RadioButton2 movements.
            If Trim(TextBox20.Text) = "0000" Then
            ElseIf RadioButton2.Checked Then
                risposta = MsgBox("VUOI STAMPARE LA RICEVUTA ? ", MsgBoxStyle.YesNo, "STAMPA RICEVUTA PER SOCIO")
                If risposta = MsgBoxResult.Yes Then
                    ' RS03 writes a reimbursement with provenance BARSTRA. RP03/RP04 also adjust
                    ' the member's event booking.
                    If TextBox9.Text = "RS03" Then
                        provenienza = "BARSTRA"
                        AnnoRimb = TextBox14.Text
                        GiornoRimb = TextBox8.Text
                        CodiceRimb = TextBox9.Text
                        InportoRimb = TextBox13.Text
                        PeriodoRimb = Label19.Text
                        PeriodoNRimb = "-"
                        SocioRimb = TextBox20.Text
                        ScriviRimborsi()
                        CheckBox2.Checked = True
                    End If
                    If TextBox9.Text = "RP03" Or TextBox9.Text = "RP04" Then
                        provenienza = "RIMBORSO"
                        AnnoRimb = TextBox14.Text
                        GiornoRimb = TextBox8.Text
                        CodiceRimb = TextBox9.Text
                        InportoRimb = TextBox13.Text
                        PeriodoRimb = Label19.Text
                        PeriodoNRimb = "-"
                        SocioRimb = TextBox20.Text
                        ScriviRimborsi()
                        CheckBox2.Checked = True
                        nome = ComboBox3.Text
                        evento = TextBox16.Text
                        ' ControlloInserStra reads the booking and subtracts the amount.
                        ' ModificaEventiStraordinari then runs with provenienza "MODIFICA".
                        ControlloInserStra()
                        provenienza = "MODIFICA"
                        ModificaEventiStraordinari()

                    End If
                    ' The receipt is printed after the reimbursement writes, and only when the
                    ' user answered Yes.
                    Stampa_RicRimb()
                End If
            End If
            ' NUOVO clears the form and recounts both tables, so the next insert starts from fresh
            ' row numbers.
            NUOVO()

            Azione = "PRIMANOTA"
            Label6.Text = Azione
            Label30.Visible = False
            ' The activity period is cleared and hidden so it cannot carry over to a movement of
            ' another group.
            TextBox40.Text = ""
            TextBox40.Visible = False
        End If
    End Sub

#End Region

#Region "IN FASE DI VERIFICA"
    Private Sub STAMPA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STAMPA.Click
        stampaconti()
    End Sub
#End Region

#Region "DA FINIRE"
    ''' <summary>
    ''' Switches from a typed description back to choosing one in ComboBox1; the movement code is
    ''' cleared with it.
    ''' </summary>
    Private Sub TextBox10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.DoubleClick
        TextBox10.Text = ""
        TextBox10.Visible = False
        TextBox9.Text = ""
        ComboBox1.Text = ""
        ComboBox1.Visible = True
    End Sub
    Private Sub TextBox10_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.Validated
        If TextBox10.Text = "" Then Exit Sub
        ' While passag is 1, leaving the description box does not check it.
        If passag = 1 Then Exit Sub
        ControllaDescr()
    End Sub

    ''' <summary>
    ''' Runs only for cheque payments; an empty or "-" number only raises a message and stops.
    ''' </summary>
    Private Sub TextBox12_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.Validated
        '--------------------CONTROLLO NUMERO DI ASSEGNO -----------------------
        If RadioButton4.Checked Then
            NumAss = TextBox12.Text
            If NumAss = "" Or NumAss = "-" Then
                MsgBox("IL NUMERO ASSEGNO E' OBLIGATORIO")
                Exit Sub
            Else
                NumeAss = NumAss
                ' ControlloArchivioAssegni returns its result in Blocc. "OK" checks the cheque
                ' movements, "KO" means no booklet holds the number.
                ControlloArchivioAssegni()
                If Blocc = "OK" Then controllamovass()
                If Blocc = "KO" Then
                    MsgBox("BOCCHETTO ASSEGNI NON INSERITO " & vbCr & " CONTROLLA NUMERO ASSEGNO ")
                    Exit Sub
                End If
                ' The booklet and current-account numbers found for the cheque are shown for
                ' ScriviMovAss to copy later.
                TextBox24.Text = NumBloc
                TextBox27.Text = NumCC
                ' confrontaassegno is called when the typed number does not exceed the last cheque
                ' recorded in UltimoAssegno.
                If Val(UltimoAssegno) >= NumAss Then
                    confrontaassegno()
                End If
            End If
        End If
    End Sub

    Private Sub TextBox13_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.Validated
        Dim lunTesto As Integer
        Dim lunghezza As Integer
        ' Only an amount typed since the box was last left is taken off the reimbursement below.
        Dim nuovo As Boolean = TextBox13.Modified
        If TextBox13.Text = "" Then Exit Sub
        ' Dots become commas before conversion, so "12.5" is read as 12,5 under a comma decimal
        ' separator. An amount that already has its comma, such as a formatted 1.000,00, keeps
        ' its dots as thousands separators.
        If InStr(TextBox13.Text, ",") = 0 Then TextBox13.Text = Replace(TextBox13.Text, ".", ",")
        ' The text goes through the Object cifra so that Format gets a number, e.g. "12,5" is
        ' shown as "12,50".
        cifra = TextBox13.Text
        TextBox13.Text = Format(cifra, "##,##0.00")
        lunghezza = Len(TextBox13.Text)
        lunTesto = lunghezza
        If TextBox9.Text = "RS03" And nuovo Then
            Dim Tra As Object
            ' Three times the amount is taken off InportoNRimb, e.g. 10,00 gives Tra = 30, once for
            ' each amount typed: leaving the box again subtracts nothing more.
            Tra = (TextBox13.Text * 3000) / 1000
            InportoNRimb = InportoNRimb - Tra
            TextBox13.Modified = False
        End If

    End Sub

    ''' <summary>
    ''' Switches member entry to picking by name: ComboBox3 is reloaded and the other lists are
    ''' hidden.
    ''' </summary>
    Private Sub TextBox20_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20.DoubleClick
        ricerca = "NOME"
        TextBox20.Text = ""
        ComboBox3.Items.Clear()
        CaricaComboSoci()
        ComboBox3.Visible = True
        ListBox1.Visible = False
        ListBox4.Visible = False
        ListBox5.Visible = False
    End Sub

    Private Sub TextBox28_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox28.Validated
        ' Pads the new note code to four digits, e.g. "43" becomes "0043", before checking that it
        ' is not already in use.
        Do While Len(TextBox28.Text) < 4
            TextBox28.Text = "0" & TextBox28.Text
        Loop
        ControlloCodiceSpese()

    End Sub

    Private Sub TextBox30_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox30.TextChanged
        ListBox3.Visible = True
    End Sub

    Private Sub TextBox32_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox32.Validated
        If TextBox32.Text = "" Then Exit Sub
        ' Shows the transfer cost with two decimals, e.g. "5" becomes "5,00".
        cifra = TextBox32.Text
        TextBox32.Text = Format(cifra, "##,##0.00")
    End Sub

    ''' <summary>
    ''' On every change, all suppliers are scanned for the typed text at any position. The text is
    ''' upper-cased but stored names are not, so only names stored in upper case can match.
    ''' </summary>
    Private Sub TextBox34_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox34.TextChanged
        ListBox5.Items.Clear()
        X = 0
        fornit = UCase(TextBox34.Text)
        Dim lunfo As Integer = Len(fornit)
        Dim cm As OleDbCommand = New OleDbCommand("SELECT * From fornitori")
        Connessione.Open() : cm.Connection = Connessione : rst1 = cm.ExecuteReader
        Do While rst1.Read
            NomFornitore = rst1("NomeFornitore")
            xfornit = rst1("CodiceFornitore")
            lunFor = Len(NomFornitore)
            For nf = 1 To lunFor Step 1
                ' Exit For counts each supplier at most once, however many times the text occurs
                ' in its name.
                If Mid(NomFornitore, nf, lunfo) = fornit Then
                    ListBox5.Items.Add(NomFornitore)
                    Fornitor = NomFornitore
                    CodFornitore = xfornit
                    X = X + 1
                    Exit For
                End If
            Next
        Loop
        Connessione.Close()

        ' Several matches open the list, one match fills the box with the name, and none offers to
        ' insert the typed name.
        If X > 1 Then ListBox5.Visible = True
        If X = 1 Then TextBox34.Text = Fornitor
        If X = 0 Then
            TextBox34.Text = UCase(fornit)
            risposta = MsgBox(" FORNITORE NON TROVATO " & vbCr & " VUOI INSERIRLO SI / NO ", MsgBoxStyle.YesNo, " FORNITORE")
            If risposta = MsgBoxResult.Yes Then
                ' The new supplier gets the typed name upper-cased and "-" in every other field.
                NomFornitore = fornit
                IndiFornitore = "-"
                CittaFornitore = "-"
                CFiscFornitore = "-"
                PIvaFornitore = "-"
                TelefFornitore = "-"
                emailFornitore = "-"
                IbanFornitore = "-"
                bancFornitore = "-"
                ' The new code is the last code read plus one, so it depends on the row order of
                ' fornitori. For example, "0041" gives 42, saved as "0042". TextBox36 is set
                ' before padding and shows 42.
                CodFornitore = Val(xfornit) + 1
                TextBox36.Text = CodFornitore
                Do While Len(CodFornitore) < 4
                    CodFornitore = "0" & CodFornitore
                Loop
                scrivifornitori()
            End If
        End If
    End Sub

#End Region

#Region "USCITA, NUOVA DESCRIZIONE, SCELTE DI VISUALIZZAZIONE, PERIODO ATTIVITA'"
    Private Sub USCITA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCITA.Click
        ' The form is hidden, not closed, so its fields keep their values until NUOVO runs again.
        Paginiz.Show()
        Me.Hide()
    End Sub

    ''''NUOVA DESCRIZIONE: SE NON ESISTE APRE L'INSERIMENTO NOTE
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The text typed in ComboBox1 becomes the description and is checked against the known
        ' ones.
        TextBox10.Text = ComboBox1.Text
        ControllaDescr()
    End Sub

    ''''SOLO CONTANTI / SOLO VERSAMENTI: L'UNA ESCLUDE L'ALTRA, L'ELENCO APERTO VIENE RIFATTO
    Private Sub CheckBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.Click, CheckBox4.Click
        ' The two filters exclude each other; an open account list is rebuilt with the remaining
        ' choice.
        If sender Is CheckBox3 And CheckBox3.Checked Then CheckBox4.Checked = False
        If sender Is CheckBox4 And CheckBox4.Checked Then CheckBox3.Checked = False
        If ListBox2.Visible Then controlla_conti()
    End Sub

    ''''GRUPPO 074: ATTIVITA' (ListBox6) E MESE (ListBox7) DANNO IL PERIODO IN TextBox40
    Private Sub ListBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox6.SelectedIndexChanged, ListBox7.SelectedIndexChanged
        ' Nothing is built until both lists have a selection past their first item.
        If ListBox6.SelectedIndex < 1 Or ListBox7.SelectedIndex < 1 Then Exit Sub
        ' The activity code before the first "-" joins the first three letters of the month, e.g.
        ' "05-Corso" and "Gennaio" give "05-Gen".
        TextBox40.Text = Split(ListBox6.SelectedItem, "-")(0) & "-" & Mid(ListBox7.SelectedItem, 1, 3)
        Label30.Visible = True
        TextBox40.Visible = True
        GroupBox6.Visible = False
    End Sub
#End Region

#Region "PROCEDURE DEL MOVIMENTO"
    ''''RIPORTA LA MASCHERA IN INSERIMENTO E CARICA I CONTATORI DI PRIMA NOTA E CONTO CORRENTE
    Public Sub NUOVO()
        ' Resets the form for insert and counts rows to seed the next row numbers.
        Dim n As Integer = 0
        ComboBox1.SelectedIndex = -1
        ComboBox2.SelectedIndex = -1
        Azione = "PRIMANOTA"
        Label6.Text = Azione
        TextBox8.Text = d.Date
        TextBox14.Text = d.Year
        ' The handler is detached while the supplier box is cleared. With empty text, Mid returns
        ' "" for every name, so the search would match every supplier.
        RemoveHandler TextBox34.TextChanged, AddressOf TextBox34_TextChanged
        TextBox34.Text = ""
        AddHandler TextBox34.TextChanged, AddressOf TextBox34_TextChanged
        TextBox9.Text = "" : TextBox10.Text = "" : TextBox12.Text = "" : TextBox13.Text = ""
        ' "0000" is the no-member code and a single space the no-receipt value that the save
        ' handler tests for.
        TextBox15.Text = "" : TextBox16.Text = "" : TextBox20.Text = "0000" : TextBox24.Text = ""
        TextBox27.Text = "" : TextBox32.Text = "" : TextBox35.Text = " " : TextBox37.Text = "" : TextBox38.Text = ""
        Label19.Text = ""
        ComboBox1.Visible = True : TextBox10.Visible = False
        ComboBox2.Visible = True : TextBox16.Visible = False : ComboBox3.Visible = False
        RadioButton1.Checked = False : RadioButton2.Checked = False : RadioButton3.Checked = False : RadioButton4.Checked = False
        RadioButton5.Checked = False : RadioButton6.Checked = False : RadioButton7.Checked = False : RadioButton8.Checked = False
        Assegno.Visible = False : Bonifico.Visible = False : Scontrino.Visible = False
        ModiGM.Visible = False : ModiDM.Visible = False
        ListBox2.Visible = False : ListBox4.Visible = False : ListBox5.Visible = False
        IMPSEL.Visible = False : EventoStra.Visible = False : GroupBox6.Visible = False
        ' The shared connection is closed first so that Open does not fail if an earlier routine
        ' left it open.
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From PrimaNota")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        ' Counts rows by reading them all; with 250 rows, the next cash-book row on insert is 251.
        While rst.Read
            n = n + 1
        End While
        Connessione.Close()
        TextBox1.Text = n
        n = 0
        Dim cmd1 As New OleDbCommand("SELECT * From ContoCorrente")
        Connessione.Open()
        cmd1.Connection = Connessione
        rst = cmd1.ExecuteReader
        While rst.Read
            n = n + 1
        End While
        Connessione.Close()
        TextBox3.Text = n
    End Sub

    ''''MOSTRA IL DOCUMENTO DEL MOVIMENTO: "-socio-RIC", "scontrino-fornitore-SC" O FATTURA DELLO SCADENZARIO
    Sub TrovaFattura()
        ' "-0012-RIC" splits into "", "0012", "RIC". A receipt movement shows nothing further.
        elem = Split(DescrizDoc, "-")
        NumElem = UBound(elem)
        If elem(NumElem) = "RIC" Then Exit Sub
        Connessione.Close()
        ' For "57-0042-SC" the receipt and supplier code are shown and the supplier name is loaded
        ' with the search handler detached.
        If elem(NumElem) = "SC" Then
            TextBox35.Text = elem(0)
            TextBox36.Text = elem(1)
            Dim cmd As New OleDbCommand("SELECT * From fornitori Where fornitori.CodiceFornitore=?")
            cmd.Parameters.AddWithValue("?", Trim(elem(1)))
            Connessione.Open()
            cmd.Connection = Connessione
            rst1 = cmd.ExecuteReader
            RemoveHandler TextBox34.TextChanged, AddressOf TextBox34_TextChanged
            While rst1.Read
                TextBox34.Text = rst1("NomeFornitore")
            End While
            AddHandler TextBox34.TextChanged, AddressOf TextBox34_TextChanged
            Connessione.Close()
            Scontrino.Visible = True
            Exit Sub
        End If
        ' Any other value has its last element looked up as an invoice number; with several
        ' matching rows, Label19 shows the last one.
        Dim cmd1 As New OleDbCommand("SELECT * From scadenzario Where scadenzario.NumeroDocumento=?")
        cmd1.Parameters.AddWithValue("?", Trim(elem(NumElem)))
        Connessione.Open()
        cmd1.Connection = Connessione
        rst1 = cmd1.ExecuteReader
        While rst1.Read
            Label19.Text = "Fattura n. " & rst1("NumeroDocumento") & " del " & rst1("DataFattura") & " - " & rst1("NomeFornitore") & " - € " & rst1("ImportoFattura")
        End While
        Connessione.Close()
        GroupBox3.Visible = True
        EventoStra.Visible = True
    End Sub

    ''''REGISTRA L'ASSEGNO EMESSO IN MovimentiAssegni
    Sub ScriviMovAss()
        ' The cheque beneficiary is the supplier name when one is filled in, otherwise the
        ' movement description.
        NumBloc = TextBox24.Text
        NumeAss = TextBox12.Text
        DEmis = TextBox8.Text
        Benef = TextBox10.Text
        If Trim(TextBox34.Text) <> "" Then Benef = TextBox34.Text
        ImpAss = TextBox13.Text
        NCCorr = TextBox27.Text
        ScriviMovAssegni()
    End Sub

    ''''COSTO DEL BONIFICO (TextBox32) COME MOVIMENTO 0043 / A043 DEL GRUPPO 001, IN PRIMA NOTA E IN CONTO CORRENTE
    Sub PagaBonificoPN()
        ' Books the transfer cost as movement 0043 of group 001 with no member, then writes the
        ' matching bank-account row.
        CodSocMov = "0000"
        Movim = "0043"
        ImMov = TextBox32.Text
        MotMov = "Bonifici"
        DaMov = TextBox8.Text
        docMov = "Bonifico"
        TipMov = TextBox37.Text
        NumAss = "-"
        AnnoGest = TextBox14.Text
        ' A management year earlier than the year of the movement date switches the code to A043.
        If AnnoGest < Year(DaMov) Then Movim = "A043"
        CodGrup = "001"
        DescrizDoc = "-"
        NRicevStra = "-"
        ScriviPrimaNota()
        DaMovCont = TextBox8.Text
        MovimCont = Movim
        ' The bank row is negative, e.g. a cost of "3,50" is written as "-3,50".
        cifra = ImMov * -1
        ImMovCont = Format(cifra, "##,##0.00")
        NumAssCont = "-"
        AnnoGestCont = TextBox14.Text
        ScriviContoCorrente()
    End Sub

    ''''LEGGE LA PRENOTAZIONE DEL SOCIO NELL'ARCHIVIO DELL'EVENTO E TOGLIE IL RIMBORSO DALL'IMPORTO VERSATO
    Sub ControlloInserStra()
        ' The event name becomes the archive file name, "/" turned to "-", e.g. "A/B" opens
        ' "A-B.mdb".
        evento = Replace(evento, "/", "-")
        Archivio = evento & ".mdb"
        apreconnessioneE()
        Dim cmd As New OleDbCommand("SELECT * From MovimentiEV Where MovimentiEV.CodiceSocioEV=?")
        cmd.Parameters.AddWithValue("?", Trim(TextBox20.Text))
        ConnessioneE.Open()
        cmd.Connection = ConnessioneE
        rst = cmd.ExecuteReader
        ' If the member has several booking rows, the values of the last one read remain.
        While rst.Read
            numprenot = rst("Prenotazione")
            DatVersEve = rst("DataVersamentoEV")
            CodClieEve = rst("CodiceSocioEV")
            CodMoviEve = rst("CodiveMovimentoEV")
            ImpContEve = rst("ImportoVersatoEV")
            MezzTraspEve = rst("MezzoTrasportoEV")
            NumRegPriNot = rst("NumRegistroPrimanota")
            NomeNonSoc = rst("NomeNonSocio")
            TeleNonSoc = rst("TelefonoNonSocio")
            StatoPrenot = rst("StatoPrenotazione")
            NNonSocio = rst("NumNonSocio")
            CameraSing = rst("CameraSingola")
        End While
        ConnessioneE.Close()
        ' The refund is taken off the amount paid, e.g. 100,00 paid less 30,00 gives "70,00".
        cifra = ImpContEve - TextBox13.Text
        ImpContEve = Format(cifra, "##,##0.00")
    End Sub

    ''''DESCRIZIONE SCRITTA A MANO: SE ESISTE LA SCEGLIE IN ComboBox1, ALTRIMENTI APRE L'INSERIMENTO NOTE
    Sub ControllaDescr()
        ' FindStringExact ignores case and returns -1 when the text is missing; a known
        ' description is selected and nothing else happens.
        ComboBox1.SelectedIndex = ComboBox1.FindStringExact(TextBox10.Text)
        If ComboBox1.SelectedIndex >= 0 Then Exit Sub
        TextBox30.Text = TextBox10.Text
        ComboBox4.Items.Clear()
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From VoceMov")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        While rst.Read
            ComboBox4.Items.Add(rst("VoceCostoMov"))
        End While
        Connessione.Close()
        ' ComboBox4 is filled with the cost items before the note-entry panel is shown.
        INSNOT.Top = 380
        INSNOT.Visible = True
    End Sub

    ''''IL CODICE DELLA NUOVA NOTA NON DEVE ESISTERE IN noteprest
    Sub ControlloCodiceSpese()
        ' Any row with the same code counts as a duplicate: the code is cleared and must be typed
        ' again.
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
        cmd.Parameters.AddWithValue("?", Trim(TextBox28.Text))
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        If rst.Read Then
            MsgBox("CODICE " & TextBox28.Text & " GIA' ESISTENTE", , "CONTROLLO INSERIMENTO")
            TextBox28.Text = ""
        End If
        Connessione.Close()
    End Sub
#End Region
End Class
