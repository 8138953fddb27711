' Builds and fills this start form's list of members filtered by registry status, and sends menu
' clicks on to other forms. Almost every menu handler first checks a permission flag that must
' equal "SI", then calls the target form's setup routine, shows that form and hides this one. The
' document browser works from two values: a year in TextBox6 and a category code in TextBox7. From
' these it builds a file pattern in FExtention, and ListFiles then lists the matching PDFs in
' ListBox2. Shared variables such as Azione, provenienza, an, PercFile and rig carry context
' between these handlers and the routines and forms they call.
Imports System.Data.OleDb

Partial Public Class Paginiz
    Inherits System.Windows.Forms.Form

    Sub leggesocixanag2()
        ' OleDbConnection.Open throws if the connection is already open, while Close on a closed
        ' connection does nothing, so closing first lets this method run whatever state earlier
        ' code left the shared connection in.
        ConnessioneS.Close()
        Dim comando As OleDbCommand
        ' OleDb binds "?" placeholders by position, so the two AddWithValue calls must stay in the
        ' same order as the two conditions; their names are ignored.
        comando = New OleDbCommand("SELECT * From soci Where soci.SituazioneAnag=? or soci.SituazioneAnag=?")
        ' A Nothing search value becomes an empty string, so the query matches rows whose status
        ' is empty rather than failing on a null parameter.
        comando.Parameters.AddWithValue("?", If(CampoRic1, ""))
        comando.Parameters.AddWithValue("?", If(CampoRic2, ""))

        Dim val3
        ConnessioneS.Open()
        comando.Connection = ConnessioneS
        rst = comando.ExecuteReader()
        ' Each row sets the shared member variables, so after the loop they hold the last row
        ' read.
        While rst.Read()
            nomecli = rst.Item("NomeSocio")
            viacli = rst.Item("ViaSocio")
            capcli = rst.Item("CapSocio")
            cittacli = rst.Item("CittaSocio")
            datnasccli = rst.Item("DataNascita")
            CodFisCli = rst.Item("CodFisSocio")
            numcli = rst.Item("Codicesocio")
            StatoAnag = rst.Item("SituazioneAnag")
            CompagnoSoc = rst.Item("NomeCompagno")
            ' For a deceased member the last four characters of NomeCompagno are taken as a label:
            ' with a length of 10, val3 is 7 and Mid reads characters 7 to 10. With 4 characters
            ' or fewer, Decesso stays Nothing.
            If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then
                lun = Len(CompagnoSoc)
                Decesso = Nothing
                If lun > 4 Then
                    val3 = lun - 3
                    Decesso = Mid(CompagnoSoc, val3, 4)
                End If
            End If
            ' Rows whose name is "-" are skipped completely: they are neither listed nor counted
            ' in rig.
            If nomecli = "-" Then
            Else
                ' Val reads only the leading digits, so "12/03/1950" gives 12 and the age is
                ' computed, while an empty date gives 0 and leaves the age blank.
                If Val(datnasccli) >= 1 Then
                    etacli = etaAnni(DateTime.Parse(datnasccli), Now.Date)
                Else
                    etacli = Nothing
                End If
                ' Shorter names are padded with spaces to exactly 24 characters, so the columns
                ' that follow line up. Longer names are left as they are.
                Do While Len(nomecli) < (24)
                    nomecli = nomecli & " "
                Loop
                If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then
                    ' Deceased members are listed with the four-character label first and the
                    ' member number last. Everyone else is listed as number, name and age.
                    ListBox3.Items.Add(Decesso & " - " & nomecli & " - " & numcli)
                    ' rig is not reset in this method, so the count grows from whatever value the
                    ' caller left in it.
                    rig = rig + 1
                Else
                    ListBox3.Items.Add(numcli & " - " & nomecli & " - " & etacli)
                    rig = rig + 1
                End If
            End If
        End While
        ConnessioneS.Close()
        ' Stampelen_Click uses this count to decide whether there is anything to print.
        TextBox10.Text = rig

    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        a = ComboBox1.Text
        ' The placeholder entry "SCEGLI IL MESE" triggers no search, but its text is still stored
        ' in a.
        If ComboBox1.Text = "SCEGLI IL MESE" Then
        Else
            CercaSociPer()
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        CercaSociPer()
    End Sub
    Private Sub Stampelen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampelen.Click
        ' Val of the row count from TextBox10 is 0 when nothing was listed, which blocks both
        ' printing and the communications form.
        If Val(TextBox10.Text) > 0 Then
            ' RadioButton7 picks the communications form. Otherwise provenienza tells
            ' Stampa_ListaSoci that the print request comes from the search list.
            If RadioButton7.Checked Then
                Comun_Soci.Show()
                Me.Hide()
            Else
                provenienza = "stamparicerca"
                Stampa_ListaSoci()
            End If
        Else
            MsgBox("ATTENZIONE !!! La lista è vuota ", MsgBoxStyle.Information, " CONTROLLO SCELTA ")

        End If
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged

    End Sub

    Private Sub Statistiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Statistiche.Click
        ' The flag is compared with the exact text "SI", so any other value, including an empty
        ' one, denies access.
        If AttivoFlag14 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        led.Show()
        Azione = "STATISTICHE"
        ' INIZIO runs before Show, so the statistics form is prepared before it becomes visible.
        Statistic.INIZIO()
        Statistic.Show()
        Me.Hide()


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The shared connection is closed before handing over to another form, which then opens it
        ' itself.
        ConnessioneS.Close()
        If AttivoFlag6 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Stampa.Visible = False
        InsNomi.inizia()
        InsNomi.Show()
        Me.Hide()

    End Sub

    Private Sub GestAttivita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestAttivita.Click
        ConnessioneS.Close()
        If AttivoFlag6 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Azione = "FREGUENZE"
        Frequenze.inizia()
        Frequenze.Show()
        Me.Hide()
    End Sub

    Private Sub EventiSTRA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventiSTRA.Click
        ConnessioneS.Close()
        If AttivoFlag6 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Stampa.Visible = False
        Contr_Soci.inizia()
        Contr_Soci.Show()
        Me.Hide()
    End Sub

    Private Sub RinnovoTess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RinnovoTess.Click
        ConnessioneS.Close()
        If AttivoFlag6 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Stampa.Visible = False
        Azione = "SOCI"
        Tesserament.inizia()
        Tesserament.Show()
        Me.Hide()
    End Sub

    Private Sub GestioneTess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestioneTess.Click
        If AttivoFlag13 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        provenienza = "PAGINAINIZ"
        GestTessAff.avvio()
        GestTessAff.Show()
        Me.Hide()


    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

    End Sub
    ' AMMINISTRARE MODIFICARE OPERATORI
    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        If AttivoFlag1 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        ' Both menus stay disabled while the AccessoMod panel is shown. Only Button68 enables them
        ' again.
        MENUPrincipale.Enabled = False
        AccessoMod.Visible = True
        AccessoMod.BringToFront()
        MenuUtilita.Enabled = False
        AmminOper.pulisci_check()

    End Sub

    Private Sub Button64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button64.Click
        ' Returns to the ACCESSO panel with both input boxes cleared. The menus are left in
        ' whatever enabled state they had.
        Button60.Visible = True
        TextBox15.Text = ""
        TextBox16.Text = ""
        ACCESSO.Visible = True
        ACCESSO.BringToFront()
        AccessoMod.Visible = False
    End Sub
    'NUOVO OPERATORE
    Private Sub Button65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button65.Click
        If AttivoFlag10 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        AccessoMod.Visible = False
        Me.Hide()
        NuovoOper.Show()
    End Sub
    ' AMMINISTRARE GESTIRE OPERATORI
    Private Sub Button66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button66.Click
        If AttivoFlag10 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Me.Hide()
        AmminOper.Show()
    End Sub
    ' cambio password  
    Private Sub Button67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button67.Click
        If AttivoFlag1 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Me.Hide()
        Camb_Pass.Show()
    End Sub

    Private Sub Button68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button68.Click
        AccessoMod.Visible = False
        MENUPrincipale.Enabled = True
        MenuUtilita.Enabled = True

    End Sub
    Private Sub MovimentiBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimentiBar.Click
        If AttivoFlag2 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Azione = "BAR"
        ' Label2 on SITUBAR shows the mode before Inizio runs.
        SITUBAR.Label2.Text = Azione
        SITUBAR.Inizio()
        SITUBAR.Show()
        Me.Hide()
    End Sub

    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        Button60.Visible = True
    End Sub

    Private Sub GestProtocollo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestProtocollo.Click
        If AttivoFlag8 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        On Error GoTo L0
L0:
1:
        Protocollo.Show()
        Me.Hide()

    End Sub
    Private Sub Bilanci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bilanci.Click

        If AttivoFlag7 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        ' Balance files use the full year typed in TextBox6: with 2023 the pattern is
        ' "*-2023.pdf".
        Label62.Text = "Elenco Bilanci Annuali"
        an = TextBox6.Text
        PercFile = CartelBil
        ' The category code kept in TextBox7 is read later by the year arrows and by ListBox2 to
        ' rebuild the pattern and choose the folder.
        TextBox7.Text = "BL"
        FExtention = "*" & "-" & an & ".pdf"
        ListFiles()

    End Sub

    Private Sub FattureSpesa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FattureSpesa.Click
        If AttivoFlag7 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Label62.Text = "Elenco Fatture di spesa"
        ' Invoices use only the last two digits of the year: Mid("2023", 3, 2) gives "23", so the
        ' pattern is "*-23.pdf".
        an = Mid(TextBox6.Text, 3, 2)
        PercFile = Cartelpdf
        TextBox7.Text = "FT"
        FExtention = "*" & "-" & an & ".pdf"
        ListFiles()


    End Sub

    Private Sub VerbaliCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerbaliCom.Click
        If AttivoFlag7 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Label62.Text = "Elenco Verbali Assemb. Comitato Gest"
        an = Mid(TextBox6.Text, 3, 2)
        PercFile = CartelVerb
        TextBox7.Text = "CG"
        ' Minutes files begin with their category code: committee minutes for 2023 match
        ' "CG*23.pdf", and members' assemblies match "AS*23.pdf".
        FExtention = TextBox7.Text & "*" & an & ".pdf"
        ListFiles()
    End Sub

    Private Sub VerbaliAss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerbaliAss.Click
        If AttivoFlag7 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If

        Label62.Text = "Elenco Verbali Assemb. Soci"
        an = Mid(TextBox6.Text, 3, 2)
        PercFile = CartelVerb
        TextBox7.Text = "AS"
        FExtention = TextBox7.Text & "*" & an & ".pdf"
        ListFiles()
    End Sub

    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click

        ' The arithmetic converts TextBox6's text to a number, so the box must hold a numeric
        ' year. Document years have no lower or upper limit here.
        TextBox6.Text = TextBox6.Text - 1
        ' The pattern is rebuilt with the same rule each category handler uses, so stepping the
        ' year keeps the chosen category.
        If TextBox7.Text = "BL" Then
            an = TextBox6.Text
            FExtention = "*" & "-" & an & ".pdf"
        Else
            If TextBox7.Text = "FT" Then
                an = Mid(TextBox6.Text, 3, 2)
                FExtention = "*" & "-" & an & ".pdf"
            Else
                an = Mid(TextBox6.Text, 3, 2)
                FExtention = TextBox7.Text & "*" & an & ".pdf"
            End If
        End If
        ListFiles()

    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        TextBox6.Text = TextBox6.Text + 1
        If TextBox7.Text = "BL" Then
            an = TextBox6.Text
            FExtention = "*" & "-" & an & ".pdf"
        Else
            If TextBox7.Text = "FT" Then
                an = Mid(TextBox6.Text, 3, 2)
                FExtention = "*" & "-" & an & ".pdf"
            Else
                an = Mid(TextBox6.Text, 3, 2)
                FExtention = TextBox7.Text & "*" & an & ".pdf"
            End If
        End If
        ListFiles()

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        provenienza = "DOCUMENTI"
        ' Any "/" in the displayed entry is changed to "-" before the entry is used as a file
        ' name.
        NomeFile = Trim(ListBox2.SelectedItem)
        NomeFile = Replace(NomeFile, "/", "-")
        ' The folder is chosen from the category code. The name is appended directly, so each
        ' folder value must already end with its path separator.
        If TextBox7.Text = "AS" Or TextBox7.Text = "CG" Then
            MioFile = CartelVerb & NomeFile
        ElseIf TextBox7.Text = "BL" Then
            MioFile = CartelBil & NomeFile
        Else
            MioFile = Cartelpdf & NomeFile
        End If
        TextBox8.Text = MioFile
        ' ShellExecute opens the file with the program associated with its extension. TextBox8
        ' keeps the full path that was opened.
        CreateObject("Shell.Application").ShellExecute(MioFile)

    End Sub

    Private Sub Consuntivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Consuntivi.Click
        If AttivoFlag3 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Azione = "CASSA"
        Resocont.Show()
        Me.Hide()

    End Sub

    Private Sub ResocontoGior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResocontoGior.Click
        If AttivoFlag2 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        ' These lines set up the report form for single-day mode: they hide the month, year and
        ' event controls and most command buttons, clear its list, and fix the date.
        Resocont.Label4.Visible = False
        Resocont.Label6.Visible = False
        Resocont.Label6.Visible = False
        Resocont.CheckBox1.Visible = False
        Resocont.PulisciLiguidita()
        Resocont.CheckBox1.Visible = False

        Resocont.ListBox3.Visible = False
        Resocont.ListBox2.Visible = False
        Resocont.ListBox1.Items.Clear()
        Azione = "-Giorno"
        Resocont.Label7.Text = Azione
        Resocont.Command3.Visible = False
        Resocont.Command4.Visible = False
        Resocont.Command5.Visible = False
        Resocont.Command10.Visible = False
        Resocont.Command8.Visible = False
        Resocont.Command9.Visible = False
        Resocont.Command11.Visible = False
        Resocont.Command14.Visible = False
        Resocont.Command6.Visible = False
        Resocont.Chiudigestione.Visible = False
        Resocont.RadioButton7.Visible = False
        Resocont.RifAnno.Visible = False
        ' The date comes from the date part of the shared variable d, and TextBox5 is disabled so
        ' the day cannot be edited there.
        Resocont.TextBox5.Text = d.Date
        Resocont.TextBox5.Enabled = False
        Resocont.Datario.Visible = True
        Resocont.evento.Visible = False
        Resocont.Mese.Visible = False
        Resocont.Scelta.Visible = False
        provenienza = "GIORNALIERO"

        ' MovGiorno runs before the report form is shown, so its data is loaded first.
        MovGiorno()

        Resocont.Show()
        Me.Hide()
    End Sub

    Private Sub PrimaNota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrimaNota.Click
        If AttivoFlag2 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        Azione = ""
        ' Azione is cleared before NUOVO runs, so PrimNot starts without a mode left over from an
        ' earlier menu.
        PrimNot.NUOVO()

        PrimNot.Show()
        Me.Hide()
    End Sub


    Private Sub Button72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button72.Click
        MANUALE.Show()
        MANUALE.Top = 0
        ' CercaGruppiSoci runs after the form is shown and moved to the top edge.
        MANUALE.CercaGruppiSoci()

    End Sub

    Private Sub ScegliCartella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliCartella.Click
        CambiaIndirizzo.Show()
    End Sub


    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        d = Now()
        ' Steps the birthday-letter year back one and resets TextBox2 to 0. The year may not go
        ' below the current year minus 5: in 2025 the limit is 2020, and a step to 2019 is undone
        ' without reloading.
        TextBox4.Text = Val(TextBox4.Text) - 1
        TextBox2.Text = 0
        If Val(TextBox4.Text) < Val(d.Year) - 5 Then
            TextBox4.Text = Val(TextBox4.Text) + 1
        Else
            ' Both lists are cleared before VediLettCompleanni refills them, so entries from the
            ' previous year do not remain.
            Riordin.ListBox1.Items.Clear()
            ListBox1.Items.Clear()
            VediLettCompleanni()
        End If

    End Sub

    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        d = Now()
        TextBox4.Text = Val(TextBox4.Text) + 1
        TextBox2.Text = 0
        ' The forward step may not pass the current year. A step beyond it is undone and the lists
        ' are left unchanged.
        If Val(TextBox4.Text) > Val(d.Year) Then
            TextBox4.Text = Val(TextBox4.Text) - 1
        Else
            Riordin.ListBox1.Items.Clear()
            ListBox1.Items.Clear()
            VediLettCompleanni()

        End If

    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        If AttivoFlag12 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        CaricaLoghi.Show()

    End Sub

    Private Sub Scadensario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scadensario.Click
        If AttivoFlag2 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        ' azzertext runs before Show, so the form opens with its fields reset.
        Scadenzario.azzertext()
        Scadenzario.Show()
        Me.Hide()
    End Sub
    ' AMMINISTRARE LOGHI 
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' provenienza is set before the permission check, so it changes even when access is
        ' denied.
        provenienza = "DIRETTO"
        If AttivoFlag12 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        CaricaLoghi.Show()
    End Sub
    'LOGO EVENTO IN PRIMO PIANO 
    Private Sub EventoPross_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventoPross.Click
        Dim appShell
        ' Shell.Application is late-bound through COM. ShellExecute opens the image with its
        ' associated program.
        appShell = CreateObject("Shell.Application")
        Dim pathname
        ' The event picture always has the fixed name FotoEve.jpg inside the logo folder. A
        ' backslash is added here because cartelloghi is used without a trailing separator.
        pathname = cartelloghi & "\FotoEve.jpg"

        appShell.ShellExecute(pathname)
    End Sub

    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click
        If AttivoFlag12 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        ' Two forms are shown and this form stays visible. provenienza tells them that the logo is
        ' for printing.
        provenienza = "LOGOSTAMPA"
        MANUALE.logostampa()
        MANUALE.Show()
        CreaLogoStampa.Show()

    End Sub

    Private Sub CreaMovim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreaMovim.Click
        If AttivoFlag4 <> "SI" Then
            NoAutorizzazione()
            Exit Sub
        End If
        ' If inizia raises an error, execution jumps to L0, so the form is still shown without its
        ' setup.
        On Error GoTo L0
        InsGruppiSpesa.inizia()
L0:
1:
        InsGruppiSpesa.Show()

    End Sub


End Class
