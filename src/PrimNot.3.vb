Imports System.Data.OleDb
Partial Public Class PrimNot
    Inherits System.Windows.Forms.Form

    Dim ricerca As String
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox

#Region "OK"
    Private Sub Salvacli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DescrizDoc = "-"
        Dim ua As Integer
        If Val(TextBox20.Text) > 0 Then
            DescrizDoc = "-" & TextBox20.Text & "-RIC"
            ' Setting TextBox35 to a single space stops the next line from replacing the member
            ' receipt description with a supplier one.
            TextBox35.Text = " "
        End If
        ' Only a single space counts as no supplier here. An empty box still yields "-<supplier
        ' code>-SC".
        If TextBox35.Text <> " " Then DescrizDoc = TextBox35.Text & "-" & CodFornitore & "-SC"
        NRicevStra = "-"
        NumAss = "-"
        Button8.Visible = True
        OperatoreMov = Paginiz.Label90.Text
        ' Saving only goes ahead when TextBox15, 13, 10 and 37 are filled and CheckBox1 is
        ' unchecked. Apart from a blank TextBox15, these cases leave without any message.
        If TextBox15.Text = "" Then
            risposta = ""
            risposta = MsgBox("CODICE CONTO IMPUTAZIONE ASSENTE" & vbCr & " CONTROLLA DESCRIZIONE  ", , "CONTROLLO DESCRIZIONE CONTO IMP.")
        ElseIf TextBox13.Text = "" Or TextBox10.Text = "" Or TextBox15.Text = "" Or TextBox37.Text = "" Then
        ElseIf CheckBox1.Checked Then
        Else
            Azione = Label6.Text
            ' A blank transfer cost is written back as 0 so that Val and the later TextBox32.Text
            ' > 0 test both get a number.
            If TextBox32.Text = "" Then TextBox32.Text = 0
            spbn = Val(TextBox32.Text)
            If RadioButton5.Checked And Bonifico.Visible = True And spbn <= 0 Then
                ' Style 4 is Yes/No. 7 is No, which leaves before anything is written.
                risposta = MsgBox("IL COSTO DEL BONIFICO E' A ZERO" & vbCr & " -SI- Conferma    -NO- Correggi", 4, "COSTO BONIFICO")
                If risposta = 7 Then Exit Sub
            End If
            ' For group 074, TextBox40 becomes NRicevStra, so the save stops until it is filled.
            If CodGrupMov = "074" And TextBox40.Text = "" Then
                risposta = MsgBox("Attenzione !!!!  Per pagamento Attività " & vbCr & " Deve essere Scelto il mese e il numero Attività ")
                TextBox40.Focus()
                Exit Sub
            End If
            NumMov = nmov
            CodSocMov = TextBox20.Text
            Movim = TextBox9.Text
            ImMov = TextBox13.Text
            MotMov = TextBox10.Text
            DaMov = TextBox8.Text
            NumAss = TextBox12.Text
            If NumAss = "" Then NumAss = "-"
            AnnoGest = TextBox14.Text
            CodGrup = TextBox15.Text
            If CodGrupMov = "074" Then
                NRicevStra = TextBox40.Text
            Else
                NRicevStra = "-"
            End If
            If DescrizDoc = "" Or DescrizDoc = "-" Then
                DescrizDoc = "-"
            Else
                DescrizDoc = DescrizDoc
            End If
            If RadioButton1.Checked Then TipMov = TextBox37.Text
            If RadioButton2.Checked Then TipMov = TextBox37.Text
            If RadioButton3.Checked Then docMov = "Contanti"
            If RadioButton4.Checked Then docMov = "Assegno"
            If RadioButton5.Checked Then docMov = "Bonifico"
            If RadioButton6.Checked Then
                docMov = "Ritiro CC"
                ' The cash-book row of a withdrawal carries 0,00. The bank block below reads the
                ' real amount again from TextBox13.
                ImMov = "0,00"
            End If
            If RadioButton7.Checked Then docMov = "Vers.Cont."
            If RadioButton8.Checked Then docMov = "Carta Credito"
            MovimR = TextBox22
            DaMovR = TextBox21
            ' Label6 decides the mode: PRIMANOTA inserts and MODIFICA updates. An amount of a
            ' single space writes no cash-book row.
            If Azione = "PRIMANOTA" Then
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
                ' TextBox1 + 1; on modify TextBox2 keeps its loaded number.
                If Azione = "PRIMANOTA" Then TextBox2.Text = Val(TextBox1.Text) + 1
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
                ScriviPrimaNota()

            End If
            '------------------------------------------------------------------------------------*
            '       BLOCCO PER IL TRATTAMENTO DEL CONTO CORRENTE PER TUTTI I PAGAMENTI         *
            '------------------------------------------------------------------------------------
            If RadioButton4.Checked Or RadioButton5.Checked Or RadioButton6.Checked Or RadioButton7.Checked Or RadioButton8.Checked Then
                ' On insert the bank row number is TextBox3 + 1; on modify the loaded number in
                ' TextBox4 is kept.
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
                ElseIf RadioButton6.Checked And RadioButton1.Checked Then
                    ' A withdrawal with RadioButton1 goes to the bank account as negative.
                    ' Otherwise RadioButton2 is negative and RadioButton1 positive. With neither
                    ' checked, CC02 is negative and CC01 positive.
                    cifra = ImMovCont * -1
                ElseIf RadioButton2.Checked Then
                    cifra = Trim(ImMovCont) * -1
                ElseIf RadioButton1.Checked Then
                    cifra = ImMovCont
                ElseIf MovimCont = "CC02" Then
                    cifra = Trim(ImMovCont) * -1
                ElseIf MovimCont = "CC01" Then
                    cifra = ImMovCont
                End If
                ' With a comma decimal separator, -1234,5 becomes "-1.234,50".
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
                CodSoc = Trim(TextBox20.Text)
                annotessera = TextBox23.Text
                ModificaTessere()
            End If

            ' "0000" means no member, so no receipt is offered. Only RadioButton2 movements get
            ' the prompt.
            If Trim(TextBox20.Text) = "0000" Then
            ElseIf RadioButton2.Checked Then
                risposta = MsgBox("VUOI STAMPARE LA RICEVUTA ? ", 4, "STAMPA RICEVUTA PER SOCIO")
                If risposta = 6 Then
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
                    ' RP03 and RP04 also record the extraordinary event. provenienza is switched
                    ' to MODIFICA only after ControlloInserStra has run.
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
                        ControlloInserStra()
                        provenienza = "MODIFICA"
                        ModificaEventiStraordinari()

                    End If
                    ' The receipt prints on Yes for any code, not only for the reimbursement codes
                    ' above.
                    Stampa_RicRimb()
                End If
            End If
            ' The form goes back to insert mode so the next save does not update the row just
            ' edited.
            NUOVO()

            Azione = "PRIMANOTA"
            Label6.Text = Azione
            Label30.Visible = False
            TextBox40.Text = ""
            TextBox40.Visible = False
        End If
    End Sub

#End Region

#Region "IN FASE DI VERIFICA"
    Private Sub STAMPA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        stampaconti()
    End Sub
#End Region

#Region "DA FINIRE"
    Private Sub TextBox10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox10.Text = ""
        TextBox10.Visible = False
        TextBox9.Text = ""
        ComboBox1.Text = ""
        ComboBox1.Visible = True
    End Sub
    Private Sub TextBox10_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        If TextBox10.Text = "" Then Exit Sub
        ' passag = 1 skips the description check.
        If passag = 1 Then Exit Sub
        ControllaDescr()
    End Sub

    Private Sub TextBox12_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        '--------------------CONTROLLO NUMERO DI ASSEGNO -----------------------
        If RadioButton4.Checked Then
            NumAss = TextBox12.Text
            If NumAss = "" Or NumAss = "-" Then
                MsgBox("IL NUMERO ASSEGNO E' OBLIGATORIO")
                Exit Sub
            Else
                NumeAss = NumAss
                ControlloArchivioAssegni()
                If Blocc = "OK" Then controllamovass()
                ' KO means no cheque book holds this number. The book and account fields are then
                ' left unfilled.
                If Blocc = "KO" Then
                    MsgBox("BOCCHETTO ASSEGNI NON INSERITO " & vbCr & " CONTROLLA NUMERO ASSEGNO ")
                    Exit Sub
                End If
                TextBox24.Text = NumBloc
                TextBox27.Text = NumCC
                ' A number at or below the last recorded cheque is passed to confrontaassegno.
                If Val(UltimoAssegno) >= NumAss Then
                    confrontaassegno()
                End If
            End If
        End If
    End Sub

    Private Sub TextBox13_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lunTesto As Integer
        Dim lunghezza As Integer
        If TextBox13.Text = "" Then Exit Sub
        ' Dots become commas before conversion, so "12.5" is read as 12,5 under a comma decimal
        ' separator.
        TextBox13.Text = Replace(TextBox13.Text, ".", ",")
        cifra = TextBox13.Text
        TextBox13.Text = Format(cifra, "##,##0.00")
        lunghezza = Len(TextBox13.Text)
        lunTesto = lunghezza
        If TextBox9.Text = "RS03" Then
            Dim Tra As Object
            ' Three times the amount is taken off InportoNRimb, e.g. 10,00 gives Tra = 30. This
            ' runs on every validation of an RS03 row, so validating twice subtracts twice.
            Tra = (TextBox13.Text * 3000) / 1000
            InportoNRimb = InportoNRimb - Tra
        End If

    End Sub

    Private Sub TextBox20_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ricerca = "NOME"
        TextBox20.Text = ""
        ComboBox3.Items.Clear()
        CaricaComboSoci()
        ComboBox3.Visible = True
        ListBox1.Visible = False
        ListBox4.Visible = False
        ListBox5.Visible = False
    End Sub

    Private Sub TextBox28_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Codes are padded to four digits, e.g. "7" becomes "0007", before the lookup.
        Do While Len(TextBox28.Text) < 4
            TextBox28.Text = "0" & TextBox28.Text
        Loop
        ControlloCodiceSpese()

    End Sub

    Private Sub TextBox30_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ListBox3.Visible = True
    End Sub

    Private Sub TextBox32_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        If TextBox32.Text = "" Then Exit Sub
        cifra = TextBox32.Text
        TextBox32.Text = Format(cifra, "##,##0.00")
    End Sub

    Private Sub TextBox34_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ListBox5.Items.Clear()
        X = 0
        fornit = UCase(TextBox34.Text)
        Dim lunfo As Integer = Len(fornit)
        Dim cm As OleDbCommand = New OleDbCommand("SELECT * From fornitori")
        ' The connection is opened and closed on every keystroke, once per search.
        Connessione.Open() : cm.Connection = Connessione : rst1 = cm.ExecuteReader
        Do While rst1.Read
            NomFornitore = rst1("NomeFornitore")
            CodFornitore = rst1("CodiceFornitore")
            xfornit = CodFornitore
            lunFor = Len(NomFornitore)
            ' Every start position is tried, so the typed text matches anywhere in the name. The
            ' input is uppercased but stored names are not, so a lowercase name only matches
            ' lowercase input. An empty box matches every supplier.
            For nf = 1 To lunFor Step 1
                If Mid(NomFornitore, nf, lunfo) = fornit Then
                    ListBox5.Items.Add(NomFornitore)
                    Fornitor = NomFornitore
                    X = X + 1
                    Exit For
                End If
            Next
        Loop
        Connessione.Close()

        If X > 1 Then ListBox5.Visible = True
        ' Assigning Text raises TextChanged again, so a single match reruns the search with the
        ' full name.
        If X = 1 Then TextBox34.Text = Fornitor
        If X = 0 Then
            TextBox34.Text = UCase(fornit)
            risposta = MsgBox(" FORNITORE NON TROVATO " & vbCr & " VUOI INSERIRLO SI / NO ", 4, " FORNITORE")
            ' 6 is Yes, compared here as text.
            If risposta = "6" Then
                NomFornitore = fornit
                IndiFornitore = "-"
                CittaFornitore = "-"
                CFiscFornitore = "-"
                PIvaFornitore = "-"
                TelefFornitore = "-"
                emailFornitore = "-"
                IbanFornitore = "-"
                bancFornitore = "-"
                ' The new code is the code of the last row the reader returned plus one, e.g.
                ' "0042" gives 43, padded to "0043" below. TextBox36 shows the unpadded 43.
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
End Class
