''' <summary>
''' Prints a members list through Excel automation. It opens the ElencoSoci.xls template in
''' cartelstamp, fills a page of up to 23 rows, prints it, clears it and repeats until the requested
''' number of rows is reached. Each row starts from a list box entry chosen by provenienza (and, for
''' ElencoTessere, by its radio buttons). Its split text gives the member code and, for some
''' sources, the renewal date and card. The code is padded to four digits and looked up in the soci
''' table through ConnessioneS to fill the other columns. Shared variables Dip, X, pag and nmri hold
''' the list position, sheet row, page and stop state, and labels move control between page header,
''' row reading and printing.
''' </summary>
Module ModuloStampe
    Public Sub Stampa_ListaSoci()
        Dim newAppPath As Object
        Dim cn As Data.OleDb.OleDbCommand


        'Excel  

        DRinnovo = ""
        Rinnovo = ""
        pisc = ""
        pale = ""
        ballo = ""
        etacli = ""
        xlPortrait = ""

        ' numRighe is the number of list entries to print; COMPLEANNI and stamparicerca overwrite
        ' it with their own count as each row is read.
        If provenienza = "COMUNICAZIONI" Then
            numRighe = Comun_Soci.TextBox11.Text
        Else
            numRighe = Val(ElencoTessere.Label5.Text)
        End If

        ' The Comun_Soci list is titled with its own choice and count, not ElencoTessere's.
        Azione = If(provenienza = "COMUNICAZIONI", Comun_Soci.ComboBox1.Text, ElencoTessere.Label6.Text)

        ' Dip is the 1-based position in the source list, read as Items(Dip - 1); an empty nmri
        ' means more pages follow.
        nuric = 1
        Dip = nuric
        nmri = ""
        DestFile = cartelstamp & "\ElencoSoci.xls"

        'AUTOMATIZZAZIONE EXCEL

        'Ottengo oggetti applicativi di Excel

        ' From here on, a failing call is skipped and execution goes on with the next line, so a
        ' short list field does not stop the list. A missing template stops it with its message.
        On Error Resume Next

        'crea oggetto Excel (crea sessione Excel) 
        xls = CreateObject("Excel.Application")

        ' Apre la cartella di lavoro
        WB1 = xls.Workbooks.Open(DestFile)
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            xls.Quit()
            Exit Sub
        End If

        ' Rende l’applicazione visibile 
        xls.Visible = True

        ' Seleziona il foglio di lavoro nella cartella di lavoro
        WB = WB1.Worksheets("Foglio1")

        'Inizializza variabile di lavoro

        pag = 1

        ' Seleziona locazione cella attiva

        X = 6

        ' Cells, ActiveCell and ActiveSheet through newAppPath address the active sheet of the
        ' Excel session, which is the one shown after the template opens.
        newAppPath = xls

        LogStamp = cartelloghi & "\LogoStampa.jpg"

        'Imposta e stampa foglio
        With newAppPath.ActiveSheet.PageSetup
            ' "&G" is the Excel header code for a picture; the picture file is set just below.
            .CenterHeader = "&G"
            .CenterHorizontally = True
            .Orientation = xlPortrait
            .Zoom = False
            ' With Zoom off, these two settings scale the printout to exactly one page wide and
            ' one page tall.
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With
        ' Inserisce il nome del file immagine del Logo
        newAppPath.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

        newAppPath.Cells(4, 4).Select
        newAppPath.ActiveCell.FormulaR1C1 = Azione

        ' Column headings go in row 6, above the data rows that each page fills and clears.
        newAppPath.Cells(X, 1).Select
        newAppPath.ActiveCell.FormulaR1C1 = "NUMERO REGISTRO"
        newAppPath.Cells(X, 2).Select
        newAppPath.ActiveCell.FormulaR1C1 = "COGNOME E NOME"
        newAppPath.Cells(X, 3).Select
        newAppPath.ActiveCell.FormulaR1C1 = "VIA DI RESIDENZA"
        newAppPath.Cells(X, 4).Select
        newAppPath.ActiveCell.FormulaR1C1 = "COMUNE DI RESIDENZA"
        newAppPath.Cells(X, 5).Select
        newAppPath.ActiveCell.FormulaR1C1 = "DATA DI NASCITA"
        newAppPath.Cells(X, 6).Select
        newAppPath.ActiveCell.FormulaR1C1 = "C.F."
        newAppPath.Cells(X, 7).Select
        newAppPath.ActiveCell.FormulaR1C1 = "TELEFONO"
        newAppPath.Cells(X, 8).Select
        newAppPath.ActiveCell.FormulaR1C1 = "DATA RINNOVO"
        newAppPath.Cells(X, 9).Select
        newAppPath.ActiveCell.FormulaR1C1 = "ETA"
        newAppPath.Cells(X, 10).Select
        newAppPath.ActiveCell.FormulaR1C1 = "TESSERA AFFIGLIAZ."

' Each page comes back here, so the count, the date and the page number are rewritten for every
' printed sheet.
nuo:

        newAppPath.Cells(4, 1).Select
        newAppPath.Selection.Font.Size = 14
        newAppPath.Selection.Font.Bold = True
        newAppPath.ActiveCell.FormulaR1C1 = " N° " & If(provenienza = "COMUNICAZIONI", Comun_Soci.TextBox11.Text, ElencoTessere.Label5.Text)
        newAppPath.Cells(3, 10).Select
        newAppPath.Selection.Font.Size = 14
        newAppPath.Selection.Font.Bold = True
        ' The leading apostrophe stores the date as text, so Excel does not convert it.
        newAppPath.ActiveCell.FormulaR1C1 = "'" & Now.Date
        newAppPath.Cells(4, 10).Select
        newAppPath.ActiveCell.FormulaR1C1 = "PAGINA N° " & pag
        ' Data rows run from 7 to 29, i.e. 23 members per page; with numRighe 50, pages hold
        ' entries 1–23, 24–46 and 47–50.
        k = 7
        Ns = 29
        X = k
reci:
            If provenienza = "COMPLEANNI" Then
                numRighe = Val(Paginiz.TextBox3.Text)
                Azione = "COMPLEANNI"
                DRinnovo = ""
                Rinnovo = ""
                pisc = ""
                pale = ""
                ballo = ""
                ' In birthday entries, field 5 holds the member code and field 2 the name.
                MioDato = Paginiz.ListBox1.Items(Dip - 1)
                elem = Split(MioDato, "-")
                NumElem = UBound(elem)
                nnt = Trim(elem(5))
                nome = Trim(elem(2))
                If nome = "-" Then
                    GoTo next_person
                End If
                GoTo rese
            ElseIf provenienza = "stamparicerca" Then
                numRighe = Paginiz.TextBox10.Text
' Later rows of a stamparicerca list jump straight here, skipping the count read and the
' provenienza tests.
sait:
                DRinnovo = ""
                Rinnovo = ""
                pisc = ""
                pale = ""
                ballo = ""
                MioDato = Paginiz.ListBox3.Items(Dip - 1)
                elem = Split(MioDato, "-")
                NumElem = UBound(elem)
                nnt = Trim(elem(0))
                nome = Trim(elem(1))
                If nome = "-" Then
                    GoTo next_person
                End If
                GoTo rese
            Else

                If provenienza = "COMUNICAZIONI" Then
                    DRinnovo = ""
                    Rinnovo = ""
                    pisc = ""
                    pale = ""
                    ballo = ""
                    MioDato = Comun_Soci.ListBox1.Items(Dip - 1)
                    elem = Split(MioDato, "*")
                    NumElem = UBound(elem)
                    nnt = Trim(elem(0))
                    nome = Trim(elem(1))
                    ' The card and its renewal date of this year, as the other lists carry them.
                    CODICE = nnt : anno = Now.Year : NumTessAff = "" : ConnessioneS.Close() : ConnessioneS.Open()
                    ' DataRinn, which is copied to the renewal column, is whatever
                    ' Controllo_Tesseramento leaves there for the CODICE and anno set on the line
                    ' before.
                    ElencoTessere.Controllo_Tesseramento() : ConnessioneS.Close() : DRinnovo = DataRinn
                    If nome = "-" Then
                        GoTo next_person
                    End If
                    GoTo rese
                End If

                If provenienza = "TESSERAMENTO" Then
                    DRinnovo = ""
                    Rinnovo = ""
                    pisc = ""
                    pale = ""
                    ballo = ""
                    MioDato = ElencoTessere.ListBox1.Items(Dip - 1)
                    elem = Split(MioDato, "-")
                    NumElem = UBound(elem)
                    NumTessAff = Trim(elem(4))
                    DRinnovo = Trim(elem(3))
                    nnt = Trim(elem(1))
                    nome = Trim(elem(0))
                    If nome = "-" Then
                        GoTo next_person
                    End If
                    GoTo rese
                End If

            End If
            ' With RadioButton18, ListBox2 entries carry the card in field 0 and the renewal date
            ' in field 4. They are used untrimmed and without the name check.
            If provenienza = "STAM" Then
                If ElencoTessere.RadioButton18.Checked = True Then
                    DRinnovo = ""
                    Rinnovo = ""
                    pisc = ""
                    pale = ""
                    ballo = ""
                    MioDato = ElencoTessere.ListBox2.Items(Dip - 1)
                    elem = Split(MioDato, "-")
                    NumElem = UBound(elem)
                    nnt = Trim(elem(2))
                    DRinnovo = elem(4)
                    NumTessAff = elem(0)
                    nome = Trim(elem(1))
                    GoTo rese
                End If
            End If
            ' The other ElencoTessere layouts: RadioButton11 reads ListBox2 with the card in field
            ' 5, and RadioButton10 reads ListBox1 with the same fields as TESSERAMENTO.
            If ElencoTessere.RadioButton11.Checked = True Then
                DRinnovo = ""
                Rinnovo = ""
                pisc = ""
                pale = ""
                ballo = ""
                MioDato = ElencoTessere.ListBox2.Items(Dip - 1)
                elem = Split(MioDato, "-")
                NumElem = UBound(elem)
                NumTessAff = Trim(elem(5))
                DRinnovo = Trim(elem(4))
                nnt = Trim(elem(2))
                nome = Trim(elem(1))
                If nome = "-" Then
                    GoTo next_person
                End If
            Else

                If ElencoTessere.RadioButton10.Checked = True Then
                    DRinnovo = ""
                    Rinnovo = ""
                    pisc = ""
                    pale = ""
                    ballo = ""
                    MioDato = ElencoTessere.ListBox1.Items(Dip - 1)
                    elem = Split(MioDato, "-")
                    NumElem = UBound(elem)
                    NumTessAff = Trim(elem(4))
                    DRinnovo = Trim(elem(3))
                    nnt = Trim(elem(1))
                    nome = Trim(elem(0))
                    If nome = "-" Then
                        GoTo next_person
                    End If

                Else
                    ' With neither button checked, the row is written with whatever nnt, DRinnovo
                    ' and NumTessAff already hold.
                    GoTo rese
                End If
            End If
rese:

            ' Left-pads the code to four digits, e.g. "7" becomes "0007"; codes of four or more
            ' characters are unchanged.
            While Len(nnt) < 4
                nnt = "0" & nnt
            End While
            '******************************************************************************
            'APRE IL DATABASE 
            '***********************  Connessione al database Soci ************************
            ConnessioneS.Close()
            ' OleDb binds parameters by position, so the single "?" takes the one value added
            ' next, whatever its name.
            cn = New Data.OleDb.OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
            cn.Parameters.AddWithValue("@Codicesocio", Trim(nnt))

            ConnessioneS.Open()
            cn.Connection = ConnessioneS
            rst = cn.ExecuteReader
            ' The fields are cleared before reading, so a code with no match prints blanks instead
            ' of the previous member's data.
            nomecli = ""
            viacli = ""
            capcli = ""
            cittacli = ""
            datnasccli = ""
            CodFisCli = ""
            numcli = ""
            telecli = ""
            datrinnovo = ""
            etacli = ""
            ' If several rows match, the values of the last one are kept.
            While rst.Read
                nomecli = rst("NomeSocio")
                viacli = rst("ViaSocio")
                capcli = rst("CapSocio")
                cittacli = rst("CittaSocio")
                datnasccli = rst("DataNascita")
                CodFisCli = rst("CodFisSocio")
                numcli = rst("Codicesocio")
                telecli = rst("TelefonoSocio")
                datrinnovo = rst("DataRinnovo")
            End While
            ConnessioneS.Close()
            ' A member with no birth date gets no age (not the one of the row before).
            etacli = ""
            If datnasccli <> "" Then
                'Calcola l'eta
                etacli = etaAnni(Date.Parse(datnasccli), Date.Parse(Now.Date))
            End If

            newAppPath.Cells(X, 1).Select
            ' The apostrophe keeps the code as text, so leading zeros such as in "0007" survive in
            ' the cell.
            newAppPath.ActiveCell.FormulaR1C1 = "'" & numcli
            newAppPath.Cells(X, 2).Select
            newAppPath.ActiveCell.FormulaR1C1 = nomecli
            ' When CheckBox1 is checked, columns 3 to 7 (address, birth date, tax code, phone)
            ' stay empty, whatever the source.
            If ElencoTessere.CheckBox1.Checked <> True Then
                newAppPath.Cells(X, 3).Select
                newAppPath.ActiveCell.FormulaR1C1 = viacli
                newAppPath.Cells(X, 4).Select
                newAppPath.ActiveCell.FormulaR1C1 = cittacli
                newAppPath.Cells(X, 5).Select
                newAppPath.ActiveCell.FormulaR1C1 = "'" & datnasccli
                newAppPath.Cells(X, 6).Select
                newAppPath.ActiveCell.FormulaR1C1 = CodFisCli
                newAppPath.Cells(X, 7).Select
                ' Only the first 10 characters of the phone are printed.
                newAppPath.ActiveCell.FormulaR1C1 = "'" & Left(telecli, 10)
            End If

            newAppPath.Cells(X, 8).Select
            newAppPath.ActiveCell.FormulaR1C1 = DRinnovo
            If Trim(pisc) = "SI" Or Trim(pale) = "SI" Or Trim(ballo) = "SI" Then
                Attivita = "SI"
            Else
                Attivita = " "
            End If
            newAppPath.Cells(X, 9).Select
            newAppPath.ActiveCell.FormulaR1C1 = etacli
            newAppPath.Cells(X, 10).Select
            newAppPath.ActiveCell.FormulaR1C1 = NumTessAff

next_person:

            ' The count check comes after the row is written, so the row at position numRighe is
            ' still printed before the stop.
            Dip = Dip + 1
            ' Reaching the count marks the end with "STOP" and prints the partly filled page.
            If Dip > numRighe Then
                nmri = "STOP"
                GoTo esciq
            End If
            X = X + 1
            If provenienza = "stamparicerca" Then
                ' Past row 29 the page is full: it is printed and the next entry goes to the top
                ' of a new page.
                If X > Ns Then
                    GoTo esciq
                End If
                GoTo sait
            Else

                If X > Ns Then
                    GoTo esciq
                End If
            End If
            GoTo reci
esciq:
        xls.DisplayAlerts = False
        ChDir(Cartella)

        xls.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

        ' Only the data rows are cleared, so the template, the headings and the title cells stay
        ' for the next page.
        newAppPath.Range("A7:j29").Select
        newAppPath.Selection.ClearContents

        pag = pag + 1


        ' nmri is still empty only when the page ended because it was full, so another page is
        ' built from the current Dip.
        If nmri = "" Then
            GoTo nuo
        End If
        ' Closes the template and ends the Excel session once the last page is printed.
        newAppPath = Nothing
        xls.Workbooks(DestFile).Close()
        xls.Quit()
    End Sub
End Module
