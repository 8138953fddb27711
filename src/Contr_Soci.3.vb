' Recalculates the amount in TextBox13 and its wording in Label13 when CheckBox7 is clicked, and
' handles clicks on other boxes and buttons of the form. The amount comes from shared text fields
' such as QuotaTitol, ImpContEve, MaggiorCam, QuoAccEve and ScontSocio, read through Val. The
' formula used depends on CheckBox7, CheckBox4 and the flags Sald, Tesseram and ArchS. The
' provenienza field gates the recalculation, and CheckBox9 sets it. CheckBox9 also keeps the
' TextBox9 and TextBox10 values in codmov and desmov so that unticking it can put them back.
Partial Public Class Contr_Soci
    Inherits System.Windows.Forms.Form

    Private Sub CheckBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.Click
        ' Skips the recalculation when provenienza is PulisciText or RiempiText, or when TextBox1
        ' is empty, so TextBox13 and Label13 keep their current text.
        If provenienza = "PulisciText" Then Exit Sub
        If provenienza = "RiempiText" Then Exit Sub
        If TextBox1.Text = "" Then Exit Sub
        ' The blocks below run in sequence and each can overwrite TextBox13, so the last block
        ' that assigns decides the amount shown.
        If Sald = "SI" Then
            If Val(ImpContEve) > 0 Then
                AccVers.Visible = True
                Label47.Text = ImpContEve
                If CheckBox7.Checked = False Then
                    If CheckBox4.Checked = False Then cifra = Val(QuotaTitol) - Val(ImpContEve)
                    If CheckBox4.Checked = True Then cifra = Val(QuotaTitol) - Val(ImpContEve) + Val(MaggiorCam)
                    TextBox13.Text = Format(cifra, "##,##0.00")
                    messag1 = "Ha Versato un ACCONTO"
                    Acc = "SI"
                    AccVers.Visible = True
                    ' cifra is reused here to format ImpContEve for Label47 after TextBox13 has
                    ' already been written.
                    cifra = ImpContEve
                    Label47.Text = Format(cifra, "##,##0.00")
                End If
                If CheckBox7.Checked = True Then
                    If CheckBox4.Checked = True Then cifra = Val(QuotaTitol) - Val(ImpContEve) + Val(MaggiorCam)
                    If CheckBox4.Checked = False Then cifra = Val(QuotaTitol) - Val(ImpContEve) - Val(QuoAccEve)
                    TextBox13.Text = Format(cifra, "##,##0.00")
                End If
            End If
        End If
        If CheckBox7.Checked = False And CheckBox4.Checked = False Then
            If Val(ImpContEve) = 0 Then cifra = Val(QuotaTitol)
            If Val(ImpContEve) > 0 Then cifra = Val(QuotaTitol) - Val(ImpContEve)
            If Val(ImpContEve) < 0 Then cifra = "0"
            TextBox13.Text = Format(cifra, "##,##0.00")
        End If
        ' Example: QuotaTitol 100, ImpContEve 30 and MaggiorCam 10 give 100 - 30 + 10 = 80, shown
        ' as 80.00. The Tesseram block below then writes the same value again, because none of its
        ' formulas applies while CheckBox7 is clear.
        If CheckBox7.Checked = False And CheckBox4.Checked = True Then
            cifra = Val(QuotaTitol) - Val(ImpContEve) + Val(MaggiorCam)
            TextBox13.Text = Format(cifra, "##,##0.00")
        End If
        ' When Tesseram is OK, ScontSocio is subtracted. If CheckBox7 is clear, neither formula
        ' assigns, so cifra from the earlier blocks is written again.
        If Tesseram = "OK" Then
            If CheckBox7.Checked = True And CheckBox4.Checked = True Then cifra = Val(QuotaTitol) - Val(ImpContEve) + Val(MaggiorCam) - Val(ScontSocio)
            If CheckBox7.Checked = True And CheckBox4.Checked = False Then cifra = Val(QuotaTitol) - Val(ImpContEve) - Val(ScontSocio)
            TextBox13.Text = Format(cifra, "##,##0.00")
        Else
            If Tesseram = "KO" Then
                If CheckBox7.Checked = True And ArchS = "NO" Then
                    risposta = MsgBox("ATTENZIONE !!!  SCONTO non applicabile " & vbCr _
                                      & TextBox1.Text & " non è nè Socio nè Partecipante " & vbCr & _
                                      " Vuoi comunqua applicare lo sconto ?  - SI / NO",
                                      MsgBoxStyle.YesNo)
                    ' Answering No unticks CheckBox7 and returns before Label13 is refreshed, so
                    ' TextBox13 keeps the amount from the earlier blocks.
                    If risposta = vbNo Then CheckBox7.Checked = False : Exit Sub
                    If risposta = vbYes Then CheckBox7.Checked = True
                End If
            End If
            If CheckBox7.Checked = True And CheckBox4.Checked = True Then cifra = Val(QuotaTitol) - Val(ImpContEve) + Val(MaggiorCam)
            If CheckBox7.Checked = True And CheckBox4.Checked = False Then cifra = Val(QuotaTitol) - Val(ImpContEve) - Val(QuoAccEve)
            TextBox13.Text = Format(cifra, "##,##0.00")
        End If
        ' Label13 is built from the formatted TextBox13 text, so its wording matches the shown
        ' amount.
        Label13.Text = TrasformaNum_LETT.NumeroInLettere(TextBox13.Text)

    End Sub

    Private Sub CheckBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.Click
        ' Only the caption and colour change here: black with the print caption when ticked, red
        ' with the no-print caption otherwise.
        If CheckBox8.Checked = True Then
            CheckBox8.ForeColor = Color.Black : CheckBox8.Text = "Stampa la Ricevuta"
        End If
        If CheckBox8.Checked = False Then
            CheckBox8.ForeColor = Color.Red : CheckBox8.Text = "Non Stampa la Ricevuta"

        End If

    End Sub

    Private Sub CheckBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.Click
        If CheckBox9.Checked = True Then
            codmov = TextBox9.Text
            desmov = TextBox10.Text
            TextBox9.Text = ""
            TextBox10.Text = ""
            TextBox9.Enabled = True
            TextBox10.Enabled = True
            provenienza = "RIMBORSO"
            ' TextBox8 receives today's date with no time part.
            TextBox8.Text = Now.Date
            ListBox6.Visible = True
        End If
        ' Unticking restores the saved values, locks both boxes and hides ListBox6 and SALVACLI.
        ' provenienza keeps the value RIMBORSO.
        If CheckBox9.Checked = False Then
            TextBox9.Text = codmov
            TextBox10.Text = desmov
            TextBox9.Enabled = False
            TextBox10.Enabled = False
            ListBox6.Visible = False
            SALVACLI.Visible = False
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The form is not closed here. TitoloEvent is hidden, and Button2 and USCITA are shown.
    ''' </summary>
    Private Sub CmdEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEsci.Click
        TitoloEvent.Visible = False
        Button2.Visible = True
        USCITA.Visible = True
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' An empty evento stops the lookup. The user is warned and the ComboBox1 text is cleared
        ' before trovanomesocio can run.
        If evento = "" Then
            MESSAGGIO = MsgBox("ATTENZIONE !!!  Devi prima creare o selezionare un evento")
            ComboBox1.Text = ""
            Exit Sub
        End If
        trovanomesocio()
    End Sub

End Class
