' Fills an Excel template workbook page by page with member rows and exports it as a PDF, driving
' Excel through late-bound COM calls. Entries come from ElencoTessere's list boxes, and the
' checked radio buttons choose both the list and its field layout. Each member is then looked up
' by number or by name before ten columns of the row are written. Dip walks the list across all
' pages while X walks rows 7 to 29 of the current sheet. Each full sheet is copied onto the next
' "Foglio" sheet, whose data rows are cleared and refilled, and unused sheets are deleted before
' export.
Partial Module ModuloStampe

    ''' <summary>
    ''' Each template sheet Foglio1, Foglio2 and so on becomes one printed page of 23 members; the
    ''' cleanup at cra2 refers to sheets up to Foglio53.
    ''' </summary>
    Public Sub pdf_listasoci()
        Dim Data As Object
        ' dd, the date part of now, is printed in J3 of every page and is the reference date for
        ' each member's age.
        d = Now : dd = d.Date()
        ElencoTessere.Label11.Visible = True
        LogStamp = cartelloghi & "\" & "LogoStampa.jpg"
        ' numRighe, read from Label5, is how many list entries get printed; the same text is shown
        ' in A4 of each page.
        numRighe = Val(ElencoTessere.Label5.Text)
        Azione = ElencoTessere.Label6.Text
        ' Dip counts list entries from 1 across all pages, so the item read is Dip - 1.
        nuric = 1
        Dip = nuric
        ' nmri stays empty while entries remain and becomes "STOP" once the last one is written.
        nmri = ""
        'si costruisce il nome del file in formato excel
        DestFile = cartelstamp & "\" & "ElencoSoci.xls"
        'si costruisce il nome del file in formato pdf
        FilePdf = CartellaElab & "ELENCO SOCI CON TESSERE " & Tesseram & " - " & anno
        ' From here every failing statement is passed over without notice, such as reading past
        ' the end of a split or selecting a missing sheet, so the routine carries on to the end.
        On Error Resume Next
        xls = CreateObject("Excel.Application")
        WB1 = xls.Workbooks.Open(DestFile)
        xls.Visible = True
        WB = WB1.Worksheets("Foglio1")
        pag = 1
        X = 6
        xls.Sheets("Foglio" & pag).Select
        WB = WB1.Worksheets("Foglio" & pag)
        ' "&G" makes the centre header show the picture set below, the LogoStampa.jpg file from
        ' cartelloghi.
        xls.ActiveSheet.PageSetup.CenterHeader = "&G"
        xls.ActiveSheet.PageSetup.Orientation = xlLandscape
        ' Rows 1-6 hold the heading and column titles and rows 7-29 the 23 member rows, so one
        ' print area is one page.
        xls.ActiveSheet.PageSetup.PrintArea = "$A$1:$j$29"
        xls.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
        ' B4:I4 is merged so the title from Label6 spans the middle of row 4.
        xls.Range("B4:I4").Select
        xls.Selection.Merge
        With xls.Selection
            .HorizontalAlignment = xlCenter
            .VerticalAlignment = xlBottom
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = xlContext
            .MergeCells = True
        End With
        xls.Cells(4, 2).Select                              'riga 4, colonna 2
        With xls.Selection.Font
            .Size = 14
            .Bold = True
        End With
        xls.ActiveCell.FormulaR1C1 = Azione
        ' Column titles are written here only for the first sheet; later sheets get them through
        ' the copy of A1:J29.
        xls.Cells(6, 1).Select                              'riga 6, colonna 1
        xls.ActiveCell.FormulaR1C1 = "NUMERO REGISTRO"
        xls.Cells(6, 2).Select                              'riga 6, colonna 2
        xls.ActiveCell.FormulaR1C1 = "COGNOME E NOME"
        xls.Cells(6, 3).Select                              'riga 6, colonna 3
        xls.ActiveCell.FormulaR1C1 = "VIA DI RESIDENZA"
        xls.Cells(6, 4).Select                              'riga 6, colonna 4
        xls.ActiveCell.FormulaR1C1 = "COMUNE DI RESIDENZA"
        xls.Cells(6, 5).Select                              'riga 6, colonna 5
        xls.ActiveCell.FormulaR1C1 = "DATA DI NASCITA"
        xls.Cells(6, 6).Select                              'riga 6, colonna 6
        xls.ActiveCell.FormulaR1C1 = "C.F."
        xls.Cells(6, 7).Select                              'riga 6, colonna 7
        xls.ActiveCell.FormulaR1C1 = "TELEFONO"
        xls.Cells(6, 8).Select                              'riga 6, colonna 8
        xls.ActiveCell.FormulaR1C1 = "DATA RINNOVO"
        xls.Cells(6, 9).Select                              'riga 6, colonna 9
        xls.ActiveCell.FormulaR1C1 = "ETA"
        xls.Cells(6, 10).Select                              'riga 6, colonna 10
        xls.ActiveCell.FormulaR1C1 = "TESSERA CENTRO"
        'testata
cra1:
        ' cra1 starts each page; on a copied sheet it overwrites the carried-over values, so J4
        ' shows the new pag.
        xls.Cells(4, 1).Select                              'riga 4, colonna 1
        With xls.Selection.Font
            .Size = 14
            .Bold = True
        End With
        xls.ActiveCell.FormulaR1C1 = " N° " & ElencoTessere.Label5.Text
        xls.Cells(3, 10).Select                              'riga 3, colonna 10
        With xls.Selection.Font
            .Size = 14
            .Bold = True
        End With
        xls.ActiveCell.FormulaR1C1 = dd
        xls.Cells(4, 10).Select                              'riga 4, colonna 10
        xls.ActiveCell.FormulaR1C1 = "PAGINA N° " & pag

        ' Rows 7 to 29 give 23 members per page.
        k = 7 : Ns = 29

        For X = k To Ns
            'qui si memorizza in "MioDato" il dato DICHIARANTE (anagrafica o telefonico)
            DRinnovo = ""
            Rinnovo = ""
            pisc = ""
            pale = ""
            ballo = ""
            nome = ""
            TesseraAff = ""
            If ElencoTessere.RadioButton19.Checked Then
                DRinnovo = ""
                Rinnovo = ""
                pisc = ""
                pale = ""
                ballo = ""
                MioDato = ElencoTessere.ListBox2.Items.Item(Dip - 1)
                elem = Split(MioDato, "-")
                NumElem = UBound(elem)

                ' With up to four fields the order is date, name, number, card; with more it is
                ' name, number, then date in field 3 and card in field 4.
                If NumElem <= 3 Then
                    TesseraAff = Trim(elem(3))
                    Data = Trim(elem(0))
                    nnt = Trim(elem(2))
                    nome = Trim(elem(1))
                    If nome = "-" Then GoTo cra3
                End If
                If NumElem > 3 Then
                    nome = Trim(elem(0))
                    nnt = Trim(elem(1))
                    Data = Trim(elem(3))
                    TesseraAff = Trim(elem(4))
                End If
                ' Data is read as yyyymmdd and becomes dd/mm/yyyy: characters 7-8 are the day, 5-6
                ' the month and 1-4 the year.
                DRinnovo = Mid(Data, 7, 2) & "/" & Mid(Data, 5, 2) & "/" & Mid(Data, 1, 4)
            Else
                If ElencoTessere.RadioButton10.Checked Then
                    ' In ListBox1 the name is field 0, read only when RadioButton7 is checked, and
                    ' the number is field 1.
                    MioDato = ElencoTessere.ListBox1.Items.Item(Dip - 1)
                    elem = Split(MioDato, "-")
                    NumElem = UBound(elem)
                    If ElencoTessere.RadioButton7.Checked Then
                        nome = Trim(elem(0))
                    End If
                    nnt = Trim(elem(1))
                    TESS_TO = ""
                    If ElencoTessere.RadioButton7.Checked = False And Trim(nnt) = "" Then
                        ' A skipped entry still uses up a list item (Dip grows at cra3, which also
                        ' ends the list) but not a sheet row: Next adds 1 back to X, so the next
                        ' entry goes on the same row.
                        X = X - 1
                        GoTo cra3
                    End If
                    ' A first field ending in "(N) " adds " - (N)" after the name in column 2.
                    If Right(elem(0), 4) = "(N) " Then TESS_TO = " - (N)"
                    If NumElem <= 2 Then
                        DRinnovo = elem(2)
                    End If
                    If NumElem > 2 Then
                        DRinnovo = elem(3)
                    End If
                    ' The not-yet-renewed placeholder leaves the renewal date empty.
                    If Trim(DRinnovo) = "* Tessera ancora non Rinnovata *" Then
                        Rinnovo = "NO" : DRinnovo = ""
                    Else
                        Rinnovo = "SI"
                    End If
                    ' With five fields the card is field 4. With more, when field 5 isn't " (AF)"
                    ' the card is field 5 plus the trimmed first four characters of field 6.
                    ' Otherwise the card is field 4, and fields 5 and 6 are the pale and ballo
                    ' flags.
                    If NumElem > 3 Then
                        If NumElem = 4 Then
                            TesseraAff = elem(4)
                        End If
                        If NumElem > 4 Then
                            If elem(5) <> " (AF)" Then
                                TesseraAff = elem(5) & Trim(Left(elem(6), 4))
                            Else
                                TesseraAff = elem(4)
                                pale = elem(5)
                                ballo = elem(6)
                            End If
                        End If
                    End If
                End If
                If ElencoTessere.RadioButton11.Checked Then
                    ' Both ListBox2 layouts read the number from field 2. With more than three
                    ' fields they take the renewal date from field 4 and the flags from fields 6
                    ' and 7.
                    MioDato = ElencoTessere.ListBox2.Items.Item(Dip - 1)
                    elem = Split(MioDato, "-")
                    NumElem = UBound(elem)
                    nnt = elem(2)
                    If NumElem > 2 Then DRinnovo = elem(4)
                    If Trim(DRinnovo) <> "" Then
                        Rinnovo = "SI"
                    Else
                        DRinnovo = ""
                        Rinnovo = " "
                    End If
                    If NumElem > 3 Then
                        TesseraAff = elem(5)
                        pale = elem(6)
                        ballo = elem(7)
                    End If
                End If
                If ElencoTessere.RadioButton18.Checked Then
                    MioDato = ElencoTessere.ListBox2.Items.Item(Dip - 1)
                    elem = Split(MioDato, "-")
                    NumElem = UBound(elem)
                    nome = elem(0)
                    nnt = elem(2)
                    If NumElem > 2 Then DRinnovo = elem(4)
                    If Trim(DRinnovo) <> "" Then
                        Rinnovo = "SI"
                    Else
                        DRinnovo = ""
                        Rinnovo = " "
                    End If
                    If NumElem > 3 Then
                        TesseraAff = elem(0)
                        pale = elem(6)
                        ballo = elem(7)
                    End If
                End If
            End If
            'qui si seleziona il riferimento del socio con controllo
cra00:
            ' Leading zeros are added one per pass until the trimmed number has four characters:
            ' "7" becomes "0007", and an empty number becomes "0000".
            If Len(Trim(nnt)) < 4 Then
                nnt = "0" & nnt : GoTo cra00
            End If
            ' "0000" means no usable number, so the member is searched by nome, copied into
            ' nomesoc; any other value searches by number.
            If Trim(nnt) = "0000" Then nomesoc = nome : TrovaSocioXnome()
            If Trim(nnt) <> "0000" Then trovaSocioXnumero()
            ' The age in completed years. A member with no birth date gets no age.
            etacli = ""
            ' Both dates go through Date.Parse, so datnasccli must be in a form the current
            ' culture reads as a date.
            If datnasccli <> "" Then etacli = etaAnni(Date.Parse(datnasccli), Date.Parse(dd))
' The row is written from the cli variables as the lookup left them. The leading apostrophe makes
' Excel keep the number and birth date as text, so zeros and the date format stay as given.
cra: xls.Cells(X, 1).Select
            xls.ActiveCell.FormulaR1C1 = "'" & numcli       'riga x, colonna 1
            xls.Cells(X, 2).Select
            xls.ActiveCell.FormulaR1C1 = nomecli & TESS_TO	'riga x, colonna 2
            xls.Cells(X, 3).Select
            xls.ActiveCell.FormulaR1C1 = viacli             'riga x, colonna 3
            xls.Cells(X, 4).Select
            xls.ActiveCell.FormulaR1C1 = cittacli           'riga x, colonna 4
            xls.Cells(X, 5).Select
            xls.ActiveCell.FormulaR1C1 = "'" & datnasccli   'riga x, colonna 5
            xls.Cells(X, 6).Select                          'riga x, colonna 6
            xls.ActiveCell.FormulaR1C1 = CodFisCli
            xls.Cells(X, 7).Select
            ' Only the first 10 characters of the phone number are written.
            xls.ActiveCell.FormulaR1C1 = Left(telecli, 10)  'riga x, colonna 7
            xls.Cells(X, 8).Select
            ' An empty DRinnovo makes CDate fail, and under On Error Resume Next the statement is
            ' passed over, leaving the cell as cleared.
            xls.ActiveCell.FormulaR1C1 = CDate(DRinnovo)    'riga x, colonna 8
            If Trim(pisc) = "SI" Or Trim(pale) = "SI" Or Trim(ballo) = "SI" Then
                Attivita = "SI"
            Else
                Attivita = " "
            End If
            xls.Cells(X, 9).Select
            xls.ActiveCell.FormulaR1C1 = etacli
            xls.Cells(X, 10).Select
            xls.ActiveCell.FormulaR1C1 = TesseraAff

cra3:
            'INCREMENTO DELLA RIGA
            Dip = Dip + 1
            If Dip > numRighe Then
                nmri = "STOP"
                GoTo cra2
            End If
        Next X
        H = H
        ' Reached only with entries left after row 29 is filled. The finished A1:J29 is pasted
        ' into the next Foglio sheet, carrying over the heading, title and column titles.
        If Dip <= numRighe Then
            pagg = pag
            pag = pag + 1
            xls.Sheets("Foglio" & pagg).Select
            xls.Range("A1:j29").Select
            xls.Selection.Copy
            xls.Sheets("Foglio" & pag).Select
            WB = WB1.Worksheets("Foglio" & pag)
            xls.Range("A1").Select
            xls.ActiveSheet.Paste
            ' Widths, heights, zoom and header are set again because pasting a cell range brings
            ' values and formats but not column widths, row heights or page setup.
            xls.Columns("A:A").ColumnWidth = 8.43
            xls.Columns("B:B").ColumnWidth = 30.29
            xls.Columns("C:C").ColumnWidth = 26.71
            xls.Columns("D:D").ColumnWidth = 26.71
            xls.Columns("E:E").ColumnWidth = 11
            xls.Columns("F:F").ColumnWidth = 21
            xls.Columns("G:G").ColumnWidth = 11.29
            xls.Columns("H:H").ColumnWidth = 10.43
            xls.Columns("I:I").ColumnWidth = 8.43
            xls.Columns("j:j").ColumnWidth = 14.43
            xls.Rows("1:3").Select
            xls.Selection.RowHeight = 36
            xls.Rows("4:4").Select
            xls.Selection.RowHeight = 30
            xls.Rows("5:5").Select
            xls.Selection.RowHeight = 8.25
            xls.Rows("6:6").Select
            xls.Selection.RowHeight = 30.75
            xls.Rows("7:29").Select
            xls.Selection.RowHeight = 26.25
            xls.ActiveSheet.PageSetup.Orientation = xlLandscape
            xls.ActiveSheet.PageSetup.Zoom = 71
            xls.ActiveSheet.PageSetup.CenterHeader = "&G"
            xls.ActiveSheet.PageSetup.PrintArea = "$A$1:$j$29"
            xls.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
            xls.ActiveCell.Range("A1:J29").Select
            xls.Application.CutCopyMode = False
            xls.ActiveSheet.PageSetup.PrintArea = "$A$1:$J$29"
        End If
        ' Clears the member rows of the active sheet, which after a copy is the new one; the
        ' finished sheet keeps its rows.
        xls.Range("A7:j29").Select
        xls.Selection.ClearContents

        ' Returns to cra1 for the next page; the last entry jumps past this to cra2.
        If nmri = "" Then GoTo cra1
cra2:
        ' With alerts off, deleting sheets asks for no confirmation.
        xls.DisplayAlerts = False
        ' Deletes each sheet after the last filled page up to Foglio53, so blank pages aren't
        ' exported.
        For w = pag + 1 To 53
            xls.Sheets("Foglio" & w).Select
            xls.ActiveWindow.SelectedSheets.Delete
        Next w
        ' Exports the whole workbook, each sheet limited to its print area, to FilePdf followed by
        ' ANNOCORR and ".pdf", and opens the PDF.
        xls.ActiveWorkbook.ExportAsFixedFormat(Type:=xlTypePDF, FileName:=FilePdf & ANNOCORR & ".pdf", Quality:=xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas:=False, OpenAfterPublish:=True)
        xls.Application.[Goto](Reference:="pdf")
        xls.DisplayAlerts = False
        xls.Workbooks(DestFile).Close
        xls.Quit()
        ' Label11, shown at the start, is hidden again once Excel has quit.
        ElencoTessere.Label11.Visible = False
    End Sub

End Module
