' Manages a payment-schedule form that loads logos and centre details, resets its input fields,
' steps through document positions and looks up a document by number. The form's values and the
' shared fields Documento, Paga, Modalita and provenienza link its methods: azzertext clears the
' inputs, avanti_Click moves the counter in TextBox6, and Cerca_Click calls cercadocumento.
' cercadocumento clears the record fields before calling TrovaMotivoSpesa and then reads them to
' show the payment state.
Imports System.Data.OleDb

Partial Public Class Scadenzario
    Inherits System.Windows.Forms.Form

    Private Sub Scadenzario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error while sizing the form or loading a logo jumps to label 1, so the remaining
        ' logo steps are skipped but the centre labels are still filled.
        On Error GoTo 1
        Me.Width = 1000
        Me.Height = 700
        d = Now
        dd = d.Date
        ' Dir returns an empty string when the file is missing, so the embedded LogoCentro
        ' resource is used in that case.
        If Dir(cartel) <> "" Then
            Me.Logo1.Image = Image.FromFile(Replace(cartel, "\", IO.Path.DirectorySeparatorChar))
        Else
            Me.Logo1.Image = My.Resources.LogoCentro
        End If
        If Dir(carte1) <> "" Then
            Me.Logo2.Image = Image.FromFile(Replace(carte1, "\", IO.Path.DirectorySeparatorChar))
        Else
            Me.Logo2.Image = My.Resources.LogoCentro
        End If
1:
        Label41.Text = NomeCentro
        Label42.Text = Via_Ce
        Label43.Text = Citta_Ce
        Label76.Text = TipoAssoc

    End Sub

    Sub azzertext()
        Label15.Visible = False
        Label17.Text = ""
        ' The year field is set from anno rather than cleared.
        TextBox14.Text = anno
        TextBox10.Text = ""
        TextBox15.Text = ""
        TextBox16.Text = ""
        TextBox3.Text = ""
        TextBox2.Text = ""
        TextBox1.Text = ""
        TextBox11.Text = ""
        TextBox13.Text = ""
        ' The payment date and both date fields start at today; the date pickers are then set from
        ' these strings, so they must hold a valid date.
        TextBox22.Text = d.Date


        TextBox12.Text = ""
        TextBox23.Text = ""
        TextBox24.Text = ""
        TextBox25.Text = ""

        TextBox26.Text = ""
        TextBox27.Text = ""
        TextBox28.Text = ""

        TextBox8.Text = ""

        TextBox20.Text = d.Date

        DateTimePicker1.Value = TextBox20.Text
        TextBox21.Text = d.Date

        DateTimePicker2.Value = TextBox21.Text
        Option3.Checked = False
        Option4.Checked = False
        Option5.Checked = False
        ModiFR.Visible = False
        ModiGM.Visible = False
        ModiDS.Visible = False
        LabPag.Visible = False
        Modifica.Visible = False
        cancella.Visible = False
        Cestino.Visible = False
        ComboBox1.Visible = True
        ComboBox1.Text = ""
        ComboBox2.Visible = True
        ComboBox2.Text = ""
        ComboBox4.Visible = True
        ComboBox4.Text = ""
        DatiPag.Visible = False
        disco.Visible = False
        Ferma.Visible = False
        Spunta.Visible = False
        MODDOC.Visible = False
        scrivi.Visible = True
        schermo.Visible = True
        Porta.Visible = True
        Pdf.Visible = False
        TextBox1.Enabled = False
        TextBox2.Enabled = False
        ComboBox1.Enabled = False
        ComboBox2.Enabled = False
        ComboBox4.Enabled = False
        Cerca.Visible = False
        GroupBox1.Visible = False
        ' In the "NUMERODOC" and "STOP" modes only FattInsol is shown; in every other mode
        ' disabilita and inizia run.
        If provenienza = "NUMERODOC" Or provenienza = "STOP" Then

            FattInsol.Visible = True

        Else
            disabilita()
            inizia()

        End If
    End Sub
    Private Sub avanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles avanti.Click

        Dim nn As Object = ""
        Dim t As Object
        Dim nnn As Object
        t = TextBox5.Text
        ' TextBox6 holds the current position and TextBox5 holds the last one. For example, with
        ' "3" and "10" the search runs from 4 to 10.
        nnn = Val(TextBox6.Text) + 1
        ' If the next position is past the end (for example "3" of "3"), the counter stays at the
        ' last position and the button is hidden.
        If Val(nnn) >= Val(t) Then
            avanti.Visible = False
            TextBox6.Text = t
        Else
            If provenienza = "insepag" Then
                For a = nnn To t Step 1
                    ' The loop stops at the first position where the condition holds and records
                    ' it in nn; otherwise TextBox6 shows each position it passes. "insepag" looks
                    ' for Paga "0" and "moddoc" looks for Paga "1".
                    If Documento = TextBox1.Text And Paga = "0" Then
                        nn = a
                        TextBox6.Text = a
                        Exit For
                    Else
                        TextBox6.Text = a
                    End If
                Next
            End If
            If provenienza = "moddoc" Then
                For a = nnn To t Step 1
                    If Documento = TextBox1.Text And Paga = "1" Then
                        nn = a
                        TextBox6.Text = a
                        Exit For
                    Else
                        TextBox6.Text = a
                    End If
                Next
            End If
            ' If the loop runs to the end without a match, a ends at t+1 and nn is still "". The
            ' counter is then blanked, Val gives 0, scrolling is hidden and the search button
            ' appears.
            If Val(a) >= Val(t) Then
                TextBox6.Text = nn
                avanti.Visible = False
                If Val(nn) = 0 Then
                    scorre.Visible = False

                    Cerca.Visible = True
                End If
            Else
                Cerca.Visible = False
            End If
        End If

    End Sub

    Private Sub Cerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cerca.Click
        GroupBox1.Visible = False

        ' Azione is "CERCA" only for the length of the search call and is cleared right after it.
        Azione = "CERCA"
        cercadocumento()
        Azione = ""

    End Sub

    Sub cercadocumento()
        ' The record fields are cleared first so that values from an earlier document do not
        ' remain after the lookup. Dates are reset to a time-only string.
        Scadenza = "0:00:00"
        Documento = ""
        Documentom = ""
        DataDocumento = "0:00:00"
        DataDocumentom = "0:00:00"
        NomFornitore = ""
        importo = ""
        AssegnoPag = ""
        Paga = ""
        DataPagamento = "0:00:00"
        Modalita = ""
        CodiceGruppo = ""
        CodiceSpesa = ""
        AnnoGestSpesa = ""
        If TextBox1.Text = "" Then
            MsgBox(" DEVI INSERIRE IL NUMERO DEL DOCUMENTO")
        Else
            Porta.Visible = False
            Ferma.Visible = True
            scrivi.Visible = False
            Spunta.Visible = True
            MODDOC.Visible = True
            Pdf.Visible = True
            ' Paga, Modalita, AssegnoPag and DataPagamento are read right after this call.
            TrovaMotivoSpesa()
            If Paga = 1 Then
                CheckBox1.Checked = True
                ' Modalita 1, 2 and 3 select Option3, Option4 and Option5; the cheque field is
                ' shown only for mode 2.
                If Modalita = "1" Then
                    Option3.Checked = True
                    assegno.Visible = False
                End If
                If Modalita = "2" Then
                    Option4.Checked = True
                    assegno.Visible = True
                End If
                If Modalita = "3" Then
                    Option5.Checked = True
                    assegno.Visible = False
                End If
                TextBox12.Text = AssegnoPag
                TextBox22.Text = DataPagamento
                SalvaPag.Visible = False
                salva.Visible = False
                MsgBox(" QUESTO DOCUMENTO RISULTA PAGATO " + Chr(13) + " IN DATA : " + TextBox22.Text)
                LabPag.Visible = True
                Modifica.Visible = True
                cancella.Visible = True
                Cestino.Visible = True
                salva.Visible = True
                SalvaPag.Visible = True
                Label7.Visible = True
                StopPag.Visible = True
                DatiPag.Visible = True
                Spunta.Visible = False
                disco.Visible = False
            End If
            Cerca.Visible = False

        End If
    End Sub


End Class
