''' <summary>
''' Computes a penalty as a whole-unit percentage of a base amount, and the refund left after
''' subtracting it from TextBox5, then passes both to the Contr_Soci form. On load the base is
''' either copied from TextBox1 or typed into TextBox6. Validating the percentage in TextBox2 fills
''' in the penalty and refund and reveals Button1. Button1 keeps the penalty and Button2 drops it;
''' both record the outcome in PenaleAddebito, SommRestituita and AddPen, hide this form, call
''' Contr_Soci.revoca and prompt for saving.
''' </summary>
Public Class Penale
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Takes the refund as shown before any recalculation below.
        Contr_Soci.TextBox13.Text = TextBox4.Text

        ' Reassigning PenaleAddebito keeps it positive, so the zero branch below is skipped; a
        ' negative value runs neither branch.
        If Val(PenaleAddebito) > 0 Then
            cifra = CSng(TextBox5.Text) - CSng(TextBox3.Text)
            TextBox4.Text = Format(cifra, "##,##0.00")
            SommRestituita = TextBox4.Text
            Contr_Soci.TextBox44.Text = SommRestituita
            PenaleAddebito = TextBox3.Text

            AddPen = "SI"
        End If
        ' With no penalty the refund equals TextBox5 in full.
        If Val(PenaleAddebito) = 0 Then
            TextBox2.Text = "0"
            TextBox3.Text = "0"

            cifra = CSng(TextBox5.Text) - CSng(TextBox3.Text)
            TextBox4.Text = Format(cifra, "##,##0.00")
            SommRestituita = TextBox4.Text
            Contr_Soci.TextBox44.Text = SommRestituita
            PenaleAddebito = TextBox3.Text
            Contr_Soci.TextBox43.Text = PenaleAddebito

            AddPen = "NO"
        End If

        Me.Hide()

        Contr_Soci.revoca()

        Contr_Soci.Label37.Text = " Clicca su SALVA per Registrare la ricevuta "
        Contr_Soci.Label37.Visible = True

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Gives the same result as Button1 with a zero penalty, whatever percentage was entered.
        TextBox2.Text = "0"
        TextBox3.Text = "0"

        cifra = CSng(TextBox5.Text) - CSng(TextBox3.Text)
        TextBox4.Text = Format(cifra, "##,##0.00")
        SommRestituita = TextBox4.Text
        Contr_Soci.TextBox44.Text = SommRestituita
        PenaleAddebito = TextBox3.Text
        Contr_Soci.TextBox43.Text = PenaleAddebito

        AddPen = "NO"
        Me.Hide()

        Contr_Soci.revoca()

        Contr_Soci.Label37.Text = " Clicca su SALVA per Registrare la ricevuta "
        Contr_Soci.Label37.Visible = True

    End Sub
    Private Sub Penale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Azione = "ANNULLA" Then
            Exit Sub
        Else
            ' Button1 stays hidden until a percentage is validated.
            Button1.Visible = False
            cifra = TextBox5.Text
            TextBox4.Text = Format(cifra, "##,##0.00")
            cifra = "0"
            TextBox2.Text = Format(cifra, "##,##0.00")
            TextBox3.Text = Format(cifra, "##,##0.00")
            TextBox6.Text = Format(cifra, "##,##0.00")

            If Val(TextBox6.Text) = 0 Then
                ' TextBox6 was just zeroed, so this question is asked on every load except
                ' ANNULLA. Yes uses TextBox1 as the base, and No clears the base so it can be
                ' typed.
                risposta = MsgBox("L'IMPORTO PER IL CALCOLO DELLA PERCENTUALE " & Chr(13) & " E' UGUALE ALLA SPESA TOTALE ? - SI/NO ", vbYesNo)
                If CDbl(risposta) = vbYes Then
                    TextBox6.Text = TextBox1.Text
                    TextBox2.Text = ""
                    TextBox2.Focus()
                End If
                If CDbl(risposta) = vbNo Then
                    TextBox2.Text = ""
                    TextBox6.Text = ""
                    TextBox6.Focus()
                    MsgBox("INSERISCI L'IMPORTO PER IL CALCOLO")
                End If

            End If
        End If
    End Sub

    Private Sub TextBox2_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Validated
        If Val(TextBox2.Text) >= 0 Then
            ' Int truncates to whole units: a base of 1234.50 at 10% gives 123.45, shown as
            ' 123.00.
            cifra = Int((CSng(TextBox6.Text) * Val(TextBox2.Text)) / 100)
            TextBox3.Text = Format(cifra, "##,##0.00")

            Contr_Soci.TextBox43.Text = TextBox3.Text
            PenaleAddebito = TextBox3.Text
            Button1.Visible = True

        End If
        ' Runs even for a negative percentage, reusing the penalty already shown.
        cifra = CSng(TextBox5.Text) - CSng(TextBox3.Text)
        TextBox4.Text = Format(cifra, "##,##0.00")

        Contr_Soci.TextBox44.Text = TextBox4.Text
    End Sub

    Private Sub TextBox6_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.Validated
        cifra = (TextBox6.Text)

        TextBox6.Text = Format(cifra, "##,##0.00")

        ' A zero base repeats the load question, and No refocuses the field.
        If Val(TextBox6.Text) = 0 Then

            risposta = MsgBox("L'IMPORTO PER IL CALCOLO DELLA PERCENTUALE " & Chr(13) & " E' UGUALE ALLA SPESA TOTALE ? - SI/NO ", vbYesNo)
            If CDbl(risposta) = vbYes Then
                TextBox6.Text = TextBox1.Text
            End If

            If CDbl(risposta) = vbNo Then
                TextBox6.Text = 0
                TextBox6.Focus()
                MsgBox("INSERISCI L'IMPORTO PER IL CALCOLO")
            End If

        End If

    End Sub
End Class
