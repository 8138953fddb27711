' Event handlers for the form cover operator login, the member search panel, the birthday letters
' views and the print choice. They work through shared form-level state: the AttivoFlagN values
' gate each action, provenienza is assigned just before calling controllo_compleanni and
' Stampa_ListaSoci, and gin/men/anna serve as scratch date parts. VediLettCompleanni fills
' Riordin.ListBox1 as a staging list, with the print date first in year/month/day form. It then
' reads that list back, using the row count in Riordin.TextBox1, to build the visible ListBox1.
' Layout changes are made by toggling visibility, positions and sizes, so each mode handler has to
' undo what the others set.
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing
Imports System.Globalization.CultureInfo
Partial Public Class Paginiz
    Inherits System.Windows.Forms.Form

    Private Sub Button61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button61.Click
        ' If either field is empty, NoOperatore is called and the cursor returns to TextBox16;
        ' only when both are filled does LoginUtente run.
        If TextBox16.Text = "" Or TextBox15.Text = "" Then
            NoOperatore()
            TextBox16.Focus()
        Else
            LoginUtente()
        End If
    End Sub

    Private Sub Button60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button60.Click
        ' Clears both login fields and hides this button; TextBox16_Validated shows it again once
        ' an operator name has been entered.
        TextBox16.Text = ""
        TextBox15.Text = ""
        Button60.Visible = False
    End Sub

    Private Sub TextBox16_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.Validated
        ' The operator text is upper-cased when focus leaves the box, so "mario" is stored as
        ' "MARIO" before LoginUtente reads it.
        TextBox16.Text = UCase(TextBox16.Text)
        Button60.Visible = True
    End Sub

#Region "------------ SEZIONE RICERCHE SOCIO------------"
    Private Sub Ricerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ricerca.Click
        ' Opening the search panel needs AttivoFlag14 to be exactly "SI"; any other value,
        ' including an empty one, stops here.
        If AttivoFlag14 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        ' These six controls stay disabled while the search panel is open; FineRic_Click
        ' re-enables the same six, so a control added here must also be added there.
        MENUPrincipale.Enabled = False
        Button1.Enabled = False
        GestAttivita.Enabled = False
        EventiSTRA.Enabled = False
        RinnovoTess.Enabled = False
        Statistiche.Enabled = False
        Compleanni.Visible = False
        Cercasoci.Visible = True
        Ricerca.Visible = False
        FineRic.Visible = True
        TextBox9.Text = ""
        ' Width is restored to 3960 here; the radio handlers below narrow it to 273 or 98
        ' depending on the search type.
        TextBox9.Width = 3960
        TextBox9.Visible = False
        Label74.Visible = False
        TextBox11.Visible = False
        OP_SCELTA.Visible = True
        OP_STAMPA.Visible = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
        ListBox3.Items.Clear()
    End Sub

    Private Sub FineRic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FineRic.Click
        ' Undoes Ricerca_Click: hides the search panel, clears its list, label and text, and
        ' resets the search-type radio buttons.
        Compleanni.Visible = True
        Cercasoci.Visible = False
        Ricerca.Visible = True
        FineRic.Visible = False
        ListBox3.Items.Clear()
        Label70.Text = ""
        TextBox9.Text = ""
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        TextBox9.Text = ""
        TextBox9.Width = 3960
        Label74.Visible = False
        TextBox11.Visible = False
        OP_SCELTA.Visible = True
        OP_STAMPA.Visible = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
        ListBox3.Items.Clear()
        MENUPrincipale.Enabled = True
        Button1.Enabled = True
        GestAttivita.Enabled = True
        EventiSTRA.Enabled = True
        RinnovoTess.Enabled = True
        Statistiche.Enabled = True
    End Sub
#End Region

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        ' The current time is stored in d before the permission checks, so it is set even when the
        ' user is refused.
        d = Now
        ' Viewing sent letters needs both AttivoFlag1 and AttivoFlag13 set to "SI".
        If AttivoFlag1 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        If AttivoFlag13 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        TextBox3.Visible = False
        TextBox4.Visible = True
        Button40.Visible = True
        Button41.Visible = True
        Label53.Text = ""
        Label54.Text = ""
        TITOLO.Text = " Lettere Inviate "
        ' Widens the Compleanni panel and ListBox1 to fit the longer rows built by
        ' VediLettCompleanni; Button38_Click shrinks them back.
        TITOLO.Location = New Point(368, 8)
        Compleanni.Location = New Point(7, 140)
        Compleanni.Size = New Point(965, 320)
        ListBox1.Location = New Point(6, 49)
        ListBox1.Size = New Point(951, 164)
        Label53.Visible = False
        Label54.Visible = False
        Button38.Visible = True
        label28.Visible = False
        Label29.Visible = False
        Label30.Visible = False
        Label31.Visible = False
        Label32.Visible = False
        Label33.Visible = False
        Tessera.Visible = False
        Label35.Visible = True
        Label36.Visible = True
        Label37.Visible = True
        Label38.Visible = True
        Label39.Visible = True
        Label40.Visible = True
        Stampa.Visible = False
        ComplGiorno.Visible = False
        Button37.Visible = False
        Button35.Visible = False
        MenuI = "Lettere Inviate"
        ' Both the staging list and the visible list are emptied before VediLettCompleanni refills
        ' them.
        Riordin.ListBox1.Items.Clear()
        ListBox1.Items.Clear()
        VediLettCompleanni()
    End Sub

    ''' <summary>
    ''' Builds the list of birthday letters for the year typed in TextBox4 in two passes. The first
    ''' pass writes padded rows into Riordin.ListBox1 and counts them in Riordin.TextBox1. The
    ''' second pass reads that count back and reformats each staged row into ListBox1.
    ''' </summary>
    Public Sub VediLettCompleanni()
        gin = ""
        men = ""
        anna = ""
        RigA = 0
        Dim i As Object
        Riordin.ListBox1.Items.Clear()
        Dip = 1
        rg = 0
        Riordin.TextBox1.Text = 0
        anno = TextBox4.Text
        ' The connection is closed before being opened, because OleDbConnection.Open throws if the
        ' connection is already open from an earlier call.
        ConnessioneS.Close()
        ' OleDb binds "?" placeholders by position, so the "@anno" name does not matter; only the
        ' order of AddWithValue calls does.
        Dim cmdC As New OleDbCommand("SELECT * From compleanni Where  compleanni.annocompleanno=?")
        cmdC.Parameters.AddWithValue("@anno", anno)
        ConnessioneS.Open()
        cmdC.Connection = ConnessioneS
        rst = cmdC.ExecuteReader()
        ' When CheckBox5 is ticked, this loop is skipped and cercaletterainviata is called below
        ' instead, so that call must leave its rows and count in Riordin.ListBox1 and
        ' Riordin.TextBox1.
        If CheckBox5.Checked = False Then
            Do While rst.Read
                NumSoc = rst.Item("NumeroSocioCom")
                AnnoCompl = rst.Item("AnnoCompleanno")
                DataStamp = rst.Item("DataStampaLett")
                ' Compares the year numerically with Val, so a stored "2024" and typed "2024 "
                ' both give 2024.
                If Val(AnnoCompl) = Val(TextBox4.Text) Then
                    Dim cmdC2 As New OleDbCommand("SELECT * From soci Where soci.CodiceSocio=?")
                    cmdC2.Parameters.AddWithValue("@codice", Trim(NumSoc))
                    cmdC2.Connection = ConnessioneS
                    rst1 = cmdC2.ExecuteReader()
                    Do While rst1.Read
                        NTess = rst1.Item("CodiceSocio")
                        nomeCL = rst1.Item("NomeSocio")
                        viaCL = rst1.Item("ViaSocio")
                        capcli = rst1.Item("CapSocio")
                        cittaCL = rst1.Item("CittaSocio")
                        provcli = rst1.Item("ProvinciaSocio")
                        CodFisCli = rst1.Item("CodFisSocio")
                        datnasccli = rst1.Item("DataNascita")
                        ' Members whose CapSocio differs from cap_Ce jump to tappo at the bottom
                        ' of the inner loop, so they are neither listed nor counted.
                        If capcli <> cap_Ce Then
                            GoTo tappo
                        End If
                        gin = ""
                        men = ""
                        anna = ""
                        ' The birth date is split only for real names; for a name of "-" the parts
                        ' stay empty, and the padding below turns them into "00/00/".
                        If Trim(nomeCL) <> "-" Then
                            ' Assumes DataNascita reads as dd/mm/yyyy text, taking characters 1-2,
                            ' 4-5 and 7-10.
                            gin = Mid(datnasccli, 1, 2)
                            men = Mid(datnasccli, 4, 2)
                            anna = Mid(datnasccli, 7, 4)

                        End If

                        ' Left-pads with zeros to two digits, for example "5" becomes "05".
                        While Len(Trim(gin)) < 2
                            gin = "0" & gin
                        End While
                        While Len(Trim(men)) < 2
                            men = "0" & men
                        End While
                        datanasci = gin & "/" & men & "/" & anna
                        ' Right-pads the name to 25 characters and the street and city to 24, so
                        ' the staged columns line up.
                        While Len(nomeCL) < 25
                            nomeCL = nomeCL & " "
                        End While
                        While Len(viaCL) < 24
                            viaCL = viaCL & " "
                        End While
                        While Len(cittaCL) < 24
                            cittaCL = cittaCL & " "
                        End While
                        Dim dl As Date = DataStamp
                        gin = dl.Day
                        men = dl.Month
                        anna = dl.Year
                        While Len(Trim(gin)) < 2
                            gin = "0" & gin
                        End While
                        While Len(Trim(men)) < 2
                            men = "0" & men
                        End While
                        ' The print date goes first as year/month/day; for example, 7 March 2024
                        ' becomes "2024/03/07". The second pass reads it back by fixed character
                        ' positions.
                        DaStamp = anna & "/" & men & "/" & gin
                        'scrivo elenco
                        Riordin.ListBox1.Items.Add(DaStamp & " | " & nomeCL & " | " & viaCL & " | " & NTess & " | " & capcli & " | " & cittaCL & " | " & datanasci)
                        ' rg is mirrored into Riordin.TextBox1 after every row because the second
                        ' pass takes its loop count from that text box, not from rg.
                        rg = rg + 1
                        Riordin.TextBox1.Text = rg
tappo:
                    Loop
                End If
            Loop
        End If

        If CheckBox5.Checked = True Then
            cercaletterainviata()
        End If
        ' If no rows were staged, Dip is 0 and the For loop below does nothing, leaving ListBox1
        ' empty and TextBox2 at 0.
        Dip = Val(Riordin.TextBox1.Text)
        ListBox1.Items.Clear()
        For i = 1 To Dip
            ' List items are zero-based, so row i of 1..Dip is item i-1.
            MioDato = Riordin.ListBox1.Items(i - 1)
            ' Fields are split on "|", and the surrounding spaces stay in each piece. A name or
            ' street containing "|" would shift every later field.
            elem = Split(MioDato, "|")
            NumElem = UBound(elem)
            DaMovi = Trim(elem(0))
            ' Reverses the staged date by position: "2024/03/07" gives day "07" from 9-10, month
            ' "03" from 6-7 and year "2024" from 1-4, so DaMov is "07/03/2024".
            gin = Mid(DaMovi, 9, 2)
            men = Mid(DaMovi, 6, 2)
            anna = Mid(DaMovi, 1, 4)
            DaMov = gin & "/" & men & "/" & anna
            nomeCL = elem(1)
            ' The name is padded to 30 but cut to 24 when the row is built, so long names are
            ' truncated.
            While Len(nomeCL) < 30
                nomeCL = nomeCL & " "
            End While
            viaCL = elem(2)
            ' Street and city are left-padded, which right-aligns them within their columns.
            While Len(viaCL) < 24
                viaCL = " " & viaCL
            End While
            NTess = Trim(elem(3))
            capcli = Trim(elem(4))
            cittaCL = elem(5)
            While Len(cittaCL) < 24
                cittaCL = " " & cittaCL
            End While
            datanasci = elem(6)
            ' Visible row order: name, street, card number, CAP, city cut to 20 characters, letter
            ' print date, birth date.
            w = Mid(nomeCL, 1, 24) & " | " & Mid(viaCL, 1, 24) & " | " & NTess & " | " & capcli & " | " & Mid(cittaCL, 1, 20) & " | " & DaMov & " | " & datanasci
            ListBox1.Items.Add(w)
            RigA = RigA + 1
        Next i
        TextBox2.Text = RigA
        ' The connection is closed at the end; the next call closes it again before reopening.
        ConnessioneS.Close()
    End Sub

    ''' <summary>
    ''' Returns from the sent-letters view to the narrower "Prossimi Compleanni" layout and reruns
    ''' controllo_compleanni with provenienza cleared.
    ''' </summary>
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        If AttivoFlag1 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Stampa.Visible = True
        TITOLO.Text = " Prossimi Compleanni "
        TITOLO.Location = New Point(15, 4)
        Compleanni.Location = New Point(605, 140)
        Compleanni.Size = New Point(367, 320)
        ListBox1.Location = New Point(14, 47)
        ListBox1.Size = New Point(328, 164)
        Label36.Visible = False
        TextBox4.Visible = False
        Button40.Visible = False
        Button41.Visible = False
        Button35.Visible = False
        ComplGiorno.Visible = True
        provenienza = ""
        controllo_compleanni()
        Button37.Visible = True
        Label36.Visible = True
        Label37.Visible = True
        TextBox2.Visible = False
        Label53.Visible = True
        Label54.Visible = True
        TextBox3.Visible = True
    End Sub

    Private Sub Button70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button70.Click

    End Sub
    Private Sub Button73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button73.Click

    End Sub
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged


    End Sub
    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged

    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        If AttivoFlag1 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        ' Any runtime error after this point jumps to the empty errore label, so the handler just
        ' ends. For example, Image.FromFile throws when IconaBase.jpg is missing.
        On Error GoTo errore

        Button35.Visible = False
        ComplGiorno.Visible = True
        Stampa.Visible = True
        Button37.Visible = True
        provenienza = ""
        TITOLO.Text = "Prossimi Compleanni"
        controllo_compleanni()
        ' Backslashes in the logo path are replaced with the platform directory separator before
        ' the file is loaded.
        Logo3.Image = Image.FromFile(Replace(cartelloghi & "\IconaBase.jpg", "\", IO.Path.DirectorySeparatorChar))
        Exit Sub
errore:

    End Sub

    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click
        ' Printing needs both AttivoFlag6 and AttivoFlag13 set to "SI".
        If AttivoFlag6 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        If AttivoFlag13 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        ' Yes prints letters, No prints the list and returns, and Cancel returns without printing.
        risposta = MsgBox("SCEGLI L'OPTIONE" & Chr(13) & " (Si) per Stampare le lettere " & Chr(13) & " (NO) per stampare l'elenco " & Chr(13) & " ANNULLA per uscire ", vbYesNoCancel, "SCELTA STAMPE")
        ' Yes falls through to the title check below.
        If risposta = MsgBoxResult.Cancel Then
            Exit Sub
        ElseIf risposta = MsgBoxResult.Yes Then

        ElseIf risposta = MsgBoxResult.No Then
            'stampo l'elenco
            stampaelencocompl()
            Exit Sub
        End If
        ' Trim is needed because the titles are set with surrounding spaces: " Lettere Inviate "
        ' trims to a match. " Compleanni di OGGI" matches neither branch, but Stampa is hidden in
        ' that mode.
        If Trim(TITOLO.Text) = "Lettere Inviate" Then
            stampalettera()
        ElseIf Trim(TITOLO.Text) = "Prossimi Compleanni" Then
            stampalettere()
        End If
    End Sub

    Private Sub ComplGiorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComplGiorno.Click
        ' Switches to today's-birthdays mode: provenienza becomes "GIORNALIERO" before
        ' controllo_compleanni, and Button35 is shown to return to the upcoming list.
        TITOLO.Text = " Compleanni di OGGI"
        Button35.Visible = True
        Button37.Visible = False
        ComplGiorno.Visible = False
        Stampa.Visible = False
        ListBox1.Items.Clear()
        provenienza = "GIORNALIERO"
        controllo_compleanni()
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        ' GestNSoci.inizia is called before Show, so the other form is prepared before it appears.
        GestNSoci.inizia()
        GestNSoci.Show()
    End Sub

    Public Sub stampaelencocompl()
        ' provenienza is set to "COMPLEANNI" just before Stampa_ListaSoci is called.
        provenienza = "COMPLEANNI"
        Stampa_ListaSoci()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' The search-type buttons are cleared by hand. Unchecking one raises its own
        ' CheckedChanged, which rewrites Label70 and TextBox9 first; this handler then finishes
        ' and its settings are the ones left.
        If RadioButton1.Checked = True Then
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
        End If
        Label70.Text = "RICERCA PER VIA DI RESIDENZA ( Non scrivere Via )"
        TextBox9.Text = ""
        ' A width of 273 suits a street name; RadioButton3 and RadioButton8 set 98 instead.
        TextBox9.Width = 273
        TextBox9.Visible = True
        OP_SCELTA.Visible = False
        OP_STAMPA.Visible = False
        ListBox3.Items.Clear()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            RadioButton1.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
        End If
        Label70.Text = "RICERCA PER CITTA' DI RESIDENZA"
        TextBox9.Text = ""
        TextBox9.Width = 273
        TextBox9.Visible = True
        OP_SCELTA.Visible = False
        OP_STAMPA.Visible = False
        ListBox3.Items.Clear()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton4.Checked = False
        End If
        ' An age search also checks RadioButton5, whose CheckedChanged handler does nothing.
        RadioButton5.Checked = True
        Label70.Text = "RICERCA PER ETA'( si può inserire '> o < o =' )"
        OP_SCELTA.Visible = False
        ComboBox1.Visible = False
        TextBox9.Text = ""
        TextBox9.Width = 98
        TextBox9.Visible = True
        ListBox3.Items.Clear()
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton1.Checked = False
        End If
        ' Registry-status search uses ComboBox2 instead of TextBox9, which is hidden.
        ComboBox1.Visible = False
        ComboBox2.Visible = True
        Label70.Text = "RICERCA SITUAZIONE ANAGRAFICA'"
        TextBox9.Text = ""
        TextBox9.Width = 273
        TextBox9.Visible = False
        OP_SCELTA.Visible = False
        OP_STAMPA.Visible = False
        ListBox3.Items.Clear()
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        ' Acts only when the button becomes checked; the uncheck event exits at once.
        If RadioButton7.Checked = False Then
            Exit Sub
        End If
        ' Opens Comun_Soci cleared for a new single member with provenienza "stamparicerca", then
        ' hides this form rather than closing it.
        provenienza = "stamparicerca"
        Comun_Soci.PulisciText()
        Comun_Soci.ComboBox1.Text = "SINGOLO SOCIO"
        Comun_Soci.ListBox1.Items.Clear()
        Comun_Soci.modifica.Text = "NUOVO"
        Comun_Soci.Show()
        Me.Hide()
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton8.Checked = True Then
            RadioButton2.Checked = False
            RadioButton1.Checked = False
            RadioButton4.Checked = False
            RadioButton3.Checked = False
        End If
        ' A month search checks RadioButton5 and shows ComboBox1 with a prompt in place of the
        ' text box.
        RadioButton5.Checked = True
        Label70.Text = "Compleanni nel mese"
        OP_SCELTA.Visible = False
        ComboBox1.Text = "SCEGLI IL MESE"
        ComboBox1.Visible = True
        TextBox9.Text = ""
        TextBox9.Width = 98
        TextBox9.Visible = False
        ListBox3.Items.Clear()
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
    End Sub

    Private Sub Option6_Click()

    End Sub
End Class
