' Recalculates the amount shown in TextBox13 whenever CheckBox4 is clicked, and sets CameraSing to
' SI or NO. The result depends on the provenienza mode (NUOVO or MODIFICA), on CheckBox7 and on
' Label47, and is built from form-level values such as QuoAccEve, QuotaTitol, ScontSocio,
' MaggiorCam, ImpContEve, spesatot and Tesseram. The text before and after the change is kept in
' tx13pri and tx13dop, and ImportoDaTesto turns both back into numbers to get tx13dif. The handler
' then writes the amount in words and enables saving.
Imports System.Data.SqlClient

Partial Public Class Contr_Soci
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When provenienza is RiempiText or ControlloArchivioSoci, the handler returns before anything
    ''' changes, so CameraSing, TextBox13, tx13dif and the save button all stay as they were.
    ''' </summary>
    Private Sub CheckBox4_Click(sender As System.Object, e As System.EventArgs) Handles CheckBox4.Click

        If provenienza = "RiempiText" Then
            Exit Sub
        End If
        If provenienza = "ControlloArchivioSoci" Then
            Exit Sub
        End If
        ' CheckBox5 is always set to the opposite of CheckBox4. tx13pri captures the old text
        ' before any branch rewrites it, because tx13dif is computed from it.
        If CheckBox4.Checked = True Then
            CheckBox5.Checked = False
            CameraSing = "SI"
            tx13pri = TextBox13.Text

            If CheckBox7.Checked = False Then
                If provenienza = "NUOVO" And Val(Label47.Text) = 0 Then
                    If Val(QuoAccEve) > 0 Then cifra = Val(QuoAccEve) + Val(MaggiorCam)
                    ' Example: QuoAccEve 0, QuotaTitol 500, ScontSocio 50 and MaggiorCam 80 give
                    ' 530, shown as "530.00". Larger values get the current culture's grouping
                    ' separator, such as "1,530.00".
                    If Val(QuoAccEve) = 0 Then cifra = Val(QuotaTitol) - Val(ScontSocio) + Val(MaggiorCam)
                    TextBox13.Text = Format((cifra), "##,##0.00")
                End If
                If provenienza = "NUOVO" And Val(Label47.Text) > 0 Then
                    If Val(QuoAccEve) > 0 Then cifra = Val(QuotaTitol) - Val(ImpContEve) + Val(MaggiorCam)
                    If Val(QuoAccEve) = 0 Then cifra = Val(QuotaTitol) - Val(ImpContEve) + Val(MaggiorCam) - Val(Label47.Text)
                    TextBox13.Text = Format((cifra), "##,##0.00")
                End If
            End If

            If CheckBox7.Checked = True Then
                If provenienza = "NUOVO" And Val(Label47.Text) = 0 Then
                    If Val(QuoAccEve) > 0 Then cifra = Val(QuoAccEve) + Val(MaggiorCam)
                    If Val(QuoAccEve) = 0 Then cifra = Val(QuotaTitol) - Val(ScontSocio) + Val(MaggiorCam)
                    TextBox13.Text = Format((cifra), "##,##0.00")
                End If
                If provenienza = "NUOVO" And Val(Label47.Text) > 0 Then

                    ' cifra is shared by the whole form and is reset only in some branches. In other branches
                    ' where no condition matches, the previous value is shown again.
                    cifra = 0
                    MaggiorCam = MaggiorCam
                    ' Example: QuoAccEve 300, ImpContEve 300, Tesseram OK and MaggiorCam 80 give
                    ' 80. If QuoAccEve is above 0 but Tesseram is not OK, none of the three lines
                    ' matches and the 0 set just above is shown.
                    If (Val(QuoAccEve) > 0) And (Val(QuoAccEve) = ImpContEve) And (Tesseram = "OK") Then cifra = Val(MaggiorCam)
                    If (Val(QuoAccEve) > 0) And (Val(QuoAccEve) <> ImpContEve) And (Tesseram = "OK") Then cifra = Val(QuotaTitol) - Val(ImpContEve) + Val(MaggiorCam)
                    If Val(QuoAccEve) = 0 Then cifra = Val(QuotaTitol) - Val(ImpContEve) + Val(MaggiorCam) - Val(Label47.Text)
                    TextBox13.Text = Format((cifra), "##,##0.00")
                End If

            End If
            ' The MODIFICA cases run whatever the state of CheckBox7. If QuoAccEve is above 0 and
            ' spesatot is below QuotaTitol, neither of the first two lines matches.
            If provenienza = "MODIFICA" And Val(Label47.Text) = 0 Then
                If (Val(QuoAccEve) > 0) And (spesatot > Val(QuotaTitol)) Then cifra = Val(QuoAccEve) + Val(MaggiorCam)
                If (Val(QuoAccEve) > 0) And (spesatot = Val(QuotaTitol)) Then cifra = Val(MaggiorCam)

                If Val(QuoAccEve) = 0 Then cifra = Val(QuotaTitol) - Val(ImpContEve) + Val(MaggiorCam)
                TextBox13.Text = Format((cifra), "##,##0.00")
            End If
            If provenienza = "MODIFICA" And Val(Label47.Text) > 0 Then
                cifra = 0
                ' Order matters here, because the next line overwrites this one. Example: Label47
                ' 300, QuoAccEve 300 and MaggiorCam 0 give 0 from this line, then 300 from the
                ' next. With MaggiorCam 80, this test fails (300 < 380) and the next line gives
                ' 380.
                If Val(Label47.Text) >= Val(QuoAccEve) + Val(MaggiorCam) Then cifra = "0"
                If Val(Label47.Text) = Val(QuoAccEve) Then cifra = Val(Label47.Text) + Val(MaggiorCam)
                TextBox13.Text = Format((cifra), "##,##0.00")
            End If
            tx13dop = TextBox13.Text
            Label13.Text = NumeroInLettere(TextBox13.Text)
        End If


        ' Unchecking does the mirror steps: CheckBox5 becomes checked and CameraSing becomes NO.
        If CheckBox4.Checked = False Then
            CheckBox5.Checked = True
            CameraSing = "NO"
            tx13pri = TextBox13.Text

            'l'utente sceglie il camera singola (dopo aver scelto con scont socio)

            If Val(QuoAccEve) = ImpContEve - Val(MaggiorCam) Then
                provenienza = "MODIFICA"
                cifra = "0"
                TextBox13.Text = Format((cifra), "##,##0.00")
                ' The text is "0.00" here, so this always skips the remaining calculations and goes
                ' on to update the amount in words, the difference and the save button.
                If Val(TextBox13.Text) = 0 Then GoTo AggiornaImporto
            End If

            If CheckBox7.Checked = True Then

                'l'utente sceglie il camera singola (dopo aver scelto senza scont socio)
                If provenienza = "NUOVO" And Val(Label47.Text) > 0 Then
                    If (Val(QuoAccEve) > 0) And (Val(QuoAccEve) = ImpContEve) And (Tesseram = "OK") Then cifra = "0"
                    If (Val(QuoAccEve) > 0) And (Val(QuoAccEve) < ImpContEve) And (Tesseram = "OK") Then cifra = "0"
                    If Val(QuoAccEve) > 0 And Tesseram = "KO" Then cifra = Val(QuotaTitol) - Val(Label47.Text)
                    TextBox13.Text = Format((cifra), "##,##0.00")
                    ' A zero result skips the remaining calculations and goes straight to updating
                    ' the amount in words and the save button.
                    If Val(TextBox13.Text) = 0 Then GoTo AggiornaImporto
                End If

                'l'utente sceglie il camera singola (dopo aver scelto senza sconto socio)
                If provenienza = "NUOVO" And Val(Label47.Text) = 0 Then
                    If Val(QuoAccEve) > 0 Then cifra = Val(QuoAccEve)
                    If Val(QuoAccEve) = 0 Then cifra = Val(QuotaTitol) - Val(ScontSocio)
                    TextBox13.Text = Format((cifra), "##,##0.00")
                End If


                If provenienza = "MODIFICA" And Val(Label47.Text) = 0 Then
                    If (Val(QuoAccEve) > 0) And (spesatot = Val(QuotaTitol)) Then cifra = "0"
                    ' Example: spesatot 580, QuotaTitol 500 and MaggiorCam 80 give 500.
                    If (Val(QuoAccEve) > 0) And (spesatot > Val(QuotaTitol)) Then cifra = spesatot - Val(MaggiorCam)
                    If Val(QuoAccEve) = 0 Then cifra = Val(QuotaTitol) - Val(ScontSocio)
                    TextBox13.Text = Format((cifra), "##,##0.00")
                End If

            End If
            If CheckBox7.Checked = False Then

                'l'utente sceglie il camera singola (dopo aver scelto senza sconto socio)
                If provenienza = "NUOVO" And Val(Label47.Text) > 0 Then
                    cifra = 0
                    If (Val(QuoAccEve) > 0) And (Tesseram = "OK") Then cifra = Val(QuotaTitol) - Val(Label47.Text)
                    If Val(QuoAccEve) > 0 And Tesseram = "KO" Then cifra = Val(QuotaTitol) - Val(Label47.Text)
                    TextBox13.Text = Format((cifra), "##,##0.00")
                End If

                If provenienza = "NUOVO" And Val(Label47.Text) = 0 Then
                    If Val(QuoAccEve) > 0 Then cifra = Val(QuoAccEve)
                    If Val(QuoAccEve) = 0 Then cifra = Val(QuotaTitol) - Val(ScontSocio)
                    TextBox13.Text = Format((cifra), "##,##0.00")
                End If

                If provenienza = "MODIFICA" And Val(Label47.Text) = 0 Then
                    If Val(QuoAccEve) > 0 Then cifra = Val(QuoAccEve)
                    If Val(QuoAccEve) = 0 Then cifra = Val(QuotaTitol) - Val(ScontSocio)
                    TextBox13.Text = Format((cifra), "##,##0.00")
                End If
            End If
' Reached either from the GoTo jumps above or by falling through the unchecked branch.
AggiornaImporto:
            tx13dop = TextBox13.Text
            Label13.Text = NumeroInLettere(TextBox13.Text)
        End If
        ' Absolute difference, so 350 to 400 and 400 to 350 both give 50. When the two are equal,
        ' tx13dif is zero.
        tx13dif = Math.Abs(ImportoDaTesto(tx13dop) - ImportoDaTesto(tx13pri))
        ' SommTotale receives the formatted display text, not a number.
        SommTotale = TextBox13.Text

        ' The edit and save controls are enabled after every handled click, even when the amount
        ' did not change.
        Modifica.Visible = True
        SALVACLI.Enabled = True

    End Sub

    ''' <summary>
    ''' Parses with NumberStyles.Number and the current culture, so grouping separators such as
    ''' those in "1,530.00" are accepted, while Val stops at the comma and gives 1. When parsing
    ''' fails, valore stays at its default of 0.
    ''' </summary>
    Private Function ImportoDaTesto(ByVal testo As String) As Double
        Dim valore As Double
        Double.TryParse(testo, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture, valore)
        Return valore
    End Function

End Class
