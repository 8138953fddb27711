' Drives a form that shows figures for a chosen year and month, works out amounts for a chosen
' period, and records a reimbursement for one member. The year and month live in TextBox2 and
' Label5. The arrow buttons change them and call CambiaAnno. Each period choice builds start and
' end date strings in dataini and datafin and then calls CalcolaProvv. Picking a member in
' ComboBox1 fills the member name and code from the soci table and shows SalvaRim; saving goes
' through ScriviRimborsi, VediElenco lists and totals the year's Rimborsi rows, and Button5
' returns the form to its starting view.
Partial Public Class SITUBAR
    Inherits System.Windows.Forms.Form

    Friend WithEvents Bianco As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Logo2 As System.Windows.Forms.PictureBox
    Friend WithEvents Logo1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents VisuRimb As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Spettanze As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents SituFatt As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents VediElenco As System.Windows.Forms.Button
    Friend WithEvents SalvaRim As System.Windows.Forms.Button
    Friend WithEvents Stampa As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Frame22 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Command4 As System.Windows.Forms.Button
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Periodo As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button7 As System.Windows.Forms.Button

    ''' <summary>
    ''' Start and end of the chosen period as text. The quindicina, month and year handlers build
    ''' them as dd/MM/yyyy, while the daily handler passes the text of TextBox30 as it stands; every
    ''' period handler sets both before calling CalcolaProvv.
    ''' </summary>
    Dim dataini, datafin
    ''' <summary>
    ''' nome holds the member picked in ComboBox1 for the soci lookup. PercVec keeps the PercServBar
    ''' value read in Inizio. mese is the month as two digits, so month 3 becomes 03.
    ''' </summary>
    Dim nome, PercVec, mese

    ''' <summary>
    ''' Resets the form to its starting state: it fills the month-name table, shows SituFatt, hides
    ''' the period panels and clears the fields. It then runs the load routines and finally sets
    ''' Azione to CONTROLLO. The year and month boxes are disabled at the end, so only the arrow
    ''' buttons change them.
    ''' </summary>
    Public Sub Inizio()
        TextBox2.Text = d.Year
        Label5.Text = d.Month

        ' Index 0 is left unused so that a month number from 1 to 12 indexes its name directly.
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

        ' Label5 holds the month number as text, which VB converts to the array index, so 3 picks
        ' nmese(3), Marzo.
        TextBox4.Text = nmese(Label5.Text)
        GroupBox1.Text = "Situazione anno " & TextBox2.Text
        GroupBox4.Text = "Situazione mese " & TextBox4.Text

        DateTimePicker1.CustomFormat = "ddd dd MMM"
        DateTimePicker2.CustomFormat = "ddd dd MMM"

        ListBox1.Items.Clear()

        ' TextBox14 starts at 0 here; pulisci1 later empties it, and SalvaRim copies whatever it
        ' holds into InportoNRimb.
        TextBox14.Text = 0

        SituFatt.Visible = True
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        CheckBox1.Visible = False
        Periodo.Visible = True
        Spettanze.Visible = False
        VisuRimb.Visible = False
        Button5.Visible = False

        pulisci()
        ControlloMovimenti()
        Carica_ComboSoci()
        ControlloRimborsi()
        RadioButton6.Checked = False

        ' Only the value NOATTIVA disables printing; any other value leaves Stampa as it was.
        If StatoLice = "NOATTIVA" Then
            Stampa.Enabled = False
        End If

        ' PercVec is taken before any Button6 click, since Button6 overwrites PercServBar with the
        ' typed text.
        PercVec = PercServBar
        ControlloInsoluto()

        Azione = "CONTROLLO"

        TextBox2.Enabled = False
        TextBox4.Enabled = False

    End Sub

    ''' <summary>
    ''' Sizes the form and picks each logo: the stored file path is used only when Dir finds the
    ''' file, otherwise the embedded LogoCentro resource is shown.
    ''' </summary>
    Private Sub SITUBAR_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Width = 1000
        Me.Height = 700

        Dim ua As Integer


        If Dir(cartel) <> "" Then
            ' Backslashes in the stored path are swapped for the platform separator character
            ' before the file is opened.
            Logo1.Image = Image.FromFile(Replace(cartel, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo1.Image = My.Resources.LogoCentro
        End If

        If Dir(carte1) <> "" Then
            Logo2.Image = Image.FromFile(Replace(carte1, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo2.Image = My.Resources.LogoCentro
        End If

        Label8.Text = NomeCentro
        Label6.Text = Via_Ce
        Label2.Text = Citta_Ce
        Bianco.Text = TipoAssoc

        Azione = "INIZIO"

    End Sub

    ''' <summary>
    ''' Handles the first half of the month, days 01 to 15, with the same steps as Spettanze_periodo
    ''' written inline. If TextBox7 is zero or not numeric (Val gives 0), the choice is undone with
    ''' a message and nothing is computed.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton1.Click
        If RadioButton1.Checked = True And Val(TextBox7.Text) = 0 Then
            MsgBox("nessun valore calcolato")
            RadioButton1.Checked = False
            Exit Sub
        End If

        pulisci1()

        RadioButton3.Checked = False
        RadioButton2.Checked = False

        RadioButton5.Checked = False
        RadioButton4.Checked = False

        SituFatt.Visible = False

        Spettanze.Visible = True

        If RadioButton1.Checked = True Then
            CheckBox1.Checked = False
            CheckBox1.Visible = True
        End If

        Azione = "Prima Quindicina"

        Label2.Text = Azione
        Label11.Text = "Prima Quindicina - " & TextBox4.Text & " - " & TextBox2.Text

        TextBox11.Text = TextBox7.Text

        mese = Label5.Text
        ' Pads a one-digit month, so Label5 = 3 gives mese 03 and the range runs from 01/03/yyyy
        ' to 15/03/yyyy.
        If Len(mese) < 2 Then mese = "0" & mese

        Label20.Text = "15/" & mese & "/" & TextBox2.Text

        dataini = "01/" & mese & "/" & TextBox2.Text
        datafin = "15/" & mese & "/" & TextBox2.Text

        CalcolaProvv()

        RadioButton1.Checked = True

        SituFatt.Visible = False

        Button5.Visible = False
        VediElenco.Enabled = False
    End Sub

    ''' <summary>
    ''' Empties the figure boxes and the list of days to deduct, and shows the member combo again
    ''' with no selection. Setting SelectedIndex to -1 can raise SelectedIndexChanged, which the
    ''' handler ignores for negative indices.
    ''' </summary>
    Sub pulisci1()
        TextBox16.Text = ""
        TextBox15.Text = ""
        TextBox14.Text = ""
        TextBox11.Text = ""
        TextBox12.Text = ""
        TextBox13.Text = ""

        ListBox1.Items.Clear()
        TextBox31.Text = ""
        ComboBox1.SelectedIndex = -1 : ComboBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Copies the name and code of the soci row whose NomeSocio equals nome into TextBox16 and
    ''' TextBox15. With several matches the last row read wins; with none, the boxes keep their
    ''' previous text. It then swaps the combo for the name box and shows SalvaRim.
    ''' </summary>
    Sub trovanomesocio()
        Dim comando4 As New OleDb.OleDbCommand


        comando4.CommandText = "SELECT * From soci Where soci.NomeSocio=?"
        ' OleDb parameters are positional, so the single ? takes this value; Convert.ToString
        ' turns a Nothing nome into an empty string.
        comando4.Parameters.AddWithValue("?", Convert.ToString(nome))
        ConnessioneS.Open()
        comando4.Connection = ConnessioneS
        rst1 = comando4.ExecuteReader()

        While rst1.Read
            TextBox16.Text = rst1("NomeSocio")
            TextBox15.Text = rst1("Codicesocio")
        End While

        ConnessioneS.Close()

        ComboBox1.Visible = False
        TextBox16.Visible = True
        SalvaRim.Visible = True

    End Sub

    Private Sub Command1_Click(sender As System.Object, e As System.EventArgs) Handles Command1.Click

        TextBox2.Text = Val(TextBox2.Text) + 1

        ' A year past anno is refused and the box is put back, so stepping forward never goes
        ' beyond anno.
        If Val(TextBox2.Text) > anno Then
            MsgBox("L'ANNO RICHIESTO NON E' NEGLI ARCHIVI ", + MsgBoxStyle.Exclamation, "CONTROLLO ANNO GESTIONE")
            TextBox2.Text = Val(TextBox2.Text) - 1
            Exit Sub
        End If

        GroupBox1.Text = "Situazione anno " & TextBox2.Text

        CambiaAnno()

    End Sub

    ''' <summary>
    ''' Hides rather than closes the form, so its controls keep their state when it is shown again.
    ''' </summary>
    Private Sub USCITA_Click(sender As System.Object, e As System.EventArgs) Handles USCITA.Click
        Paginiz.Show()
        Me.Hide()
    End Sub

    Private Sub Command2_Click(sender As System.Object, e As System.EventArgs) Handles Command2.Click
        TextBox2.Text = Val(TextBox2.Text) - 1
        GroupBox1.Text = "Situazione anno " & TextBox2.Text
        CambiaAnno()
    End Sub

    ''''MESE - / +
    Private Sub Command3_Click(sender As System.Object, e As System.EventArgs) Handles Command3.Click, Command4.Click
        ' Command4 steps the month up and Command3 steps it down, with IIf choosing +1 or -1 from
        ' the sender. A result outside 1 to 12 leaves Label5 unchanged, so stepping past 12 does
        ' not wrap into the next year.
        Dim m As Integer = Val(Label5.Text) + IIf(sender Is Command4, 1, -1)
        If m < 1 Or m > 12 Then Exit Sub
        Label5.Text = m
        CambiaAnno()
    End Sub

    ''''SPETTANZE DELLA SECONDA QUINDICINA, DEL MESE O DELL'ANNO
    Private Sub RadioButton2_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton2.Click, RadioButton4.Click, RadioButton5.Click
        ' Format with 00 pads the month, and DaysInMonth gives the last day. For example, month 2
        ' of a leap year gives 29, so fine begins with 29/02/.
        mese = Format(Val(Label5.Text), "00")
        Dim fine As String = Date.DaysInMonth(Val(TextBox2.Text), Val(Label5.Text)) & "/" & mese & "/" & TextBox2.Text
        ' Each sender maps to one range: RadioButton2 covers day 16 to month end, RadioButton5 the
        ' whole month, and RadioButton4 the whole year. The two month-based ranges reuse fine.
        If sender Is RadioButton2 Then Spettanze_periodo("Seconda Quindicina - " & TextBox4.Text & " - " & TextBox2.Text, "16/" & mese & "/" & TextBox2.Text, fine, sender)
        If sender Is RadioButton5 Then Spettanze_periodo("Mensile - " & TextBox4.Text & " - " & TextBox2.Text, "01/" & mese & "/" & TextBox2.Text, fine, sender)
        If sender Is RadioButton4 Then Spettanze_periodo("Annuale - " & TextBox2.Text, "01/01/" & TextBox2.Text, "31/12/" & TextBox2.Text, sender)
    End Sub

    ''''SPETTANZE GIORNALIERE: IL GIORNO SI SCEGLIE CON DateTimePicker2 O SI SCRIVE IN TextBox30
    Private Sub RadioButton3_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton3.Click
        ' Filling TextBox30 raises TextChanged when its text changes, which runs the daily
        ' calculation at once.
        TextBox30.Visible = True
        DateTimePicker2.Visible = True
        TextBox30.Text = d.Date
    End Sub

    Private Sub DateTimePicker2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        TextBox30.Text = DateTimePicker2.Value.Date
    End Sub

    Private Sub TextBox30_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox30.TextChanged
        ' Text that is not yet a full date is ignored while typing. Once it is a date, the range
        ' starts and ends on that same day.
        If Not IsDate(TextBox30.Text) Then Exit Sub
        Spettanze_periodo("Giornaliero - " & TextBox30.Text, TextBox30.Text, TextBox30.Text, RadioButton3)
    End Sub

    ''' <summary>
    ''' Shared by the second-half, month, year and day choices. It unchecks every other period
    ''' button, clears the fields, switches from SituFatt to the Spettanze panel, stores the bounds
    ''' and calls CalcolaProvv. Azione is the text before the first hyphen, so Mensile - Marzo -
    ''' yyyy gives Mensile.
    ''' </summary>
    Sub Spettanze_periodo(ByVal periodo As String, ByVal ini As String, ByVal fin As String, ByVal scelta As RadioButton)
        For Each rb In {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5}
            If rb IsNot scelta Then rb.Checked = False
        Next
        pulisci1()
        SituFatt.Visible = False
        Spettanze.Visible = True
        CheckBox1.Checked = False
        CheckBox1.Visible = True
        Azione = Trim(Split(periodo, "-")(0))
        Label2.Text = Azione
        Label11.Text = periodo
        ' Label20 shows the last day of the period, as RadioButton1 does with day 15.
        Label20.Text = fin
        dataini = ini
        datafin = fin
        CalcolaProvv()
        ' Listing stays disabled until a reimbursement is saved; SalvaRim_Click enables it again.
        Button5.Visible = False
        VediElenco.Enabled = False
    End Sub

    ''''GIORNI DA DECURTARE: SI SCELGONO CON DateTimePicker1, UN CLIC SULLA LISTA LI TOGLIE
    Private Sub CheckBox1_Click(sender As System.Object, e As System.EventArgs) Handles CheckBox1.Click
        ' DateDecurt follows the check box, so the deduction controls appear only while CheckBox1
        ' is ticked.
        DateDecurt.Visible = CheckBox1.Checked
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Each picked day is stored once as dd/MM/yyyy text. Contains compares strings, so picking
        ' the same day twice adds no second entry, yet CalcolaProvv still runs again.
        TextBox31.Text = Format(DateTimePicker1.Value, "dd/MM/yyyy")
        If Not ListBox1.Items.Contains(TextBox31.Text) Then ListBox1.Items.Add(TextBox31.Text)
        CalcolaProvv()
    End Sub

    Private Sub ListBox1_Click(sender As System.Object, e As System.EventArgs) Handles ListBox1.Click
        ' A click on empty list space gives index -1 and is ignored; otherwise the clicked day is
        ' removed and the figures are recomputed.
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        CalcolaProvv()
    End Sub

    ''''PERCENTUALE DEL SERVIZIO BAR
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' The typed text goes straight into PercServBar and CalcolaProvv runs with it, while
        ' PercVec keeps the value taken in Inizio.
        PercServBar = TextBox12.Text
        CalcolaProvv()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Skips the -1 that arrives when pulisci1 clears the selection.
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        nome = ComboBox1.SelectedItem
        trovanomesocio()
    End Sub

    ''''REGISTRA IL RIMBORSO (RS03) DEL PERIODO AL SOCIO
    Private Sub SalvaRim_Click(sender As System.Object, e As System.EventArgs) Handles SalvaRim.Click
        ' Loads the shared Rimb values before ScriviRimborsi is called: the year from TextBox2,
        ' the amounts from TextBox13 and TextBox14, Label11 as the period text and TextBox15 as
        ' the member code. SalvaRim is hidden afterwards and shown again only by the next member
        ' lookup.
        AnnoRimb = TextBox2.Text
        GiornoRimb = d.Date
        CodiceRimb = "RS03"
        InportoRimb = TextBox13.Text
        InportoNRimb = TextBox14.Text
        PeriodoRimb = Label11.Text
        PeriodoNRimb = "-"
        SocioRimb = TextBox15.Text
        ScriviRimborsi()
        SalvaRim.Visible = False
        Button5.Visible = True
        VediElenco.Enabled = True
        ControlloRimborsi()
    End Sub

    Private Sub Stampa_Click(sender As System.Object, e As System.EventArgs) Handles Stampa.Click
        provenienza = "BAR"
        Stampa_RicRimb()
    End Sub

    ''''ELENCO DEI RIMBORSI DELL'ANNO (RadioButton7) O DEL MESE CORRENTE (RadioButton6)
    Private Sub VediElenco_Click(sender As System.Object, e As System.EventArgs) Handles VediElenco.Click, RadioButton6.Click, RadioButton7.Click
        ' Lists Rimborsi rows whose annorimborso matches the year text. When RadioButton6 is
        ' checked, rows whose giornorimborso month differs from Label5 are skipped. Each line
        ' shows the day, the period, the amount and the member, and tot sums only the amounts of
        ' listed rows.
        Dim tot As Double = 0
        VisuRimb.Visible = True
        VisuRimb.BringToFront()
        SituFatt.Visible = False
        Button5.Visible = True
        ListBox2.Items.Clear()
        ' Closing first lets Open succeed even if the shared connection was left open; Close on an
        ' already closed connection does nothing.
        Connessione.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From Rimborsi Where Rimborsi.annorimborso=?")
        cmd.Parameters.AddWithValue("?", Trim(TextBox2.Text))
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        Do While rst1.Read
            If RadioButton6.Checked And Month(rst1("giornorimborso")) <> Val(Label5.Text) Then Continue Do
            ' Appending 40 spaces and then taking 40 characters gives every period text a fixed
            ' width of 40, padding short texts and cutting long ones.
            ListBox2.Items.Add(rst1("giornorimborso") & " * " & Mid(rst1("periodorimborso") & Space(40), 1, 40) & " * " & rst1("inportorimborso") & " * " & rst1("sociorimborso"))
            tot = tot + rst1("inportorimborso")
        Loop
        Connessione.Close()
        ' The ##,##0.00 pattern shows two decimals with digit grouping, so 1234.5 becomes 1,234.50
        ' under a culture that uses those separators.
        TextBox17.Text = Format(tot, "##,##0.00")
    End Sub

    ''''ANNULLA: TORNA ALLA SITUAZIONE INIZIALE DEL PERIODO
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' Clears both sets of fields, reloads the reimbursements through ControlloRimborsi, and
        ' returns from the period or list panels to SituFatt.
        pulisci1()
        pulisci()
        ControlloRimborsi()
        Spettanze.Visible = False
        VisuRimb.Visible = False
        SituFatt.Visible = True
        Button5.Visible = False
        VediElenco.Enabled = True
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        MANUALE.Show()
        ' Top = 0 puts the manual window at the top edge of the screen before SituazioneBar is
        ' called on it.
        MANUALE.Top = 0
        MANUALE.SituazioneBar()
    End Sub

End Class
