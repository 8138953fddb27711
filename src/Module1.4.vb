' Fills in birthplace details from a fiscal code and gathers member form data for saving.
' controlla_paese chooses the source form from Azione, passes a 4-character municipality code to
' TrovadatiComune through ParoladiRicerca, and writes the returned town, province and postal code
' into the matching form. SCRIVI_CLIENTI loads shared variables from InsNomi before calling
' RegistraSoci or ModificaSoci.
Partial Module Module1


    Sub controlla_paese()

        ' An Azione matching none of the branches leaves CODICE empty. Mid(…, 12, 4) takes
        ' characters 12 to 15, so "ABCDEF12G34H567I" gives "H567".
        CODICE = ""
        If Azione = "SOCI" Then
            If provenienza = "CODICEFISCALE" Then
                CODICE = Mid(CODFIS.TxtCF.Text, 12, 4)
            Else
                CODICE = Mid(InsNomi.TextBox7.Text, 12, 4)
            End If
        End If
        If Azione = "MODIFICA" Then CODICE = Mid(InsNomi.TextBox7.Text, 12, 4)
        If Azione = "NONSOCI" Then CODICE = Mid(CodfisNCli, 12, 4)
        If Azione = "CONTRIBUTI" Then CODICE = Mid(Contr_Soci.TextBox6.Text, 12, 4)
        If Azione = "TESSERAM" Then CODICE = Mid(Tesserament.TextBox6.Text, 12, 4)


        ParoladiRicerca = CODICE

        ' These are cleared first, so values from an earlier call remain only if TrovadatiComune
        ' sets them again.
        nomecitta = ""
        provcitta = ""
        capcitta = ""
        TrovadatiComune()

        ' Trailing x placeholders in capcit are zero-filled: "001xx" becomes "00100" and "0012x"
        ' becomes "00120".
        If Mid(capcit, 4, 2) = "xx" Then capcit = Mid(capcit, 1, 3) + "00"
        If Mid(capcit, 5, 1) = "x" Then capcit = Mid(capcit, 1, 4) + "0"
        nomecitta = nomecitta
        provcitta = provcitta
        capcitta = capcit
        Connessione.Close()
        If Azione = "MODIFICA" Then
            InsNomi.TextBox15.Text = UCase(nomecitta)
            ' Apostrophes in the town name become spaces.
            InsNomi.TextBox15.Text = Replace(InsNomi.TextBox15.Text, "'", " ")
            InsNomi.TextBox16.Text = UCase(provcitta)
            InsNomi.TextBox20.Text = capcitta
        End If
        If Azione = "SOCI" Then
            InsNomi.TextBox15.Text = UCase(nomecitta)
            InsNomi.TextBox15.Text = Replace(InsNomi.TextBox15.Text, "'", " ")
            InsNomi.TextBox16.Text = UCase(provcitta)
            InsNomi.TextBox20.Text = capcitta
        End If
        If Azione = "CONTRIBUTI" Then
            Contr_Soci.TextBox32.Text = UCase(nomecitta)
            Contr_Soci.TextBox33.Text = UCase(provcitta)
        End If
        If Azione = "NONSOCI" Then
            GestNSoci.TextBox32.Text = UCase(nomecitta)
            GestNSoci.TextBox33.Text = UCase(provcitta)
        End If
        If Azione = "TESSERAM" Then
        End If
    End Sub
    Sub SCRIVI_CLIENTI()
        numcli = InsNomi.TextBox10.Text
        nomecli = InsNomi.TextBox1.Text
        viacli = InsNomi.TextBox2.Text
        ' Empty optional fields are stored as "-" instead of an empty string.
        If viacli = "" Then viacli = "-"
        capcli = InsNomi.TextBox3.Text
        cittacli = InsNomi.TextBox4.Text
        telecli = InsNomi.TextBox5.Text
        provcli = InsNomi.TextBox6.Text
        CodFisCli = InsNomi.TextBox7.Text

        Emailcli = InsNomi.TextBox11.Text
        If Emailcli = "" Then Emailcli = "-"
        Annotess = InsNomi.TextBox12.Text
        datnasccli = InsNomi.TextBox13.Text
        datrinnovo = InsNomi.TextBox14.Text
        Lavoro = InsNomi.TextBox28.Text
        Note = InsNomi.TextBox29.Text
        If InsNomi.RadioButton1.Checked = True Then
            Pensione = "SI"
        Else
            Pensione = "NO"
        End If

        If Lavoro = "" Then Lavoro = "-"
        If Note = "" Then Note = "-"
        cittanasc = InsNomi.TextBox15.Text
        ProvNasc = InsNomi.TextBox16.Text
        CompagnoSoc = InsNomi.TextBox18.Text
        If CompagnoSoc = "" Then CompagnoSoc = "-"
        StatoAnag = InsNomi.TextBox19.Text
        If StatoAnag = "" Then StatoAnag = "-"
        ' These comparisons are case-sensitive. Any value other than "nuovo" or "modifica" skips
        ' both saves, but CheckBox4 is still ticked.
        If provenienza = "nuovo" Then
            RegistraSoci()
        End If
        If provenienza = "modifica" Then
            ModificaSoci()
        End If
        InsNomi.CheckBox4.Checked = True

    End Sub
End Module
