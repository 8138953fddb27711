Imports System.Data.OleDb

Partial Public Class Paginiz
    Inherits System.Windows.Forms.Form

    Sub NoOperatore()
        MsgBox("ATTENZIONE !!!  Nessun Operatore collegato: inserire User e Password e cliccare Conferma", MsgBoxStyle.Critical, "LOGIN OPERATORE")
    End Sub

    ''' <summary>
    ''' Looks for the MASTER in Utenti; without one, provenienza becomes "PRIMOAVVIO" and Load shows
    ''' the first-access panel.
    ''' </summary>
    Sub CercaUtenti()
        ' This stays empty unless a MASTER row exists; with several, the last one read is kept.
        Dim master As String = ""
        ConnessioneU.Close()
        Dim cmd As New OleDbCommand("SELECT * From Utenti Where Utenti.Ruolo=?")
        ' OleDb parameters are positional, so the name "@Ruolo" only labels the single "?".
        cmd.Parameters.AddWithValue("@Ruolo", "MASTER")
        ConnessioneU.Open()
        cmd.Connection = ConnessioneU
        rst = cmd.ExecuteReader()
        Do While rst.Read()
            master = rst("Username")
        Loop
        ConnessioneU.Close()
        ' provenienza is only ever set here, so when a MASTER exists it keeps whatever value it
        ' already had.
        If master = "" Then provenienza = "PRIMOAVVIO"
    End Sub

    ''' <summary>
    ''' First access: writes the MASTER (every flag "SI") into Utenti and logs it in.
    ''' </summary>
    Sub PrimoUtente()
        ' The user name is trimmed and uppercased as LoginUtente does, so its case never matters.
        ' The password keeps its case.
        UserPrimo = Trim(UCase(TextBox14.Text))
        PassPrimo = TextBox13.Text
        ConfermaPassPrimo = TextBox12.Text
        ' The password needs exactly 8 characters, letters or digits only, with at least one of
        ' each. For example, "abc12345" passes, "abcdefgh" fails for lacking a digit, and
        ' "abc-1234" fails because of the "-".
        If UserPrimo = "" Or PassPrimo = "" Or PassPrimo <> ConfermaPassPrimo Or Len(PassPrimo) <> 8 Or Not PassPrimo.All(AddressOf Char.IsLetterOrDigit) Or Not PassPrimo.Any(AddressOf Char.IsDigit) Or Not PassPrimo.Any(AddressOf Char.IsLetter) Then
            MsgBox("Inserire User, Password di otto caratteri (Numeri e Lettere) e la stessa Password di Controllo", MsgBoxStyle.Exclamation, " PRIMO ACCESSO ")
            TextBox14.Focus()
            Exit Sub
        End If
        ConnessioneU.Close()
        ' Primo_Avvio "SI" and Segreta "-" are fixed in the text. The two "?" take Username and
        ' then Passw, in the order the parameters are added.
        Dim cmd As New OleDbCommand("INSERT INTO Utenti (Username, Passw, Primo_Avvio, Ruolo, Flag1, Flag2, Flag3, Flag4, Flag5, Flag6, Flag7, Flag8, Flag9, Flag10, Flag11, Flag12, Flag13, Flag14, Segreta) VALUES (?, ?, 'SI', 'MASTER', 'SI', 'SI', 'SI', 'SI', 'SI', 'SI', 'SI', 'SI', 'SI', 'SI', 'SI', 'SI', 'SI', 'SI', '-')")
        cmd.Parameters.AddWithValue("@Username", UserPrimo)
        cmd.Parameters.AddWithValue("@Passw", PassPrimo)
        ConnessioneU.Open()
        cmd.Connection = ConnessioneU
        cmd.ExecuteNonQuery()
        ConnessioneU.Close()
        ' Clearing provenienza ends the first-access state that CercaUtenti set.
        provenienza = ""
        ACCESSOPRIMO.Visible = False
        InfPass.Visible = False
        ' The new credentials are copied into the login boxes so LoginUtente checks them like a
        ' normal login.
        TextBox16.Text = UserPrimo
        TextBox15.Text = PassPrimo
        LoginUtente()
    End Sub

    ''' <summary>
    ''' Checks TextBox16/TextBox15 against Utenti. On success the operator and its 14 flags become
    ''' the active ones, Label90 shows the name and the four sections are enabled.
    ''' </summary>
    Sub LoginUtente()
        Dim trovato As Boolean = False
        ' The same trim and uppercase as at creation, so "mario " matches a stored "MARIO".
        LoginUser = Trim(UCase(TextBox16.Text))
        PassUser = TextBox15.Text
        ConnessioneU.Close()
        Dim cmd As New OleDbCommand("SELECT * From Utenti Where Utenti.Username=?")
        cmd.Parameters.AddWithValue("@Username", LoginUser)
        ConnessioneU.Open()
        cmd.Connection = ConnessioneU
        rst = cmd.ExecuteReader()
        Do While rst.Read()
            ' The password is compared exactly, case included, for each row with that user name.
            If rst("Passw") = PassUser Then
                trovato = True
                AttivoUser = rst("Username")
                AttivoPass = rst("Passw")
                AttivoRuolo = rst("Ruolo")
                AttivoFlag1 = rst("Flag1")
                AttivoFlag2 = rst("Flag2")
                AttivoFlag3 = rst("Flag3")
                AttivoFlag4 = rst("Flag4")
                AttivoFlag5 = rst("Flag5")
                AttivoFlag6 = rst("Flag6")
                AttivoFlag7 = rst("Flag7")
                AttivoFlag8 = rst("Flag8")
                AttivoFlag9 = rst("Flag9")
                AttivoFlag10 = rst("Flag10")
                AttivoFlag11 = rst("Flag11")
                AttivoFlag12 = rst("Flag12")
                AttivoFlag13 = rst("Flag13")
                AttivoFlag14 = rst("Flag14")
            End If
        Loop
        ConnessioneU.Close()
        ' On failure none of the active operator values are touched, so a previous login stays in
        ' effect.
        If Not trovato Then
            MsgBox("ATTENZIONE !!!  User o Password errati", MsgBoxStyle.Critical, "LOGIN OPERATORE")
            Label90.Text = ""
            TextBox16.Text = ""
            TextBox15.Text = ""
            TextBox16.Focus()
            Exit Sub
        End If
        Label90.Text = AttivoUser
        ACCESSO.Visible = False
        Contabil.Enabled = True
        Soci.Enabled = True
        Utilita.Enabled = True
        Documenti.Enabled = True
        MENUPrincipale.Enabled = True
        MenuUtilita.Enabled = True
    End Sub

    ''' <summary>
    ''' Member search of the Cercasoci panel: RadioButton4 by registry state (leggesocixanag2),
    ''' otherwise by street, town, age (TextBox9, with ">", "<" or "=") or birthday month
    ''' (ComboBox1). Rows "code - name - age" go to ListBox3 and their count to TextBox10.
    ''' </summary>
    Sub CercaSociPer()
        rig = 0
        ListBox3.Items.Clear()
        ' A search by registry state is handed to leggesocixanag2 with both endings in CampoRic1
        ' and CampoRic2, and the scan below is skipped.
        If RadioButton4.Checked Then
            CampoRic1 = ComboBox2.Text
            CampoRic2 = ComboBox2.Text
            ' DECEDUTI / CONIUGATI / VEDOVI stand for the male and female forms of the state.
            If ComboBox2.Text <> "-" Then
                ' The last letter is swapped for O and A, so "CONIUGATI" gives "CONIUGATO" and
                ' "CONIUGATA". The value "-" is used as it is for both.
                CampoRic1 = Mid(ComboBox2.Text, 1, Len(ComboBox2.Text) - 1) & "O"
                CampoRic2 = Mid(ComboBox2.Text, 1, Len(ComboBox2.Text) - 1) & "A"
            End If
            leggesocixanag2()
            Exit Sub
        End If
        Dim ricerca As String = UCase(Trim(TextBox9.Text))
        Dim segno As String = "="
        ' A leading "<", ">" or "=" picks the comparison, and "=" is the default. So ">65" looks
        ' for ages above 65 and "40" for ages equal to 40.
        If ricerca <> "" AndAlso InStr("<>=", Mid(ricerca, 1, 1)) > 0 Then segno = Mid(ricerca, 1, 1)
        ' With the signs removed, Val reads the leading digits; text without digits gives 0.
        Dim eta As Integer = Val(Replace(Replace(Replace(ricerca, "<", ""), ">", ""), "=", ""))
        Dim trovato As Boolean
        ConnessioneS.Close()
        Dim comando As New OleDbCommand("SELECT * From soci")
        ConnessioneS.Open()
        comando.Connection = ConnessioneS
        rst = comando.ExecuteReader()
        While rst.Read()
            nomecli = rst.Item("NomeSocio")
            viacli = rst.Item("ViaSocio")
            cittacli = rst.Item("CittaSocio")
            datnasccli = rst.Item("DataNascita")
            numcli = rst.Item("Codicesocio")
            StatoAnag = rst.Item("SituazioneAnag")
            ' Placeholder names "-" and deceased members are never listed by any criterion.
            If nomecli = "-" Or StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then Continue While
            etacli = 0
            ' The age is computed only when the birth date starts with a number of at least 1;
            ' otherwise it stays 0.
            If Val(datnasccli) >= 1 Then etacli = etaAnni(DateTime.Parse(datnasccli), Now.Date)
            trovato = False
            ' Street matches on any part of the text, while town must match the whole name.
            If RadioButton1.Checked Then trovato = ricerca <> "" And InStr(UCase(viacli), ricerca) > 0
            If RadioButton2.Checked Then trovato = UCase(Trim(cittacli)) = ricerca
            If RadioButton3.Checked Then trovato = (segno = "=" And etacli = eta) Or (segno = ">" And etacli > eta) Or (segno = "<" And etacli < eta)
            ' The month is characters 4-5 of a dd/MM/yyyy date, compared with the combo index, so
            ' month 1 matches the item at index 1.
            If RadioButton8.Checked Then trovato = Val(Mid(datnasccli, 4, 2)) = ComboBox1.SelectedIndex
            If trovato Then
                ' Names are padded to 24 characters to line up the age column; longer names are
                ' left as they are.
                Do While Len(nomecli) < 24
                    nomecli = nomecli & " "
                Loop
                ListBox3.Items.Add(numcli & " - " & nomecli & " - " & etacli)
                rig = rig + 1
            End If
        End While
        ConnessioneS.Close()
        TextBox10.Text = rig
    End Sub

    Private Sub TextBox9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.Validated
        ' Street, town or age typed in TextBox9 starts the search.
        If TextBox9.Text <> "" Then CercaSociPer()
    End Sub

    Private Sub Button69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button69.Click
        ' Back to the choice of the search criterion, hidden once one was picked.
        OP_SCELTA.Visible = True
    End Sub

    Private Sub COPIAARCHIVI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COPIAARCHIVI.Click
        ' Copying the archives needs Flag4 set to "SI" for the active operator.
        If AttivoFlag4 <> "SI" Then NoAutorizzazione() : Exit Sub
        ' Copies the Dati folder (the .mdb archives) into a dated folder where the user chooses.
        Dim scelta As New FolderBrowserDialog
        If scelta.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The target folder name carries year, month, day, hour and minute, in the form
        ' yyyyMMdd_HHmm.
        My.Computer.FileSystem.CopyDirectory(CartellaDati, scelta.SelectedPath & "\Dati_" & Format(Now, "yyyyMMdd_HHmm"))
        MsgBox("Archivio Dati copiato in " & scelta.SelectedPath, MsgBoxStyle.Information, "COPIA ARCHIVIO")
    End Sub
End Class
