' Prints a birthday letter for the member selected in Paginiz.ListBox1. It takes the member code
' and birth date from the selected entry, checks the tessere table for a card in the year held in
' anno, and reads the name and address from soci. It then fills two row-indexed string arrays,
' writes them into the Excel template Lettera_Compleanni.xls with a header and a footer picture,
' prints one copy and quits Excel. It relies on shared module state such as ConnessioneS, anno,
' AnnoCompl, Cartelstamp, cartelloghi, NomeCentro and responsabile_Ce.
Partial Module ModuloStampe


    Sub stampalettera()

        Dim a, n, s, c, h, p, m, x, ml, trov As Object
        Dim Comando, ComLi As System.Data.OleDb.OleDbCommand
        Dim m1, orientamento As String
        ' Each index is the worksheet row it is written to: progrx goes to column A, progry to
        ' column B.
        Dim progrx(50), progry(50) As String
        Dim oApp, exbok, exsht As Object
        orientamento = ""
        m1 = ""
        d = Now()
        trov = "KO"
        m = Month(d)

        Azione = "LETTERA"
        ' Only entries 1 to 45 are reset; rows 47 and 48 of progry are filled only when a renewal
        ' paragraph is chosen below.
        For s = 1 To 45
            progrx(s) = ""
            progry(s) = ""
        Next

        x = Paginiz.ListBox1.SelectedItem
        ' The list entry is pipe-separated: field 2 holds the member code and field 6 the birth
        ' date.
        h = Split(x, "|")
        c = UBound(h)
        Dim datacom As Object
        datacom = Trim(CDate(h(6)))
        nnt = Trim(h(2))


        ' DateDiff by year counts calendar-year boundaries, not completed years, so it gives the
        ' age reached this year: a birth date of 15/12/1950 read on 01/03/2024 gives 74.
        a = DateDiff(DateInterval.Year, Date.Parse(datacom), Date.Parse(Date.Now.Date))

        ConnessioneS.Close()
        ComLi = New OleDb.OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and tessere.AnnoTessera=?")
        ComLi.Parameters.AddWithValue("@CodiceTesSocio", Trim(nnt))
        ComLi.Parameters.AddWithValue("@AnnoTessera", Trim(anno))
        ConnessioneS.Open()
        ComLi.Connection = ConnessioneS
        rst = ComLi.ExecuteReader

        ' Any matching card row sets trov to "OK", which later suppresses the renewal paragraph.
        Do While rst.Read

            CodSoc = rst!CodiceTesSocio
            annotessera = rst!AnnoTessera
            trov = "OK"
        Loop
1:
        Comando = New OleDb.OleDbCommand("SELECT * From soci Where soci.CodiceSocio=?")
        Comando.Parameters.AddWithValue("@CodiceSocio", Trim(nnt))
        ConnessioneS.Close()
        ConnessioneS.Open()

        Comando.Connection = ConnessioneS
        rst1 = Comando.ExecuteReader
        Do While rst1.Read

            numcli = rst1!CodiceSocio
            nomecli = rst1!NomeSocio
            viacli = rst1!ViaSocio
            capcli = rst1!CapSocio
            cittacli = rst1!CittaSocio
            provcli = rst1!ProvinciaSocio
            CodFisCli = rst1!CodFisSocio
            progry(15) = nomecli
            progry(16) = "VIA " & viacli
            progry(17) = capcli & " - " & cittacli
            progry(18) = "( " & provcli & " )"

            n = CodFisCli
            ' Characters 10 and 11 of an Italian fiscal code are the birth day, with 40 added for
            ' women, so a value such as 52 selects the female salutation.
            ml = Mid(n, 10, 2)
            ' The words after the first become the salutation name, so "ROSSI MARIA" gives
            ' "MARIA". With one word, or with more than three, m1 keeps its earlier value, which
            ' is empty for the first row.
            h = Split(Trim(nomecli), " ")
            p = UBound(h)
            If p = 1 Then
                m1 = h(1)
            End If
            If p = 2 Then
                m1 = h(1) & " " & h(2)
            End If

            If Val(ml) > 40 Then

                progrx(24) = "         Gentile Sign.ra " & m1
            Else
                progrx(24) = "         Gentile Sign. " & m1

            End If


        Loop
        ConnessioneS.Close()
2:
        ' The tessere reader stays open until here, after the soci query has run.
        rst.Close()
        progrx(26) = " BUON COMPLEANNO "
        ' Left(datacom, 5) keeps the day and month when the date text is in day/month/year form,
        ' for example "15/12".
        progrx(27) = " per i suoi " & a & " anni che compie il " & Left(datacom, 5)
        progrx(28) = " "
        progrx(29) = " Auguriamo un buon compleanno "
        progrx(30) = " Pieno di gioia, felicità e salute "
        progrx(31) = " Pieno di momenti belli e indimenticabili "

        progrx(33) = " ---------------- "

        progrx(35) = " Dal Comitato di gestione del "
        progrx(36) = NomeCentro
        progrx(39) = Citta_Ce & " " & Date.Now.Date
        ' A renewal paragraph is added only when no card exists for anno. If AnnoCompl is later
        ' than anno, it asks for renewal for AnnoCompl. Otherwise the wording depends on the
        ' current month: from June onward it says the card was not renewed, and before June it is
        ' a gentler reminder.
        If trov = "KO" Then

            If Val(AnnoCompl) > Val(anno) Then

                progrx(42) = " Vorremmo anche ricordarle di rinnovare la tessera associativa al centro, per l'anno " & AnnoCompl & "  "
                progrx(43) = " che gli da diritto alle agevolaioni sulle attività che il centro proprorrà durante l'anno...  "
                progrx(44) = " ed una copertura assicurativa su tutti gli eventi a cui Lei Vorrà partecipare, se Lei vorrà, potrà recarsi   "
                progrx(45) = " presso il Centro, per firmare l'apposito modulo di richiesta e ritirare la nuova tessera "
                progrx(46) = " Cordiali saluti  "
                progry(47) = " IL PRESIDENTE DEL CENTRO "
                progry(48) = " " & responsabile_Ce

            Else
                If m >= 6 Then
                    progrx(42) = " Vorremmo anche ricordarle che per l'anno in corso, non ha provveduto a rinnovare la tessera associativa al centro, "
                    progrx(43) = " che gli da diritto alle agevolaioni sulle attività che il centro proprorrà durante l'anno...  "
                    progrx(44) = " ed una copertura assicurativa su tutti gli eventi a cui Lei Vorrà partecipare, se Lei vorrà, potrà recarsi  "
                    progrx(45) = " presso il Centro, per firmare l'apposito modulo di richiesta e ritirare la nuova tessera"
                    progrx(46) = " Cordiali saluti  "
                    progry(47) = " IL PRESIDENTE DEL CENTRO "
                    progry(48) = " " & responsabile_Ce
                End If
                If m < 6 Then
                    progrx(42) = " Vorremmo anche ricordarle che rinnovare la tessera associativa al centro, gli da diritto alle agevolaioni"
                    progrx(43) = " sulle attività che il centro proprorrà durante l'anno... ed una copertura assicurativa su tutti gli eventi  "
                    progrx(44) = " Per rinnovare la tessera serve solo recarsi presso centro, per confermare per l'anno in corso sottoscrivendo "
                    progrx(45) = " l'apposito modulo di adesione e ritirare la nuova tessera"
                    progrx(46) = " Cordiali saluti "
                    progry(47) = " IL PRESIDENTE DEL CENTRO "
                    progry(48) = " " & responsabile_Ce
                End If
            End If
        End If

        DestFile = Cartelstamp & "\Lettera_Compleanni.xls"

        '- apri Excel
        On Error Resume Next
        ' From here, errors in the Excel automation are ignored and execution continues with the
        ' next statement.
        oApp = CreateObject("Excel.Application")

        exbok = oApp.Workbooks.Open(DestFile)
        ' qui apro documento di excel
        oApp.Visible = True
        exsht = exbok.Worksheets("Foglio1")
        '''''stampa logo''
        LogStamp = cartelloghi & "\LogoStampa.jpg"
        With oApp.ActiveSheet.PageSetup
            ' "&G" shows the picture assigned to CenterHeaderPicture, whose file is set a few
            ' lines below.
            .CenterHeader = "&G"
            .CenterHorizontally = True
            .Orientation = orientamento
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With


        With oApp.ActiveSheet.PageSetup.CenterHeaderPicture
            .FileName = LogStamp
        End With


        ' Rows 15 to 18 of column B hold the address block, and rows 24 to 46 of column A hold the
        ' letter body.
        For s = 15 To 18
            oApp.Cells(s, 2).Select()

            oApp.ActiveCell.FormulaR1C1 = progry(s)
        Next s

        For s = 24 To 46
            oApp.Cells(s, 1).Select()


            oApp.ActiveCell.FormulaR1C1 = progrx(s)
        Next s


        oApp.Cells(47, 2).Select()
        oApp.ActiveCell.FormulaR1C1 = progry(47)
        oApp.Cells(48, 2).Select()
        oApp.ActiveCell.FormulaR1C1 = progry(48)


        '''''stampa logo infer''
        logoinfer = cartelloghi & "\affigliaz.jpg"
        With oApp.ActiveSheet.PageSetup

            .LeftFooter = "&G"
            .CenterHorizontally = True
            .Orientation = orientamento
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With


        With oApp.ActiveSheet.PageSetup.LeftFooterPicture

            .FileName = logoinfer
        End With

        ' With alerts off, closing the workbook does not prompt about the cells just written into
        ' the template.
        oApp.DisplayAlerts = False
        ChDir((Cartella))
        oApp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        oApp.Workbooks(DestFile).Close()
        oApp.Quit()
        Paginiz.Stampa.Visible = False
    End Sub

End Module
