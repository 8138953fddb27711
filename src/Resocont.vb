' A form that builds accounting summaries from the PrimaNota table for one management year, which
' is held as text in TextBox2. Label7.Text holds the report mode. After the year buttons or
' CheckBox1 change something, Label7.Text decides which report routine runs again: resoconto,
' ResocGruppiLineare, resoconto_gruppi or resoconto_mese. The routines share the module-level
' connection Connessione, the readers rst and rst1, and the flags annog, LannoA and provenienza.
' Most queries close Connessione, open it and close it again around their own reader. Because of
' this, cercalanno must run after TextBox2 is set, and annog must be read right after it.
Partial Public Class Resocont
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cancella As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Hidden by iniziacons; PulisciLiguidita runs before every year change and every CheckBox1
    ''' toggle.
    ''' </summary>
    Friend WithEvents Liguidita As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button

    ''' <summary>
    ''' The GRUPPI branch only sets which controls are visible and loads no report here. The CASSA
    ''' branch runs iniziacons before resoconto because iniziacons copies Azione into Label7 and
    ''' sets the year that resoconto uses.
    ''' </summary>
    Private Sub Resocont_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Enabled = True
        Width = 1000
        Height = 700
        Carica_Combo_CodiciCassa()
        ComboBox1.Visible = False
        CheckBox1.Checked = True


        If Azione = "GRUPPI" Then
            Command3.Visible = False
            Command4.Visible = True
            Command5.Visible = False
            Command6.Visible = False
            Command8.Visible = True
            Command11.Visible = True
            CheckBox1.Visible = True

            Label5.Visible = False
            Label8.Visible = False
            CheckBox2.Visible = False
            TextBox18.Visible = False

        End If

        If Azione = "CASSA" Then
            ComboBox2.Visible = True
            TextBox18.Visible = False
            iniziacons()
            resoconto()
        End If

        ' Printing stays disabled while the licence state is "NOATTIVA".
        If STATOLICE = "NOATTIVA" Then
            Me.STAMPA.Enabled = False
        End If

        Led.Hide()
    End Sub
    Public Sub iniziacons()
        Command3.Visible = True
        Command4.Visible = True
        Command5.Visible = False
        Command6.Visible = False
        Command8.Visible = True
        Command9.Visible = False
        Command10.Visible = False
        Command11.Visible = False
        Command14.Visible = False
        CheckBox1.Visible = True
        Label5.Visible = True
        Label8.Visible = True
        Label6.Visible = True
        Label4.Visible = False
        Liguidita.Visible = False
        ComboBox2.Visible = True
        TextBox18.Visible = False
        ' Label7.Text is the mode key. CambiaannoMeno, CambiaannoPiu and CheckBox1_Click test it
        ' to choose which report to rebuild.
        Label7.Text = Azione
        TextBox2.Text = d.Year
        If TextBox2.Text <> d.Year Then Me.Chiudigestione.Visible = True
        cercalanno()
        ' The current year is never archived, even while it has no movements yet.
        If annog = "KO" And TextBox2.Text <> CStr(d.Year) Then
            ' "SI" marks a past year for which cercalanno found no PrimaNota rows.
            LannoA = "SI"
        Else
            LannoA = "NO"
        End If
        Chiudigestione.Visible = True
        Label6.Visible = True
        RifAnno.Visible = True
        CheckBox1.Visible = True
        CheckBox1.Checked = True
        Datario.Visible = False
        ListBox1.Visible = True
        ListBox2.Visible = False
        ListBox3.Visible = False
        ' "GENERALE" lets CambiaannoMeno refresh the report; "MOVIMESE" makes it skip the refresh.
        provenienza = "GENERALE"
    End Sub

    ''''TROVA L'ANNO CORRISPONDENTE
    Public Sub cercalanno()
        ' Opening an OleDbConnection that is already open throws, so the connection is closed
        ' first in case a caller left it open.
        Connessione.Close()
        ' Every year lookup also resets Mese to the current month.
        Mese.Text = d.Month
        Dim StringaSQL As String
        ' annog starts at "KO" so that a year with no rows stays "KO". The loop sets "OK" and
        ' stops at the first row whose year matches.
        annog = "KO"

        AnnoR = TextBox2.Text
        StringaSQL = "SELECT * From PrimaNota Where PrimaNota.AnnoGestione=?"
        Dim mcommand As New OleDb.OleDbCommand(StringaSQL)
        mcommand.Parameters.AddWithValue("?", CStr(AnnoR))
        Connessione.Open()
        mcommand.Connection = Connessione
        rst = mcommand.ExecuteReader()
        While rst.Read
            AnnoGest = rst("AnnoGestione")
            If AnnoGest = TextBox2.Text Then
                annog = "OK"
                Exit While
            End If

        End While
        Connessione.Close()


    End Sub

    '''''CERCO MASSIMO NUMERO RECORD DEL GIORNO SELEZIONATO PER CANCELLARE RECORD --KZ
    Public Sub cercamovimentogiorno()

        ' kz starts at 1, so the first id goes into NumeroDaCanc(1). After the loop kz is one past
        ' the last slot filled: three matching rows fill slots 1 to 3 and leave kz at 4.
        kz = 1
        Dim StringaSQL1 As String
        StringaSQL1 = "SELECT * From PrimaNota Where PrimaNota.CodiceSocioMov=? and PrimaNota.datamov=? and PrimaNota.Movimento=? and PrimaNota.CodiceGruppo=?"
        Dim mcommand As New OleDb.OleDbCommand(StringaSQL1)
        mcommand.Parameters.AddWithValue("?", Trim(Socio))
        mcommand.Parameters.AddWithValue("?", Trim(datacontrll))
        mcommand.Parameters.AddWithValue("?", CStr(cmov))
        mcommand.Parameters.AddWithValue("?", CStr(ngruppo))

        ' Unlike cercalanno, this routine does not close the connection first, so the caller must
        ' leave it closed.
        Connessione.Open()
        mcommand.Connection = Connessione
        rst = mcommand.ExecuteReader()
        While rst.Read
            NumRecord = rst("numeromov")
            NumeroDaCanc(kz) = NumRecord

            kz = kz + 1
        End While
        Connessione.Close()
    End Sub
    '''''CAMBIO ANNO CON PULSANTE MENO
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        CambiaannoMeno()


    End Sub

    '''''CAMBIO ANNO CON PULSANTE MENO
    Public Sub CambiaannoMeno()
        PulisciLiguidita()
        ' The year text is changed by implicit numeric conversion, and the list is cleared before
        ' the new year is checked.
        TextBox2.Text = TextBox2.Text - 1
        ListBox1.Items.Clear()
        ' This branch is reached only if the text stood above the current year, which
        ' CambiaannoPiu does not allow. The current year never goes through cercalanno and is
        ' never flagged as archived.
        If Val(TextBox2.Text) = d.Year Then
            LannoA = "NO"
            TextBox2.Text = d.Year
        Else
            cercalanno()
            If annog = "KO" Then
                LannoA = "SI"
            Else
                LannoA = "NO"
            End If
            ' The stop applies only at exactly five years back. With current year Y, stepping to
            ' Y-5 when it has no rows shows the message and restores Y-4. If Y-5 has rows, a step
            ' to an empty Y-6 is accepted with LannoA set to "SI".
            If annog = "KO" And Val(TextBox2.Text) = d.Year - 5 Then
                MsgBox("L'ANNO RICHIESTO NON E' NEGLI ARCHIVI ", MsgBoxStyle.Exclamation, "CONTROLLO ANNO GESTIONE")
                TextBox2.Text = TextBox2.Text + 1
                Exit Sub
            End If
        End If
        ' When called from the monthly-movements view, only the year and the flags change and no
        ' report is rebuilt.
        If provenienza = "MOVIMESE" Then
            GoTo uscirizz
        End If
        If Label7.Text = "CASSA" Or Label7.Text = "VOCE" Then
            resoconto()
        End If
        If Label7.Text = "GRUPPI" Then
            ResocGruppiLineare()
        End If
        If Label7.Text = "GRUPPI-Movimenti" Or Label7.Text = "SINGOLO GRUPPO" Then
            resoconto_gruppi()
        End If
        If Label7.Text = "MENSILE" Or Label7.Text = "MENSILE-MovMese" Then
            resoconto_mese()
        End If


uscirizz:
    End Sub

    ''''''CAMBIO ANNO + CON PULSANTE PIU
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click

        CambiaannoPiu()


    End Sub


    ''''''CAMBIO ANNO + CON PULSANTE PIU
    Public Sub CambiaannoPiu()

        PulisciLiguidita()
        TextBox2.Text = TextBox2.Text + 1
        ListBox1.Items.Clear()
        ' The text is already incremented at this point. Going past the current year resets it to
        ' the current year and exits without refreshing the report.
        If Val(TextBox2.Text) > d.Year Then
            MsgBox("L'ANNO RICHIESTO NON E' ANCORA APERTO ", MsgBoxStyle.Exclamation, "CONTROLLO ANNO GESTIONE")
            TextBox2.Text = d.Year
            Exit Sub
        Else

            If Val(TextBox2.Text) = d.Year Then
                LannoA = "NO"
                TextBox2.Text = d.Year

            Else
                cercalanno()

                If annog = "KO" Then
                    LannoA = "SI"
                Else
                    LannoA = "NO"
                End If
            End If

            If Label7.Text = "CASSA" Or Label7.Text = "VOCE" Then
                resoconto()
            End If

            If Label7.Text = "GRUPPI" Then
                ResocGruppiLineare()
            End If
            If Label7.Text = "GRUPPI-Movimenti" Or Label7.Text = "SINGOLO GRUPPO" Then
                resoconto_gruppi()
            End If
            ' Here only "MENSILE" triggers the monthly report, whereas CambiaannoMeno also
            ' refreshes "MENSILE-MovMese".
            If Label7.Text = "MENSILE" Then
                resoconto_mese()


            End If
        End If
    End Sub
    ''''VISUALIZZA DATA INVECE DI ID MOVIMENTO
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        ' Label6 and Label4 are the column headers for the two display forms. The report is
        ' rebuilt so that its rows match the header now shown.
        PulisciLiguidita()
        If CheckBox1.Checked = True Then
            Label4.Visible = False
            Label6.Visible = True
        End If

        If CheckBox1.Checked = False Then
            Label4.Visible = True
            Label6.Visible = False
        End If

        If Label7.Text = "CASSA" Or Label7.Text = "VOCE" Then
            resoconto()
        End If
        If Label7.Text = "MENSILE" Then
            resoconto_mese()


        End If

    End Sub

    Private Sub USCITA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCITA.Click

        ' Clearing provenienza keeps a "MOVIMESE" origin from carrying over to the next time the
        ' form is opened.
        provenienza = ""
        Paginiz.Show()

        Me.Close()

    End Sub




    ''' <summary>
    ''' Unchecks the three choice buttons and hides the SCEGLI panel so that no earlier choice stays
    ''' selected.
    ''' </summary>
    Public Sub cancella_scelta()
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
        SCEGLI.Visible = False
    End Sub
    ''''RESOCONTO RICAVI PER UNA CASSA DI UN MESE IN TUTTI I GIORNI
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click

        ' The click also fires when the button is already checked; the test only stops the work
        ' when it is unchecked.
        If RadioButton7.Checked = True Then

            ListBox2.Items.Clear()

            ListBox2.Visible = False
            RadioButton2.Checked = False
            RadioButton1.Checked = False
            RadioButton3.Checked = False

            MovimentiMese()


        End If

    End Sub


    ''''''MOVIMENTI GIORNO PREC
    Private Sub Command12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command12.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
        ListBox3.Items.Clear()
        ListBox3.Visible = False
        Command9.Visible = False
        ' Dtex is parsed from the date text, so TextBox5 must hold a valid date. The shifted date
        ' is written back before MovGiorno reads it.
        Dtex = TextBox5.Text
        TextBox5.Text = Dtex.AddDays(-1)
        SCEGLI.Visible = False
        MovGiorno()
    End Sub

    ''''''MOVIMENTI GIORNO SUCC
    Private Sub Command13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command13.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
        ListBox3.Items.Clear()
        ListBox3.Visible = False
        Command9.Visible = False
        Dtex = TextBox5.Text
        TextBox5.Text = Dtex.AddDays(1)
        SCEGLI.Visible = False
        MovGiorno()
    End Sub


    ''''VISUALIZZA MOVIMENTO SINGOLO CON DETTAGLIO
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton1.Click
        ' Ignores clicks that leave the button unchecked.
        If RadioButton1.Checked = False Then Exit Sub

        ListBox2.Items.Clear()

        ListBox2.Visible = False

        ' ListBox2 has already been cleared, so with no Azione the detail list stays empty and
        ' hidden.
        If Azione = "" Then Exit Sub
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton7.Checked = False
        ' Groups show their yearly movements here; every other mode goes to the monthly view.
        If Azione = "GRUPPI" Then

            dettagli_movimenti()

        Else

            MovimentiMese()
        End If


    End Sub

    ''''MOVIMENTI DEL GRUPPO SCELTO (vocex "codice - descrizione") NELL'ANNO
    Sub dettagli_movimenti()
        ListBox2.Items.Clear()
        ' The list is sized and placed over the report area, and its first line is the group label
        ' itself.
        ListBox2.Width = 660
        ListBox2.Height = 370
        ListBox2.Location = New System.Drawing.Point(240, 40)
        ListBox2.Visible = True
        ListBox2.Items.Add(vocex)
        Connessione.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.CodiceGruppo=? and PrimaNota.AnnoGestione=?")
        ' The group code is the first three characters of vocex, trimmed: "12 - Name" gives "12",
        ' and "012 - Name" gives "012".
        cmd.Parameters.AddWithValue("?", Trim(Mid(vocex, 1, 3)))
        cmd.Parameters.AddWithValue("?", Trim(TextBox2.Text))
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        While rst1.Read
            ' MotivoMov is padded with spaces and cut to 40 characters, and DocumentoMov to 12, so
            ' the columns line up. For example, a seven-letter reason is followed by 33 spaces
            ' before the next separator.
            w = rst1("DataMov") & " | " & rst1("Movimento") & " | " & Mid(rst1("MotivoMov") & Space(40), 1, 40) & " | " & Mid(rst1("DocumentoMov") & Space(12), 1, 12) & " | " & rst1("TipoMov") & " | " & rst1("ImportoMov")
            ListBox2.Items.Add(w)
        End While
        Connessione.Close()
    End Sub

End Class
