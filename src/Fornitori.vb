''' <summary>
''' Keeps the supplier table (Fornitori) through the shared OleDb connection and shows one supplier
''' at a time in numbered text boxes. Load shows the centre's logos and details, then inizia locks
''' the fields and fills the name list and the count through CARICA_FORNITORI. A supplier is reached
''' either by picking a name in the combo box (TrovaIlFornitore, which searches by name) or by
''' scrolling (VediIlFornitore, which searches by four-digit code). Nuovo, Modifica and Cancella set
''' the shared Azione and open the fields for editing. SalvaForn copies the boxes into shared
''' variables, writes through scrivifornitori or ModificaFornitore depending on Azione, reloads the
''' list and hands the name back to Scadenzario.
''' </summary>
Public Class Fornitori
    Dim ProvenienzaOrig As String

    Private Sub Fornitori_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to label 1, so a failure while sizing the form still lets the logos,
        ' labels and inizia run.
        On Error GoTo 1
        ' When the form is opened for an edit coming from CLIENTI, Load returns at once, leaving
        ' the size, logos, labels and inizia untouched.
        If provenienza = "modifica" And Azione = "CLIENTI" Then
            Exit Sub
        Else
            Me.Width = 700
            Me.Height = 600
        End If
1:
        ' Dir$ returns an empty string when the file in cartel does not exist, and the built-in
        ' LogoCentro resource is shown instead; backslashes are turned into the platform separator
        ' before the image is loaded.
        If Dir$(cartel, FileAttribute.Normal) <> "" Then
            Logo1.Image = Image.FromFile(Replace(cartel, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo1.Image = My.Resources.LogoCentro
        End If
        If Dir$(carte1, FileAttribute.Normal) <> "" Then
            Logo2.Image = Image.FromFile(Replace(carte1, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo2.Image = My.Resources.LogoCentro
        End If
        Label41.Text = NomeCentro
        Label42.Text = Via_Ce
        Label43.Text = Citta_Ce
        Label76.Text = TipoAssoc
        inizia()
    End Sub

    Private Sub Cancella_Click(sender As System.Object, e As System.EventArgs) Handles Cancella.Click
        If TextBox2.Text = "" Then
            Exit Sub
        End If
        Dim RispCanc As Object
        ' The name appears on its own line after Chr(13); answering No leaves the record as it is.
        RispCanc = MsgBox("Sei sicuro di cancellare " + Chr(13) + TextBox2.Text, vbYesNo)
        If RispCanc = vbNo Then
            Exit Sub
        End If
        ' The name becomes the marker "CANC" rather than empty, so the empty-name checks in
        ' SalvaForn still let this record be saved.
        TextBox2.Text = "CANC"
        Nuovo.Visible = True
        Dim i As Integer
        ' TextBox1 (the count), TextBox2 ("CANC"), TextBox8 and TextBox12 (the code, which
        ' ModificaFornitore needs to find the row) are skipped. The control lookup by name ignores
        ' case, so "Textbox" still finds them.
        For i = 3 To 7
            Controls("Textbox" & i).Text = Nothing
        Next
        For i = 9 To 11
            Controls("Textbox" & i).Text = Nothing
        Next
    End Sub

    Private Sub ComboBox1_Click(sender As System.Object, e As System.EventArgs) Handles ComboBox1.Click

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The chosen name drives the lookup in TrovaIlFornitore; the combo is then emptied and
        ' hidden, and it shows again only when Modifica finds no name loaded.
        TextBox2.Text = ComboBox1.SelectedItem
        TrovaIlFornitore()
        ComboBox1.SelectedItem = ""
        ComboBox1.Visible = False
    End Sub

    Sub inizia()
        ' The caller's provenienza is saved here because validating TextBox4 overwrites the shared
        ' value with "FORNITORI"; Uscita reads this copy to decide which form to re-enable.
        ProvenienzaOrig = provenienza
        Dim i As Integer
        ' TextBox8, the row number that the scroll bar drives, lies outside the 2–7 and 9–12
        ' ranges, here and in every similar loop in this form.
        For i = 2 To 7
            Controls("TextBox" & i).Enabled = False
        Next
        For i = 9 To 12
            Controls("TextBox" & i).Enabled = False
        Next
        HScrollBar1.Visible = False
        TextBox1.Visible = True
        TextBox1.Enabled = False
        CARICA_FORNITORI()
        ' With Azione empty, neither write branch in SalvaForn runs until Nuovo or Modifica sets
        ' it again.
        Azione = ""
        Label16.Text = Azione
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub HScrollBar1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        ' The scroll position is taken as the supplier number; VediIlFornitore pads it to four
        ' digits, so 7 becomes "0007", and looks it up by CodiceFornitore.
        valscr = HScrollBar1.Value
        TextBox8.Text = valscr
        VediIlFornitore()
    End Sub

    Private Sub Modifica_Click(sender As System.Object, e As System.EventArgs) Handles Modifica.Click
        Azione = "MODIFICA"
        Label16.Text = Azione
        ' With no supplier loaded, the name combo is shown so one can be picked before editing.
        If TextBox2.Text = "" Then
            ComboBox1.Visible = True
        End If
        Nuovo.Visible = True
        Dim i As Integer
        For i = 2 To 7
            Controls("TextBox" & i).Enabled = True
            Controls("TextBox" & i).BackColor = Color.White
        Next
        For i = 9 To 12
            Controls("TextBox" & i).Enabled = True
            Controls("TextBox" & i).BackColor = Color.White
        Next
        HScrollBar1.Visible = False
    End Sub

    Private Sub Nuovo_Click(sender As System.Object, e As System.EventArgs) Handles Nuovo.Click

        nuovoins()
    End Sub
    Sub nuovoins()
        Azione = "NUOVO"
        Label16.Text = Azione
        Dim i As Integer
        For i = 2 To 7
            Controls("TextBox" & i).Enabled = True
            Controls("TextBox" & i).Text = ""
            Controls("TextBox" & i).BackColor = Color.Yellow
        Next
        For i = 9 To 12
            Controls("TextBox" & i).Enabled = True
            Controls("TextBox" & i).Text = ""
            Controls("TextBox" & i).BackColor = Color.Yellow
        Next
        ' The new number is the current count plus one: with 12 in TextBox1, TextBox8 gets 13 and
        ' TextBox12 becomes "0013" after padding.
        TextBox8.Text = Val(TextBox1.Text) + 1
        HScrollBar1.Visible = False
        ComboBox1.Visible = False
        TextBox12.Text = TextBox8.Text
        Do While Len(TextBox12.Text) < 4
            TextBox12.Text = "0" & TextBox12.Text
        Loop
    End Sub

    Private Sub SalvaForn_Click(sender As System.Object, e As System.EventArgs) Handles SalvaForn.Click
        If TextBox2.Text = "" Then
            Exit Sub
        End If
        ' nriga takes the number in TextBox8 before either write routine runs.
        nriga = Val(TextBox8.Text)
        NomFornitore = TextBox2.Text
        If NomFornitore = "" Then
            Exit Sub
        End If
        ' Each empty optional field is stored as "-" so no blank value is passed on to the write.
        IndiFornitore = TextBox3.Text
        If IndiFornitore = "" Then IndiFornitore = "-"
        CittaFornitore = TextBox4.Text
        If CittaFornitore = "" Then CittaFornitore = "-"
        CFiscFornitore = TextBox5.Text
        If CFiscFornitore = "" Then CFiscFornitore = "-"
        PIvaFornitore = TextBox6.Text
        If PIvaFornitore = "" Then PIvaFornitore = "-"
        TelefFornitore = TextBox7.Text
        If TelefFornitore = "" Then TelefFornitore = "-"
        emailFornitore = TextBox9.Text
        If emailFornitore = "" Then emailFornitore = "-"
        IbanFornitore = TextBox10.Text
        If IbanFornitore = "" Then IbanFornitore = "-"
        bancFornitore = TextBox11.Text
        If bancFornitore = "" Then bancFornitore = "-"
        CodFornitore = TextBox12.Text
        If CodFornitore = "" Then CodFornitore = "-"

        ' "NUOVO" writes through scrivifornitori and "MODIFICA" through ModificaFornitore; any
        ' other Azione saves nothing, but the list is still reloaded and the form hidden.
        If Azione = "NUOVO" Then
            scrivifornitori()
        End If
        If Azione = "MODIFICA" Then
            ModificaFornitore()
        End If
        provenienza = provenienzaVecchia
        CARICA_FORNITORI()
        ' The saved name goes into Scadenzario's TextBox9, which replaces its combo, and this form
        ' is hidden rather than closed.
        Scadenzario.Enabled = True
        Scadenzario.TextBox9.Text = TextBox2.Text
        Scadenzario.ComboBox1.Visible = False
        Scadenzario.TextBox9.Visible = True
        HScrollBar1.Visible = False
        TextBox1.Visible = True
        Azione = ""
        Label16.Text = Azione
        Me.Hide()
    End Sub

    Private Sub TextBox10_Validated(sender As System.Object, e As System.EventArgs) Handles TextBox10.Validated
        If TextBox10.Text = "" Then
            Exit Sub
        Else
            TextBox10.Text = UCase(TextBox10.Text)
            ' After upper-casing, an IBAN must be exactly 27 characters; a wrong length only shows
            ' a message and the text is kept.
            If Len(TextBox10.Text) <> 27 Then
                MsgBox("IL CODICE IBAN NON VALIDO")
                Exit Sub
            End If
        End If

    End Sub

    Private Sub TextBox11_Validated(sender As System.Object, e As System.EventArgs) Handles TextBox11.Validated
        TextBox11.Text = UCase(TextBox11.Text)
    End Sub

    Private Sub TextBox12_Validated(sender As System.Object, e As System.EventArgs) Handles TextBox12.Validated
        ' Val gives 0 for empty or non-numeric text, which raises the first warning; the code is
        ' then zero-padded, so "42" becomes "0042", and a code longer than four characters raises
        ' a second warning but is kept.
        If Val(TextBox12.Text) = 0 Then
            MsgBox("IL CODICE DEVE ESSERE VALORIZZATO")
        End If
        Do While Len(TextBox12.Text) < 4
            TextBox12.Text = "0" & TextBox12.Text
        Loop
        If Len(TextBox12.Text) > 4 Then
            MsgBox("IL CODICE DEVE ESSERE QUATTRO CIFRE")
        End If
    End Sub


    Private Sub TextBox4_Validated(sender As System.Object, e As System.EventArgs) Handles TextBox4.Validated
        ' A value whose Val is positive, such as "20100", goes to capcity as a postal code;
        ' anything else goes to city as a name, and the other variable is cleared before
        ' cercacitta runs.
        TextBox4.Text = UCase(TextBox4.Text)
        provenienza = "FORNITORI"
        If Val(TextBox4.Text) > 0 Then
            capcity = TextBox4.Text
            city = ""
        Else
            city = UCase(TextBox4.Text)
            capcity = ""
        End If
        cercacitta()
    End Sub

    Private Sub Uscita_Click(sender As System.Object, e As System.EventArgs) Handles Uscita.Click
        ' The saved ProvenienzaOrig decides whether Scadenzario, given the current name, or
        ' Paginiz is re-enabled before the form closes.
        If ProvenienzaOrig = "SCADENSARIO" Then
            Scadenzario.Enabled = True
            Scadenzario.TextBox9.Text = TextBox2.Text
        Else
            Paginiz.Enabled = True
        End If
        Me.Close()


    End Sub

    Private Sub VediForn_Click(sender As System.Object, e As System.EventArgs) Handles VediForn.Click
        ComboBox1.Visible = False
        ' Browsing starts from code 0 with a scroll range of 1 up to the count in TextBox1;
        ' LargeChange of 1 lets the bar reach Maximum, since the highest reachable value is
        ' Maximum minus LargeChange plus 1.
        TextBox8.Text = 0
        HScrollBar1.Minimum = 1
        HScrollBar1.Maximum = TextBox1.Text
        HScrollBar1.LargeChange = 1
        Dim i As Integer
        For i = 2 To 7
            Controls("TextBox" & i).Enabled = False
            Controls("TextBox" & i).Text = ""
            Controls("TextBox" & i).BackColor = Color.White
        Next
        For i = 9 To 12
            Controls("TextBox" & i).Enabled = False
            Controls("TextBox" & i).Text = ""
            Controls("TextBox" & i).BackColor = Color.White
        Next
        HScrollBar1.Visible = True
    End Sub


    Sub CARICA_FORNITORI()
        ComboBox1.Items.Clear()
        ' Connessione is closed first so that Open does not fail on a connection that is still
        ' open; nf counts the rows read and ends up in TextBox1 for nuovoins and VediForn.
        nf = 0
        Connessione.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From Fornitori")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        Do While rst.Read
            NomFornitor = rst("NomeFornitore")
            CodFornitore = rst("CodiceFornitore")
            w = NomFornitor
            ComboBox1.Items.Add(w)
            nf = nf + 1
        Loop
        Connessione.Close()
        TextBox1.Text = nf
    End Sub

    Sub TrovaIlFornitore()
        Connessione.Close()
        ' The ? is a positional OleDb parameter, so the name given to AddWithValue is only a
        ' label. With several matching rows the loop keeps the last one; with no match the shared
        ' variables keep their earlier values.
        Dim cmd As New OleDb.OleDbCommand("SELECT * From Fornitori Where Fornitori.NomeFornitore=?")
        cmd.Parameters.AddWithValue("@NomeFornitore", TextBox2.Text)
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        Do While rst.Read
            NomFornitore = rst("NomeFornitore")
            IndiFornitore = rst("IndirizzoFornitore")
            CittaFornitore = rst("CittaFornit")
            CFiscFornitore = rst("CodFiscFornitore")
            PIvaFornitore = rst("PartIvaFornitore")
            TelefFornitore = rst("TelefonoFornitore")
            emailFornitore = rst("PostaElettronica")
            IbanFornitore = rst("IbanFornitore")
            bancFornitore = rst("BancaFornitore")
            CodFornitore = rst("CodiceFornitore")
        Loop
        Connessione.Close()
        NomeVeccForn = NomFornitore
        TextBox2.Text = NomFornitore
        TextBox3.Text = IndiFornitore
        TextBox4.Text = CittaFornitore
        TextBox5.Text = CFiscFornitore
        TextBox6.Text = PIvaFornitore
        TextBox7.Text = TelefFornitore
        ' TextBox8 takes the stored code, so a later save turns it into nriga through Val.
        TextBox8.Text = CodFornitore
        TextBox9.Text = emailFornitore
        TextBox10.Text = IbanFornitore
        TextBox11.Text = bancFornitore
        TextBox12.Text = CodFornitore
    End Sub

    Sub VediIlFornitore()
        ' Padding brings the number to the four-digit code format, so "5" becomes "0005" before
        ' the lookup.
        Do While Len(TextBox8.Text) < 4
            TextBox8.Text = "0" & TextBox8.Text
        Loop
        Connessione.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From Fornitori Where Fornitori.CodiceFornitore=?")
        cmd.Parameters.AddWithValue("@CodiceFornitore", TextBox8.Text)
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        Do While rst.Read
            NomFornitore = rst("NomeFornitore")
            IndiFornitore = rst("IndirizzoFornitore")
            CittaFornitore = rst("CittaFornit")
            CFiscFornitore = rst("CodFiscFornitore")
            PIvaFornitore = rst("PartIvaFornitore")
            TelefFornitore = rst("TelefonoFornitore")
            emailFornitore = rst("PostaElettronica")
            IbanFornitore = rst("IbanFornitore")
            bancFornitore = rst("BancaFornitore")
            CodFornitore = rst("CodiceFornitore")
        Loop
        Connessione.Close()
        NomeVeccForn = NomFornitore
        ' Dip holds the numeric value of the code being shown.
        Dip = Val(TextBox8.Text)
        TextBox2.Text = NomFornitore
        TextBox3.Text = IndiFornitore
        TextBox4.Text = CittaFornitore
        TextBox5.Text = CFiscFornitore
        TextBox6.Text = PIvaFornitore
        TextBox7.Text = TelefFornitore
        TextBox9.Text = emailFornitore
        TextBox10.Text = IbanFornitore
        TextBox11.Text = bancFornitore
        TextBox12.Text = CodFornitore
    End Sub


    Private Sub TextBox3_Validated(sender As System.Object, e As System.EventArgs) Handles TextBox3.Validated
        TextBox3.Text = UCase(TextBox3.Text)
    End Sub

    Private Sub TextBox2_Validated(sender As System.Object, e As System.EventArgs) Handles TextBox2.Validated
        ' Names are kept in upper case and without apostrophes, which become spaces, before they
        ' are saved or looked up.
        TextBox2.Text = UCase(TextBox2.Text)
        TextBox2.Text = Replace(TextBox2.Text, "'", " ")
    End Sub
End Class
