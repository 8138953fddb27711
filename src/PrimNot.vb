' Drives a cash-book entry form: handlers look up notes in noteprest by code or by description,
' movement groups in GruppoMov and members in soci, then copy the found fields into shared
' variables and text boxes. Each lookup opens a shared OleDb connection, reads every matching row
' so that the last row's values win, and closes the connection again. Button6 and Button5 keep
' their state in their own captions, flipping between a search or totals view and a reset. The
' checked payment radio button and the search mode are stored in provenienza and Azione before
' controlla_conti runs.
Imports System.Data.OleDb

Partial Public Class PrimNot
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Logo2 As System.Windows.Forms.PictureBox
    Friend WithEvents Logo1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Assegno As System.Windows.Forms.GroupBox
    Friend WithEvents IMPSEL As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents STAMPA As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Bonifico As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents INSNOT As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox


    ''' <summary>
    ''' Sets the form's size and fills the logos and header labels on every load. When Azione is
    ''' LEGGIGR, LEGGINT or EVENTO it stops after the header, so month names, note and group loading
    ''' and the initial list selections are skipped.
    ''' </summary>
    Private Sub PrimNot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        d = Now.Date
        dd = d.Date

        Enabled = True
        Width = 1000
        Height = 700


        ' Dir returns an empty string when the path does not exist, so the bundled logo is the
        ' fallback. Backslashes are swapped for the platform separator before the file is loaded.
        If Dir(cartel) <> "" Then Logo1.Image = Image.FromFile(Replace(cartel, "\", IO.Path.DirectorySeparatorChar)) Else Logo1.Image = My.Resources.LogoCentro
        If Dir(carte1) <> "" Then Logo2.Image = Image.FromFile(Replace(carte1, "\", IO.Path.DirectorySeparatorChar)) Else Logo2.Image = My.Resources.LogoCentro

1:
        Label41.Text = NomeCentro
        Label42.Text = Via_Ce
        Label43.Text = Citta_Ce

        Label76.Text = TipoAssoc

        anno = d.Year


        ' From here on, any runtime error jumps back to label 1, which repeats the header
        ' assignments and then carries on through the rest of the handler.
        On Error GoTo 1

        If Azione = "LEGGIGR" Then Exit Sub
        If Azione = "LEGGINT" Then Exit Sub
        If Azione = "EVENTO" Then Exit Sub

        ' Indexes 1 to 12 match month numbers, so month 3 reads nmese(3) directly; index 0 is not
        ' set here.
        nmese(1) = "Gennaio"
        nmese(2) = "Febbraio"
        nmese(3) = "Marzo"
        nmese(4) = "Aprile"
        nmese(5) = "Maggio"
        nmese(6) = "Giugno"
        nmese(7) = "Luglio"
        nmese(8) = "Agosto"
        nmese(9) = "Settembre"
        nmese(10) = "Ottobre"
        nmese(11) = "Novembre"
        nmese(12) = "Dicembre"

        ' Runs only after the Azione checks, so the three early-exit modes never reach these two
        ' calls.
        LeggeNote()
        leggi_gruppomovimento()

        TextBox40.Text = ""
        TextBox40.Visible = False

        ListBox6.SelectedItem = "ATTIVITA'"
        ListBox7.SelectedItem = "MESE"

        GroupBox6.Visible = False

        Label30.Visible = False

        ' Nothing in this file sets STAMPA.Enabled back to True, so printing stays off while the
        ' form is open.
        If StatoLice = "NOATTIVA" Then  ' Se non e' attivato
            STAMPA.Enabled = False
        End If


    End Sub
    ''' <summary>
    ''' Takes the first four characters of the chosen entry as the note code, so "A123 rent" gives
    ''' "A123", and loads that note from noteprest. If no row matches, NumePre and the other fields
    ''' keep their previous values, and those values reach the text boxes.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        MioDato = ListBox1.SelectedItem

        nnota = Mid(MioDato, 1, 4)

        ListBox1.Visible = False

        Dim comm As OleDb.OleDbCommand
        comm = New OleDb.OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
        comm.Parameters.AddWithValue("?", Trim(nnota))


        Connessione.Open()
        comm.Connection = Connessione
        rst = comm.ExecuteReader()

        While rst.Read()

            NumePre = rst("CodicePrest")
            NotaPre = rst("Notaprest")
            VoceCosti = rst("VoceCostoPrest")
            TipoPre = rst("Movimento")
            CODICE = NumePre

        End While

        Connessione.Close()

        TextBox9.Text = NumePre
        TextBox10.Text = NotaPre


        ComboBox1.Visible = False
        TextBox10.Visible = True

        ' Movimento is compared as a whole here, so only a value of exactly "E" or "U" sets a
        ' direction. Longer codes leave both radio buttons as they were.
        If TipoPre = "E" Then
            RadioButton1.Checked = True
            RadioButton2.Checked = False
        End If
        If TipoPre = "U" Then
            RadioButton2.Checked = True
            RadioButton1.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Looks a note up by its description rather than its code. Besides the code and text, it
    ''' derives the entry or exit direction, a preset payment button for listed codes, and the
    ''' section heading shown in Label28.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Closing first keeps an earlier handler that left the connection open from making the
        ' Open below throw.
        Connessione.Close()

        passag = 0

        MioDato = ComboBox1.SelectedItem

        lungnota = Len(Trim(MioDato))
        nnota = Trim(MioDato)
        ' Apostrophes become spaces before the lookup, so a description containing one matches
        ' only rows stored with a space in that position.
        nnota = Replace(nnota, "'", " ")

        Dim comm As OleDb.OleDbCommand
        comm = New OleDb.OleDbCommand("SELECT * From noteprest Where noteprest.Notaprest=?")
        comm.Parameters.AddWithValue("?", Trim(nnota))

        Connessione.Open()
        comm.Connection = Connessione
        rst = comm.ExecuteReader()

        While rst.Read()

            NumePre = rst("CodicePrest")
            NotaPre = rst("Notaprest")
            VoceCosti = rst("VoceCostoPrest")
            TipoPre = rst("Movimento")
            CODICE = NumePre

            ' passag ends as the number of matching rows. When it is above 1, the fields above
            ' come from the last row read.
            passag = passag + 1

        End While

        Connessione.Close()

        TextBox9.Text = NumePre
        TextBox10.Text = NotaPre

        ComboBox1.Visible = False
        TextBox10.Visible = True

        ' The last character of Movimento gives the direction, e.g. "A12E" has lun = 4 and Mid
        ' gives "E". An empty Movimento, which the insert button allows, reads from 1 and gives
        ' neither (Mid with a start of 0 would raise an ArgumentException).
        lun = Math.Max(Len(TipoPre), 1)

        If Mid(TipoPre, lun, 1) = "E" Then
            RadioButton1.Checked = True
            RadioButton2.Checked = False
        End If
        If Mid(TipoPre, lun, 1) = "U" Then
            RadioButton2.Checked = True
            RadioButton1.Checked = False
        End If


        ' Listed codes preset the payment button: D001 and D002 select RadioButton7, PR01 and PR02
        ' select RadioButton6, and the other listed codes select RadioButton5. Any other code
        ' leaves the current choice unchanged.
        If NumePre = "D001" Or NumePre = "D002" Then RadioButton7.Checked = True
        If NumePre = "PR01" Or NumePre = "PR02" Then RadioButton6.Checked = True
        If NumePre = "U001" Or NumePre = "U002" Then RadioButton5.Checked = True
        If NumePre = "I003" Or NumePre = "0043" Then RadioButton5.Checked = True
        If NumePre = "CC01" Or NumePre = "CC02" Or NumePre = "ST01" Then RadioButton5.Checked = True
        '''''''''''''''''CON LA DESCRIZIONE della cassa

        CodCas = TipoPre
        ' A Movimento longer than one character goes through CodCas to TrovaVoceRendCassa, and
        ' DesCas is shown afterwards. A single letter or an empty value gets the general-support
        ' text instead.
        If Len(CodCas) > 1 Then

            TrovaVoceRendCassa()
            TextBox37.Text = CodCas
            TextBox38.Text = DesCas

        Else
            TextBox37.Text = CodCas
            TextBox38.Text = "Entrate/Uscite di supporto generale"

        End If

        ' The heading joins the direction, taken from the last character, with the section, taken
        ' from the first. "A12E" gives the entry heading for section A. A lone "E" is both first
        ' and last, so it gives "Entrate di supporto generale". A lone "U" matches no section
        ' letter and leaves Label28 unchanged.
        If Mid(TipoPre, lun, 1) = "E" Then

            If Mid(CodCas, 1, 1) = "A" Then Label28.Text = "Entrate da attività di interesse generale"
            If Mid(CodCas, 1, 1) = "B" Then Label28.Text = "Entrate da attività diverse"
            If Mid(CodCas, 1, 1) = "C" Then Label28.Text = "Entrate da attività di raccolta fondi"
            If Mid(CodCas, 1, 1) = "D" Then Label28.Text = "Entrate da attività di finanziarie e patrimoniali"
            If Mid(CodCas, 1, 1) = "E" Then Label28.Text = "Entrate di supporto generale"

        End If
        If Mid(TipoPre, lun, 1) = "U" Then

            If Mid(CodCas, 1, 1) = "A" Then Label28.Text = "Uscite da attività di interesse generale"
            If Mid(CodCas, 1, 1) = "B" Then Label28.Text = "Uscite da attività diverse"
            If Mid(CodCas, 1, 1) = "C" Then Label28.Text = "Uscite da attività di raccolta fondi"
            If Mid(CodCas, 1, 1) = "D" Then Label28.Text = "Uscite da attività di finanziarie e patrimoniali"
            If Mid(CodCas, 1, 1) = "E" Then Label28.Text = "Uscite di supporto generale"

        End If

    End Sub
    Private Sub ComboBox1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Validated

        ListBox1.Visible = False
        ListBox2.Visible = False
        ListBox3.Visible = False

    End Sub
    ''' <summary>
    ''' Uses the text before the first hyphen of the chosen entry as the group description, so "Rent
    ''' - extra" gives "Rent". A description that itself contains a hyphen is cut at that hyphen.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        MioDato = ComboBox2.SelectedItem

        elem = Split(MioDato, "-")
        NumElem = UBound(elem)


        DescrizioneMov = Trim(elem(0))

        Dim comm As OleDb.OleDbCommand
        comm = New OleDb.OleDbCommand("SELECT * From GruppoMov Where GruppoMov.DescrizioneGruppo=?")
        comm.Parameters.AddWithValue("?", DescrizioneMov)

        Connessione.Open()
        comm.Connection = Connessione
        rst = comm.ExecuteReader()

        While rst.Read()

            CodGrupMov = rst("CodiceGruppo")
            DescGrupMov = rst("DescrizioneGruppo")
            ' cgr is incremented here but never reset in this handler, so it keeps counting across
            ' selections.
            cgr = cgr + 1

        End While

        Connessione.Close()


        TextBox15.Text = CodGrupMov
        TextBox16.Text = DescGrupMov
        TextBox16.Visible = True
        ComboBox2.Visible = False


        ' Only group code 074 reveals GroupBox6; choosing another group later does not hide it
        ' here.
        If CodGrupMov = "074" Then GroupBox6.Visible = True


    End Sub
    ''' <summary>
    ''' Finds the member by name through the separate ConnessioneS connection and shows its
    ''' Codicesocio. With several members of the same name the last row wins; with none, TextBox20
    ''' keeps its previous text.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

        nome = ComboBox3.SelectedItem
        ComboBox1.Visible = True
        TextBox1.Visible = True

        ' CInt turns the Enabled flag into -1 for True and 0 for False.
        nm = CInt(TextBox18.Enabled)

        Dim comm As OleDb.OleDbCommand
        comm = New OleDb.OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
        comm.Parameters.AddWithValue("?", nome)

        ConnessioneS.Open()
        comm.Connection = ConnessioneS
        rst = comm.ExecuteReader()

        While rst.Read()
            TextBox20.Text = rst("Codicesocio")
        End While

        ConnessioneS.Close()

    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged

        ' Button7 requires TextBox29 to be filled, so picking a cost item here satisfies that
        ' check.
        TextBox29.Text = ComboBox4.SelectedItem

    End Sub
    ''' <summary>
    ''' Toggles the year view based on CheckBox2. When unchecked, it sets provenienza to ANNO, shows
    ''' the result list, runs controlla_conti and checks the box. When checked, it switches to
    ''' TUTTI, clears the list and hides the results and the print button.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Azione = "VEDIMOVIM"

        ' The caption "*" marks a Button6 search as active. Resetting it to "Selez." makes the
        ' next Button6 press start a new search.
        If Button6.Text = "*" Then Button6.Text = "Selez."


        If CheckBox2.Checked = False Then

            ListBox2.Visible = True
            provenienza = "ANNO"

            CheckBox2.Checked = True
            IMPSEL.Visible = True
            ListBox1.Visible = False
            ListBox3.Visible = False

            led.Show()
            controlla_conti()
            STAMPA.Visible = True

        ElseIf CheckBox2.Checked = True Then

            ListBox2.Visible = False
            provenienza = "TUTTI"

            CheckBox2.Checked = False
            IMPSEL.Visible = False

            ComboBox2.Visible = True

            STAMPA.Visible = False
            ListBox2.Items.Clear()

        End If

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Val reads an empty or non-numeric box as 0, so pressing this on an empty field gives -1.
        TextBox14.Text = Val(TextBox14.Text) - 1

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Same reading as the minus button, so an empty field becomes 1.
        TextBox14.Text = Val(TextBox14.Text) + 1
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        NUOVO()

    End Sub
    ''' <summary>
    ''' The caption holds the state. From "*" it moves to "Control", hides the totals and results,
    ''' and preselects cash. From "Control" it moves to "*", clears RadioButton1 to RadioButton7,
    ''' and shows the ConteggiPrimaN totals for all movements. Any other caption does nothing.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Azione = "PRIMANOTA"

        If CheckBox2.Checked = 1 Then CheckBox2.Checked = False


        If Button5.Text = "*" Then
            Button5.Text = "Control"


            ListBox2.Visible = False
            IMPSEL.Visible = False
            STAMPA.Visible = False
            GroupBox4.Visible = False

            RadioButton3.Checked = True

        ElseIf Button5.Text = "Control" Then

            Button5.Text = "*"

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton5.Checked = False
            RadioButton6.Checked = False
            RadioButton7.Checked = False

            provenienza = "TUTTI"


            ConteggiPrimaN()
            GroupBox4.Visible = True

            ListBox2.Visible = False

            CheckBox2.Checked = True
            ListBox1.Visible = False
            ListBox3.Visible = False
            IMPSEL.Visible = True
            STAMPA.Visible = True

        End If  'If Button5.Text = "*" Then

    End Sub
    ''' <summary>
    ''' From "Selez." it runs a search. The checked payment button becomes provenienza. A filled
    ''' code field selects a search by code; otherwise a non-zero amount selects a search by amount;
    ''' with neither, an entry or exit direction must be checked. Every failed check restores the
    ''' caption and stops before controlla_conti. From "*" it clears the results and calls NUOVO.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click


        If CheckBox2.Checked = 1 Then CheckBox2.Checked = False


        If Button6.Text = "*" Then

            Button6.Text = "Selez."
            ListBox2.Items.Clear()

            ListBox2.Visible = False
            IMPSEL.Visible = False
            STAMPA.Visible = False

            NUOVO()

        Else

            If Button6.Text = "Selez." Then

                Button6.Text = "*"

                provenienza = ""
                ' Each checked button overwrites the one before it, so if buttons in different
                ' groups are both checked, the later one in this order wins.
                If RadioButton3.Checked = True Then provenienza = "Contanti"
                If RadioButton4.Checked = True Then provenienza = "Assegno"
                If RadioButton5.Checked = True Then provenienza = "Bonifico"
                If RadioButton6.Checked = True Then provenienza = "Ritiro CC"
                If RadioButton7.Checked = True Then provenienza = "Vers.Cont."
                If RadioButton8.Checked = True Then provenienza = "Carta Credito"

                If provenienza = "" Then
                    MsgBox("NON E' STATA FATTA NESSUNA SELEZIONE")
                    Button6.Text = "Selez."
                    ListBox2.Visible = False
                    Exit Sub
                End If

                If TextBox9.Text <> "" Then

                    Azione = "RICERCACOD"

                ElseIf Val(TextBox13.Text) <> 0 Then

                    Azione = "RICERCAIMP"

                ElseIf RadioButton1.Checked = False And RadioButton2.Checked = False Then

                    MsgBox("DEVI SELEZIONARE ENTRATE o USCITE")
                    Button6.Text = "Selez."
                    ListBox2.Visible = False
                    Exit Sub

                End If

                led.Show()
                controlla_conti()

                ListBox2.Visible = True

                CheckBox2.Checked = True
                ListBox1.Visible = False
                ListBox3.Visible = False
                IMPSEL.Visible = True
                STAMPA.Visible = True

            End If
            ' The early exits above leave through Exit Sub without reaching this line, and led was
            ' never shown on those paths.
            led.Hide()

        End If

    End Sub
    ''' <summary>
    ''' Saves a new note from the insert panel. Code, cost item and description are required. The
    ''' values go into the shared note fields and the main text boxes before RegistraNote runs, and
    ''' then the panel is cleared and hidden.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click


        If TextBox28.Text = "" Or TextBox29.Text = "" Or TextBox30.Text = "" Then
            risposta = MsgBox("ATTENZIONE !!!  Mancano alcuni dati ", , "CONTROLLO INSERIMENTO")
            Exit Sub
        End If

        NotaPre = TextBox30.Text
        TextBox10.Text = TextBox30.Text

        NumePre = TextBox28.Text
        TextBox9.Text = TextBox28.Text

        VoceCosti = TextBox29.Text
        TipoPre = TextBox31.Text

        RegistraNote()

        TextBox28.Text = ""
        TextBox29.Text = ""
        TextBox30.Text = ""
        TextBox31.Text = ""

        INSNOT.Visible = False
        ListBox3.Visible = False

    End Sub
    Private Sub Button72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button72.Click

        MANUALE.Show()
        MANUALE.Top = 0

        ' Show runs before Inserim_Movim, so the form is already open and placed at the top when
        ' that routine is called.
        MANUALE.Inserim_Movim()

    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        provenienza = "PRIMANOTA"
        ' provenienza is set to PRIMANOTA before inizia runs. This form stays disabled afterwards,
        ' because nothing in this file enables it again.
        InsGruppiSpesa.inizia()
        InsGruppiSpesa.Show()
        Me.Enabled = False

    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        ' inizia is called before Show, so ResocontBanc is prepared before it appears.
        ResocontBanc.inizia()
        ResocontBanc.Show()

    End Sub


End Class
