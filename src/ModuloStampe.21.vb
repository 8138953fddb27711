Partial Module ModuloStampe
Public Sub pdf_resoconto()
        Dim anno = Resocont.TextBox2.Text
        LogStamp = cartelloghi + "\LogoStampa.jpg"
        Dim UltRiga
        Dim dato = Resocont.TextBox3.Text
        Dim tit = Resocont.TextBox4.Text
        ' Label3 holds the text of the last item number to read; it is converted implicitly when
        ' used as the loop bound below.
        UltRiga = Resocont.Label3.Text
        Dim FINE As Object = ""
        DestFile = cartelstamp + "\resoconto.xls"
        ' For Azione "-Giorno" the base name becomes Cartelpdf + "resoconto-Giorno", and anno is
        ' appended at export time.
        FilePdf = Cartelpdf + "resoconto" + Azione
        If Azione = "GRUPPI-Movimenti" Then FilePdf = Cartelpdf + "resoconto"
        If Azione = "CASSA" Then FilePdf = Cartelpdf + "resoconto Voci "
        ' From here on, a statement that raises a runtime error is skipped and the next one runs,
        ' so the routine carries on past a failing Excel call or conversion instead of stopping.
        On Error Resume Next
        Dim indice1 As Object
        Dim RigaDaStampare As Object
        Dim Mio As Double
        Dim w_conto As String
        Dim wsq As Object
        Dim xlApp As Object
        Dim xlwbk As Object
        Dim xlsht As Object
        Dim sbtm, sbts As Object, Asf
        Dim w_sottoconto As String
        Dim wDare As String
        Dim wAvere As String
        Dim Orientation, PedizeCarta, PrimaPag, Ordine, stampaerror As Object
        Dim xlPasteAll, xlNone, xlPrintNoComments, xlTypePDF, xlQualityStandard As Object
        ' Late binding gives no access to Excel's enumerations, so the values the calls below need
        ' are kept in locals.
        xlPasteAll = -4104
        xlNone = -4142
        xlPrintNoComments = -4142

        ' Starts a new Excel instance through COM; every later call on xlApp, xlwbk and sbtm is
        ' resolved at run time.
        xlApp = CreateObject("Excel.Application")
        xlwbk = xlApp.Workbooks.Open(DestFile)
        ' The template's page settings are saved here so that each sheet added on overflow can be
        ' given the same orientation, paper size, numbering, order and error printing.
        Orientation = xlApp.ActiveSheet.PageSetup.Orientation
        PedizeCarta = xlApp.ActiveSheet.PageSetup.PaperSize
        PrimaPag = xlApp.ActiveSheet.PageSetup.FirstPageNumber
        Ordine = xlApp.ActiveSheet.PageSetup.Order
        stampaerror = xlApp.ActiveSheet.PageSetup.PrintErrors
        xlApp.Visible = True

        indice1 = 1
        xlApp.ActiveSheet.PageSetup.PrintTitleRows = ""
        xlApp.ActiveSheet.PageSetup.PrintTitleColumns = ""
        With xlApp.ActiveSheet.PageSetup
            .PrintArea = ""
            ' "&G" is Excel's header code for a picture; the picture file is set to the logo path
            ' once the header exists.
            .CenterHeader = "&G"
            .CenterHorizontally = True
            .Orientation = Orientation
            ' Turning Zoom off lets FitToPagesWide and FitToPagesTall scale each sheet to exactly
            ' one printed page.
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With
        xlApp.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
        With xlApp.ActiveSheet.PageSetup
            ' Each sheet prints rows 1 to 47: rows 1 to 6 hold the heading, rows 8 to 46 the body,
            ' and row 47 the continuation note or the grand total.
            .PrintArea = "$A$1:$D$47"
        End With
        Dim w_dare As Object = Resocont.TextBox7.Text
        ' RigaDaStampare is the next sheet row to write; row 7 becomes a thin spacer and label 11
        ' moves the cursor to 8, where the body starts.
        RigaDaStampare = 7
        ' The template must contain a sheet named "Foglio1"; new pages are looked up by the same
        ' prefix and the page number.
        xlApp.Sheets("Foglio" & indice1).Select
        xlApp.Cells(4, 4).Select
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "PAGINA " & indice1
        xlApp.Cells(4, 2).Select
        xlApp.Selection.Font.Size = 18
        xlApp.Selection.Font.Bold = True
        ' The title in B4 depends on Azione; any other value leaves the template's own B4 text in
        ' place.
        If Azione = "-Giorno" Then xlApp.ActiveCell.FormulaR1C1 = "MOVIMENT GIORNALIERI DEL  " & Resocont.TextBox5.Text
        If Azione = "GRUPPI-Movimenti" Then xlApp.ActiveCell.FormulaR1C1 = "RESOCONTO TUTTE LE ATTIVITA' ANNO " & anno
        If Azione = "CASSA" Then xlApp.ActiveCell.FormulaR1C1 = "RESOCONTO VOCI  ANNO " & anno
        If Azione = "MENSILE-MovMese" Then xlApp.ActiveCell.FormulaR1C1 = "RESOCONTO DEL MESE DI " & anno
        ' The column headings in row 6 are carried to later pages, because only rows 7 to 47 are
        ' cleared on each copy.
        xlApp.Cells(6, 1).Select
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "CONTO"
        xlApp.Cells(6, 2).Select
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "SOTTOCONTO"
        xlApp.Cells(6, 3).Select
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "ENTRATE"
        xlApp.Cells(6, 4).Select
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "USCITE"
        xlApp.Rows(RigaDaStampare & ":" & RigaDaStampare).Select
        xlApp.Selection.RowHeight = 10.5
11:     RigaDaStampare = RigaDaStampare + 1
        Dim tot As Double
        ' Items are read from index 3 (Mio - 1) up to UltRiga - 1, so the first three list lines
        ' are never printed; with UltRiga 10, items 3 to 9 are read.
        For Mio = 4 To UltRiga
            ' Fields are reset on every pass so that values from the previous line cannot carry
            ' over when a line has fewer fields.
            elem(0) = ""
            elem(1) = ""
            elem(2) = ""
            elem(3) = ""
            wDare = ""
            wAvere = ""
            w_conto = ""
            w_sottoconto = ""
            ' Once the grand total has been written, every remaining line is skipped.
            If FINE = "FINE" Then
                Continue For
            End If
            MioDato = ""
            MioDato = Resocont.ListBox1.Items(Mio - 1)
            ' Mid returns up to 20 characters, so this equals the ten-space string only when the
            ' line is exactly ten spaces long.
            If Mid(MioDato, 1, 20) = "          " Then
                Continue For
            End If
            ' NumElem is the upper bound, one less than the field count: "CASSA*BANCA*100*50"
            ' gives 3 and takes the four-field branch, while "AFFITTI" gives 0 and is treated as a
            ' group heading.
            elem = Split(MioDato, "*")
            NumElem = UBound(elem)
            If NumElem > 2 Then
                w_conto = elem(0)
                w_sottoconto = elem(1)
                wDare = elem(2)
                wAvere = elem(3)
            Else
                ' With a single field, the reads of elem(1) and elem(2) fail and are passed over,
                ' so wDare and wAvere keep the empty values set above.
                w_conto = elem(0)
                wDare = elem(1)
                wAvere = elem(2)
            End If
            ' A separator line is written in bold into column D of the current row, and that row
            ' is shrunk to 10.5.
            If Trim(elem(0)) = "---------------------------------" Then
                xlApp.Rows(RigaDaStampare & ":" & RigaDaStampare).Select
                xlApp.Selection.RowHeight = 10.5
                xlApp.Cells(RigaDaStampare, 4).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = True
                xlApp.ActiveCell.FormulaR1C1 = w_conto
                ' Jumping to label 2 skips the heading and detail writing but still advances the
                ' row and checks for a page break.
                GoTo 2
            End If
            ' Subtotal: with the heading "AFFITTI" followed by "TOTALE*500*200", residuo is 500 -
            ' 200 = 300, and column B shows "TOTALE - AFFITTI (300)", Asf being the last heading
            ' seen.
            If Trim(elem(0)) = "TOTALE" Then
                residuo = wDare - wAvere
                xlApp.Cells(RigaDaStampare, 2).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = False
                xlApp.ActiveCell.FormulaR1C1 = Trim(w_conto) & " - " & Asf & " (" & residuo & ")"
                xlApp.Cells(RigaDaStampare, 3).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = True
                xlApp.ActiveCell.FormulaR1C1 = wDare
                xlApp.Cells(RigaDaStampare, 4).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = True
                xlApp.ActiveCell.FormulaR1C1 = wAvere
                tot = tot + 1
                ' Together with the increment at label 2, this leaves one blank row after each
                ' subtotal.
                RigaDaStampare = RigaDaStampare + 1
                GoTo 2
            End If
            ' The text must match exactly after trimming the ends, including the three inner
            ' spaces.
            If Trim(elem(0)) = "TOTALE   GENERALE" Then
                residuo = wDare - wAvere
                ' The grand total always goes to row 47, the last printed row, whatever row the
                ' body had reached.
                xlApp.Cells(47, 2).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = False
                xlApp.ActiveCell.FormulaR1C1 = w_conto & " (" & residuo & ")"
                xlApp.Cells(47, 3).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = True
                xlApp.ActiveCell.FormulaR1C1 = wDare
                xlApp.Cells(47, 4).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = True
                xlApp.ActiveCell.FormulaR1C1 = wAvere
                ' Setting FINE makes label 2 skip the row advance and the page-break check, so no
                ' new sheet is added after the grand total.
                FINE = "FINE"
                GoTo 2
            End If
12:
            If NumElem = 0 Then
                ' The heading is remembered so that the next TOTALE line can name its group.
                Asf = w_conto
                xlApp.Cells(RigaDaStampare, 1).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = True
                xlApp.ActiveCell.FormulaR1C1 = w_conto
                ' A heading takes its own row plus a 10.5-high spacer row, because label 2
                ' advances once more.
                RigaDaStampare = RigaDaStampare + 1
                xlApp.Rows(RigaDaStampare & ":" & RigaDaStampare).Select
                xlApp.Selection.RowHeight = 10.5
            Else
                ' Detail row; for three-field lines w_sottoconto is empty, so column B stays
                ' blank.
                xlApp.Cells(RigaDaStampare, 1).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = False
                xlApp.ActiveCell.FormulaR1C1 = w_conto
                tot = tot + 1
                xlApp.Cells(RigaDaStampare, 2).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = False
                xlApp.ActiveCell.FormulaR1C1 = w_sottoconto
                tot = tot + 1
                xlApp.Cells(RigaDaStampare, 3).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = False
                xlApp.ActiveCell.FormulaR1C1 = wDare
                tot = tot + 1
                xlApp.Cells(RigaDaStampare, 4).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = False
                xlApp.ActiveCell.FormulaR1C1 = wAvere
            End If
2:          If FINE = "FINE" Then
                Continue For
            End If
            RigaDaStampare = RigaDaStampare + 1
            ' The body uses rows 8 to 46, 39 rows per page; reaching row 47 starts a new sheet.
            If RigaDaStampare > 46 Then
                xlApp.Cells(47, 1).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Name = "Times New Roman"
                xlApp.Selection.Font.Bold = True
                ' wsq keeps the number of the page just filled so that its sheet can be selected
                ' as the copy source.
                wsq = indice1
                indice1 = indice1 + 1
                xlApp.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & indice1
                xlApp.Sheets("Foglio" & wsq).Select
                xlApp.Range("A1:D47").Select
                xlApp.Selection.Copy
                xlApp.Sheets.Add(After:=xlApp.Sheets(xlApp.Sheets.Count))
                xlApp.Selection.PasteSpecial(Paste:=xlPasteAll, Operation:=xlNone, SkipBlanks:=False, Transpose:=False)
                ' The code relies on the newly added sheet being named "Foglio" followed by the
                ' new page number.
                xlApp.Sheets("Foglio" & indice1).Select
                ' This reference is released together with the workbook and application at the
                ' end.
                sbtm = xlwbk.Worksheets("Foglio" & indice1)
                xlApp.Range("A1").Select
                xlApp.ActiveSheet.Paste
                ' Column widths and header row heights are set explicitly so the new page matches
                ' the first.
                xlApp.Columns("A:A").ColumnWidth = 10.71
                xlApp.Columns("B:B").ColumnWidth = 72
                xlApp.Columns("C:C").ColumnWidth = 16
                xlApp.Columns("D:D").ColumnWidth = 16
                xlApp.Rows("1:3").Select
                xlApp.Selection.RowHeight = 38.25
                xlApp.Rows("4:4").Select
                xlApp.Selection.RowHeight = 33
                ' Page settings are per sheet, so the values saved from the template are applied
                ' again to each added sheet.
                With xlApp.ActiveSheet.PageSetup
                    .PrintTitleRows = ""
                    .PrintTitleColumns = ""
                End With
                With xlApp.ActiveSheet.PageSetup
                    .PrintArea = ""
                End With
                With xlApp.ActiveSheet.PageSetup
                    .LeftHeader = ""
                    .CenterHeader = "&G"
                    .RightHeader = ""
                    .LeftFooter = ""
                    .CenterFooter = ""
                    .RightFooter = ""
                    .LeftMargin = .Application.InchesToPoints(0.708661417322835)
                    .RightMargin = .Application.InchesToPoints(0.708661417322835)
                    .TopMargin = .Application.InchesToPoints(0.748031496062992)
                    .BottomMargin = .Application.InchesToPoints(0.748031496062992)
                    .HeaderMargin = .Application.InchesToPoints(0.31496062992126)
                    .FooterMargin = .Application.InchesToPoints(0.31496062992126)
                    .PrintHeadings = False
                    .PrintGridlines = False
                    .PrintComments = xlPrintNoComments
                    .CenterHorizontally = True
                    .CenterVertically = False
                    .Orientation = Orientation
                    .Draft = False
                    .PaperSize = PedizeCarta
                    .FirstPageNumber = PrimaPag
                    .Order = Ordine
                    .BlackAndWhite = False
                    .Zoom = False
                    .FitToPagesWide = 1
                    .FitToPagesTall = 1
                    .PrintErrors = stampaerror
                    .OddAndEvenPagesHeaderFooter = False
                    .DifferentFirstPageHeaderFooter = False
                    .ScaleWithDocHeaderFooter = True
                    .AlignMarginsHeaderFooter = True
                    .EvenPage.LeftHeader.Text = ""
                    .EvenPage.CenterHeader.Text = ""
                    .EvenPage.RightHeader.Text = ""
                    .EvenPage.LeftFooter.Text = ""
                    .EvenPage.CenterFooter.Text = ""
                    .EvenPage.RightFooter.Text = ""
                    .FirstPage.LeftHeader.Text = ""
                    .FirstPage.CenterHeader.Text = ""
                    .FirstPage.RightHeader.Text = ""
                    .FirstPage.LeftFooter.Text = ""
                    .FirstPage.CenterFooter.Text = ""
                    .FirstPage.RightFooter.Text = ""
                End With
                xlApp.ActiveSheet.PageSetup.PrintArea = "$A$1:$D$47"
                xlApp.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
                ' The body layout is rebuilt: row 5 at 6 points, row 6 at 24, rows 7 to 47 cleared
                ' to 24, then row 7 shrunk to 10.5, leaving the cursor at row 8 as on the first
                ' page.
                RigaDaStampare = 5
                xlApp.Rows(RigaDaStampare & ":" & RigaDaStampare).Select
                xlApp.Selection.RowHeight = 6
                RigaDaStampare = RigaDaStampare + 1
                xlApp.Rows(RigaDaStampare & ":" & RigaDaStampare).Select
                xlApp.Selection.RowHeight = 24
                RigaDaStampare = RigaDaStampare + 1
                xlApp.Range("A7:d47").Select
                ' ClearContents removes the copied body and the "SEGUE PAGINA" note but keeps cell
                ' formatting.
                xlApp.Selection.ClearContents
                xlApp.Selection.RowHeight = 24
                xlApp.Rows(RigaDaStampare & ":" & RigaDaStampare).Select
                xlApp.Selection.RowHeight = 10.5
                RigaDaStampare = RigaDaStampare + 1
                xlApp.Cells(4, 4).Select
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = True
                xlApp.ActiveCell.FormulaR1C1 = "PAGINA " & indice1
                If FINE = "Ritorna" Then GoTo 12
            End If
        Next Mio
        ' xx counts the rows left before row 46; with the cursor at 43, xx is 3 and the balance
        ' block moves to a new sheet.
        xx = 46 - RigaDaStampare
        ' Past row 40 the balance lines go to rows 40 to 44 of a new page, a copy of this one.
        If xx < 6 Then
            ' The note is written on the current page before the copy; the ClearContents below
            ' removes it from the copy.
            xlApp.Cells(47, 1).FormulaR1C1 = "SEGUE PAGINA -----> N° " & (indice1 + 1)
            xlApp.Range("A1:D47").Select
            xlApp.Selection.Copy
            xlApp.Sheets.Add(After:=xlApp.Sheets(xlApp.Sheets.Count))
            indice1 = indice1 + 1
            xlApp.Range("A1").Select
            xlApp.ActiveSheet.Paste
            xlApp.Columns("A:A").ColumnWidth = 10.71
            xlApp.Columns("B:B").ColumnWidth = 72
            xlApp.Columns("C:D").ColumnWidth = 16
            With xlApp.ActiveSheet.PageSetup
                .CenterHeader = "&G"
                .CenterHeaderPicture.FileName = LogStamp
                .Orientation = Orientation
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1
                .PrintArea = "$A$1:$D$47"
            End With
            ' Clearing from row 7 keeps the title, the page label and the column headings from the
            ' copied rows 1 to 6.
            xlApp.Range("A7:D47").ClearContents
            xlApp.Cells(4, 4).FormulaR1C1 = "PAGINA " & indice1
        End If
        If xx < 39 Then
            RigaDaStampare = 40
            ' The balance lines go to the fixed rows 40 to 44 of column B on the active sheet; the
            ' check above ensures that body rows on that sheet ended at row 39 or earlier, and the
            ' amounts are copied from Resocont's text boxes as text.
            xlApp.Cells(40, 2).Select
            xlApp.Selection.Font.Size = 14
            xlApp.Selection.Font.Name = "Times New Roman"
            xlApp.Selection.Font.Bold = True
            xlApp.ActiveCell.FormulaR1C1 = "SALDO PRECEDENTE       €. " & Resocont.TextBox12.Text
            xlApp.Cells(41, 2).Select
            xlApp.Selection.Font.Size = 14
            xlApp.Selection.Font.Name = "Times New Roman"
            xlApp.Selection.Font.Bold = True
            xlApp.ActiveCell.FormulaR1C1 = "SALDO PERIODO          €. " & Resocont.TextBox13.Text
            xlApp.Cells(42, 2).Select
            xlApp.Selection.Font.Size = 14
            xlApp.Selection.Font.Name = "Times New Roman"
            xlApp.Selection.Font.Bold = True
            xlApp.ActiveCell.FormulaR1C1 = "AVANZO/DISAVANZO       €. " & Resocont.TextBox1.Text
            xlApp.Cells(43, 2).Select
            xlApp.Selection.Font.Size = 14
            xlApp.Selection.Font.Name = "Times New Roman"
            xlApp.Selection.Font.Bold = True
            xlApp.ActiveCell.FormulaR1C1 = "LIGUIDITA' CASSA       €. " & Resocont.TextBox10.Text
            xlApp.Cells(44, 2).Select
            xlApp.Selection.Font.Size = 14
            xlApp.Selection.Font.Name = "Times New Roman"
            xlApp.Selection.Font.Bold = True
            xlApp.ActiveCell.FormulaR1C1 = "DISPONIBILITA' C.C.    €. " & Resocont.TextBox11.Text
        End If
        ' The PDF name is FilePdf followed by the text from TextBox2, e.g. Cartelpdf + "resoconto"
        ' + that text + ".pdf". Other Azione values add their own name to "resoconto".
        xlApp.ActiveWorkbook.ExportAsFixedFormat(Type:=xlTypePDF, FileName:=FilePdf & anno & ".pdf", Quality:=xlQualityStandard, IncludeDocProperties:=True, _
             IgnorePrintAreas:=False, OpenAfterPublish:=True)
        xlApp.Application.Goto(Reference:="pdf")
        ' Alerts are turned off so that closing without saving and quitting do not stop on a
        ' prompt, and the template file on disk is left unchanged.
        xlApp.DisplayAlerts = False
        xlwbk.Close(SaveChanges:=False)
        xlApp.Quit
        ' Releasing each COM reference and then running the garbage collector and the finalizers
        ' lets the Excel process exit instead of staying in memory.
        If sbtm IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(sbtm)
        If xlwbk IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlwbk)
        If xlApp IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
        sbtm = Nothing
        xlwbk = Nothing
        xlApp = Nothing
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Module
