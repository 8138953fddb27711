' Keeps a register of incoming and outgoing protocol entries in the OLE DB table Protocolli,
' grouped by the year in AnnoProt and looked up by NumeroProt. On load the form fills the centre
' labels and logos, clears the fields and calls leggiProtocollo, which counts the year's rows to
' build the next number. Picking a direction in ComboBox1 numbers the new entry, and the Validated
' and SelectedIndexChanged handlers raise the counter inspro, which SALVACLI checks before calling
' sciviprotocollo or modificaprotocollo according to Azione. Entries are listed by year in
' ListBox1 or searched through ComboBox3 in one of four orders; picking one reloads the fields in
' MODIFICA mode and allows opening a PDF named after its number. The handlers share the form
' fields and module-level variables such as Connessione, rst, Azione and NP, and the queries open
' Connessione just around their reads.
Imports System.Data.OleDb
Imports System.IO
Imports System.Diagnostics.Process

Public Class Protocollo

    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Long, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Long) As Long
    ''' <summary>
    ''' inspro counts inputs toward a save, st holds the SituazioneProt of a loaded row, numerox the
    ''' six-character number picked, Destinat the recipient padded for display, and NP the count of
    ''' rows in the current year.
    ''' </summary>
    Dim inspro, st, numerox, Destinat, NP As Object

    Private Sub Protocollo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When provenienza is "COMUNICAZIONE" the whole setup is skipped, so fields, logos and the
        ' counters stay as they are.
        If provenienza = "COMUNICAZIONE" Then
            Exit Sub
        End If
        ' An error while loading a logo jumps to L0, which skips the rest of the logo setup but
        ' still fills labels and fields.
        On Error GoTo L0
        ' d is shared with PulisciText and the event handlers, so it must be set before they run.
        d = Now
        dd = d.Date
        Me.Enabled = True
        Width = 1000
        Height = 700
        If Dir(cartel) <> "" Then
            ' Backslashes in the stored path become the platform separator, so the same setting
            ' works where the separator is "/".
            Logo1.Image = Image.FromFile(Replace(cartel, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo1.Image = My.Resources.LogoCentro
        End If
        If Dir(carte1) <> "" Then
            Logo2.Image = Image.FromFile(Replace(carte1, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo2.Image = My.Resources.LogoCentro
        End If
L0:
        Label41.Text = NomeCentro
        Label42.Text = Via_Ce
        Label43.Text = Citta_Ce
        Label76.Text = TipoAssoc
        ' anno must be set before leggiProtocollo, which takes its third and fourth characters for
        ' the number suffix.
        anno = d.Year
        PulisciText()
        Option1.Checked = False
        Option2.Checked = False
        Option3.Checked = False
        Option4.Checked = False
        Ricerca.Visible = False
        Command1.Visible = False
        ListBox1.BackColor = Color.Yellow
        ' leggiProtocollo filters on TextBox2, which PulisciText has just set to the current year.
        leggiProtocollo()
        If StatoLice = "NOATTIVA" Then
            Stampa.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Counts the rows whose AnnoProt equals TextBox2 into NP, which ComboBox1 later uses for the
    ''' next number; NumerP ends with the number of the last row read. Any error in the read goes to
    ''' L0.
    ''' </summary>
    Sub leggiProtocollo()
        On Error GoTo L0
        Annox = TextBox2.Text
        NumerP = 0
        ' NP is reset so that each call after a save counts the year afresh.
        NP = 0
        Dim cmd As New OleDbCommand("SELECT * From Protocolli Where Protocolli.AnnoProt=?")
        cmd.Parameters.AddWithValue("@AnnoProt", Annox)
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        ' Only the count is used, so with three rows for the year NP = 3 and the next entry is
        ' numbered from 3 + 1.
        While rst.Read()
            NumerP = rst("NumeroProt")
            NP = NP + 1
        End While
        Connessione.Close()
        ' This builds count, dash, last two digits of anno, then left-pads with zeros to six
        ' characters. For example, NP = 7 and anno = 2024 give "7-24", then "007-24"; from 1000
        ' entries the number is already longer and is left as it is.
        TextBox1.Text = Val(NP) & "-" & Mid(anno, 3, 2)
        Do
            If Len(TextBox1.Text) >= 6 Then
                Exit Do
            End If
            TextBox1.Text = "0" & TextBox1.Text
        Loop
        Exit Sub

L0:
        ' Any error in the block lands here and is treated as a missing table; answering Yes calls
        ' CreaTabProtocollo, answering No leaves the number box as PulisciText left it.
        risposta = MsgBox(" La Tabella non esiste.. Vuoi Crearla ?", vbYesNo, "CONTROLLO TABELLA")
        If risposta = MsgBoxResult.Yes Then
            risposta = 0
            MsgBox(" Verrà Creata la tabella Protocolli " & Chr(13) & " all'indirizzo " & Cartella & "", MsgBoxStyle.Exclamation, "CONTROLLO TABELLA")
            CreaTabProtocollo()
        End If
    End Sub
    ''' <summary>
    ''' Resets the form to a blank new entry: inspro back to 0, Azione "NUOVO", year and date from
    ''' d, and the email field, PDF button and print button hidden.
    ''' </summary>
    Sub PulisciText()
        ' Under Mono, clearing Text keeps the old pick, and picking it again would raise no event.
        ComboBox1.SelectedIndex = -1 : ComboBox2.SelectedIndex = -1
        inspro = 0
        ComboBox1.Text = ""
        ComboBox2.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        CheckBox1.Checked = 0
        ' The year put here is what leggiProtocollo, caricaelenco and Carica_Combo filter on.
        TextBox2.Text = d.Year
        Azione = "NUOVO"
        Label10.Text = Azione
        Label8.Visible = False
        TextBox5.Visible = False
        Command1.Visible = False
        Stampa.Visible = False
        TextBox12.Text = d.Date
    End Sub

    ''' <summary>
    ''' Switches from the list to the search panel; Command3 switches back and also empties the
    ''' search results.
    ''' </summary>
    Private Sub CercaInArch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CercaInArch.Click
        ListBox1.Visible = False
        Ricerca.Visible = True
        Command3.Visible = True
        CercaInArch.Visible = False
    End Sub

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        CercaInArch.Visible = True
        Command3.Visible = False
        ListBox1.Visible = True
        Ricerca.Visible = False
        ComboBox3.Items.Clear()
    End Sub

    ''' <summary>
    ''' Numbers a new entry as NP + 1 with the same padding as TextBox1, for example NP = 7 and anno
    ''' = 2024 give "008-24". Each pick adds one to inspro, so picking again counts again.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        MioDato = ComboBox1.SelectedItem
        ' The text is compared after Trim, so both "ENTRATA" and "ENTRATA " match.
        If Trim(MioDato) = "ENTRATA" Then
            TextBox6.Text = Val(NP) + 1 & "-" & Mid(anno, 3, 2)
            Do Until Len(TextBox6.Text) >= 6
                TextBox6.Text = "0" & TextBox6.Text
            Loop
            inspro = inspro + 1
            Label5.Text = "Mittente"
            Label7.Text = "Modalità di Ricez."
        End If
        If Trim(MioDato) = "USCITA" Then
            TextBox6.Text = Val(NP) + 1 & "-" & Mid(anno, 3, 2)
            Do Until Len(TextBox6.Text) >= 6
                TextBox6.Text = "0" & TextBox6.Text
            Loop
            inspro = inspro + 1
            Label5.Text = "Destinatario"
            Label7.Text = "Modalità di Invio"
        End If
        TextBox7.Text = MioDato
    End Sub

    ''' <summary>
    ''' Opens the PDF in CartelProt named after TextBox6, with "/" and "." turned into "-", so
    ''' "008-24" gives "008-24.pdf"; when the file does not exist nothing happens.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        NomeFile = Trim(TextBox6.Text)
        NomeFile = Replace(NomeFile, "/", "-")
        NomeFile = Replace(NomeFile, ".", "-")
        MioFile = CartelProt & NomeFile & ".pdf"
        If Not IO.File.Exists(MioFile) Then
            Exit Sub
        Else
            CreateObject("Shell.Application").ShellExecute(MioFile)
        End If
    End Sub

    ''' <summary>
    ''' List rows start with the six-character NumeroProt, as caricaelenco builds them, so the first
    ''' six characters are the key to look up.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        MioDato = ListBox1.SelectedItem
        numerox = Mid(MioDato, 1, 6)
        Dim cmd As New OleDbCommand("SELECT * From Protocolli Where Protocolli.NumeroProt=?")
        cmd.Parameters.AddWithValue("@NumeroProt", numerox)
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        ' With several matching rows the fields end up holding the last one read.
        While rst.Read()
            TextBox6.Text = rst("NumeroProt")
            TextBox2.Text = rst("AnnoProt")
            st = rst("SituazioneProt")
            TextBox12.Text = rst("DataProt")
            TextBox4.Text = rst("OggettoProt")
            TextBox3.Text = rst("DestinatarioProt")
            ComboBox2.Text = rst("ModalitaInvioProt")
            TextBox5.Text = rst("EmailProt")
        End While
        Connessione.Close()
        ' The stored letter maps back to the ComboBox1 texts, with the trailing space in "ENTRATA
        ' " that SALVACLI compares against.
        If st = "U" Then
            ComboBox1.Text = "USCITA"
        End If
        If st = "E" Then
            ComboBox1.Text = "ENTRATA "
        End If
        ' Setting ComboBox1 can raise its event, which numbers TextBox6 as a new entry; the loaded number is put back.
        TextBox6.Text = numerox
        CheckBox1.Checked = 0
        Command1.Visible = True
        ' inspro is set to 4 so that SALVACLI accepts an update without further edits.
        inspro = 4
        Azione = "MODIFICA"
        Label10.Text = Azione
    End Sub

    ''' <summary>
    ''' Unchecking the other three options makes them exclusive, then ComboBox3 is rebuilt in the
    ''' order the chosen option gives; the three handlers below do the same.
    ''' </summary>
    Private Sub Option1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1.Click
        If Option1.Checked Then
            Option2.Checked = False
            Option3.Checked = False
            Option4.Checked = False
            Carica_Combo()
        End If
    End Sub

    Private Sub Option2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2.Click
        If Option2.Checked Then
            Option1.Checked = False
            Option3.Checked = False
            Option4.Checked = False
            Carica_Combo()
        End If
    End Sub

    Private Sub Option3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option3.Click
        If Option3.Checked Then
            Option2.Checked = False
            Option1.Checked = False
            Option4.Checked = False
            Carica_Combo()
        End If
    End Sub

    Private Sub Option4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option4.Click
        If Option4.Checked Then
            Option2.Checked = False
            Option3.Checked = False
            Option1.Checked = False
            Carica_Combo()
        End If
    End Sub

    Private Sub SALVACLI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SALVACLI.Click
        ' A checked CheckBox1 or fewer than four counted inputs stops the save without a message.
        If CheckBox1.Checked Then
            Exit Sub
        End If
        If Val(inspro) < 4 Then
            Exit Sub
        End If
        ' The fields are copied into the shared variables that the write routines read.
        NProt = TextBox6.Text
        ' The direction shown in ComboBox1, which a choice and a loaded entry both set, is saved;
        ' with none shown the entry is saved without one. "ENTRATA " has a trailing space.
        SProt = ""
        If ComboBox1.Text = "ENTRATA " Then
            SProt = "E"
        End If
        If ComboBox1.Text = "USCITA" Then
            SProt = "U"
        End If
        DProt = TextBox12.Text
        AProt = TextBox2.Text
        DeProt = TextBox3.Text
        OProt = TextBox4.Text
        MIProt = ComboBox2.Text
        EProt = TextBox5.Text
        ' Azione picks insert or update; any other value writes nothing.
        If Azione = "NUOVO" Then
            sciviprotocollo()
        End If
        If Azione = "MODIFICA" Then
            modificaprotocollo()
        End If
        CheckBox1.Checked = 1
        ' After the write the form is reset and the year recounted, so the next new entry gets the
        ' next number.
        PulisciText()
        leggiProtocollo()


    End Sub


    Private Sub TextBox1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Validated
        TextBox1.Text = TextBox1.Text
        ' Each validated leave of TextBox1, TextBox3 or TextBox4 adds one to inspro, and leaving
        ' the same box again counts again.
        inspro = inspro + 1
    End Sub

    Private Sub TextBox3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Validated
        inspro = inspro + 1
        ' Apostrophes are replaced with spaces before the text is stored.
        TextBox3.Text = Replace(TextBox3.Text, "'", " ")
    End Sub

    Private Sub TextBox4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Validated
        inspro = inspro + 1
        TextBox4.Text = Replace(TextBox4.Text, "'", " ")

    End Sub

    Private Sub USCITA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCITA.Click
        On Error GoTo L0
L0:
        ' The menu form is shown and this one only hidden, so its fields and counters stay as they
        ' were.
        Paginiz.Show()
        Hide()
    End Sub

    Private Sub VediElenco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VediElenco.Click
        caricaelenco()
    End Sub
    ''' <summary>
    ''' Lists the year in TextBox2 as rows "NProt - AProt - SProt - DProt - recipient - OProt", with
    ''' the number first so that ListBox1 can read it back. Command4 and Command5 step the year.
    ''' </summary>
    Sub caricaelenco()
        ListBox1.Items.Clear()
        ListBox1.BackColor = Color.White
        Command4.Visible = True
        Command5.Visible = True
        Annox = TextBox2.Text
        Dim cmd As New OleDbCommand("SELECT * From Protocolli Where Protocolli.AnnoProt=?")
        cmd.Parameters.AddWithValue("@AnnoProt", Annox)
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        While rst.Read()
            NProt = rst("NumeroProt")
            AProt = rst("AnnoProt")
            SProt = rst("SituazioneProt")
            DProt = rst("DataProt")
            OProt = rst("OggettoProt")
            DeProt = rst("DestinatarioProt")
            MIProt = rst("ModalitaInvioProt")
            EProt = rst("EmailProt")
            Destinat = DeProt
            ' The recipient is padded or cut to exactly 30 characters so the subject column lines
            ' up: a 12-character name gets 18 spaces, a 40-character one loses its last 10.
            Do While Len(Destinat) < 30
                Destinat = Destinat & " "
            Loop
            If Len(Destinat) > 30 Then
                Destinat = Mid(Destinat, 1, 30)
            End If
            w = NProt & " - " & AProt & " - " & SProt & " - " & DProt & " - " & Destinat & " - " & OProt
            ListBox1.Items.Add(w)
        End While
        Connessione.Close()
        ListBox1.Visible = True
        Command2.Visible = True
        VediElenco.Visible = False
        Stampa.Visible = True
    End Sub
    ''' <summary>
    ''' Fills ComboBox3 with the year's entries keyed by date, number, recipient or subject,
    ''' according to the checked option. Only Option2 puts the number first; the others end with it,
    ''' which ComboBox3's handler relies on.
    ''' </summary>
    Sub Carica_Combo()
        ComboBox3.Items.Clear()
        Annox = TextBox2.Text

        Dim cmd As New OleDbCommand("SELECT * From Protocolli Where Protocolli.AnnoProt=?")
        cmd.Parameters.AddWithValue("@AnnoProt", Annox)

        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        While rst.Read()
            NProt = rst("NumeroProt")
            AProt = rst("AnnoProt")
            SProt = rst("SituazioneProt")
            DProt = rst("DataProt")
            OProt = rst("OggettoProt")
            DeProt = rst("DestinatarioProt")
            MIProt = rst("ModalitaInvioProt")
            EProt = rst("EmailProt")
            Destinat = DeProt
            Do While Len(Destinat) < 30
                Destinat = Destinat & " "
            Loop
            If Len(Destinat) > 30 Then
                Destinat = Mid(Destinat, 1, 30)
            End If
            If Option1.Checked Then
                ComboBox3.Items.Add(DProt & " - " & NProt)
            End If
            If Option2.Checked Then
                ComboBox3.Items.Add(NProt & " - " & DProt)
            End If
            If Option3.Checked Then
                ComboBox3.Items.Add(DeProt & " - " & NProt)
            End If
            If Option4.Checked Then
                ComboBox3.Items.Add(OProt & " - " & NProt)
            End If
        End While
        ComboBox3.Visible = True
        Connessione.Close()
    End Sub


    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        MioDato = ComboBox2.SelectedItem

        ' Only "EMAIL" shows the address field; other picks leave it as it is until PulisciText
        ' hides it.
        If Trim(MioDato) = "EMAIL" Then
            Label8.Visible = True
            TextBox5.Visible = True
        End If
        inspro = inspro + 1
    End Sub

    ''' <summary>
    ''' Takes the number from the start of the item with Option2 and otherwise from its last six
    ''' characters: an item 20 characters long gives Mid from 15, characters 15 to 20. The rest
    ''' loads the entry as the ListBox1 handler does.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        MioDato = ComboBox3.SelectedItem
        Lung = Len(MioDato)
        If Option2.Checked Then
            numerox = Mid(MioDato, 1, 6)
        End If
        If Not Option2.Checked Then
            numerox = Mid(MioDato, Lung - 5, 6)
        End If
        Dim cmd As New OleDbCommand("SELECT * From Protocolli Where Protocolli.NumeroProt=?")
        cmd.Parameters.AddWithValue("@NumeroProt", numerox)
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        While rst.Read()
            TextBox6.Text = rst("NumeroProt")
            TextBox2.Text = rst("AnnoProt")
            st = rst("SituazioneProt")
            TextBox12.Text = rst("DataProt")
            TextBox4.Text = rst("OggettoProt")
            TextBox3.Text = rst("DestinatarioProt")
            ComboBox2.Text = rst("ModalitaInvioProt")
            TextBox5.Text = rst("EmailProt")
        End While
        Connessione.Close()
        If st = "U" Then
            ComboBox1.Text = "USCITA"
        End If
        If st = "E" Then
            ComboBox1.Text = "ENTRATA "
        End If
        ' Setting ComboBox1 can raise its event, which numbers TextBox6 as a new entry; the loaded number is put back.
        TextBox6.Text = numerox
        CheckBox1.Checked = 0
        Command1.Visible = True
        inspro = 4
        Azione = "MODIFICA"
        Label10.Text = Azione
    End Sub

    ''' <summary>
    ''' Builds the same file name as the ListBox1 double-click and opens it through the shell.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        NomeFile = Trim(TextBox6.Text)
        NomeFile = Replace(NomeFile, "/", "-")
        NomeFile = Replace(NomeFile, ".", "-")
        MioFile = CartelProt & NomeFile & ".pdf"
        CreateObject("Shell.Application").ShellExecute(MioFile)
    End Sub

    ''' <summary>
    ''' Leaves the list view, restores the yellow background, resets the form and recounts the year.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        ListBox1.Items.Clear()
        ListBox1.BackColor = Color.Yellow
        Command4.Visible = False
        Command5.Visible = False
        Command2.Visible = False
        Command1.Visible = False
        VediElenco.Visible = True
        PulisciText()
        leggiProtocollo()
    End Sub

    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        ' Steps the listed year back by one, for example 2024 to 2023, and relists; Command4 steps
        ' it forward.
        TextBox2.Text = Val(TextBox2.Text) - 1
        caricaelenco()
    End Sub

    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        TextBox2.Text = Val(TextBox2.Text) + 1
        caricaelenco()
    End Sub

    Private Sub Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modifica.Click
        ' Switches the save to the update path without loading an entry.
        Azione = "MODIFICA"
        Label10.Text = Azione
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' The picked date goes into TextBox12, which SALVACLI saves as DProt.
        TextBox12.Text = CDate(DateTimePicker1.Text)
    End Sub

End Class
