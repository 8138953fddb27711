' Saves one booking from the form, with the path chosen by provenienza (NUOVO, MODIFICA, CANCELLA,
' REVOCA, RIMBORSO) and by Azione. It checks the form first. It then fills the shared movement and
' credit fields (TipMov, DaMov, ImMov, docMov, CodCred and others) and the amount tx13dif, which
' trascrivi_primanota, scrivi_CreditoSoci and Modifica_PrimaNota then use. After label 1 it fills
' the event fields and calls ScriviEventiStraordinari or ModificaEventiStraordinari, then prints
' receipts. Finally it resets the form, or for Azione ANNULLA returns to the list of paying
' members.
Partial Public Class Contr_Soci
    Inherits Form

    Public Sub salva_prenotazione()
        Dim ImpCont As Object

        ' The shared amount fields are cleared so that a failed check below does not leave values
        ' from an earlier save.
        ImMovR = 0
        MovimR = 0

        If provenienza <> "REVOCA" Then
        ' A payment type is required except for a revoke, which reuses the booking's existing
        ' payment.
        If RadioButton3.Checked = False And RadioButton4.Checked = False And RadioButton5.Checked = False And RadioButton6.Checked = False Then
                risposta = MsgBox("Attenzione non è stato scelto nessun tipo di pagamento ", MsgBoxStyle.Information, "CONTROLLO MODO PAGAMENTO")
            Exit Sub
        End If
        End If
        ' An empty name stops the save with no message.
        If TextBox1.Text = "" Then Exit Sub
        If TextBox8.Text = "" Then risposta = MsgBox("Attenzione La data non è stata dichiarata ", MsgBoxStyle.Information, "CONTROLLA la data") : Exit Sub
        If TextBox30.Text = "" Then risposta = MsgBox("Attenzione Manca N° Ricevuta ") : Exit Sub
        If TextBox21.Text = "" Then MsgBox("ATTENZIONE devi inserire il numero telefonico (Possibilmente un Cellulare)", MsgBoxStyle.Information, "CONTROLLO ANAGRAFICA") : TextBox21.Focus() : Exit Sub
        OperatoreMov = Paginiz.Label90.Text
        ' When CheckBox2 is unchecked, RadioButton1 and RadioButton2 are cleared before anything
        ' is written.
        If CheckBox2.Checked = False Then RadioButton1.Checked = False : RadioButton2.Checked = False

        If TextBox6.Text = "" Then risposta = MsgBox("ATTENZIONE devi inserire il codice fiscale", MsgBoxStyle.Information, "CONTROLLO ETA'") : Exit Sub

        ' CheckBox1 is checked again at the end of a successful save, so a second Salva does
        ' nothing until the form is reset.
        If CheckBox1.Checked = True Then Exit Sub

        If provenienza <> "REVOCA" Then
            ' An amount counts as zero when it is not numeric or equals 0. The single-room option
            ' is refused in that case and unchecked.
            If (Not IsNumeric(TextBox13.Text) OrElse CSng(TextBox13.Text) = 0) And CheckBox4.Checked = True Then
                MESSAGGIO = ""
                MESSAGGIO = MsgBox("Non si può inserire la camera SINGOLA" & Chr(13) & _
                                   " Con l'importo a Zero ")
                CheckBox4.Checked = False
                Exit Sub
            End If
            ' A zero amount needs explicit confirmation. The single-room option is then cleared, and
            ' the box holds the confirmed 0,00, which the steps below convert.
            If Not IsNumeric(TextBox13.Text) OrElse CSng(TextBox13.Text) = 0 Then
                MESSAGGIO = ""
                MESSAGGIO = MsgBox("NESSUN IMPORTO INSERITO " & Chr(13) & _
                                   " Confermi l'importo a Zero ?", MsgBoxStyle.YesNo)
                If MESSAGGIO = vbNo Then
                    Exit Sub
                End If
                CheckBox4.Checked = False
                TextBox13.Text = "0,00"
            End If
        End If

        CodSocMov = TextBox7.Text
        If CodSocMov = "NONS" Then
            NomeNCli = TextBox1.Text
            ViaNCli = TextBox2.Text
            CapNCli = TextBox3.Text
            CittaNCli = TextBox4.Text
            TeleNCli = TextBox21.Text
            ProvNCli = TextBox35.Text
            CodfisNCli = TextBox6.Text
            DatNascNCli = TextBox5.Text
            NumeroNCli = TextBox31.Text
            ' Pads the non-member number to four digits: "7" becomes "0007" and an empty box
            ' becomes "0000". Longer values are kept unchanged.
            Do While Len(NumeroNCli) < 4
                NumeroNCli = "0" & NumeroNCli
            Loop
            If provenienza <> "REVOCA" Then
                ' The non-member record is written only for a new entry (Arch = "NO") and never
                ' during a revoke.
                If Arch = "NO" Then ScriviNonSocio()
            End If
        End If

        Movim = TextBox9.Text
        MotMov = TextBox10.Text
        ' RadioButton3 and RadioButton4 both give Contanti. If no button is checked, as may happen
        ' on the revoke path, docMov keeps its previous value.
        If RadioButton3.Checked = True Or RadioButton4.Checked = True Then docMov = "Contanti"
            If RadioButton5.Checked = True Then docMov = "Bonifico"
            If RadioButton6.Checked = True Then docMov = "Pos"


        If provenienza = "REVOCA" Then
            numprenot = ""
            ' A revoke of a whole cancelled event has the booking in TextBox45 (ListBox4); a single
            ' revoke (Button3) has it in TextBox30.
            If Azione = "ANNULLA" Then numprenot = Trim(TextBox45.Text) Else numprenot = TextBox30.Text

            ' A revoke builds a credit: its date comes from TextBox22 and its amount from
            ' TextBox15. For a non-member the credit's member code carries the padded number, as
            ' in "NONS/0007".
            TipMov = "A5U"
            DaMov = TextBox22.Text
            TextBox19.Text = TextBox22.Text
            NRicevStra = numprenot
            ImMov = TextBox15.Text
            AnnoCred = anno
            CodCred = TextBox9.Text & "/" & TextBox24.Text
            ImpCred = TextBox15.Text
            datRimbCred = "-"
            datCreaCred = TextBox22.Text
            SocCred = TextBox7.Text
            If TextBox7.Text = "NONS" Then SocCred = TextBox7.Text & "/" & NumeroNCli

        End If
        ' A refund uses the date in TextBox8 and the amount in TextBox13.
        If provenienza = "RIMBORSO" Then
            TipMov = "A5U"
            DaMov = TextBox8.Text
            TextBox19.Text = TextBox8.Text
            ImMov = TextBox13.Text
            AnnoCred = anno
            CodCred = TextBox9.Text & "/" & TextBox24.Text
            ImpCred = TextBox13.Text
            datRimbCred = "-"
            datCreaCred = TextBox8.Text
            SocCred = TextBox7.Text
        End If

        ' Every other path records an income movement.
        If provenienza <> "REVOCA" And provenienza <> "RIMBORSO" Then
            TipMov = "A2E"
            DaMov = TextBox36.Text
            NRicevStra = TextBox30.Text

            If docMov = "Pos" Then
                ' With POS the movement amount is ContributoAttivo, and AdPos is a 1.7% fee on
                ' TextBox13: 100 gives 1.70.
                ImMov = ContributoAttivo

                cifra = 0
                cifra = CDbl(TextBox13.Text) * 1.7 / 100
                AdPos = Format(cifra, "##,##0.00")
            Else
                ImMov = TextBox13.Text
            End If
        End If


        ' NumAss comes from TextBox46 only when RadioButton4 is chosen and is "-" otherwise.
        If RadioButton4.Checked = True Then
            NumAss = TextBox46.Text
        Else
            NumAss = "-"
        End If
            AnnoGest = TextBox23.Text
            CodGrup = TextBox24.Text

        DescrizDoc = "-"
        ' With both boxes unchecked, CameraSing keeps its previous value. It is reset to "-" only
        ' in the final reset branch.
        If CheckBox4.Checked = True Then CameraSing = "SI"
        If CheckBox5.Checked = True Then CameraSing = "NO"

        ImMovR = TextBox15.Text
        MovimR = TextBox18.Text
        ' DaMovR is filled only when it is empty, so a value set before this call is kept.
        If DaMovR = Nothing Then DaMovR = TextBox19.Text

        CSocio = TextBox7.Text
        If TextBox7.Text = "NONS" Then CSocio = TextBox7.Text & "/" & NumeroNCli

        If Acc = "SI" Then
            ' With a deposit (Acc = "SI") the total is the current amount plus Label47, and the
            ' leading "0" makes an empty label count as 0. For example, ImMov 50 with Label47 "30"
            ' gives 80. Otherwise the total is the earlier amount in TextBox15.
            ImpCont = If(IsNumeric(ImMov), CSng(ImMov), 0) + CSng("0" & Label47.Text)
        Else
            ImpCont = Val(ImMovR)
        End If
        If provenienza = "RIMBORSO" Then
            ' A refund writes both the movement and the member credit, but only for a positive
            ' amount.
            If IsNumeric(ImMov) AndAlso CSng(ImMov) > 0 Then
                tx13dif = ImMov
                trascrivi_primanota()
                scrivi_CreditoSoci()
            End If
        End If

        If provenienza = "REVOCA" Then
            ' A revoke writes records only when an earlier amount exists. A penalty in
            ' Penale.TextBox3 makes the movement use Penale.TextBox4; otherwise the whole amount
            ' is used.
            If Val(ImMovR) > 0 Then
                If Val(Penale.TextBox3.Text) > 0 Then
                    tx13dif = Penale.TextBox4.Text

                Else

                    tx13dif = ImMov
                    End If
                trascrivi_primanota()
                    scrivi_CreditoSoci()

            End If

        End If

        If provenienza <> "RIMBORSO" Then
            ' A zero or non-numeric amount skips every movement write below, including sriviCC.
            If Not IsNumeric(ImMov) OrElse CSng(ImMov) = 0 Then

            Else
                ' Movements are written only when the amount differs from ImpCont.
                If Val(ImMov) <> Val(ImpCont) Then

                    ' An empty PrimNotEvento is treated as "NO".
                    If PrimNotEvento = "" Then PrimNotEvento = "NO"

                    If provenienza = "NUOVO" Then

                        If docMov = "Pos" Then
                            cifra = 0
                            ' The fee is taken off the total paid; with TotPos 101.70 and AdPos
                            ' 1.70 the ledger amount is 100.00.
                            cifra = CSng(TotPos) - AdPos
                            tx13dif = Format(cifra, "##,##0.00")
                        Else
                            tx13dif = ImMov
                        End If

                        ' A balance payment gets "/S" appended to its receipt number.
                        If Label36.Text = "SALDO" Then NRicevStra = NRicevStra & "/S"
                        trascrivi_primanota()
                    End If

                    If provenienza = "CANCELLA" And PrimNotEvento = "NO" Then
                        Modifica_PrimaNota()
                        ' Jumps to label 1, which skips the deposit steps and the EventoStra exit.
                        GoTo 1
                    End If
                    If provenienza = "MODIFICA" And PrimNotEvento = "SI" Then
                        Modifica_PrimaNota()
                    End If
                    If provenienza = "MODIFICA" And PrimNotEvento = "NO" Then

                        ' cifra is the absolute difference between the new and old amounts: 120
                        ' against 100 gives 20. Equal amounts give the full amount instead, so 100
                        ' against 100 gives 100.
                        If Val(TextBox13.Text) > Val(TextBox15.Text) Then
                            cifra = Val(TextBox13.Text) - Val(TextBox15.Text)
                        End If
                        If Val(TextBox13.Text) < Val(TextBox15.Text) Then
                            cifra = Val(TextBox15.Text) - Val(TextBox13.Text)
                        End If
                        If Val(TextBox13.Text) = Val(TextBox15.Text) Then
                            cifra = Val(TextBox13.Text)
                        End If

                        tx13dif = Format(cifra, "##,##0.00")
                        trascrivi_primanota()
                    End If

                End If
                ' Bank transfer and POS payments also call sriviCC, whether or not a movement was
                ' written above, for new entries and edits only.
                If (RadioButton5.Checked = True Or RadioButton6.Checked = True) And (provenienza = "MODIFICA" Or provenienza = "NUOVO") Then
                    sriviCC()
                End If
            End If
        End If
        If Acc = "SI" And Label36.Text = "SALDO" Then
            If docMov = "Pos" Then
                ' After a balance payment, the box shows the sum of the earlier deposit ImpContEve
                ' and this payment. The switch to MODIFICA makes the steps below update the event
                ' instead of creating it.
                TextBox13.Text = CSng(ContributoAttivo) + If(IsNumeric(ImpContEve), CSng(ImpContEve), 0)
            Else
                TextBox13.Text = CSng(TextBox13.Text) + If(IsNumeric(ImpContEve), CSng(ImpContEve), 0)
            End If
            provenienza = "MODIFICA"
            Label17.Text = provenienza

        End If

        If Acc = "SI" And Val(Label47.Text) > 0 Then
            If Label36.Text <> "SALDO" And provenienza <> "REVOCA" Then
                ' A deposit that is not a balance carries its running total (TextBox13 plus
                ' Label47) in ImpContEve and is handled as a MODIFICA from here on.
                ImpContEve = Val(TextBox13.Text) + Val(Label47.Text)
                provenienza = "MODIFICA"
                Label17.Text = provenienza
            End If
        End If

        ' Without an event, nothing is written to the event records.
        If EventoStra = "NO" Then
            Exit Sub

        End If
1:
        ' In a cancelled event TextBox30 already holds the next number (ConfermaAzione); the booking's
        ' own number was taken from TextBox45 above.
        If Azione <> "ANNULLA" Then numprenot = TextBox30.Text
        DatVersEve = TextBox8.Text
        CodClieEve = TextBox7.Text
        CodMoviEve = TextBox9.Text

            If provenienza = "RIMBORSO" Then
                cifra = TextBox15.Text - ImMov
            End If
        ' For a revoke the event amount is the penalty, or 0 when PenaleAddebito is zero.
        If provenienza = "REVOCA" And Val(PenaleAddebito) > 0 Then

            cifra = Penale.TextBox3.Text
        End If
        If provenienza = "REVOCA" And Val(PenaleAddebito) = 0 Then

            cifra = "0"
        End If

        ' And binds tighter than Or, so NUOVO always takes the first branch whatever Acc is.
        ' MODIFICA takes it only with Acc = "NO".
        If provenienza = "NUOVO" Or provenienza = "MODIFICA" And Acc = "NO" Then
            cifra = TextBox13.Text
        ElseIf provenienza = "MODIFICA" And Label36.Text = "SALDO" Then
            cifra = TextBox13.Text
        ElseIf provenienza = "MODIFICA" And Label36.Text = "ACCONTO" Then
            cifra = ImpCont
        End If

        ImpContEve = Format(cifra, "##,##0.00")

        ' The non-member name and phone are stored only for NONS codes, and as "-" for members.
        If TextBox7.Text = "NONS" Then
            NomeNonSoc = TextBox1.Text
        Else
            NomeNonSoc = "-"
        End If

        If TextBox7.Text = "NONS" Then
            TeleNonSoc = TextBox21.Text
        Else
            TeleNonSoc = "-"
        End If

        ' NumRegPriNot is set from CheckBox7 only when capcli differs from cap_Ce. Otherwise it
        ' keeps its earlier value.
        If capcli <> cap_Ce Then
            If CheckBox7.Checked = False Then NumRegPriNot = "NO"
            If CheckBox7.Checked = True Then NumRegPriNot = "SI"
            If NumRegPriNot = "" Then
                NumRegPriNot = "NO"
            End If

        End If

        StatoPrenot = TextBox22.Text

        If StatoPrenot = "" Then StatoPrenot = "-"

        ' A refund with no status text is marked RIMBORSO.
        If StatoPrenot = "-" And provenienza = "RIMBORSO" Then
            StatoPrenot = "RIMBORSO"
        End If
        NNonSocio = TextBox31.Text

        If NNonSocio = "" Then NNonSocio = "-"


        If provenienza = "NUOVO" Then
            ScriviEventiStraordinari()
            ' The receipt is printed only for a positive amount with CheckBox8 checked.
            If Val(ImMov) > 0 And CheckBox8.Checked = True Then stampa_ricevuta()
        End If

        If provenienza = "MODIFICA" Or provenienza = "REVOCA" Or provenienza = "RIMBORSO" Then
            ModificaEventiStraordinari()
        End If

        ' A revoke receipt is printed only when SommRestituita is nonzero.
        If provenienza = "REVOCA" And Val(SommRestituita) <> 0 And CheckBox8.Checked = True Then
            stampa_RicevRevoca()
        ElseIf provenienza = "MODIFICA" And Label36.Text = "SALDO" Then
            ' For a balance the receipt shows ContributoAttivo with POS, or otherwise the ledger
            ' amount tx13dif, with the amount in words placed in Label13.
            If docMov = "Pos" Then
                TextBox13.Text = ContributoAttivo
            Else
                TextBox13.Text = tx13dif
            End If

            Label13.Text = NumeroInLettere(TextBox13.Text)
            If CheckBox8.Checked = True Then
                stampa_ricevuta()
            End If
        ElseIf provenienza = "MODIFICA" And Label36.Text <> "SALDO" Then
            cifra = tx13dif
            TextBox13.Text = Format(cifra, "##,##0.00")
            Label13.Text = NumeroInLettere(TextBox13.Text)
            risposta = MsgBox("VUOI LA RISTAMPA DELLA RICEVUTA ? ", MsgBoxStyle.YesNo, "RICEVUTA EVENTO")
            If risposta = vbYes Then
                If CheckBox8.Checked = True Then stampa_ricevuta()
            End If
            ' After printing a deposit receipt, the box is reset to 0 and Label47 keeps the
            ' running total ImpCont for the next payment.
            If Label36.Text = "ACCONTO" Then
                cifra = "0"
                TextBox13.Text = Format(cifra, "##,##0.00")
                Label13.Text = NumeroInLettere(TextBox13.Text)
                cifra = ImpCont
                Label47.Text = Format(cifra, "##,##0.00")
            End If
        End If
        If provenienza = "RIMBORSO" Then
            Stampa_RicRimb()
        End If



        If provenienza = "CANCELLA" Then
            ModificaEventiStraordinari()
        End If

        ' When a whole event is cancelled, the form returns to ListBox4, refreshed by
        ' trovapaganti, so the next booking can be revoked.
        If Azione = "ANNULLA" Then
            Label1.Text = "ANNULLA L'EVENTO " & TextBox16.Text
            ListBox4.Visible = True
            trovapaganti()
            VediElenco.Visible = False
            NonSoc.Visible = False
            Button2.Visible = False
            Button1.Visible = False
            Stampa.Visible = False
            ' The refund is saved: a second Salva would refund the booking again.
            SALVACLI.Visible = False
            Label37.Text = " La Prenotazione del socio  " & TextBox1.Text & "  è stata REVOCATA "
            Label37.Visible = True
        Else
            ' Normal end: CheckBox1 locks the form against a repeated save, and CamSing shows only
            ' when MaggiorCam is positive.
            controlla_incasso()
            TextBox12.Text = ""
            TextBox19.Text = ""
            Modifica.Visible = False
            SALVACLI.Visible = True
            CheckBox1.Checked = True
            Stampa.Visible = True
            If Val(MaggiorCam) > 0 Then
                CamSing.Visible = True
                Revoc.Visible = False
            Else
                CamSing.Visible = False
            End If
            If provenienza = "REVOCA" Then
                CamSing.Visible = False
                Revoc.Visible = True
                TipoMov.Visible = False
                Label37.Text = " La Prenotazione del socio  " & TextBox1.Text & "  è stata REVOCATA "
                Label37.Visible = True
            End If

            CameraSing = "-"
            ' With CheckBox6 checked, the form is prepared for the companion's booking. Its number
            ' is the previous one plus 1, padded to four digits: "0041" gives "0042".
            If PrimSoc = 1 And CheckBox6.Checked = True Then
                pulisci_text()
                Compagno.Visible = False
                TextBox30.Text = numprenot + 1
                Do While Len(TextBox30.Text) < 4
                    TextBox30.Text = "0" & TextBox30.Text
                Loop
                TextBox1.Text = UCase(CompagnoSoc)
                nome = TextBox1.Text
                ComboBox1.Visible = False
                TextBox1.Visible = True
                Ne = TextBox18.Text
                CodClieEve = TextBox7.Text
                datnasccli = TextBox29.Text
                Azione = "CONTRIBUTI"
                TextBox9.Text = NumePre
                TextBox10.Text = NotaPre
                ' Member details are looked up only for a companion who is a member.
                If CodClieEve <> "NONS" Then
                    trovanomesocio()
                End If
            End If

        End If
    End Sub

End Class
