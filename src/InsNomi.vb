' Enters and edits members: a new entry is cleared and numbered, its name is checked against the
' soci table, and a save goes through SCRIVI_CLIENTI. A new member with a card number also gets an
' affiliation card, written with its fees through the Tesserament form. The shared variable
' provenienza decides between new and modify, and Label36 keeps a copy of it. Handlers reload
' provenienza from Label36 before acting, because steps such as printing overwrite the shared
' value. Browsing by number through HScrollBar1 or TextBox9 loads a member and switches to modify.
Option Explicit On
Imports System.Data.OleDb

Partial Public Class InsNomi
    Inherits System.Windows.Forms.Form

    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents NuovoIns As System.Windows.Forms.Button
    Friend WithEvents Vedi As System.Windows.Forms.Button
    Friend WithEvents ModiCli As System.Windows.Forms.Button
    Friend WithEvents SalvaCli As System.Windows.Forms.Button
    Friend WithEvents Cestino As System.Windows.Forms.Button
    Friend WithEvents USCITA As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents FrecDestra As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents AffiglNaz As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox

    Public Sub inizia()
        ' With no member number proposed yet (TextBox10 reads 0), the form starts as new; the
        ' second test then only needs TextBox8 not to be negative.
        If Val(TextBox10.Text) = 0 And Val(TextBox10.Text) <= Val(TextBox8.Text) Then
            provenienza = "nuovo"
            Label36.Text = provenienza
        End If
        ' Coming from the tax-code lookup, the name is built as surname then name; provenienza
        ' becomes "nuovo" so this copy runs once.
        If provenienza = "CODICEFISCALE" AndAlso CODFIS.TxtCF.Text <> "" Then
            provenienza = "nuovo"

            NUOVO()
            TextBox1.Text = CODFIS.TxtCognome.Text + " " + CODFIS.TxtNome.Text
            TextBox7.Text = CODFIS.TxtCF.Text
            TextBox13.Text = CODFIS.TxtDT.Text
            Azione = "SOCI"

            ' controllacf reads the tax code from cof and answers in xcf, so xcf is emptied first
            ' to keep an earlier "no" from rejecting this code; on "no" the code is cleared and
            ' the rest of inizia, NUOVO included, is skipped.
            cof = TextBox7.Text
            xcf = ""
            controllacf()
            If xcf = "no" Then
                TextBox7.Text = ""
                Exit Sub
            End If

            ' The year boxes and anno take the current year, and mm keeps the month for the
            ' December test below.
            d = Now
            gg = d.Day
            mm = d.Month
            aaaa = d.Year
            TextBox12.Text = aaaa
            TextBox23.Text = aaaa
            anno = aaaa
        End If

        ' trovadescrizioni works on the shared CODICE and leaves the price type in TipoPre, so
        ' each label copies TipoPre right after its own lookup; the second lookup overwrites it.
        Label26.Text = CodAddTess
        Label27.Text = DescrAddTess
        CODICE = CodAddTess
        trovadescrizioni()
        Label10.Text = TipoPre
        Label32.Text = CodTesAFF
        Label33.Text = DesTesAFF
        CODICE = CodTesAFF
        trovadescrizioni()
        Label14.Text = TipoPre

        Label35.Visible = False
        ComboBox3.Visible = False
        Label34.Visible = False
        TextBox18.Visible = False
        ComboBox2.Visible = False
        Label34.Visible = False
        Label35.Visible = False
        ' The forward arrow appears only when mm is 12.
        If Val(mm) = 12 Then
            FrecDestra.Visible = True
        End If
        NUOVO()

    End Sub

    Private Sub InsNomi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A failing image load jumps to label 2, skipping any logos not yet loaded, but the centre
        ' data and icons are still filled in.
        On Error GoTo 2
        ' Not smaller than the form as scaled to its font (Times New Roman measures wider under Mono).
        Width = Math.Max(1000, Width)
        Height = Math.Max(700, Height)

        ' Dir gives an empty string when the file is missing, and then the built-in logo is used;
        ' stored paths use backslashes, converted to the platform separator.
        If Dir(cartel) <> "" Then
            Logo1.Image = Image.FromFile(Replace(cartel, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo1.Image = My.Resources.LogoCentro
        End If

        If Dir(carte1) <> "" Then
            Logo2.Image = Image.FromFile(Replace(carte1, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo2.Image = My.Resources.LogoCentro
        End If

2:
        Label41.Text = NomeCentro
        Label42.Text = Via_Ce
        Label43.Text = Citta_Ce
        Label76.Text = TipoAssoc

        TextBox1.Focus()
        PictureBox1.Image = My.Resources.IconaBaseV
        If Dir(carte2) <> "" Then
            PictureBox2.Image = Image.FromFile(Replace(carte2, "\", IO.Path.DirectorySeparatorChar))
        Else
            PictureBox2.Image = My.Resources.IconaBaseV
        End If

        ' The forward arrow is hidden on load unless the form was reached from the tax-code lookup
        ' or with Azione "PASSAGGIO".
        If provenienza = "CODICEFISCALE" Then Exit Sub
        If Azione = "PASSAGGIO" Then Exit Sub
        FrecDestra.Visible = False
    End Sub

    Private Sub USCITA_Click(sender As System.Object, e As System.EventArgs) Handles USCITA.Click
        ' The form is hidden, not closed, so its fields and state are still there the next time it
        ' is shown.
        Paginiz.Show()
        Me.Hide()
    End Sub

    Private Sub TextBox1_Validated(sender As Object, e As EventArgs) Handles TextBox1.Validated
        ' The shared connection is closed first so the Open below does not meet one left open.
        ConnessioneS.Close()
        provenienza = Label36.Text
        ' In modify mode the duplicate check is skipped, since the member's own stored name would
        ' match.
        If provenienza = "modifica" Then Exit Sub
        If TextBox1.Text = "-" Or TextBox1.Text = "" Then Exit Sub
        ' Apostrophes become spaces and the name is uppercased before lookup, so "d'amico" is
        ' searched as "D AMICO".
        TextBox1.Text = Replace(TextBox1.Text, "'", " ")
        TextBox1.Text = UCase(TextBox1.Text)
        inserim = "NO"
        TextBox1.Text = UCase(TextBox1.Text)
        nome = TextBox1.Text

        ' OleDb binds parameters by position, so the single "?" takes nome.
        Dim str As New OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
        str.Parameters.AddWithValue("?", nome)
        ConnessioneS.Open()
        str.Connection = ConnessioneS
        rst = str.ExecuteReader
        ' Any matching row marks the name as already entered.
        While rst.Read = True
            TextBox1.Text = rst("NomeSocio")
            inserim = "SI"
        End While
        ConnessioneS.Close()
        ' On a duplicate the save button is disabled and the name is cleared for retyping.
        If inserim = "SI" Then
            MsgBox("NOMINATIVO GIA' INSERITO ", MsgBoxStyle.Information, "CONTROLLO INSERIMENTI")
            CheckBox4.Checked = True
            SalvaCli.Enabled = False
            TextBox1.Text = ""
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        trovasoci()
    End Sub

    ' Clears the entry fields for a new member and proposes the next member number.
    Public Sub NUOVO()
        ' TextBox8, 10, 12, 14 and 23 are absent from this list because they are set below.
        For Each t As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox9, TextBox11, TextBox13, TextBox15, TextBox16, TextBox17, TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox26, TextBox27, TextBox28, TextBox29}
            t.Text = ""
        Next
        ComboBox2.Text = "" : ComboBox3.Text = ""
        RadioButton1.Checked = False : RadioButton2.Checked = False
        CheckBox4.Checked = False : CheckBox5.Checked = False : CheckBox6.Checked = False
        Label31.Text = "0.00" : Label23.Text = "0.00" : Label47.Text = ""
        AffDiv.Visible = False : AffiglNaz.Visible = True
        TextBox22.Enabled = True : SalvaCli.Enabled = True
        TextBox12.Text = Now.Year : TextBox23.Text = Now.Year : TextBox14.Text = Now.Date
        provenienza = "nuovo"
        Label36.Text = provenienza
        LeggeSoci()
        ' TextBox8 is read after LeggeSoci as the last member number: 41 proposes "0042" and lets
        ' the scroll bar reach 41.
        TextBox10.Text = Format(Val(TextBox8.Text) + 1, "0000")
        HScrollBar1.Maximum = Val(TextBox8.Text)
    End Sub

    Private Sub SalvaCli_Click(sender As Object, e As EventArgs) Handles SalvaCli.Click
        ' Nothing is saved without a name.
        If TextBox1.Text = "" Then Exit Sub
        provenienza = Label36.Text
        SCRIVI_CLIENTI()
        ' A card is written only for a new member with a card number in TextBox22.
        If provenienza = "nuovo" And TextBox22.Text <> "" Then SalvaTessera()
        ' The member now exists: a second save modifies it.
        provenienza = "modifica"
        Label36.Text = provenienza
    End Sub

    ' A new member's affiliation card: the tessere row (no activities yet) and its fee movements,
    ' written as the card renewal (Tesserament SALVACLI) writes them.
    Private Sub SalvaTessera()
        ' RegistraTessere and the Tesserament routines take their input from these shared
        ' variables.
        CodSoc = TextBox10.Text : DataRinn = TextBox14.Text : annotessera = TextBox23.Text : NumTessAff = TextBox22.Text
        AttivPisc = "NO" : AttivPale = "NO" : AttivBallo = "NO" : AttivGinn = "NO" : AttivBGrup = "NO"
        ' When the card number is "NO", the values typed in TextBox26 and TextBox27 are kept;
        ' otherwise both are "-".
        ComunDive = If(NumTessAff = "NO", TextBox26.Text, "-") : NAffDive = If(NumTessAff = "NO", TextBox27.Text, "-")
        RegistraTessere()
        With Tesserament
            ' A booking box left ticked by the last member shown there would book TP01 for this card.
            .CheckBox13.Checked = False
            ' The codes, descriptions, price types and amounts are copied into the Tesserament
            ' controls that its payment routines read.
            .TextBox7.Text = CodSoc : .TextBox8.Text = DataRinn : .TextBox9.Text = annotessera
            .Label15.Text = Label26.Text : .Label17.Text = Label27.Text : .TextBox19.Text = Label10.Text : .Label11.Text = Label23.Text
            .Label22.Text = Label32.Text : .Label23.Text = Label33.Text : .TextBox20.Text = Label14.Text : .Label21.Text = Label31.Text
            ' A fee movement is written only for a positive amount, so the "0.00" set by NUOVO
            ' writes none.
            If Val(.Label11.Text) > 0 Then .RegistraPagamTess()
            If Val(.Label21.Text) > 0 Then .registraTessAFF()
        End With
    End Sub

    Private Sub ModiCli_Click(sender As Object, e As EventArgs) Handles ModiCli.Click
        ' Modify only changes the mode and re-enables saving; the fields stay as they were loaded.
        provenienza = "modifica"
        Label36.Text = provenienza
        SalvaCli.Enabled = True
    End Sub

    Private Sub Cestino_Click(sender As Object, e As EventArgs) Handles Cestino.Click
        ' Deleting needs a member shown in modify mode, and the user's confirmation.
        If Label36.Text <> "modifica" Then Exit Sub
        If MsgBox("CANCELLARE IL SOCIO " & TextBox1.Text & " ?", MsgBoxStyle.YesNo, "CANCELLAZIONE SOCI") = MsgBoxResult.No Then Exit Sub
        ' The register number is kept; the name "-ELIMINATO-" takes the member off the lists.
        TextBox1.Text = "-ELIMINATO-"
        provenienza = "modifica"
        ' Saving in modify mode rewrites the member's row with the new name, and NUOVO then clears
        ' the form.
        SCRIVI_CLIENTI()
        NUOVO()
    End Sub

    Private Sub Vedi_Click(sender As Object, e As EventArgs) Handles Vedi.Click
        ' leggisoc takes its input from the shared sociox and provenienza, which are set just
        ' before the call.
        sociox = ""
        provenienza = "NOME"
        leggisoc()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Azione tells CODFIS which form called it, and its inizia runs after it is shown.
        Azione = "NOMINATIVI"
        CODFIS.Show()
        CODFIS.inizia()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Azione = "SOCI"
        ' RiempiScheda gets the current mode from Label36.
        provenienza = Label36.Text
        RiempiScheda()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Membership form and receipt of the member on the form.
        provenienza = "nuovo"
        stampa_sheda_TesseraANCE()
        provenienza = "INSERIMENTO"
        Stm_Ricevuta_Tessera()
        provenienza = Label36.Text
    End Sub

    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        ' A booking uses the proposal card type TP01 instead of the affiliation card, priced as the
        ' card renewal prices a booking (the fees of the year's block, no card number).
        If CheckBox6.Checked Then CODICE = "TP01" Else CODICE = CodTesAFF
        trovadescrizioni()
        Label32.Text = CODICE
        Label14.Text = TipoPre
        If CheckBox6.Checked Then Label33.Text = NotaPre : TextBox22.Text = "PROPOSTA" : ControlloCostoAff() Else Label33.Text = DesTesAFF : TextBox22.Text = ""
        TextBox22.Enabled = Not CheckBox6.Checked
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' The combo is only a picker: the chosen text goes into the text box, which replaces the
        ' combo on screen.
        TextBox18.Text = ComboBox2.Text
        ComboBox2.Visible = False
        TextBox18.Visible = True
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        TextBox19.Text = ComboBox3.Text
        ComboBox3.Visible = False
        TextBox19.Visible = True
    End Sub

    Private Sub TextBox18_DoubleClick(sender As Object, e As EventArgs) Handles TextBox18.DoubleClick
        ' ComboBox2 is refilled by caricacombo2 each time it is opened, but ComboBox3 is shown as
        ' it is.
        caricacombo2()
        ComboBox2.Visible = True
        TextBox18.Visible = False
    End Sub

    Private Sub TextBox19_DoubleClick(sender As Object, e As EventArgs) Handles TextBox19.DoubleClick
        ComboBox3.Visible = True
        TextBox19.Visible = False
    End Sub

    Private Sub TextBox18_Validated(sender As Object, e As EventArgs) Handles TextBox18.Validated
        TextBox18.Text = UCase(TextBox18.Text)
    End Sub

    Private Sub TextBox19_Validated(sender As Object, e As EventArgs) Handles TextBox19.Validated
        TextBox19.Text = UCase(TextBox19.Text)
    End Sub

    Private Sub TextBox22_Validated(sender As Object, e As EventArgs) Handles TextBox22.Validated
        ' The affiliation card number prices the card (fees, total and total in words).
        ControlloCostoAff()
    End Sub

    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        ' Steps through the register: the bar position is the member number.
        TextBox9.Text = HScrollBar1.Value
        TextBox9_Validated(sender, e)
    End Sub

    Private Sub TextBox9_Validated(sender As Object, e As EventArgs) Handles TextBox9.Validated
        ' A zero or non-numeric number is ignored.
        If Val(TextBox9.Text) = 0 Then Exit Sub
        nome = ""
        ' Trova_tessera looks up the padded number in sociox, so 7 becomes "0007".
        sociox = Format(Val(TextBox9.Text), "0000")
        Trova_tessera()
        ' An empty nome after the lookup means no member was found, and the form is left as it
        ' was.
        If nome = "" Then Exit Sub
        scrivitext()
        ' A found member is shown in modify mode, so the next save updates it.
        provenienza = "modifica"
        Label36.Text = provenienza
    End Sub

End Class
