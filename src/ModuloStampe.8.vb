' Builds a receipt printed twice on one sheet, the upper copy in rows 2–26 and the lower copy 28
' rows down in rows 30–53. Its data comes from the Frequenze form when provenienza is "ATTIVITA"
' and from Contr_Soci otherwise. Text is first staged in five string arrays indexed by worksheet
' row, each bound to one column. A late-bound Excel instance then opens the Ricevuta.xls template,
' adds logos, sets row heights, writes every non-empty entry, exports a PDF named by FilePdf,
' prints and quits. Besides many module-level inputs, it writes SpePos, TotPos, NRicevStra and
' FilePdf.
Imports System.Data.OleDb

Partial Module ModuloStampe

    '------------------------------------------------------------'
    '          ROUTINE PER LA STAMPA DELLE RICEVUTE              '
    '------------------------------------------------------------'
    Sub stampa_ricevuta()
        ' a receives the date part of d, b the receipt date, and c the receipt number, which also
        ' ends the PDF file name.
        Dim a As Object
        Dim b As Object
        Dim c As Object
        ' Each array holds one worksheet column and is indexed by row: VettCella goes to column B,
        ' CellxlRangeFrom to E, VettFormat to F, CellxlRangeTo to H and VettTab to I.
        Dim CellxlRangeFrom(60) As String
        Dim CellxlRangeTo(60) As String
        Dim VettCella(60) As String
        Dim VettFormat(60) As String
        Dim VettTab(60) As String
        Dim i, m
        Dim j, k, n
        Dim XLs As Object
        Dim wb As Object
        Dim ws As Object
        ' Rows 2–53 start as empty strings because the write loop skips empty entries, so any row
        ' left empty keeps whatever the template already holds in that cell.
        For m = 2 To 53
            VettCella(m) = ""
            CellxlRangeFrom(m) = ""
            VettFormat(m) = ""
            CellxlRangeTo(m) = ""
            VettTab(m) = ""
        Next m
        j = 0
        i = 0
        k = 0
        ' Rows 2 and 30 head the two copies with the centre name in column F; rows 4/32 carry the
        ' address in column E and rows 6/34 the email in column B.
        VettFormat(2) = NomeCentro
        VettFormat(30) = NomeCentro
        '----PER SCRITTURA INDIRIZZO SUL FOGLIO EXCEL.
        CellxlRangeFrom(4) = Via_Ce
        CellxlRangeFrom(32) = Via_Ce
        '----PER SCRITTURA EMAIL SUL FOGLIO EXCEL.
        VettCella(6) = "Email : " + email_Ce
        VettCella(34) = "Email : " + email_Ce
        ' -------- per individuare zona scrittura contributo sulla minestrella---------
        If provenienza = "ATTIVITA" Then
            'Stampa per CONTRIBUTO
            'Per importo CONTRIBUTO ----------------------
            c = Frequenze.TextBox20.Text + 1
            ' c was set just above as TextBox20 plus one, added numerically because the text is
            ' converted to a number: "41" gives receipt 42. Non-numeric text throws here, before
            ' the On Error setting further down takes effect.
            CellxlRangeTo(6) = " Ricevuta N° " & c
            CellxlRangeTo(34) = " Ricevuta N° " & c

            ' Unchecked, the president declares receiving the sum from the member, and the
            ' activity sits in row 16. Checked, the member declares receiving it from the centre,
            ' and the activity moves to row 17, with the month in column E of the same row.
            If Frequenze.CheckBox12.Checked = False Then
                VettCella(9) = "IO SOTTOSCRITTO " + Trim(responsabile_Ce) + ", IN QUALITA' DI PRESIDENTE/MEMBRO DEL COMITATO "
                VettCella(10) = "DI GESTIONE DEL " + NomeCentro + "; RICEVO IN DATA ODIERNA "
                VettCella(11) = "LA SOMMA DI  €  " + Frequenze.TextBox11.Text + " " + Frequenze.Label17.Text
                VettCella(12) = " DAL SOCIO : " + Frequenze.TextBox1.Text + " -  Tessera n° " + Frequenze.TextBox7.Text + "/" + Frequenze.TextBox14.Text
                VettCella(13) = "  PER  " + Frequenze.TextBox16.Text
                VettCella(15) = "TALE RICEVUTA VIENE EMESSA PER PARTECIPARE ALL'ATTIVITA' :"
                VettCella(16) = Frequenze.TextBox18.Text
                CellxlRangeFrom(16) = "Riferito al mese: " + Frequenze.ComboBox2.Text + " / " + anno
            Else
                VettCella(9) = "IO SOTTOSCRITTO " + Frequenze.TextBox1.Text + " SOCIO del " + NomeCentro
                VettCella(10) = " -  Tessera n° " + Frequenze.TextBox7.Text + "/" + Frequenze.TextBox14.Text
                VettCella(11) = ", RICEVO IN DATA ODIERNA DAL MEDESIMO " + NomeCentro
                VettCella(12) = "LA SOMMA DI € " + Frequenze.TextBox11.Text + " (" + Frequenze.Label17.Text + ")"
                VettCella(13) = "QUALE " + Frequenze.TextBox16.Text
                VettCella(15) = "TALE RICEVUTA VIENE EMESSA PER NON AVER PARTECIPATO ALL'ATTIVITA' :"
                VettCella(17) = Frequenze.TextBox18.Text
                CellxlRangeFrom(17) = "Riferito al mese: " + Frequenze.ComboBox2.Text + " / " + anno
            End If

            ' With an active retroactive contribution, rows 18–21 pair a label in column E with an
            ' amount in column H. Each amount is read from a form label, converted with CSng and
            ' formatted to two decimals, e.g. 1234.5 becomes " € 1,234.50" under a comma-grouping
            ' locale.
            If ContributoAttivo = "SI" Then
                CellxlRangeFrom(18) = "Somma Contributo Retroattivo "
                CellxlRangeTo(18) = " € " & Format(CSng(Frequenze.Label21.Text), "##,##0.00")
                CellxlRangeFrom(19) = "Importo presente ricevuta "
                CellxlRangeTo(19) = " € " & Format(CSng(Frequenze.Label26.Text), "##,##0.00")
                CellxlRangeFrom(20) = "Somma pagata "
                CellxlRangeTo(20) = " € " & Format(CSng(Frequenze.Label24.Text), "##,##0.00")
                CellxlRangeFrom(21) = "Residuo Contrib. Retroattivo "
                CellxlRangeTo(21) = " € " & Format(CSng(Frequenze.Label30.Text), "##,##0.00")
            End If

            ' The lower copy repeats the same choice 28 rows further down, in rows 37–45, so a
            ' text change in one copy has to be made in the other as well.
            If Frequenze.CheckBox12.Checked = False Then
                VettCella(37) = "IO SOTTOSCRITTO " + Trim(responsabile_Ce) + ", IN QUALITA' DI PRESIDENTE/MEMBRO DEL COMITATO "
                VettCella(38) = "DI GESTIONE DEL " + NomeCentro + "; RICEVO IN DATA ODIERNA "
                VettCella(39) = "LA SOMMA DI "" €  " + Frequenze.TextBox11.Text + " " + Frequenze.Label17.Text
                VettCella(40) = " DAL SOCIO : " + Frequenze.TextBox1.Text + " -  Tessera n° " + Frequenze.TextBox7.Text + "/" + Frequenze.TextBox14.Text
                VettCella(41) = "  PER  " + Frequenze.TextBox16.Text
                VettCella(43) = "TALE RICEVUTA VIENE EMESSA PER PARTECIPARE ALL'ATTIVITA' :"
                VettCella(44) = Frequenze.TextBox18.Text
                CellxlRangeFrom(44) = "Riferito al mese: " + Frequenze.ComboBox2.Text + " / " + anno
            Else
                VettCella(37) = "IO SOTTOSCRITTO - " + Frequenze.TextBox1.Text + " - SOCIO del " + NomeCentro
                VettCella(38) = " -  Tessera n° " + Frequenze.TextBox7.Text + "/" + Frequenze.TextBox14.Text
                VettCella(39) = "   *  RICEVO IN DATA ODIERNA DAL MEDESIMO " + NomeCentro + "   *"
                VettCella(40) = "LA SOMMA DI € " + Frequenze.TextBox11.Text + " (" + Frequenze.Label17.Text + ")"
                VettCella(41) = "QUALE : " + Frequenze.TextBox16.Text
                VettCella(43) = "TALE RICEVUTA VIENE EMESSA PER NON AVER PARTECIPATO ALL'ATTIVITA' :"
                VettCella(45) = Frequenze.TextBox18.Text
                CellxlRangeFrom(45) = "Riferito al mese: " + Frequenze.ComboBox2.Text + " / " + anno
            End If

            ' Same four retroactive lines for the lower copy, rows 46–49, read from the same
            ' labels.
            If ContributoAttivo = "SI" Then
                CellxlRangeFrom(46) = "Somma Contributo Retroattivo "
                CellxlRangeTo(46) = " € " & Format(CSng(Frequenze.Label21.Text), "##,##0.00")
                CellxlRangeFrom(47) = "Importo presente ricevuta "
                CellxlRangeTo(47) = " € " & Format(CSng(Frequenze.Label26.Text), "##,##0.00")
                CellxlRangeFrom(48) = "Somma pagata "
                CellxlRangeTo(48) = " € " & Format(CSng(Frequenze.Label24.Text), "##,##0.00")
                CellxlRangeFrom(49) = "Residuo Contrib. Retroattivo "
                CellxlRangeTo(49) = " € " & Format(CSng(Frequenze.Label30.Text), "##,##0.00")
            End If
            '----------------selezione della data-----
            'per inserire la data************************************
            a = d.Date
            ' b is the receipt date typed in TextBox19, and CDate throws if it is not a date.
            ' Joined with &, it is rendered in the current culture's date format after the city in
            ' rows 24 and 51.
            b = CDate(Frequenze.TextBox19.Text)
            VettCella(24) = Citta_Ce + " Li " & b
            VettCella(51) = Citta_Ce + " Li " & b
            '-------------FINE SELEZIONE DELLA DATA-----------
            If Frequenze.CheckBox12.Checked = False Then
                ' Column I, rows 24/26 and 51/53, holds the signature block: the president's title
                ' and name, or the member as declarant when CheckBox12 is checked.
                VettTab(24) = "IL PRESIDENTE"
                VettTab(51) = "IL PRESIDENTE"
                VettTab(26) = Trim(responsabile_Ce)
                VettTab(53) = Trim(responsabile_Ce)
            Else
                VettTab(24) = "IL DICHIARANTE"
                VettTab(51) = "IL DICHIARANTE"
                VettTab(26) = Trim(Frequenze.TextBox1.Text)
                VettTab(53) = Trim(Frequenze.TextBox1.Text)
            End If

            ' The path is the processing folder joined with the member name and receipt number;
            ' ".pdf" is appended only at export.
            FilePdf = CartellaElab & " Ricevuta " & Frequenze.TextBox1.Text & " - " & c


        Else
            'Per importo CONTRIBUTO ----------------------
            c = Contr_Soci.TextBox30.Text

            ' On a reprint, the number shown is the stored TextBox30 value; otherwise NRicevStra
            ' keeps the value it already holds at module level, while c still names the file.
            If provenienza = "RISTAMPA" Then
                NRicevStra = c
            End If

            ' Both copies show the number in column H of rows 6 and 34, on the same row as the
            ' email in column B.
            CellxlRangeTo(6) = " Ricevuta N° " + NRicevStra
            CellxlRangeTo(34) = " Ricevuta N° " + NRicevStra
            '----
            VettCella(9) = "IO SOTTOSCRITTO " + Trim(responsabile_Ce) + ", IN QUALITA' DI PRESIDENTE/MEMBRO DEL COMITATO "
            VettCella(10) = "DI GESTIONE DEL " + NomeCentro + "; RICEVO IN DATA ODIERNA:"
            VettCella(37) = "IO SOTTOSCRITTO " + Trim(responsabile_Ce) + ", IN QUALITA' DI PRESIDENTE/MEMBRO DEL COMITATO "
            VettCella(38) = "DI GESTIONE DEL " + NomeCentro + "; RICEVO IN DATA ODIERNA:"
            FilePdf = CartellaElab & " Ricevuta " & Contr_Soci.TextBox1.Text & " - " & c

            ' An empty payer name makes a collective receipt from the centre's members. The total
            ' in Label20 is copied into TextBox13 and spelled out by NumeroInLettere into Label13.
            ' The date and signature rows are set only in the named-payer branch below.
            If Contr_Soci.TextBox1.Text = "" Then
                Contr_Soci.TextBox13.Text = Contr_Soci.Label20.Text
                Contr_Soci.Label13.Text = NumeroInLettere(Contr_Soci.TextBox13.Text)
                VettCella(14) = " DAI TESSERATI DEL CENTRO "

                VettCella(12) = Contr_Soci.Label20.Text
                VettCella(43) = " DAI TESSERATI DEL CENTRO "
                VettCella(40) = Contr_Soci.Label20.Text
                VettCella(17) = Trim(evento)
                VettCella(45) = Trim(evento)
            Else
                ' A named payer gets the amount in figures from TextBox13 and in words from
                ' Label13 on row 12 of each copy.
                VettCella(12) = "LA SOMMA DI "" €  " + Contr_Soci.TextBox13.Text + " " + Contr_Soci.Label13.Text + ",  DA : " + Contr_Soci.TextBox1.Text
                VettCella(40) = "LA SOMMA DI "" €  " + Contr_Soci.TextBox13.Text + " " + Contr_Soci.Label13.Text + ",  DA : " + Contr_Soci.TextBox1.Text
                ' TextBox7 holds the card number, with "NONS" marking a non-member. Members get
                ' the card and TextBox35 on row 13, and non-members get the "FREQUENTATORE"
                ' wording in the block below.
                If Contr_Soci.TextBox7.Text <> "NONS" Then
                    VettCella(13) = " -  Tessera n° " + Contr_Soci.TextBox7.Text + "/" + Contr_Soci.TextBox35.Text + ", SOCIO DEL CENTRO, PER  " + Contr_Soci.TextBox10.Text
                    ' RadioButton6 adds the payment method on row 14 and the validity note on row
                    ' 15; for "Pos", the line also shows the bank charge SpePos and the total
                    ' TotPos.
                    If Contr_Soci.RadioButton6.Checked = True Then
                        If docMov = "Pos" Then
                            ' The results are stored back into SpePos and TotPos as text (with the
                            ' regional separators), and the lower copy reuses them, so the upper
                            ' copy must be filled first.
                            SpePos = Format((CSng(SpePos)), "##,##0.00")
                            TotPos = Format((CSng(TotPos)), "##,##0.00")
                            VettCella(14) = " L'importo è stato pagato tramite : " + docMov + " (Addebito banca € " & SpePos & " per un Totale di € " & TotPos & ")"
                        Else
                            VettCella(14) = " L'importo è stato pagato tramite : " + docMov
                        End If
                        VettCella(15) = "  - la ricevuta sarà valida a buon fine della transazione """
                    End If

                    'PARTE FREQUENTATORE                                                ---DA QUI---
                    VettCella(41) = " -  Tessera N° " + Contr_Soci.TextBox7.Text + "/" + Contr_Soci.TextBox35.Text + ", SOCIO DEL CENTRO, PER  " + Contr_Soci.TextBox10.Text
                    If Contr_Soci.RadioButton6.Checked = True Then
                        If docMov = "Pos" Then
                            VettCella(42) = " L'importo è stato pagato tramite : " + docMov + " (Addebito banca € " & SpePos & " per un Totale di € " & TotPos & ")"
                        Else

                            VettCella(42) = " L'importo è stato pagato tramite : " + docMov
                        End If
                        VettCella(43) = "  - la ricevuta sarà valida a buon fine della transazione "
                    End If
                    'PARTE FREQUENTATORE                                                ---A QUI---
                End If
                ' For non-members, the payment lines are built the same way, and SpePos and TotPos
                ' are formatted in this branch instead of the member branch above.
                If Contr_Soci.TextBox7.Text = "NONS" Then
                    VettCella(13) = "FREQUENTATORE DEL CENTRO, PER  " + Contr_Soci.TextBox10.Text
                    If Contr_Soci.RadioButton6.Checked = True Then
                        If docMov = "Pos" Then
                            SpePos = Format((CSng(SpePos)), "##,##0.00")
                            TotPos = Format((CSng(TotPos)), "##,##0.00")
                            VettCella(14) = " L'importo è stato pagato tramite : " + docMov + " (Addebito banca € " & SpePos & " per un Totale di € " & TotPos & ")"
                        Else
                            VettCella(14) = " L'importo è stato pagato tramite : " + docMov
                        End If
                        VettCella(15) = "  - la ricevuta sarà valida a buon fine della transazione "
                    End If
                    'PARTE FREQUENTATORE                                                ---DA QUI---
                    VettCella(41) = "FREQUENTATORE DEL CENTRO, PER  " + Contr_Soci.TextBox10.Text
                    If Contr_Soci.RadioButton6.Checked = True Then
                        If docMov = "Pos" Then
                            VettCella(42) = " L'importo è stato pagato tramite : " + docMov + " (Addebito banca € " & SpePos & " per un Totale di € " & TotPos & ")"
                        Else
                            VettCella(42) = " L'importo è stato pagato tramite : " + docMov
                        End If
                        VettCella(43) = "  - la ricevuta sarà valida a buon fine della transazione "
                    End If
                    'PARTE FREQUENTATORE                                                ---A QUI---
                End If
                ' Label36 holds "SALDO" or "ACCONTO" and names the kind of payment on row 16; the
                ' event name from evento follows on row 17, and the same value selects the blocks
                ' below.
                VettCella(16) = "TALE RICEVUTA VIENE EMESSA COME  " + Contr_Soci.Label36.Text + "  PER LA PRENOTAZIONE/PARTECIPAZIONE "
                VettCella(44) = "TALE RICEVUTA VIENE EMESSA COME  " + Contr_Soci.Label36.Text + "  PER LA PRENOTAZIONE/PARTECIPAZIONE "
                VettCella(17) = "ALL'ATTIVITA' :  " + Trim(evento)
                VettCella(45) = "ALL'ATTIVITA' :  " + Trim(evento)
                'SALDO O ACCONTO
                If Contr_Soci.Label36.Text = "SALDO" Then
                    ' A full payment puts the single-room surcharge MaggiorCam on row 18 when
                    ' CheckBox4 is checked and the centre's disclaimer on rows 19–21. Only the
                    ' upper copy gets the payer's acknowledgement line on row 22.
                    If Contr_Soci.CheckBox4.Checked = True Then
                        VettCella(18) = " Nella Ricevuta è già conteggiato - € " & MaggiorCam & " - per pernottare in CAMERA SINGOLA"
                    End If
                    VettCella(19) = "Il Comitato di gestione del " + NomeCentro + " non si assume   "
                    VettCella(20) = "alcuna responsabilità per incidenti e / o lesioni a persone o danni a cose;"
                    VettCella(21) = " prima, durante e dopo l'evento"
                    VettCella(22) = "Io Sottoscritto/a " + Contr_Soci.TextBox1.Text + " ho preso visione quanto sopra. _____________________"

                    If Contr_Soci.CheckBox4.Checked = True Then
                        VettCella(46) = " Nella Ricevuta è già conteggiato - € " & MaggiorCam & " - per pernottare in CAMERA SINGOLA"
                    End If
                    VettCella(47) = "Il Comitato di gestione del " + NomeCentro + " non si assume "
                    VettCella(48) = "alcuna responsabilità per incidenti e / o lesioni a persone o danni a cose;"
                    VettCella(49) = "prima, durante e dopo l'evento   "
                End If

                ' A deposit shows the running deposit total on row 20 and the remaining balance on
                ' row 21. CheckBox4 adds MaggiorCam to the price in TextBox20, and CheckBox7
                ' subtracts the discount ScontSocio.
                If Contr_Soci.Label36.Text = "ACCONTO" Then
                    If Contr_Soci.CheckBox4.Checked = True Then
                        VettCella(18) = " Nella Ricevuta è già conteggiato - € " & MaggiorCam & " - per pernottare in CAMERA SINGOLA"
                    End If
                    VettCella(19) = " "
                    If provenienza = "RISTAMPA" Then
                        ' On a reprint, the total is Label47 alone; on a new receipt, the current
                        ' amount is added, e.g. TextBox13 100 with Label47 50 shows 150 with two
                        ' decimals.
                        VettCella(20) = "Con questa ricevuta aggiorna il suo acconto ad euro " + Format(CSng("0" & Contr_Soci.Label47.Text), "##,##0.00")
                    Else
                        ' Label47 is empty before the first deposit, an event's surcharge or discount may be
                        ' blank: "0" & makes them count 0.
                        VettCella(20) = "Con questa ricevuta aggiorna il suo acconto ad euro " + Format((CSng(Contr_Soci.TextBox13.Text) + CSng("0" & Contr_Soci.Label47.Text)), "##,##0.00")
                    End If
                    ' Without discount, the balance is the price, plus MaggiorCam when CheckBox4
                    ' is checked, minus the current amount and, except on a reprint, Label47: 300
                    ' - (100 + 50) = 150 new, 300 - 100 = 200 reprinted. The IBAN line on row 22
                    ' is written here only when CheckBox4 is unchecked.
                    If Contr_Soci.CheckBox7.Checked = False Then
                        If Contr_Soci.CheckBox4.Checked = True Then
                            If provenienza = "RISTAMPA" Then
                                VettCella(21) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format(CSng(Contr_Soci.TextBox20.Text) + CSng("0" & MaggiorCam) - (CSng(Contr_Soci.TextBox13.Text)), "##,##0.00")
                            Else
                                VettCella(21) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) + CSng("0" & MaggiorCam)) - (CSng(Contr_Soci.TextBox13.Text) + CSng("0" & Contr_Soci.Label47.Text)), "##,##0.00")
                            End If
                        Else
                            If provenienza = "RISTAMPA" Then
                                VettCella(21) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) - (CSng(Contr_Soci.TextBox13.Text))), "##,##0.00")
                                VettCella(22) = NomeCentro + "  Riferimento  IBAN " + NumIban
                            Else
                                VettCella(21) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) - (CSng(Contr_Soci.TextBox13.Text) + CSng("0" & Contr_Soci.Label47.Text))), "##,##0.00")
                                VettCella(22) = NomeCentro + "  Riferimento  IBAN " + NumIban
                            End If
                        End If
                    End If
                    If Contr_Soci.CheckBox7.Checked = True Then 'scontato
                        If Contr_Soci.CheckBox4.Checked = True Then
                            ' With the discount checked, ScontSocio is subtracted as well: 300 +
                            ' 40 - (100 + 50 + 20) = 170. The bank line follows in row 22, while
                            ' the lower copy in row 49 shows only the balance. A reprint leaves
                            ' Label47 out, as above.
                            VettCella(21) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) + CSng("0" & MaggiorCam)) - (CSng(Contr_Soci.TextBox13.Text) + IIf(provenienza = "RISTAMPA", 0, CSng("0" & Contr_Soci.Label47.Text)) + CSng("0" & ScontSocio)), "##,##0.00") + "  Che Potrà versare anche con bonifico intestato a: "
                            VettCella(22) = NomeCentro + "  Riferimento  IBAN " + NumIban
                        Else
                            If provenienza = "RISTAMPA" Then
                                ' Without the surcharge, a reprint subtracts TextBox13 and
                                ' ScontSocio, while a new receipt also subtracts Label47; the IBAN
                                ' line follows on row 22 either way.
                                VettCella(21) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) - (CSng(Contr_Soci.TextBox13.Text) + CSng("0" & ScontSocio))), "##,##0.00") + "  Che Potrà versare anche con bonifico intestato a: "
                            Else
                                VettCella(21) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) - (CSng(Contr_Soci.TextBox13.Text) + CSng("0" & Contr_Soci.Label47.Text) + CSng("0" & ScontSocio))), "##,##0.00") + "   Che Potrà versare anche con bonifico intestato a: "
                            End If
                            VettCella(22) = NomeCentro + "  Riferimento  IBAN " + NumIban
                        End If
                    End If

                    ' The lower copy, rows 46–49, repeats the deposit figures with the same
                    ' formulas but without the IBAN line or the bank-transfer wording.
                    If Contr_Soci.CheckBox4.Checked = True Then
                        VettCella(46) = " Nella Ricevuta è già conteggiato - € " & MaggiorCam & " - per pernottare in CAMERA SINGOLA"
                    End If

                    VettCella(47) = " "

                    If provenienza = "RISTAMPA" Then
                        VettCella(48) = "Con questa ricevuta aggiorna il suo acconto ad euro " + Format(CSng("0" & Contr_Soci.Label47.Text), "##,##0.00")
                    Else
                        VettCella(48) = "Con questa ricevuta aggiorna il suo acconto ad euro " + Format((CSng(Contr_Soci.TextBox13.Text) + CSng("0" & Contr_Soci.Label47.Text)), "##,##0.00")
                    End If

                    If Contr_Soci.CheckBox7.Checked = False Then
                        If Contr_Soci.CheckBox4.Checked = True Then
                            ' IIf evaluates both of its arguments, so Label47 is converted even on
                            ' a reprint; the "0" prefix lets an empty label convert to 0.
                            VettCella(49) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) + CSng("0" & MaggiorCam)) - (CSng(Contr_Soci.TextBox13.Text) + IIf(provenienza = "RISTAMPA", 0, CSng("0" & Contr_Soci.Label47.Text))), "##,##0.00")
                        Else
                            If provenienza = "RISTAMPA" Then
                                VettCella(49) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) - (CSng(Contr_Soci.TextBox13.Text))), "##,##0.00")
                            Else
                                VettCella(49) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) - (CSng(Contr_Soci.TextBox13.Text) + CSng("0" & Contr_Soci.Label47.Text))), "##,##0.00")
                            End If
                        End If
                    End If
                    If Contr_Soci.CheckBox7.Checked = True Then
                        If Contr_Soci.CheckBox4.Checked = True Then
                            VettCella(49) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) + CSng("0" & MaggiorCam)) - (CSng(Contr_Soci.TextBox13.Text) + IIf(provenienza = "RISTAMPA", 0, CSng("0" & Contr_Soci.Label47.Text)) + CSng("0" & ScontSocio)), "##,##0.00")
                        Else
                            VettCella(49) = "RESIDUO DA VERSARE AMMONTA AD Euro :" + Format((CSng(Contr_Soci.TextBox20.Text) - (CSng(Contr_Soci.TextBox13.Text) + IIf(provenienza = "RISTAMPA", 0, CSng("0" & Contr_Soci.Label47.Text)) + CSng("0" & ScontSocio))), "##,##0.00")
                        End If
                    End If

                End If
                'FINE DIFFERENZIAZIONE SALDO E ACCONTO
                '-----------selezione della data-----
                'per inserire la data************************************
                a = d.Date
                ' An empty TextBox19 falls back to a, the date part of d taken just above.
                If Contr_Soci.TextBox19.Text <> "" Then
                    b = CDate(Contr_Soci.TextBox19.Text)
                Else
                    b = CDate(a)
                End If
                '-------------FINE SELEZIONE DELLA DATA-----------
                VettCella(24) = Citta_Ce + " Li " & b
                VettCella(51) = Citta_Ce + " Li " & b

                ' In this branch, the named payer's receipt is signed by the president in column
                ' I.
                VettTab(24) = "IL PRESIDENTE"
                VettTab(51) = "IL PRESIDENTE"
                VettTab(26) = Trim(responsabile_Ce)
                VettTab(53) = Trim(responsabile_Ce)
            End If
            ' For a full payment, the responsible person's phone goes in column B of rows 26 and
            ' 53, on the same rows as the name in column I; this applies to both named and
            ' collective Contr_Soci receipts.
            If Contr_Soci.Label36.Text = "SALDO" Then
                VettCella(26) = "Tel. " + Trim(telresp_Ce)
                VettCella(53) = "Tel. " + Trim(telresp_Ce)
            End If
        End If
        ' DestFile is both the template opened below and the name used to close the workbook at
        ' the end.
        DestFile = cartelstamp + "\Ricevuta.xls"

        ' From here on, any failing Excel call is skipped and execution continues with the next
        ' statement, so a missing template, sheet or logo raises no error to the caller.
        On Error Resume Next
        '------------CREAZIONE DELL'APPLICATION EXCEL-----------
        XLs = CreateObject("Excel.Application")

        ' Excel is bound late through CreateObject, so every member call below is resolved at run
        ' time; the window stays visible while the sheet is filled.
        wb = XLs.Workbooks.Open(DestFile)
        XLs.Visible = True
        ' ws is fetched, but the later steps go through the application's ActiveSheet, Cells and
        ' Rows, which act on the sheet active after opening.
        ws = wb.Worksheets("Foglio1")
        'LOGO NEL FONDO
        XLs.ActiveSheet.Pictures.Insert(cartelloghi + "\logo.jpg").Select()
        ' The first logo is placed 50 points above row 35, heading the lower copy; the second,
        ' inserted next, sits above row 1 for the upper copy.
        XLs.Selection.Top = XLs.Range("b" & 35).Top - 50
        'Calibrazione larghezza
        XLs.ActiveSheet.Pictures.Insert(cartelloghi + "\logo.jpg").Select()
        XLs.Selection.Top = XLs.Range("b" & 1).Top - 50
        '-------------------
        XLs.ActiveSheet.Pictures.Left = XLs.Range("b" & 3).Left - 20
        ' Left, Height and Width are set on the whole Pictures collection, so both logos get the
        ' same placement derived from cell B3: 20 points left of it, 20 points shorter and 49
        ' points wider.
        XLs.ActiveSheet.Pictures.Height = XLs.Range("b" & 3).Height - 20
        XLs.ActiveSheet.Pictures.Width = XLs.Range("b" & 3).Width + 49
        'Calibrazione larghezza

        If provenienza = "ATTIVITA" Then
            ' Activity receipts compress rows 45–50 to 10 points. Contribution receipts set rows
            ' 44–50 to 12-point text and height, then raise rows 47–48 and 42–43 to 15.
            XLs.Rows("45:50").Select()
            XLs.Selection.RowHeight = 10
        Else
            XLs.Rows("44:50").Select()
            XLs.Selection.Font.Size = 12
            XLs.Selection.RowHeight = 12
            '=================================
            XLs.Rows("47:48").Select()
            XLs.Selection.Font.Size = 12
            XLs.Selection.RowHeight = 15
            XLs.Rows("42:43").Select()
            XLs.Selection.Font.Size = 12
            XLs.Selection.RowHeight = 15
        End If

        'altezza riga dell'ultima linea per fare sfumo
        XLs.Rows("46:46").Select()
        ' Rows 46 and 50 are set last, so they end at 8 points in both branches, overriding the
        ' heights just given.
        XLs.Selection.RowHeight = 8
        XLs.Rows("50:50").Select()
        XLs.Selection.RowHeight = 8


        ' Row 54 is never assigned, and an unassigned string compares equal to "", so it is
        ' skipped like every empty entry. Each non-empty entry is written through FormulaR1C1
        ' after selecting its cell.
        For n = 2 To 54
            If VettCella(n) <> "" Then
                XLs.Cells(n, 2).Select()
                XLs.ActiveCell.FormulaR1C1 = VettCella(n)
            End If
            If CellxlRangeFrom(n) <> "" Then
                XLs.Cells(n, 5).Select()
                ' Rows 21, 22, 49 and 50 get an 11-point font in column E and, further down, a
                ' 12-point font in column H before the text is written.
                If Val(n) = 21 Or Val(n) = 22 Or Val(n) = 49 Or Val(n) = 50 Then
                    XLs.Selection.Font.Size = 11
                End If
                XLs.ActiveCell.FormulaR1C1 = CellxlRangeFrom(n)
            End If
            If VettFormat(n) <> "" Then
                XLs.Cells(n, 6).Select()
                XLs.ActiveCell.FormulaR1C1 = VettFormat(n)
            End If
            If VettTab(n) <> "" Then
                XLs.Cells(n, 9).Select()
                XLs.ActiveCell.FormulaR1C1 = VettTab(n)
            End If
            If CellxlRangeTo(n) <> "" Then
                XLs.Cells(n, 8).Select()
                'Per spostare il Nominativo del Centro
                If Val(n) = 21 Or Val(n) = 22 Or Val(n) = 49 Or Val(n) = 50 Then
                    XLs.Selection.Font.Size = 12
                End If
                XLs.ActiveCell.FormulaR1C1 = CellxlRangeTo(n)
            End If
        Next n

        ' With alerts off, Excel does not stop on prompts during export and close; ChDir switches
        ' the process's current folder to Cartella.
        XLs.DisplayAlerts = False
        ChDir(Cartella)
        XLs.DisplayAlerts = False
        ' The PDF goes to FilePdf plus ".pdf" and opens after publishing; IgnorePrintAreas set to
        ' False keeps the template's print area.
        XLs.ActiveWorkbook.ExportAsFixedFormat(Type:=xlTypePDF, FileName _
             :=FilePdf + ".pdf", Quality:=xlQualityStandard, IncludeDocProperties:=True, _
             IgnorePrintAreas:=False, OpenAfterPublish:=True)
        ' Goto selects the range named "pdf" in the workbook, and the selected sheets are then
        ' printed once.
        XLs.Application.Goto(Reference:="pdf")
        XLs.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        ' Closing and quitting end the Excel instance created above; with errors skipped, a failed
        ' close still reaches Quit.
        XLs.Workbooks(DestFile).Close()
        XLs.Quit()
    End Sub


End Module
