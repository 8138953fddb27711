' Looks up a person by a fragment of their name among members, falls back to non-members when no
' member matches, then loads any existing booking for that person and fills the form with its
' payment state and the amount still to collect. The routine takes no parameters; state passes
' through variables declared outside it (nome, Azione, provenienza, k, inser, Acc, Sald, Tesseram,
' QuoAccEve, ImpContEve and others), so their values on entry and exit matter. Control moves by
' labels: SALT2 starts the booking lookup, SALT5 the membership-card check, and SALT6 sets the
' final visibility of the buttons. Two OleDb connections are used, ConnessioneS for the member
' table and ConnessioneE for bookings, and each is closed before it is reopened.
Imports System.Data.OleDb


Partial Public Class Contr_Soci
    Inherits Form


    ''' <summary>
    ''' The fragment in nome is compared with upper-cased archive names. When Azione is "ANNULLA",
    ''' nome is taken from TextBox1 first.
    ''' </summary>
    Public Sub trovanomesocio()

        ' CInt throws when TextBox34 is empty or not a whole number, so the year box must be
        ' filled before this runs.
        AnnoR = CInt(TextBox34.Text)
        ListBox2.Items.Clear()
        ListBox2.Visible = False
        ' These flags are reset on each call: ArchS marks a single member match, Acc a booking
        ' with only a deposit paid, and Sald a fully paid one. Tesseram starts at KO until later
        ' steps set it to OK.
        ArchS = "NO"
        Acc = "NO"
        Sald = "NO"
        nm = Val(TextBox18.Text)
        numcli = ""
        nomecli = ""
        ' k counts matching members who are alive, and it is read again after CercaNonSocio to
        ' decide the next step.
        k = 0
        Tesseram = "KO"

        If Azione = "ANNULLA" Then nome = TextBox1.Text
        lnom = Len(nome)
        nomesoc = nome
        ' Closing first lets Open succeed even if an earlier call left the connection open. Close
        ' on an OleDbConnection that is already closed does nothing.
        ConnessioneS.Close()

        Dim comandS As New Data.OleDb.OleDbCommand("SELECT * From soci")

        ConnessioneS.Open()
        comandS.Connection = ConnessioneS
        rst1 = comandS.ExecuteReader
        ' When the person was already chosen from the list, the name search is skipped and the
        ' reader is never read.
        If provenienza = "LISTA" Then GoTo SALT2

        While rst1.Read

            numcli = rst1.Item("Codicesocio")
            nomecli = rst1.Item("NomeSocio")
            nomecli = UCase(nomecli)
            StatoAnag = rst1.Item("SituazioneAnag")
            lunsoc = Len(nomecli)
            ' This is a substring search that tries every start position, so ROSS matches MARIO
            ' ROSSI at position 7. A match jumps to SALT1, so each record is counted at most once.
            For u As Object = 1 To lunsoc
                If Mid(nomecli, u, lnom) = nome Then
                    Socio = nomecli

                    ' Deceased members still set Socio, but they are neither counted nor listed.
                    If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then
                        GoTo SALT1
                    End If
                    k = k + 1
                    ListBox2.Items.Add(nomecli)
                    nomesoc = nomecli
                    GoTo SALT1
                End If
            Next
SALT1:
        End While

        ConnessioneS.Close()

        ' With one match, its full name replaces the fragment in TextBox1. With several, the list
        ' is shown and the method stops so the user can pick one.
        If k = 1 Then
            ArchS = "SI"
            TextBox1.Text = (nomesoc)
        End If
        If k > 1 Then
            ListBox2.Visible = True
            Exit Sub
        End If

        If k = 0 Then
            ' No living member matched. Yes searches the non-members, No stops with a hint, and
            ' Cancel runs comandobut1 and stops.
            risposta = MsgBox("ATTENZIONE !!!  " & nomesoc & " Non è ASSOCIATO " & Chr(13) & "          Vuoi controllare tra i NON SOCI ?", MsgBoxStyle.YesNoCancel, " CONTROLLO SOCI ")
            If risposta = MsgBoxResult.Yes Then
                provenienza = "NUOVO"
                CodClieEve = "NONS"
                passaggio = 0
                TextBox7.Text = "NONS"
                CercaNonSocio()
                ' After CercaNonSocio, several hits stop here and one or more go on to the booking
                ' lookup. Zero hits fall through to SALT2 and are treated as a new non-member.
                If k > 1 Then Exit Sub
                If k > 0 Then GoTo SALT2
            End If
            If risposta = MsgBoxResult.No Then
                MsgBox("Controlla il nominativo se è giusto e riempi l'alti campi")
                Exit Sub
            End If
            If risposta = MsgBoxResult.Cancel Then
                comandobut1()
                Exit Sub
            End If
        End If

SALT2:

        ' Members get their personal data filled in here. Non-members go through the block below
        ' instead.
        If TextBox7.Text <> "NONS" Then RiempiTxAnag()

        If TextBox7.Text = "NONS" Then
            If inser = "SI" Then Exit Sub
            If NREC = 0 Then Exit Sub
            ' A non-member stops if inser is already SI or NREC is zero. A new one (k = 0) is
            ' offered the number after soc1, so soc1 = 41 gives 42.
            If k = 0 Then TextBox31.Text = soc1 + 1
            TextBox31.Visible = True
            Label32.Visible = True
        End If

        StatoPrenot = ""
        ' inser stays NO unless a booking is found below, and the block after the loop relies on
        ' this to tell that the booking is new.
        inser = "NO"
        Button3.Visible = False
        ConnessioneE.Close()

        If Trim(TextBox7.Text) = "NONS" Then
            ' OleDb binds ? placeholders by position, so the parameter name is only a label.
            ' Non-members are matched by name and members by the code in TextBox7.
            Dim comandE As New Data.OleDb.OleDbCommand("SELECT * From movimentiEV Where movimentiEV.NomeNonSocio=?")
            comandE.Parameters.AddWithValue("@NomeNonSocio", If(nome, ""))
            ConnessioneE.Open()
            comandE.Connection = ConnessioneE
            rst = comandE.ExecuteReader

        Else

            Dim comandE As New Data.OleDb.OleDbCommand("SELECT * From MovimentiEV Where MovimentiEV.CodiceSocioEV=?")
            comandE.Parameters.AddWithValue("@CodiceSocioEV", Trim(TextBox7.Text))
            ConnessioneE.Open()
            comandE.Connection = ConnessioneE
            rst = comandE.ExecuteReader

        End If
        ' Every path through the body leaves the loop on its first record, through Exit Sub, GoTo
        ' SALT5 or GoTo SALT6. So only one booking per person is processed.
        While rst.Read

            numprenot = rst.Item("prenotazione")
            DatVersEve = rst.Item("DataVersamentoEV")
            CodClieEve = rst.Item("CodiceSocioEV")
            CodMoviEve = rst.Item("CodiveMovimentoEV")
            ImpContEve = rst.Item("ImportoVersatoEV")
            MezzTraspEve = rst.Item("MezzoTrasportoEV")
            NumRegPriNot = rst.Item("NumRegistroPrimanota")
            NomeNonSoc = rst.Item("NomeNonSocio")
            TeleNonSoc = rst.Item("TelefonoNonSocio")
            StatoPrenot = rst.Item("StatoPrenotazione")
            CameraSing = rst.Item("CameraSingola")
            pre = "SI"
            provenienza = "ControlloArchivioSoci"

            ' CheckBox4 and CheckBox5 work as a pair, with exactly one checked for single room or
            ' not.
            If CameraSing = "SI" Then
                CheckBox4.Checked = True
                CheckBox5.Checked = False
                CamSing.Visible = True

            Else
                CheckBox5.Checked = True
                CheckBox4.Checked = False
                CamSing.Visible = True
            End If
            TextBox30.Text = numprenot
            ' A non-member's booking is saved again by its own NumNonSocio (as ControlloInserimento shows it).
            If CodClieEve = "NONS" Then TextBox31.Text = rst.Item("NumNonSocio")
            TextBox8.Text = DatVersEve
            cifra = ImpContEve
            TextBox15.Text = ImpContEve
            TextBox18.Text = CodMoviEve
            TextBox19.Text = DatVersEve
            TextBox13.Text = Format(cifra, "##,##0.00")
            Label13.Text = NumeroInLettere(TextBox13.Text)
            ' Only PULMAN and MACCHINA select a button. A blank value or - clears both, and any
            ' other value leaves them as they were.
            If Trim(MezzTraspEve) = "PULMAN" Then RadioButton1.Checked = True
            If Trim(MezzTraspEve) = "MACCHINA" Then RadioButton2.Checked = True

            If Trim(MezzTraspEve) = "" Or Trim(MezzTraspEve) = "-" Then
                RadioButton1.Checked = False
                RadioButton2.Checked = False
            End If
            ' -, empty or RIMBORSO mean the booking is active. Any other value is taken as the
            ' revocation date and shown in Label37, and the method ends with saving hidden.
            If StatoPrenot = "-" Or StatoPrenot = "" Or StatoPrenot = "RIMBORSO" Then
                Button3.Visible = True


            Else
                MsgBox("PRENOTAZIONE REVOCATA")
                Revoc.Visible = False
                TextBox22.Text = StatoPrenot

                Button3.Visible = False
                Compagno.Visible = False
                Label37.Text = "PRENOTAZIONE REVOCATA IN DATA " + StatoPrenot
                Label37.Visible = True
                CheckBox1.Checked = True
                SALVACLI.Visible = False
                Exit Sub
            End If

            ' Total due, for example 500 + 80 single-room surcharge = 580, with its cents.
            If CameraSing = "SI" Then
                ' Prefixing 0 lets an empty MaggiorCam parse as 0 instead of throwing: "" becomes
                ' "0", and "80" becomes "080", which is 80.
                spesatot = CSng(TextBox20.Text) + CSng("0" & MaggiorCam)
            Else
                spesatot = CSng(TextBox20.Text)
            End If
            ' Residents outside cap_Ce and non-members with no prima nota registration (NO or -)
            ' have CheckBox7 cleared, so the TextBox26 deduction below is not applied.
            If capcli <> cap_Ce Or CodClieEve = "NONS" Then
                If NumRegPriNot = "NO" Or NumRegPriNot = "-" Then
                    CheckBox7.Checked = False
                End If
                Residenza.Visible = True
            End If


            If StatoPrenot <> "RIMBORSO" Then

                ' Paying less than the target counts as a deposit and paying exactly the target
                ' counts as settled. The target is spesatot, or spesatot minus TextBox26 when
                ' CheckBox7 is checked. For example, 580 with 50 off gives 530, so 300 is a
                ' deposit and 530 is settled. Amounts above the target set neither flag.
                If Val(ImpContEve) > 0 And CheckBox7.Checked = False And Val(ImpContEve) < Val(spesatot) Then
                    messag1 = "Ha Versato un ACCONTO"
                    Acc = "SI"
                    QuoAccEve = ImpContEve
                    AccVers.Visible = True
                    cifra = ImpContEve
                    Label47.Text = Format(cifra, "##,##0.00")
                    Revoc.Visible = False
                    Label37.Visible = True


                End If
                If Val(ImpContEve) > 0 And CheckBox7.Checked = False And Val(ImpContEve) = Val(spesatot) Then
                    CheckBox9.Visible = True
                    messag1 = "Ha Versato Tutto il Dovuto"
                    Sald = "SI"
                    Revoc.Visible = False
                    Label37.Visible = False

                End If

                If Val(ImpContEve) > 0 And CheckBox7.Checked = True And Val(ImpContEve) < Val(spesatot) - Val(TextBox26.Text) Then
                    messag1 = "Ha Versato un ACCONTO"
                    Acc = "SI"

                    AccVers.Visible = True
                    cifra = ImpContEve
                    Label47.Text = Format(cifra, "##,##0.00")
                    Revoc.Visible = False
                    Label37.Visible = True
                End If

                If Val(ImpContEve) > 0 And CheckBox7.Checked = True And Val(ImpContEve) = Val(spesatot) - Val(TextBox26.Text) Then
                    CheckBox9.Visible = True
                    messag1 = "Ha Versato Tutto il Dovuto"
                    Sald = "SI"

                    Revoc.Visible = False
                    Label37.Text = ""
                    Label36.Text = ""
                    Label37.Text = " E' stato già SALDATO"
                    Label37.Visible = True
                    CheckBox1.Checked = True
                End If
            End If
            ' A refunded booking is treated as settled, whatever the amounts are.
            If StatoPrenot = "RIMBORSO" Then

                messag1 = "Ha Versato Tutto il Dovuto"
                Sald = "SI"


                Revoc.Visible = False
                Label37.Text = ""
                Label36.Text = ""
                Label37.Text = " E' stato già SALDATO"
                Label37.Visible = True

            End If

            Stampa.Visible = True
            TextBox19.Text = DatVersEve

            If capcli <> cap_Ce Then
                If NumRegPriNot = "NO" Or NumRegPriNot = "-" Then CheckBox7.Checked = False
            End If

            If CodClieEve <> "NONS" Then

                ' The companion button shows for members whose CompagnoSoc is neither - nor a
                ' single space.
                If CompagnoSoc = "-" Or CompagnoSoc = " " Then
                    Compagno.Visible = False
                Else
                    Compagno.Visible = True
                End If
            End If


            If Azione <> "ANNULLA" Then
                MESSAGGIO = MsgBox("NOMINATIVO GIA' INSERITO " & Chr(13) & messag1)
            End If
            ' With a deposit on file, nothing is proposed to collect and the method jumps to the
            ' card check as a NUOVO entry. When settled, the amount is set to zero and control
            ' falls through to load the movement.
            If Acc = "SI" Then
                cifra = "0"
                TextBox13.Text = Format(cifra, "##,##0.00")
                Label13.Text = NumeroInLettere(TextBox13.Text)


                Label36.Text = "ACCONTO"
                Modifica.Visible = False

                provenienza = "NUOVO"
                Label17.Text = provenienza
                GoTo SALT5
            ElseIf Sald = "SI" Then


                Label36.Text = "SALDO"
                Label36.Visible = False

                Compagno.Visible = False
                cifra = "0"
                TextBox13.Text = Format(cifra, "##,##0.00")
                Label13.Text = NumeroInLettere(TextBox13.Text)

            ElseIf Sald = "NO" And Acc = "NO" Then

                ' With neither flag set, the booking is opened for change with saving enabled.
                ' Members jump to the card check, and non-members fall through to load the
                ' movement.
                Label36.Text = "ACCONTO"
                Modifica.Visible = False
                provenienza = "MODIFICA"
                Label17.Text = provenienza
                CheckBox1.Checked = False
                SALVACLI.Enabled = True
                inser = "SI"

                Button3.Visible = True
                If (CompagnoSoc <> "-" Or CompagnoSoc <> " ") And PrimSoc = 0 Then PrimSoc = PrimSoc + 1
                If CodClieEve <> "NONS" Then GoTo SALT5
            End If
            ' CSocio, Cmovimento, DataMovimento and PrimNotEvento are set from this booking just
            ' before trova_movimento is called. The form then enters MODIFICA mode and jumps past
            ' the amount logic to SALT6.
            SALVACLI.Visible = False
            Button3.Visible = True
            CSocio = CodClieEve
            Cmovimento = CodMoviEve
            DataMovimento = DatVersEve
            PrimNotEvento = "NO"
            trova_movimento()
            provenienza = "MODIFICA"
            Label17.Text = provenienza
            inser = "SI"
            Button3.Visible = True
            GoTo SALT6


        End While
        ' This is reached only when no booking was read, since the loop body always leaves by a
        ' jump or Exit Sub.
        ConnessioneE.Close()

        If inser = "NO" Then

            If PrimSoc = 0 Then PrimSoc = PrimSoc + 1
            ' STOP PRENOTAZ in Label17 blocks new bookings: saving is hidden, and the method ends
            ' after comandobut1 and controlla_incasso.
            If Label17.Text = "STOP PRENOTAZ" Then
                risposta = MsgBox("SUPERATO LIMITE MASSIMO DEI PARTECIPANTI", MsgBoxStyle.OkOnly, "LIMITE PARTECIPANTI")
                SALVACLI.Visible = False
                provenienza = "LIMITE MASSIMO"
                comandobut1()
                controlla_incasso()
                Exit Sub
            End If
            ' A new booking starts with nothing paid and no single room.
            TextBox39.Text = PrimSoc
            ImpContEve = "0"
            CheckBox5.Checked = True


        End If
        rst.Close()
        provenienza = "NUOVO"
        Label17.Text = provenienza




SALT5:



        ' A non-member for whom no booking was read here (pre is NO) skips the card check.
        ' Tesseram then stays KO unless one of the flags below sets it.
        If CodClieEve = "NONS" And pre = "NO" Then GoTo SALTN


        controllotessera()
SALTN:

        ' A deposit already on file, or an existing booking, counts as a valid card, so those
        ' bookings are not blocked by the card check.
        If Acc = "SI" And Tesseram = "KO" Then Tesseram = "OK"

        If inser = "SI" And Tesseram = "KO" Then
            Tesseram = "OK"
            Button3.Visible = True
        End If

        If Azione <> "ANNULLA" Then
            If Tesseram = "OK" Then
                ' Deposit scheme, with QuoAccEve above zero. If nothing is paid, the deposit is
                ' proposed and control jumps to SALT6. If at least the deposit is paid, the
                ' balance is offered through ControllaTex13.
                If Val(QuoAccEve) > 0 Then
                    Label36.Text = "ACCONTO"
                    If Val(ImpContEve) = 0 Then
                        TextBox13.Text = (QuoAccEve)
                        Label13.Text = NumeroInLettere(TextBox13.Text)
                        Label37.Text = " DOPPIO CLIK SULL'IMPORTO PER IL SALDO"
                        Label37.Visible = True
                        GoTo SALT6

                    End If

                    If Val(ImpContEve) >= Val(QuoAccEve) Then
                        risposta = MsgBox("E' stato corrisposto l'acconto previsto" + Chr(13) + " Vuoi fare il saldo ? ", MsgBoxStyle.YesNo, "Controllo incasso")
                        If risposta = MsgBoxResult.Yes Then
                            ControllaTex13()

                        Else
                            SALVACLI.Enabled = True
                            CheckBox1.Checked = False
                        End If
                    End If

                    ' For a partial deposit, Yes proposes the difference: a deposit of 200 with
                    ' 150 paid gives 50, shown as 50.00. No goes to ControllaTex13.
                    If Val(ImpContEve) > 0 And Val(ImpContEve) < Val(QuoAccEve) Then
                        risposta = MsgBox("E' stato corrisposto l'acconto inferiore al previsto" + Chr(13) + " Vuoi inserire la differenza dell'acconto  ", MsgBoxStyle.YesNo, "Controllo incasso")
                        If risposta = MsgBoxResult.Yes Then
                            TextBox13.Text = Val(QuoAccEve) - Val(ImpContEve)
                            Label13.Text = NumeroInLettere(TextBox13.Text)
                            cifra = (TextBox13.Text)
                            TextBox13.Text = Format(cifra, "##,##0.00")
                            SALVACLI.Enabled = True
                            CheckBox1.Checked = False
                        Else
                            ControllaTex13()
                        End If
                    End If

                    If Val(ImpContEve) = Val(spesatot) Then
                        MsgBox("E' stato corrisposto l'intero Contributo previsto")
                        Label36.Text = ""
                        Label37.Text = " E' stato già SALDATO"
                        CheckBox9.Visible = True
                    End If


                End If

                ' Without a deposit scheme, the balance is QuotaTitol, less the TextBox26
                ' deduction when CheckBox7 is checked, less what was paid. For example, 500 - 50 -
                ' 100 = 350.
                If Val(QuoAccEve) = 0 Then

                    ' An empty TextBox26 is set to 0, so the string subtraction below converts
                    ' instead of throwing.
                    If Val(TextBox26.Text) = 0 Then TextBox26.Text = "0"
                    '-------------------------------- No Acconto

                    If Val(ImpContEve) = 0 Then
                        If CheckBox7.Checked = False Then cifra = QuotaTitol
                        If CheckBox7.Checked = True Then cifra = QuotaTitol - TextBox26.Text

                    End If

                    If Val(ImpContEve) > 0 Then
                        If CheckBox7.Checked = False Then cifra = QuotaTitol - ImpContEve
                        If CheckBox7.Checked = True Then cifra = QuotaTitol - TextBox26.Text - ImpContEve
                    End If


                    ' When TextBox27 holds a positive threshold and TextBox29 reaches it,
                    ' TextBox28 is also subtracted, so 350 - 30 = 320.
                    If Val(TextBox27.Text) > 0 Then
                        If Val(TextBox29.Text) >= Val(TextBox27.Text) Then
                            cifra = cifra - Val(TextBox28.Text)
                        End If
                    End If

                    TextBox13.Text = Format(cifra, "##,##0.00")
                    Label13.Text = NumeroInLettere(TextBox13.Text)
                    Label36.Text = "SALDO"
                End If
            Else

                ' The card was not renewed. No clears the form for a fresh booking with the
                ' TextBox20 amount and the next booking number, numprenot + 1. Yes keeps the
                ' booking and applies the deposit checks.
                risposta = MsgBox("TESSERA Non rinnovata per l'anno " + anno + Chr(13) + "Vuoi comunque inserire la prenotazione ?", MsgBoxStyle.YesNo, " CONTROLLO TESSERAMENTO ")
                If risposta = MsgBoxResult.No Then

                    SALVACLI.Visible = False
                    pulisci_text()
                    Stampa.Visible = False

                    TextBox22.Text = ""
                    Revoc.Visible = False
                    SALVACLI.Visible = True
                    Stampa.Visible = False
                    If TextBox20.Text = "" Then TextBox20.Text = 0
                    cifra = (TextBox20.Text)
                    TextBox13.Text = Format(cifra, "##,##0.00")
                    Label13.Text = NumeroInLettere(TextBox13.Text)
                    Button3.Visible = False

                    controlla_incasso()

                    TextBox30.Text = numprenot + 1
                    Label32.Visible = False
                    TextBox31.Visible = False
                End If

                If risposta = MsgBoxResult.Yes Then

                    If Val(QuoAccEve) > 0 Then
                        Label36.Text = "ACCONTO"
                        If Val(ImpContEve) = 0 Then
                            TextBox13.Text = (QuoAccEve)
                            Label13.Text = NumeroInLettere(TextBox13.Text)

                        End If
                        Label37.Text = " DOPPIO CLIK SULL'IMPORTO PER IL SALDO"
                        Label37.Visible = True

                        If Val(ImpContEve) >= Val(QuoAccEve) Then
                            risposta = MsgBox("E' stato corrisposto l'acconto previsto" + Chr(13) + " Vuoi fare il saldo ? ", MsgBoxStyle.YesNo, "Controllo incasso")
                            If risposta = MsgBoxResult.Yes Then
                                ControllaTex13()

                            Else
                                SALVACLI.Enabled = True
                                CheckBox1.Checked = False
                            End If
                        End If

                        ' On this path, a settled balance is checked against QuotaTitol less
                        ' ExtImporto rather than against spesatot.
                        If Val(ImpContEve) = Val(QuotaTitol) - Val(ExtImporto) Then

                            MsgBox("E' stato corrisposto l'intero Contributo previsto")
                            Label36.Text = ""
                            Label37.Text = " E' stato già SALDATO"
                            CheckBox9.Visible = True
                        End If


                    End If


                End If

                If Val(TextBox27.Text) > 0 Then
                    If Val(etacli) >= Val(TextBox27.Text) Then
                        cifra = Val(cifra) - Val(TextBox28.Text)
                    End If
                End If
                ' The amount shown is read again from TextBox13, a non-numeric value gives 0, and
                ' it is formatted with a thousands separator and two decimals.
                cifra = If(IsNumeric(TextBox13.Text), CSng(TextBox13.Text), 0)
                TextBox13.Text = Format(cifra, "##,##0.00")
                Label13.Text = NumeroInLettere(TextBox13.Text)

            End If

        End If
SALT6:

        ' Bookings opened for change have the member card checked again, while non-members are not
        ' checked.
        If provenienza = "MODIFICA" Then
            If CodClieEve <> "NONS" Then controllotessera()

        End If


        ' The single-room surcharge indicator shows only when MaggiorCam is positive.
        If Val(MaggiorCam) > 0 Then CamSing.Visible = True Else CamSing.Visible = False
        Label17.Text = provenienza

        ' A fully paid booking cannot be saved again, only refunded (Rimborso Quota Parte shows Salva).
        If Sald = "SI" Then SALVACLI.Visible = False Else SALVACLI.Visible = True
    End Sub

End Class
