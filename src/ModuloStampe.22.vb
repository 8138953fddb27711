' Builds the printed cash report for one year by filling an Excel template through late-bound COM
' automation, with one sheet for each printed page. RendicontodiCassa_no reads the year and the
' number of accounts from the Resocont form. It then walks module-level arrays filled elsewhere
' (account names, previous-year balances, detail notes and amounts, totals) and writes each
' account as a heading, a previous-year line, its detail lines and a total. Rows 8 to 46 hold the
' body and row 47 the footer; when the body is full, the sheet is copied to a new one, its body is
' cleared and writing goes on from row 8. The grand total ends the last sheet, and provenienza
' then decides whether Excel stays open or the workbook is exported to PDF and closed.
Imports System.Data.OleDb
Imports Microsoft
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Data.SqlClient

Module ModuloStampe
    ''' <summary>
    ''' Expects Azione, provenienza, the folder variables and the arrays indexed by account (1 to
    ''' the count in TextBox3) and by detail (1 to B) to be set before the call.
    ''' </summary>
    Public Sub RendicontodiCassa_no()
        Dim anno As String = Resocont.TextBox2.Text
        LogStamp = cartelloghi & "\LogoStampa.jpg"
        Dim vuote As String = Resocont.TextBox3.Text
        Dim sostr As String = Resocont.TextBox4.Text
        DestFile = cartelstamp & "\RendicontodiCassa.xls"
        ' Any other Azione value leaves the title cell B4 as it was, and names the PDF "resoconto" & Azione.
        FilePdf = Cartelpdf & "resoconto" & Azione
        If Azione = "GRUPPI-Movimenti" Then FilePdf = Cartelpdf & "resoconto"
        If Azione = "CASSA" Then FilePdf = Cartelpdf & "resoconto Voci "
        ' From here on, any statement that raises an error is skipped and the next one runs, so a
        ' missing template, sheet or logo file shows no message and the report continues with
        ' whatever calls succeeded.
        On Error Resume Next

        Dim EXapp, EXworkbook, pagina, prog, corrente, pagattiva
        Dim stringa
        Dim whilecont, ele, stamp, xlsheet1
        Dim orient, commenti, carta, primapag, ordine, errori, qualita, qualitastampa

        ' Excel is made visible so the sheets can be seen filling up; every call goes through the
        ' late-bound object.
        EXapp = CreateObject("Excel.Application")
        EXworkbook = EXapp.Workbooks.Open(DestFile)
        EXapp.Visible = True
        pagina = 1
        With EXapp.ActiveSheet.PageSetup
            .PrintTitleRows = ""
            .PrintTitleColumns = ""
        End With
        ' With Zoom off and one page wide by one tall, each sheet prints as a single page; "&G" in
        ' the centre header shows the picture set from LogStamp.
        With EXapp.ActiveSheet.PageSetup
            .PrintArea = ""
            .CenterHeader = "&G"
            .CenterHorizontally = True
            .Orientation = orient
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With
        EXapp.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
        stringa = Resocont.TextBox7.Text
        ' pagattiva is always the next row to write; row 7 is a thin spacer, so the body starts at
        ' row 8.
        pagattiva = 7
        EXapp.Sheets("Foglio" & pagina).Select
        EXapp.Cells(4, 4).Select
        With EXapp.Selection.Font
            .Size = 14
            .Bold = True
        End With
        ' D4 carries the page number and is rewritten on each new sheet.
        EXapp.ActiveCell.FormulaR1C1 = "PAGINA " & pagina
        EXapp.Cells(4, 2).Select
        With EXapp.Selection.Font
            .Size = 18
            .Bold = True
        End With
        If Azione = "GRUPPI-Movimenti" Then
            EXapp.ActiveCell.FormulaR1C1 = "RESOCONTO TUTTE LE ATTIVITA' ANNO " & anno
        End If
        If (Azione = "CASSA") Then
            EXapp.ActiveCell.FormulaR1C1 = "RESOCONTO VOCI  ANNO " & anno
        End If
        ' Row 6 holds the column headings: account in A, description in B, entrate in C, uscite in
        ' D; rows 1 to 6 are copied onto every later sheet.
        EXapp.Cells(6, 1).Select
        With EXapp.Selection.Font
            .Size = 14
            .Bold = True
        End With
        EXapp.ActiveCell.FormulaR1C1 = "CONTO"
        EXapp.Cells(6, 2).Select
        With EXapp.Selection.Font
            .Size = 14
            .Bold = True
        End With
        EXapp.ActiveCell.FormulaR1C1 = "SOTTOCONTO"
        EXapp.Cells(6, 3).Select
        With EXapp.Selection.Font
            .Size = 14
            .Bold = True
        End With
        EXapp.ActiveCell.FormulaR1C1 = "ENTRATE"
        EXapp.Cells(6, 4).Select
        With EXapp.Selection.Font
            .Size = 14
            .Bold = True
        End With
        EXapp.ActiveCell.FormulaR1C1 = "USCITE"
        EXapp.Rows(pagattiva & ":" & pagattiva).Select
        EXapp.Selection.RowHeight = 10.5
11:
        pagattiva = pagattiva + 1
        ' Val of a blank or non-numeric TextBox3 gives 0, so no account is written and only the
        ' headings and the grand total appear.
        For whilecont = 1 To Val(vuote)
            prog = 47 - pagattiva
            ' An account whose nnv is 0 prints nothing at all, not even its heading or total line.
            If nnv(whilecont) = 0 Then GoTo 3
            ' prog is the number of rows left before footer row 47; with pagattiva at 30 it is 17.
            ' From the second sheet on, an account whose nnv lines plus 3 exceed it sets corrente,
            ' so its first page break inside detail lines jumps back to label 12.
            If pagina > 1 And nnv(whilecont) + 3 > prog Then corrente = "Ritorna"
12:
            ' The account name goes in column A, and the previous-year line goes in the row below
            ' it.
            EXapp.Cells(pagattiva, 1).Select
            With EXapp.Selection.Font
                .Size = 14
                .Bold = True
            End With
            EXapp.ActiveCell.FormulaR1C1 = voci(whilecont)
            pagattiva = pagattiva + 1
            EXapp.Cells(pagattiva, 2).Select
            With EXapp.Selection.Font
                .Size = 14
                .Bold = False
            End With
            EXapp.ActiveCell.FormulaR1C1 = "Residuo anno precedente                           "
            ' movimento picks the column for the previous-year balance: "E" puts DifferenzaP under
            ' ENTRATE, "U" under USCITE, and an empty value writes 0,00 in both; any other value
            ' leaves C and D blank on that row.
            If movimento(whilecont) = "" Then
                EXapp.Cells(pagattiva, 3).Select
                With EXapp.Selection.Font
                    .Size = 14
                    .Bold = False
                End With
                EXapp.ActiveCell.FormulaR1C1 = "      0,00"
                EXapp.Cells(pagattiva, 4).Select
                With EXapp.Selection.Font
                    .Size = 14
                    .Bold = False
                End With
                EXapp.ActiveCell.FormulaR1C1 = "      0,00"
            End If
            If movimento(whilecont) = "E" Then
                EXapp.Cells(pagattiva, 3).Select
                With EXapp.Selection.Font
                    .Size = 14
                    .Bold = False
                End With
                EXapp.ActiveCell.FormulaR1C1 = DifferenzaP(whilecont)
                EXapp.Cells(pagattiva, 4).Select
                With EXapp.Selection.Font
                    .Size = 14
                    .Bold = False
                End With
                EXapp.ActiveCell.FormulaR1C1 = "      0,00"
            End If
            If movimento(whilecont) = "U" Then
                EXapp.Cells(pagattiva, 3).Select
                With EXapp.Selection.Font
                    .Size = 14
                    .Bold = False
                End With
                EXapp.ActiveCell.FormulaR1C1 = "      0,00"
                EXapp.Cells(pagattiva, 4).Select
                With EXapp.Selection.Font
                    .Size = 14
                    .Bold = False
                End With
                EXapp.ActiveCell.FormulaR1C1 = DifferenzaP(whilecont)
            End If
            pagattiva = pagattiva + 1
            ' B is the detail count shared by every account, so each account is scanned over the
            ' same range of ele.
            For ele = 1 To B
                ' Every note of the voce, as on screen; a line whose two amounts are both zero is left out.
                If CSng(EntrTot(whilecont, ele)) = 0 And CSng(UsciTot(whilecont, ele)) = 0 Then GoTo 2
                EXapp.Cells(pagattiva, 2).Select
                With EXapp.Selection.Font
                    .Size = 14
                    .Bold = False
                End With
                EXapp.ActiveCell.FormulaR1C1 = NotePre(whilecont, ele)
                EXapp.Cells(pagattiva, 3).Select
                With EXapp.Selection.Font
                    .Size = 14
                    .Bold = False
                End With
                EXapp.ActiveCell.FormulaR1C1 = EntrTot(whilecont, ele)
                EXapp.Cells(pagattiva, 4).Select
                With EXapp.Selection.Font
                    .Size = 14
                    .Bold = False
                End With
                EXapp.ActiveCell.FormulaR1C1 = UsciTot(whilecont, ele)
                pagattiva = pagattiva + 1
                ' The row is checked after each written line; once it reaches 46 the sheet is
                ' closed, so detail lines fill rows 8 to 45 at most and row 46 stays free.
                If pagattiva > 45 Then
10:
                    EXapp.Cells(47, 1).Select
                    With EXapp.Selection.Font
                        .Size = 14
                        .Name = "Times New Roman"
                        .Bold = True
                    End With
                    ' stamp keeps the finished page number so its sheet can still be selected as
                    ' the copy source after pagina has moved on.
                    stamp = pagina
                    pagina = pagina + 1
                    EXapp.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & pagina
                    EXapp.Sheets("Foglio" & stamp).Select
                    ' Copying A1:D47 and pasting at A1 brings the title, page label, column
                    ' headings and cell formats to the new sheet; a paste does not carry column
                    ' widths or row heights, so those are set again just after.
                    EXapp.Range("A1:D47").Select
                    EXapp.Selection.Copy
                    ' The new sheet goes after the last one and is then reached by the name
                    ' "Foglio" & pagina, so the name Excel gives it has to match that pattern for
                    ' the following selections to work.
                    EXapp.Sheets.Add(After:=EXapp.Sheets(EXapp.Sheets.Count))
                    EXapp.Sheets("Foglio" & pagina).Select
                    xlsheet1 = EXworkbook.Worksheets("Foglio" & pagina)
                    EXapp.Range("A1").Select
                    EXapp.ActiveSheet.Paste
                    EXapp.Columns("A:A").ColumnWidth = 10.71
                    EXapp.Columns("B:B").ColumnWidth = 72
                    EXapp.Columns("C:C").ColumnWidth = 16
                    EXapp.Columns("D:D").ColumnWidth = 16
                    EXapp.Rows("1:3").Select
                    EXapp.Selection.RowHeight = 38.25
                    EXapp.Rows("4:4").Select
                    EXapp.Selection.RowHeight = 33
                    ' A new sheet has its own PageSetup, so the first sheet's layout and the logo
                    ' header are applied again; the print area of A1:D47 keeps output to the page
                    ' grid.
                    With EXapp.ActiveSheet.PageSetup
                        .PrintTitleRows = ""
                        .PrintTitleColumns = ""
                    End With
                    With EXapp.ActiveSheet.PageSetup
                        .PrintArea = ""
                        .LeftHeader = ""
                        .CenterHeader = "&G"
                        .RightHeader = ""
                        .LeftFooter = ""
                        .CenterFooter = ""
                        .RightFooter = ""
                        .LeftMargin = EXapp.Application.InchesToPoints(0.708661417322835)
                        .RightMargin = EXapp.Application.InchesToPoints(0.708661417322835)
                        .TopMargin = EXapp.Application.InchesToPoints(0.748031496062992)
                        .BottomMargin = EXapp.Application.InchesToPoints(0.748031496062992)
                        .HeaderMargin = EXapp.Application.InchesToPoints(0.31496062992126)
                        .FooterMargin = EXapp.Application.InchesToPoints(0.31496062992126)
                        .PrintHeadings = False
                        .PrintGridlines = False
                        .PrintComments = commenti
                        .CenterHorizontally = False
                        .CenterVertically = False
                        .Orientation = orient
                        .Draft = False
                        .PaperSize = carta
                        .FirstPageNumber = primapag
                        .Order = ordine
                        .BlackAndWhite = False
                        .Zoom = False
                        .FitToPagesWide = 1
                        .FitToPagesTall = 1
                        .PrintErrors = errori
                        .OddAndEvenPagesHeaderFooter = False
                        .DifferentFirstPageHeaderFooter = False
                        .ScaleWithDocHeaderFooter = True
                        .AlignMarginsHeaderFooter = True
                    End With
                    With EXapp.ActiveSheet.PageSetup.EvenPage
                        .LeftHeader.Text = ""
                        .CenterHeader.Text = ""
                        .RightHeader.Text = ""
                        .LeftFooter.Text = ""
                        .CenterFooter.Text = ""
                        .RightFooter.Text = ""
                    End With
                    With EXapp.ActiveSheet.PageSetup.FirstPage
                        .LeftHeader.Text = ""
                        .CenterHeader.Text = ""
                        .RightHeader.Text = ""
                        .LeftFooter.Text = ""
                        .CenterFooter.Text = ""
                        .RightFooter.Text = ""
                    End With
                    EXapp.ActiveSheet.PageSetup.PrintArea = "$A$1:$D$47"
                    EXapp.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

                    ' Clearing A7:D47 removes the copied body and the SEGUE footer but keeps rows
                    ' 1 to 6; body rows are reset to height 24 and row 7 to the spacer height
                    ' before writing resumes at row 8.
                    pagattiva = 7
                    EXapp.Range("A7:d47").Select
                    EXapp.Selection.ClearContents
                    EXapp.Selection.RowHeight = 24
                    EXapp.Rows(pagattiva & ":" & pagattiva).Select
                    EXapp.Selection.RowHeight = 10.5
                    pagattiva = pagattiva + 1
                    EXapp.Cells(4, 4).Select
                    With EXapp.Selection.Font
                        .Size = 14
                        .Bold = True
                    End With
                    EXapp.ActiveCell.FormulaR1C1 = "PAGINA " & pagina
                    ' The jump to 12 lands before For ele, so the account heading, the
                    ' previous-year line and the detail lines from ele = 1 are written again on
                    ' the new sheet. corrente is cleared first, so this happens once: a longer
                    ' account goes on over the next sheets, and later accounts are not restarted.
                    If corrente = "Ritorna" Then corrente = "" : GoTo 12
                End If
2:
            Next ele

            ' A blank spacer row follows the detail lines. Example: if the last detail sits on row
            ' 40, the spacer is row 41, the total row 42, a second spacer row 43, and pagattiva
            ' ends at 44.
            EXapp.Rows(pagattiva & ":" & pagattiva).Select
            EXapp.Selection.RowHeight = 10.5
            pagattiva = pagattiva + 1
            ' This is reached only when the spacer fell on row 46; the account's total line is
            ' then not written and a new sheet starts.
            If pagattiva = 47 Then GoTo 4
            EXapp.Cells(pagattiva, 2).Select
            With EXapp.Selection.Font
                .Size = 14
                .Name = "Times New Roman"
                .Bold = True
            End With
            EXapp.ActiveCell.FormulaR1C1 = " Totale " & voci(whilecont)
            EXapp.Cells(pagattiva, 3).Select
            With EXapp.Selection.Font
                .Size = 14
                .Name = "Times New Roman"
                .Bold = True
            End With
            EXapp.ActiveCell.FormulaR1C1 = TotaleEn(whilecont)
            EXapp.Cells(pagattiva, 4).Select
            With EXapp.Selection.Font
                .Size = 14
                .Name = "Times New Roman"
                .Bold = True
            End With
            EXapp.ActiveCell.FormulaR1C1 = TotaleUs(whilecont)
            pagattiva = pagattiva + 1
            ' When the total sits on row 46, pagattiva is now 47, the footer row, whose height is
            ' left unchanged.
            If pagattiva <> 47 Then
                EXapp.Rows(pagattiva & ":" & pagattiva).Select
                EXapp.Selection.RowHeight = 10.5
            End If
            pagattiva = pagattiva + 1
            ' After the total and a blank row, the next account stays on this sheet while its
            ' heading and previous-year line fit by row 45 (it starts on row 44 or before), and the
            ' grand total after the last account while row 46 or less is free; otherwise control
            ' falls into the new-sheet block at label 4.
            If pagattiva <= 44 Or (pagattiva <= 46 And whilecont = Val(vuote)) Then GoTo 3
4:
            ' This page change matches the one inside the detail loop. It is entered by falling
            ' through when the next account or the grand total does not fit, or by the jump taken
            ' when the spacer reached row 46.
            EXapp.Cells(47, 1).Select
            With EXapp.Selection.Font
                .Size = 14
                .Name = "Times New Roman"
                .Bold = True
            End With
            stamp = pagina
            pagina = pagina + 1
            EXapp.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & pagina
            EXapp.Sheets("Foglio" & stamp).Select
            EXapp.Range("A1:D47").Select
            EXapp.Selection.Copy
            EXapp.Sheets.Add(After:=EXapp.Sheets(EXapp.Sheets.Count))
            EXapp.Sheets("Foglio" & pagina).Select
            EXapp.Range("A1").Select
            EXapp.ActiveSheet.Paste
            EXapp.Columns("A:A").ColumnWidth = 10.71
            EXapp.Columns("B:B").ColumnWidth = 72
            EXapp.Columns("C:C").ColumnWidth = 16
            EXapp.Columns("D:D").ColumnWidth = 16
            EXapp.Rows("1:3").Select
            EXapp.Selection.RowHeight = 38.25
            EXapp.Rows("4:4").Select
            EXapp.Selection.RowHeight = 33
            ' Clearing CutCopyMode after the paste drops Excel's copy marquee from the source
            ' sheet.
            EXapp.Application.CutCopyMode = False
            With EXapp.ActiveSheet.PageSetup
                .PrintTitleRows = ""
                .PrintTitleColumns = ""
            End With
            With EXapp.ActiveSheet.PageSetup
                .PrintArea = ""
                .LeftHeader = ""
                .CenterHeader = "&G"
                .RightHeader = ""
                .LeftFooter = ""
                .CenterFooter = ""
                .RightFooter = ""
                .LeftMargin = EXapp.Application.InchesToPoints(0.708661417322835)
                .RightMargin = EXapp.Application.InchesToPoints(0.708661417322835)
                .TopMargin = EXapp.Application.InchesToPoints(0.748031496062992)
                .BottomMargin = EXapp.Application.InchesToPoints(0.748031496062992)
                .HeaderMargin = EXapp.Application.InchesToPoints(0.31496062992126)
                .FooterMargin = EXapp.Application.InchesToPoints(0.31496062992126)
                .PrintHeadings = False
                .PrintGridlines = False
                .PrintComments = commenti
                .CenterHorizontally = False
                .CenterVertically = False
                .Orientation = orient
                .Draft = False
                .PaperSize = carta
                .FirstPageNumber = primapag
                .Order = ordine
                .BlackAndWhite = False
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1
                .PrintErrors = errori
                .OddAndEvenPagesHeaderFooter = False
                .DifferentFirstPageHeaderFooter = False
                .ScaleWithDocHeaderFooter = True
                .AlignMarginsHeaderFooter = True
            End With
            With EXapp.ActiveSheet.PageSetup.EvenPage
                .LeftHeader.Text = ""
                .CenterHeader.Text = ""
                .RightHeader.Text = ""
                .LeftFooter.Text = ""
                .CenterFooter.Text = ""
                .RightFooter.Text = ""
            End With
            With EXapp.ActiveSheet.PageSetup.FirstPage
                .LeftHeader.Text = ""
                .CenterHeader.Text = ""
                .RightHeader.Text = ""
                .LeftFooter.Text = ""
                .CenterFooter.Text = ""
                .RightFooter.Text = ""
            End With
            EXapp.ActiveSheet.PageSetup.PrintArea = "$A$1:$D$47"
            EXapp.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

            pagattiva = 7
            EXapp.Range("A7:d47").Select
            EXapp.Selection.ClearContents
            EXapp.Selection.RowHeight = 24
            EXapp.Rows(pagattiva & ":" & pagattiva).Select
            EXapp.Selection.RowHeight = 10.5
            EXapp.Cells(4, 4).Select
            With EXapp.Selection.Font
                .Size = 14
                .Bold = True
            End With
            EXapp.ActiveCell.FormulaR1C1 = "PAGINA " & pagina
            ' The next account starts at row 8 of the new sheet.
            pagattiva = pagattiva + 1
3:
        Next whilecont

        ' The grand total takes row 47 of the last sheet, where a SEGUE footer would otherwise go;
        ' the check before label 4 keeps row 46 or less free at this point.
        EXapp.Cells(47, 1).Select
        With EXapp.Selection.Font
            .Size = 14
            .Name = "Times New Roman"
            .Bold = True
        End With
        EXapp.ActiveCell.FormulaR1C1 = "TOTALE GENERALE"
        EXapp.Cells(47, 3).Select
        With EXapp.Selection.Font
            .Size = 14
            .Name = "Times New Roman"
            .Bold = True
        End With
        EXapp.ActiveCell.FormulaR1C1 = TotaleEntrate
        EXapp.Cells(47, 4).Select
        With EXapp.Selection.Font
            .Size = 14
            .Name = "Times New Roman"
            .Bold = True
        End With
        EXapp.ActiveCell.FormulaR1C1 = TotaleUscite

        ' "EXCEL" leaves Excel open and visible with the filled, unsaved workbook; "PDF" exports
        ' first and then closes; any other value closes Excel without exporting.
        If provenienza = "EXCEL" Then
        Else
            If provenienza = "PDF" Then
                ' The PDF name is FilePdf, chosen from Azione at the start, plus the year. With
                ' print areas respected, each sheet's A1:D47 becomes one PDF page, and the file
                ' opens once it is published.
                EXapp.ActiveWorkbook.ExportAsFixedFormat(Type:=qualita, FileName:=(FilePdf & anno & ".pdf"), Quality:=qualitastampa, IncludeDocProperties:=True, IgnorePrintAreas:=False, OpenAfterPublish:=True)
                EXapp.Application.Goto(Reference:="pdf")
            End If
            ' With alerts turned off, closing the changed workbook and quitting Excel happen
            ' without a save prompt.
            EXapp.DisplayAlerts = False
            EXapp.Workbooks(DestFile).Close()
            EXapp.Quit()
        End If
        ' Clears the report choices on the Resocont form and hides SCEGLI once the output is done.
        Resocont.RadioButton4.Checked = False
        Resocont.RadioButton5.Checked = False
        Resocont.RadioButton6.Checked = False
        Resocont.SCEGLI.Visible = False
    End Sub
End Module
