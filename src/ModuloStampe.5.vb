' Builds and prints a membership application sheet for one member through Excel automation. Fee,
' card number and date come from InsNomi or Tesserament controls, chosen by whether provenienza is
' "nuovo" or "RINNOVO". The member code then drives two parameterised queries on ConnessioneS, one
' on tessere for year anno and one on soci, and their columns land in shared module variables.
' Those values are composed into the shared rigaa/rigab line arrays. The arrays are copied row by
' row into Foglio1 of the schedatesseramentoANCE.xls template, with logo pictures in the header
' and footer, before one copy is printed.
Imports system.IO
Imports Microsoft
Imports System.Data.OleDb
Partial Module ModuloStampe
    Public Sub stampa_sheda_TesseraANCE()
        Dim percentuale As Double
        Dim percentuale_d As Double
        percentuale = 0.0
        percentuale_d = 0.0
        AzzeraVariabili()
        Dim cifradab As Object
        Dim cifrada As Object
        Dim varestampa As Object
        Dim varestampa1 As Object
        Dim objExcel, Libro
        Dim cmd3 As OleDbCommand
        Dim Foglio
        Dim R
        Dim varprovc As Object
        Dim orient As Object

        cifrada = "" : varestampa1 = "" : cifradab = "" : varestampa = ""
        orient = ""
        NumTessAff = ""
        nnt = ""
        If provenienza = "nuovo" Then
            percentuale = 0.0
            percentuale_d = 0.0
            ' The label texts are converted implicitly to Double, so an empty or non-numeric text
            ' raises an error here, since On Error Resume Next is only set further down.
            percentuale = InsNomi.Label31.Text
            percentuale_d = InsNomi.Label23.Text
            cifrada = InsNomi.TextBox12.Text
            NumTessAff = InsNomi.TextBox22.Text
            nnt = InsNomi.TextBox10.Text
            ' Val gives 0 for an empty or non-numeric member code, and in that case the code shown
            ' in Tesserament is used instead.
            If Val(nnt) = 0 Then
                nnt = Tesserament.TextBox7.Text
            End If
            cifra = 0.0
            ' The total fee is the sum of the two amounts. For example, 10 and 15.5 give cifra
            ' 25.5, which the format turns into "25.50", with group separators above a thousand,
            ' e.g. "1,234.50".
            cifra = percentuale_d + percentuale
            cifradab = Format(cifra, "##,##0.00")

            ' A blank e-mail is padded with spaces so the printed e-mail slot keeps its width. The
            ' value read from soci further down replaces it whenever a member row is found.
            If Emailcli = "" Then
                Emailcli = "               "
            End If
            varestampa1 = InsNomi.TextBox14.Text
            varestampa = "   NUOVA  "
        End If
        ' metto qua i dati tessera relativi al rinnovo
        If provenienza = "RINNOVO" Then
            percentuale = 0.0
            percentuale_d = 0.0
            ' Same role as in the "nuovo" branch, but taken from the renewal form. Here nnt comes
            ' from Tesserament.TextBox7 with no fallback.
            percentuale = Tesserament.Label21.Text
            percentuale_d = Tesserament.Label11.Text
            cifrada = Tesserament.TextBox9.Text
            nnt = Tesserament.TextBox7.Text
            NumTessAff = Tesserament.TextBox15.Text
            cifra = 0.0
            cifra = percentuale_d + percentuale
            cifradab = Format(cifra, "##,##0.00")
            If Emailcli = "" Then
                Emailcli = "               "
            End If

            varestampa = "   RINNOVA LA "
        End If
        ' The connection is closed first so the Open below does not fail on a connection left open
        ' by an earlier call.
        ConnessioneS.Close()
        Dim cmd As OleDbCommand
        ' ricerco nel db tessere
        cmd3 = New OleDbCommand("SELECT * " & _
                                     "From tessere" & _
                                     " Where tessere.CodiceTesSocio=?" & _
                                     " and tessere.AnnoTessera=?")
        ' OleDb binds "?" placeholders by position, so these two values must be added in the same
        ' order as CodiceTesSocio and AnnoTessera appear in the SQL.
        cmd3.Parameters.AddWithValue("?", Trim(nnt))
        cmd3.Parameters.AddWithValue("?", Trim(anno))

        ConnessioneS.Open()
        'associo il comando alla connessioneS
        cmd3.Connection = ConnessioneS
        rst1 = cmd3.ExecuteReader
        ' If several rows match, the last one read wins. If none match, CodSoc and the other
        ' fields keep their earlier values, and Tesseram is not set to "OK".
        Do While rst1.Read
            CodSoc = rst1("CodiceTesSocio")
            annotessera = rst1("AnnoTessera")
            DataRinn = rst1("DataRinnovoTes")
            ComunDive = rst1("ComuneDive")
            NAffDive = rst1("NumAffDive")
            Tesseram = "OK"
        Loop

        ' ricerco nel db soci
1:      nomecli = ""
        cmd = New OleDbCommand("SELECT * " & _
                               "From soci" & _
                               " Where soci.CodiceSocio=?")
        cmd.Parameters.AddWithValue("?", Trim(nnt))
        'associo il comando alla connessioneS
        cmd.Connection = ConnessioneS
        ' This second reader runs on the same connection while rst1 has not been closed.
        rst = cmd.ExecuteReader
        ' With no matching soci row, nomecli stays empty and the other member fields keep whatever
        ' they held before.
        Do While rst.Read
            numcli = rst("CodiceSocio")
            nomecli = rst("NomeSocio")
            viacli = rst("ViaSocio")
            capcli = rst("CapSocio")
            cittacli = rst("CittaSocio")
            provcli = rst("ProvinciaSocio")
            CodFisCli = rst("CodFisSocio")
            datnasccli = rst("DataNascita")
            cittanasc = rst("CittaNascita")
            Emailcli = rst("EmailSocio")
            telecli = rst("TelefonoSocio")
            varprovc = rst("ProvinciaNascita")
        Loop

        'creo il modulo di iscrizione associativa
        Azione = "TESSERAMENTO"
        city = UCase(cittanasc)
        ' The lookup is only attempted when a birth town is present and is not the "-"
        ' placeholder.
        If Not city = "" And Not city = "-" Then
            Call cercacitta()
            ' The birth province read from soci is replaced by the value cercacitta leaves in
            ' provcitta; with no birth town the one read from soci is kept.
            varprovc = provcitta
        End If
        If provenienza = "nuovo" Then
            capcit = InsNomi.TextBox20.Text
        End If
        If provenienza = "RINNOVO" Then
            capcit = Tesserament.TextBox14.Text
        End If
        ' For a renewal, the date printed next to each signature line comes from Tesserament. For
        ' a new member it was already taken from InsNomi.TextBox14.
        If provenienza = "RINNOVO" Then
            varestampa1 = Tesserament.TextBox8.Text
        End If

        rigaa(6) = "DOMANDA DI AMMISSIONE SOCIO"
        rigab(6) = "Denominazione :" & NomeCentro
        rigaa(7) = " da registrare nel Libro Soci al N° " & CodSoc
        rigab(7) = " Via: " & Via_Ce
        ' For a "PROPOSTA" card, a blank bracketed space is printed instead of the card number, so
        ' it can be filled in by hand.
        If NumTessAff = "PROPOSTA" Then
            rigaa(8) = " e verrà assegnata la tessera N° (                     )  / " & cifrada
        Else
            rigaa(8) = " e verrà assegnata la tessera N° " & NumTessAff & " / " & cifrada
        End If
        rigab(8) = " Citta: " & Citta_Ce
        rigaa(9) = varestampa
        rigaa(10) = " RICHIESTA DI ADESIONE ALL'ASSOCIAZIONE "
        rigaa(12) = " Io sottoscritto/a   " & nomecli & "      nato/a  " & cittanasc & " / " & varprovc & "         il " & datnasccli & "   Residente in " & cittacli & " - " & provcli & _
          "    in via " & viacli
        rigaa(13) = " recapito Telefonico     " & telecli & "        Email  " & Emailcli & "         codice fiscale  " & CodFisCli
        rigaa(14) = "con la presente chiedo di essere ammesso quale socio/a dell'Associazione, condividendone gli scopi e la finalità istituzionali."
        ' cifrada is printed as the year of the fee, and cifradab as the amount.
        rigaa(15) = "A tal fine veso la quota associativa per l’anno " & cifrada & " di € " & cifradab
        rigaa(16) = "Il/La sottoscritto/a dichiara di conoscere ed accettare lo Statuto e l'eventuale Regolamento interno dell'associazione e si impegna al rispetto delle disposizioni in essei contenute."
        rigaa(19) = " Chiede che le comunicazioni inerenti al rapporto associativo vengano fatte :"
        rigaa(20) = "        per e-mail all'indirizzo sopra indicato           per lettera ordinaria al mio indirizzi         per messaggio al mio recapito telefonico fornito "
        rigaa(22) = "Luogo : " & Citta_Ce & "   Data : " & varestampa1 & "                    Firma ______________________"
        rigaa(24) = " Con la presente dichiaro di aver ricevuto l'informativa sui diritti connessi al trattamento dei miei dati personali da parte dell'Associazione. " & _
                    "trattamento finalizzato alla gestione del rapporto associativo e all'adempimento di ogni obligo di legge, ai sensi del reg. UE 2016/676 e del D L.gs 196/2003, presto pertanto il consenso al trattamento degli stessi per le finalità sopra descritte."
        rigaa(26) = "Luogo : " & Citta_Ce & "   Data : " & varestampa1 & "                    Firma ______________________"
        rigaa(29) = "Consapevole che l'associazione aderisce ad " & GruppoAffigl & " nella conseguente mia qualifica di iscritto ad " & GruppoAffigl & "  " & _
            "dichiaro di impegnarmi alla piena ed integrale accettazione ed osservazione delle norme contenute nello statuto nazionale, nei Regolamenti interni e nel codice etico della medesima  " & _
            GruppoAffigl & " (di cui dichiaro di aver preso visione), delle delibere assunte dagli organi associativi nazionale" & _
            "e degli organi associativi territoriali della stessa e delle eventuali sanzioni comunicate a mio carico ai sensi e per i casi previsti dall'art.12 dello statuto nazionale."
        rigaa(31) = "Luogo : " & Citta_Ce & "   Data : " & varestampa1 & "                    Firma ______________________"


        rigab(38) = "   IL PRESIDENTE " & NomeCentro
        rigab(39) = " " & responsabile_Ce

2:      ConnessioneS.Close()
        ' The template must exist in cartelstamp; the opened workbook is filled and printed, not
        ' saved.
        DestFile = cartelstamp & "\schedatesseramentoANCE.xls"
        ' From here on, a failing Excel call is skipped and the remaining steps still run; a
        ' workbook that cannot be opened or a failed print is reported to the user.
        On Error Resume Next
        ' Excel is reached through late binding, so every member call below is resolved at run
        ' time.
        objExcel = CreateObject("Excel.Application")
        Libro = objExcel.Workbooks.Open(DestFile)
        If Libro Is Nothing Then
            MsgBox("Impossibile aprire il modello di stampa: " & DestFile)
            objExcel.Quit()
            Tesserament.Label34.Visible = False
            Exit Sub
        End If
        objExcel.Visible = True
        Foglio = Libro.Worksheets("Foglio1")
        LogStamp = cartelloghi & "\LogoStampa.jpg"
        logoinfer = cartelloghi & "\ancescao-picc.jpg"

        With objExcel.ActiveSheet.PageSetup
            ' "&G" places a picture in the centre header. The picture file itself is assigned
            ' further down through CenterHeaderPicture.
            .CenterHeader = "&G"
            .CenterHorizontally = True
            .Orientation = orient
            .Zoom = False
            ' FitToPagesWide and FitToPagesTall at 1, with Zoom off, shrink the print area onto a
            ' single page.
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With

        objExcel.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
        objExcel.Range("A1:B24").Select()
        ' The print area covers columns A–B and rows 1–40, which includes every row written below
        ' (6 to 39).
        objExcel.ActiveSheet.PageSetup.PrintArea = "$A$1:$B$40"

        objExcel.Cells(6, 1).Select()
        ' Assigning plain text to FormulaR1C1 stores it as a constant. Only text beginning with
        ' "=" would be taken as a formula.
        objExcel.ActiveCell.FormulaR1C1 = rigaa(6)
        objExcel.Cells(6, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigab(6)
        objExcel.Cells(7, 1).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(7)
        objExcel.Cells(7, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigab(7)
        objExcel.Cells(8, 1).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(8)
        objExcel.Cells(8, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigab(8)
        objExcel.Cells(9, 1).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(9)


        ' rigaa(11) is not assigned in this method, so row 11 receives whatever the shared array
        ' already holds.
        For R = 10 To 16
            objExcel.Cells(R, 1).Select()
            objExcel.ActiveCell.FormulaR1C1 = rigaa(R)
        Next
        objExcel.Cells(19, 1).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(19)
        objExcel.Cells(20, 1).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(20)

        objExcel.Cells(22, 1).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(22)
        objExcel.Cells(24, 1).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(24)
        objExcel.Cells(25, 1).Select()
        ' rigaa(25) is likewise not set here and is written as it stands in the shared array.
        objExcel.ActiveCell.FormulaR1C1 = rigaa(25)
        objExcel.Cells(26, 1).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(26)

        objExcel.Cells(29, 1).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(29)
        objExcel.Cells(31, 1).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(31)


        ' Column B, rows 38–39, carries the president's signature block.
        objExcel.Cells(38, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigab(38)
        objExcel.Cells(39, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigab(39)

        ' The footer uses a different picture from the header, placed in the left footer through
        ' "&G" plus LeftFooterPicture.
        logoinfer = cartelloghi & "\affigliaz.jpg"
        With objExcel.ActiveSheet.PageSetup
            .LeftFooter = "&G"
            .CenterHorizontally = True
            .Orientation = orient
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With
        objExcel.ActiveSheet.PageSetup.LeftFooterPicture.FileName = logoinfer

        ' stampo il file
        objExcel.DisplayAlerts = False
        ' This changes the current directory of the whole process, not only of Excel.
        ChDir(Cartella)
        ' Clearing Err first means the check below reflects only the PrintOut call, not errors
        ' skipped earlier.
        Err.Clear()
        objExcel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        If Err.Number <> 0 Then
            MsgBox("Stampa non riuscita: " & Err.Description)
        End If
        ' The workbook is looked up by DestFile; closing and quitting release the Excel instance
        ' started above.
        objExcel.Workbooks(DestFile).Close()
        objExcel.Quit()
        ' The label is hidden after printing, just as on the early exit when the template cannot
        ' be opened.
        Tesserament.Label34.Visible = False
    End Sub
End Module
