' Prints birthday letters through Excel, one member per pass, and records each printed letter.
' Each pass reads the first entry of a form list box. It looks up the membership card and the
' member record over a shared OleDb connection, then builds salutation, address and
' renewal-reminder lines in two string arrays. It writes those lines into an Excel template and
' prints it. After printing it passes the member code and date to database routines and jumps back
' to the start.
Imports System.Data.OleDb

Partial Module ModuloStampe

    Public Sub stampalettere()
        Dim nn
        Dim ln As String
        Dim nc, codfis, sss, NUC
        Dim cmdS2 As OleDbCommand
        Dim cmdS As OleDbCommand
        Dim Xl, Wb, Xlw
        Dim Stringah(50) As String
        Dim Stringac(50) As String
        Dim dt As Date
        Dim mese As Integer
        Dim Nom As String()
        Dim Annoc, AnnoT, Pag
        Dim Orientamento As Object = ""
        Dim c, Cella
        Dim TNC, NCS As Object
        Dim Xw As Object
        Dim R As String
        Dim tesserato As String


        d = Now()
        R = ""
' Each pass restarts here. Because c stays 1, every pass reads the first list entry, so the loop
' ends only when StampAttiv is "NO" or that entry begins with "NON CI SONO SOCI".
stponi:

        If StampAttiv = "NO" Then
            Exit Sub
        End If

        c = 1

        tesserato = "KO"
        R = ""
        mese = d.Month


        Azione = "LETTERE"

        AnnoT = Val(Paginiz.TextBox3.Text)

        ' Clears slots 1-48 so a previous member's salutation or renewal text does not carry over.
        ' Only slots 15-18 and 24-48 reach the sheet.
        For nn = 1 To 48
            Stringah(nn) = ""
            Stringac(nn) = ""
        Next

        ln = Paginiz.ListBox1.Items(c - 1)

        If Left(ln, 16) = "NON CI SONO SOCI" Then Exit Sub

        ' The list entry is split on dashes: field 1 is the birth date, field 3 the age and field
        ' 5 the member code used by both queries below.
        TNC = Split(ln, "-")
        NCS = UBound(TNC)
        dt = TNC(1)

        nnt = TNC(5)

        nc = TNC(3)

        Annoc = AnnoCompl
        dtnasc = dt
        '--------- CARICATO IL NUMERO TESSERA DI UNO E UNO - CERCO IL COGNOME-----
        cmdS2 = New OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and tessere.AnnoTessera=?")
        cmdS2.Parameters.AddWithValue("@CodiceTesSocio", Trim(nnt))
        cmdS2.Parameters.AddWithValue("@AnnoTessera", Trim(Annoc))
        ' Closing before opening leaves the shared connection open whatever state the previous
        ' pass left it in.
        ConnessioneS.Close()
        ConnessioneS.Open()
        cmdS2.Connection = ConnessioneS
        rst1 = cmdS2.ExecuteReader

        ' Any card row for this member code and AnnoCompl marks the member as carded; no row
        ' leaves "KO", which triggers the renewal reminder.
        Do While rst1.Read
            CodSoc = rst1("CodiceTesSocio")
            annotessera = rst1("AnnoTessera")
            tesserato = "OK"
        Loop
        ' This reader must be closed before the member query reuses the same connection.
        rst1.Close()
1:
        cmdS = New OleDbCommand("SELECT * From soci Where soci.CodiceSocio=?")
        cmdS.Parameters.AddWithValue("@CodiceSocio", Trim(nnt))
        cmdS.Connection = ConnessioneS
        rst = cmdS.ExecuteReader

        Do While rst.Read
            numcli = rst("CodiceSocio")
            nomecli = rst("NomeSocio")
            viacli = rst("ViaSocio")
            capcli = rst("CapSocio")
            cittacli = rst("CittaSocio")
            provcli = rst("ProvinciaSocio")
            CodFisCli = rst("CodFisSocio")

            Stringac(15) = nomecli
            Stringac(16) = "VIA " & viacli
            Stringac(17) = capcli & " - " & cittacli
            Stringac(18) = "( " & provcli & " )"

            codfis = CodFisCli
            ' Characters 10-11 of the Italian fiscal code hold the birth day, raised by 40 for
            ' women. So "45" gives "Gentile Sign.ra" and "12" gives "Gentile Sign.".
            sss = Mid(codfis, 10, 2)
            ' The first word is skipped: "ROSSI MARIA" gives UBound 1 and R = "MARIA", three words
            ' give the last two, and any other count leaves R empty.
            Nom = Split(Trim(nomecli), " ")

            NUC = UBound(Nom)

            If NUC = 1 Then
                R = Nom(1)
            End If
            If NUC = 2 Then
                R = Nom(1) + " " + Nom(2)
            End If

            If Val(sss) > 40 Then
                Stringah(24) = "         Gentile Sign.ra " & R
            Else
                Stringah(24) = "         Gentile Sign. " & R
            End If
        Loop
2:
        ConnessioneS.Close()
        rst.Close()


        Stringah(26) = " BUON COMPLEANNO "
        ' Left(dt, 5) takes the first five characters of the date's text form, which are day and
        ' month in a dd/MM/yyyy culture.
        Stringah(27) = " per i suoi " & nc & " anni che compie il " & Left(dt, 5)

        Stringah(28) = " "
        Stringah(29) = " Auguriamo un buon compleanno "
        Stringah(30) = " Pieno di gioia, felicità e salute "
        Stringah(31) = " Pieno di momenti belli e indimenticabili "

        Stringah(33) = " ---------------- "

        Stringah(35) = " Dal Comitato di gestione del "
        Stringah(36) = NomeCentro
        Stringah(39) = Citta_Ce & " " & Now.Date

        If tesserato = "KO" Then

            ' When AnnoCompl is later than anno, the text invites renewal for that year.
            ' Otherwise, from June on it states the current year's card was not renewed, and
            ' before June it gives a milder reminder.
            If Val(AnnoCompl) > Val(anno) Then
                Stringah(42) = " Vorremmo anche ricordarle di rinnovare la tessera associativa al centro, per l'anno " & AnnoCompl & "  "

                Stringah(43) = " che gli da diritto alle agevolaioni sulle attività che il centro proprorrà durante l'anno...  "
                Stringah(44) = " ed una copertura assicurativa su tutti gli eventi a cui Lei Vorrà partecipare, se Lei vorrà, potrà recarsi   "

                Stringah(45) = " presso il Centro, per firmare l'apposito modulo di richiesta e ritirare la nuova tessera "
                Stringah(46) = " Cordiali saluti  "

                Stringac(47) = " IL PRESIDENTE DEL CENTRO "

                Stringac(48) = " " & responsabile_Ce
            Else

                If mese >= 6 Then
                    Stringah(42) = " Vorremmo anche ricordarle che per l'anno in corso, non ha provveduto a rinnovare la tessera associativa al centro, "
                    Stringah(43) = " che gli da diritto alle agevolaioni sulle attività che il centro proprorrà durante l'anno...  "
                    Stringah(44) = " ed una copertura assicurativa su tutti gli eventi a cui Lei Vorrà partecipare, se Lei vorrà, potrà recarsi  "
                    Stringah(45) = " presso il Centro, per firmare l'apposito modulo di richiesta e ritirare la nuova tessera"

                    Stringah(46) = " Cordiali saluti  "

                    Stringac(47) = " IL PRESIDENTE DEL CENTRO "

                    Stringac(48) = " " & responsabile_Ce
                End If

                If mese < 6 Then
                    Stringah(42) = " Vorremmo anche ricordarle che rinnovare la tessera associativa al centro, gli da diritto alle agevolaioni"
                    Stringah(43) = " sulle attività che il centro proprorrà durante l'anno... ed una copertura assicurativa su tutti gli eventi  "
                    Stringah(44) = " Per rinnovare la tessera serve solo recarsi presso centro, per confermare per l'anno in corso sottoscrivendo "

                    Stringah(45) = " l'apposito modulo di adesione e ritirare la nuova tessera"
                    Stringah(46) = " Cordiali saluti "

                    Stringac(47) = " IL PRESIDENTE DEL CENTRO "
                    Stringac(48) = " " & responsabile_Ce
                End If

            End If

        End If


        DestFile = cartelstamp & "\Lettera_Compleanni.xls"


        ' Up to Xl.Quit, errors are skipped, so the letter is still recorded below even if Excel
        ' fails to print.
        On Error Resume Next
        Xl = CreateObject("Excel.Application")

        Wb = Xl.Workbooks.Open(DestFile)

        Xl.Visible = True

        Xlw = Wb.Worksheets("Foglio1")

        Xw = Xl

        LogStamp = cartelloghi & "\LogoStampa.jpg"

        Xl.ActiveSheet.PageSetup.CenterHeader = "&G"
        Xl.ActiveSheet.PageSetup.CenterHorizontally = True
        Xl.ActiveSheet.PageSetup.Orientation = Orientamento
        Xl.ActiveSheet.PageSetup.Zoom = False

        Xl.ActiveSheet.PageSetup.FitToPagesWide = 1
        Xl.ActiveSheet.PageSetup.FitToPagesTall = 1

        Xl.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp


        ' The address goes in column B rows 15-18, the body in column A rows 24-46 and the
        ' signature in column B rows 47-48, matching the array slots.
        For Cella = 15 To 18
            Xw.Cells(Cella, 2).Select()
            Xl.ActiveCell.FormulaR1C1 = Stringac(Cella)
        Next

        For Cella = 24 To 46
            Xw.Cells(Cella, 1).Select()
            Xl.ActiveCell.FormulaR1C1 = Stringah(Cella)
        Next



        Xw.Cells(47, 2).Select()
        Xl.ActiveCell.FormulaR1C1 = Stringac(47)

        Xw.Cells(48, 2).Select()

        Xl.ActiveCell.FormulaR1C1 = Stringac(48)


        ' A second picture, affigliaz.jpg, is set as the left footer, alongside the header logo
        ' set earlier.
        logoinfer = cartelloghi & "\affigliaz.jpg"
        Xw.ActiveSheet.PageSetup.LeftFooter = "&G"
        Xw.ActiveSheet.PageSetup.CenterHorizontally = True
        Xw.ActiveSheet.PageSetup.Orientation = Orientamento
        Xw.ActiveSheet.PageSetup.Zoom = False
        Xw.ActiveSheet.PageSetup.FitToPagesWide = 1
        Xw.ActiveSheet.PageSetup.FitToPagesTall = 1
        Xw.ActiveSheet.PageSetup.LeftFooterPicture.FileName = logoinfer
        Xw = Nothing

        ' With alerts off, closing the workbook after printing does not stop for a save prompt.
        Xl.DisplayAlerts = False

        ChDir(Cartella)

        Xl.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

        Xl.Workbooks(DestFile).Close()

        Xl.Quit()
        On Error GoTo 0

        Pag = Val(Paginiz.TextBox2.Text) + 1

        ' The member code and today's date are left in shared variables for ScriviCompleanni,
        ' which records the printed letter.
        NumSoc = Trim(nnt)
        DataStamp = Now.Date

        DataBase.ScriviCompleanni()

        DataBase.controllo_compleanni()

        ' Returns for the next pass, which re-checks StampAttiv and the first list entry.
        GoTo stponi

    End Sub


End Module
