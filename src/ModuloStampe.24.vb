' Fills a copy of the "resoconto" Excel template with the report lines held in Resocont.ListBox1,
' then saves it as an Excel file or exports it as a PDF. The form supplies the year, the report
' number and the count of lines to read, and ModuloVariabili supplies the folders and the output
' mode. Each list line is split on "*" and becomes the page title, a bold heading, a thin spacer
' row, a description row with income and expense, or the total in row 47. Once row 46 is used, the
' sheet is copied to a new numbered sheet and its data area is cleared. The macro then closes
' Excel and resets the form's choices.
Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Forms.ListBox
Imports System.Windows.Forms.ComboBox
Imports System.Runtime.InteropServices.Marshal

Partial Module ModuloStampe


    Public Sub pdf_GruppoSingolo()

        ' Late-bound Excel application object; every sheet, cell and page-setup call in the
        ' routine goes through it.
        Dim xlscel As Object

        'gestione variabili di passaggio
        Dim anno, P, mrig, rigsel, y, ln, passo, NP, FilePdf, stroka, i, punto
        Dim vet, n3, n, Wb, C1, C2, xls, tot, tot1, tot2, quale
        ' Excel enumeration values are assigned by hand further down, because late binding exposes
        ' no Excel constants.
        Dim N1, orientamento, xlNone, xlPaperA4, xlAutomatic, xlDownThenOver, xlPrintErrorsDisplayed, xlTypePDF, xlQualityStandard

        anno = Resocont.TextBox2.Text
        ModuloVariabili.LogStamp = ModuloVariabili.cartelloghi & "\LogoStampa.jpg"

        ' recuperare numero righe della listbox 
        mrig = Resocont.TextBox3.Text
        rigsel = Resocont.TextBox4.Text
        ' The loop count comes from Label3, replacing the TextBox4 value read above; it must not
        ' exceed the number of ListBox1 items, since items 0 to rigsel-1 are read.
        rigsel = Val(Resocont.Label3.Text)
        ' Row 7 becomes a thin spacer under the column headings, so data starts at row 8.
        y = 7

        NP = Resocont.TextBox7.Text
        ModuloVariabili.DestFile = ModuloVariabili.cartelstamp & "\" & "resoconto" & ".xls"

        'apre una applicazione excel e prende la risorsa excel
        On Error Resume Next
        ' Because of the On Error Resume Next just above, any failing Excel call is skipped and
        ' execution carries on with the next statement.
        xlscel = CreateObject("Excel.Application")

        ' variabili che conterranno l'istanzia di Excel e del Workbook aperto. 
        Wb = xlscel.Workbooks.Open(ModuloVariabili.DestFile)
        xlscel.Visible = True

        '--------------------------------   foglio allegato elenco ------------------------------------------
        ModuloVariabili.FilePdf = ModuloVariabili.Cartelpdf & "\" & "resoconto " & NP
        xls = Wb.Worksheets("Foglio1")

        'inizializzazione variabili 
        P = 1
        ' The template sheet's orientation is read once and reapplied to every page the routine
        ' creates.
        orientamento = xlscel.ActiveSheet.PageSetup.Orientation
        xlNone = -4142
        xlPaperA4 = 9
        xlAutomatic = -4105
        xlDownThenOver = 1
        xlPrintErrorsDisplayed = 0

        With xlscel
            '-------------------------        settaggio stampa      --------------------------------------------

            With xlscel.ActiveSheet.PageSetup
                .PrintTitleRows = ""
                .PrintTitleColumns = ""
            End With
            With xlscel.ActiveSheet.PageSetup
                .PrintArea = ""
                ' The "&G" header code prints the picture later assigned to CenterHeaderPicture,
                ' which is the logo file.
                .CenterHeader = "&G"
                .LeftMargin = .Application.InchesToPoints(0.708661417322835)
                .RightMargin = .Application.InchesToPoints(0.708661417322835)
                .TopMargin = .Application.InchesToPoints(0.748031496062992)
                .BottomMargin = .Application.InchesToPoints(0.748031496062992)
                .HeaderMargin = .Application.InchesToPoints(0.31496062992126)
                .FooterMargin = .Application.InchesToPoints(0.31496062992126)
                .CenterHorizontally = True
                .Orientation = orientamento
                .Zoom = False
                ' Fitting to one page wide and one tall makes each A1:D47 sheet print as exactly
                ' one page.
                .FitToPagesWide = 1
                .FitToPagesTall = 1
            End With
            'sistema area di stampa
            xlscel.ActiveSheet.PageSetup.PrintArea = "$A$1:$D$47"
            'stampa logo
            xlscel.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = ModuloVariabili.LogStamp
            xlscel.Cells(4, 4).Select()
            xlscel.Selection.Font.Size = 14
            xlscel.Selection.Font.Bold = True
            ' The page label in D4 is rewritten with the new number on every added sheet.
            xlscel.ActiveCell.FormulaR1C1 = "PAGINA " & P
            xlscel.Cells(4, 2).Select()
            xlscel.Selection.Font.Size = 14
            xlscel.Selection.Font.Bold = True
            xlscel.ActiveCell.FormulaR1C1 = "RESOCONTO " & NP & "  ANNO " & anno
            xlscel.Cells(6, 1).Select()
            xlscel.Selection.Font.Size = 14
            xlscel.Selection.Font.Bold = True
            xlscel.ActiveCell.FormulaR1C1 = ""

            xlscel.Cells(6, 2).Select()
            xlscel.Selection.Font.Size = 14
            xlscel.Selection.Font.Bold = True
            xlscel.ActiveCell.FormulaR1C1 = "DESCRIZIONE MOVIMENTO"
            xlscel.Cells(6, 3).Select()
            xlscel.Selection.Font.Size = 14
            xlscel.Selection.Font.Bold = True
            xlscel.ActiveCell.FormulaR1C1 = "ENTRATE"
            xlscel.Cells(6, 4).Select()
            xlscel.Selection.Font.Size = 14
            xlscel.Selection.Font.Bold = True
            xlscel.ActiveCell.FormulaR1C1 = "USCITE"

            xlscel.Rows(y & ":" & y).Select()
            xlscel.Selection.RowHeight = 10.5
            y = y + 1
            '----------------------        riporto e popolo il file excel attraverso la listbox1  --------------------------------

            For ln = 1 To rigsel

                stroka = ""
                C1 = ""
                tot = ""
                tot1 = ""

                ' ListBox items are zero-based, hence ln - 1.
                stroka = Resocont.ListBox1.Items(ln - 1)

                vet = Split(stroka, "*")

                ' n3 is the last index of the split, so 0 means the line had no "*". For example,
                ' "Rent*100*0" gives n3 = 2, with the description in vet(0) and the two amounts in
                ' vet(1) and vet(2).
                n3 = UBound(vet, 1)


                ' Single-field lines are either separators, titles or headings.
                If n3 = 0 Then
                    stroka = Trim(vet(0))

                    If (stroka = "____________________________________________________________________________________________________") Then
                        ' no use
                    ElseIf Microsoft.VisualBasic.Left(Trim(stroka), 9) = "RESOCONTO" Then
                        ' no use
                    ElseIf Microsoft.VisualBasic.Left(Trim(stroka), 9) = "SINGOLO E" Then
                        ' A "SINGOLO E" line does not add a row; it replaces the title in B4 with
                        ' the text from TextBox8.
                        xlscel.Cells(4, 2).Select()
                        xlscel.Selection.Font.Size = 14
                        xlscel.Selection.Font.Bold = True
                        xlscel.ActiveCell.FormulaR1C1 = " RESOCONTO  " & Resocont.TextBox8.Text

                    ElseIf (stroka = "----------------------------------------------------------------------------------------------------") Then
                        ' no use
                    ElseIf stroka = "------------------------------------------------------" Then
                        ' The 54-dash and 33-dash separators become a thin spacer row instead of
                        ' printed text.
                        GoTo 2

                    ElseIf stroka = "---------------------------------" Then
                        GoTo 2

                    Else
                        ' Any other single-field line is written as a bold heading in column A and
                        ' takes up one row.
                        xlscel.Cells(y, 1).Select()
                        xlscel.Selection.Font.Size = 14
                        xlscel.Selection.Font.Bold = True
                        xlscel.ActiveCell.FormulaR1C1 = stroka

                        y = y + 1

                    End If

                ElseIf Microsoft.VisualBasic.Left(Trim(vet(0)), 9) = "SINGOLO E" Then

                    ' A multi-field "SINGOLO E" line writes its first field as the title in B4 and
                    ' takes up no row.
                    xlscel.Cells(4, 2).Select()
                    xlscel.Selection.Font.Size = 14
                    xlscel.Selection.Font.Bold = True
                    xlscel.ActiveCell.FormulaR1C1 = vet(0)


                ElseIf Trim(vet(0)) = "TOTALE" Then
                    ' The total skips the normal row flow and goes to label 3, which writes into
                    ' the fixed row 47.
                    stroka = Trim(vet(0))
                    tot = vet(1)
                    tot1 = vet(2)
                    GoTo 3
                Else
                    ' Normal rows put the trimmed description in column B and the untrimmed
                    ' amounts in C (income) and D (expense).
                    C1 = Trim(vet(0))
                    tot = vet(1)
                    tot1 = vet(2)

                    xlscel.Cells(y, 2).Select()
                    xlscel.Selection.Font.Size = 14
                    xlscel.Selection.Font.Bold = False
                    xlscel.ActiveCell.FormulaR1C1 = C1
                    xlscel.Cells(y, 3).Select()
                    xlscel.Selection.Font.Size = 14
                    xlscel.Selection.Font.Bold = False
                    xlscel.ActiveCell.FormulaR1C1 = tot

                    xlscel.Cells(y, 4).Select()
                    xlscel.Selection.Font.Size = 14
                    xlscel.Selection.Font.Bold = False
                    xlscel.ActiveCell.FormulaR1C1 = tot1

                    y = y + 1

                End If
                ' Every branch ends at the page-break check under label 1, including the lines
                ' that were skipped.
                GoTo 1
2:
                xlscel.Rows(y & ":" & y).Select()
                xlscel.Selection.RowHeight = 10.5

                y = y + 1
                GoTo 1
3:
                'stampa totale resconto
                xlscel.Cells(47, 2).Select()
                ' Row 47 is kept for the total, in bold Times New Roman so it stands apart from
                ' the data rows.
                xlscel.Selection.Font.Size = 14
                xlscel.Selection.Font.Name = "Times New Roman"
                xlscel.Selection.Font.Bold = True
                xlscel.ActiveCell.FormulaR1C1 = stroka
                xlscel.Cells(47, 3).Select()
                xlscel.Selection.Font.Size = 14
                xlscel.Selection.Font.Name = "Times New Roman"
                xlscel.Selection.Font.Bold = True
                xlscel.ActiveCell.FormulaR1C1 = tot
                xlscel.Cells(47, 4).Select()
                xlscel.Selection.Font.Size = 14
                xlscel.Selection.Font.Name = "Times New Roman"
                xlscel.Selection.Font.Bold = True
                xlscel.ActiveCell.FormulaR1C1 = tot1

                ' y still advances after the total, so the total also counts toward the row-46
                ' limit.
                y = y + 1
1:
                ' The check runs after each line, so rows 8 to 46 hold 39 rows per sheet. For
                ' example, a line written at row 46 makes y = 47, which starts a new sheet before
                ' the next item.
                If y > 46 Then

                    ' A47 of the finished sheet gets the "continues on page" note; N1 keeps the
                    ' old page number so that sheet can be selected for copying.
                    xlscel.Cells(47, 1).Select()
                    xlscel.Selection.Font.Size = 14
                    xlscel.Selection.Font.Name = "Times New Roman"
                    xlscel.Selection.Font.Bold = True
                    N1 = P
                    P = P + 1
                    xlscel.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & P

                    'riporta le righe gia' fatte
                    xlscel.Sheets("Foglio" & N1).Select()

                    ' The finished sheet is copied whole so the logo header, title, page label and
                    ' column headings carry over. Only A7:D47 is cleared afterwards.
                    xlscel.Range("A1:D47").Select()
                    xlscel.Selection.Copy()
                    ' The new sheet is added at the end and then selected by the name "Foglio"
                    ' followed by the new page number, so the workbook's sheets must follow that
                    ' naming sequence.
                    xlscel.Sheets.Add(After:=xlscel.Sheets(xlscel.Sheets.Count))
                    xlscel.Sheets("Foglio" & P).Select()
                    xls = Wb.Worksheets("Foglio" & P)
                    xlscel.Range("A1").Select()
                    ' The paste also brings the previous page's data rows, which are cleared
                    ' further down.
                    xlscel.ActiveSheet.Paste()
                    xlscel.Range("D4").FormulaR1C1 = "PAGINA " & P
                    ' A range paste does not carry column widths or row heights, so the layout of
                    ' the first sheet is set again here.
                    xlscel.Columns("A:A").ColumnWidth = 10.71
                    xlscel.Columns("B:B").ColumnWidth = 72
                    xlscel.Columns("C:C").ColumnWidth = 16
                    xlscel.Columns("D:D").ColumnWidth = 16

                    xlscel.Rows("1:3").Select()
                    xlscel.Selection.RowHeight = 38.25
                    xlscel.Rows("4:4").Select()
                    xlscel.Selection.RowHeight = 33

                    ' The new sheet gets a full page setup, including blank headers and footers
                    ' apart from the centred logo, so that it prints like the first page.
                    With xlscel.ActiveSheet.PageSetup
                        .PrintTitleRows = ""
                        .PrintTitleColumns = ""
                    End With
                    With xlscel.ActiveSheet.PageSetup
                        .PrintArea = ""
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
                        .PrintComments = xlNone
                        .CenterHorizontally = False
                        .CenterVertically = False
                        .Orientation = orientamento
                        .Draft = False
                        .PaperSize = xlPaperA4
                        .FirstPageNumber = xlAutomatic
                        .Order = xlDownThenOver
                        .BlackAndWhite = False
                        .Zoom = False
                        .FitToPagesWide = 1
                        .FitToPagesTall = 1
                        .PrintErrors = xlPrintErrorsDisplayed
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

                    'sistema area di stampa
                    xlscel.ActiveSheet.PageSetup.PrintArea = "$A$1:$D$47"
                    'stampa logo
                    xlscel.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = ModuloVariabili.LogStamp
                    ' The data area A7:D46 is emptied and resized, and A47:D47 is cleared of the
                    ' carried-over total and the "continues" note. Row 7 is then made a spacer
                    ' again, so filling resumes at row 8.
                    y = 7
                    xlscel.Range("A7:d46").Select()
                    xlscel.Selection.ClearContents()
                    xlscel.Selection.RowHeight = 24
                    xlscel.Range("A47:D47").ClearContents()
                    xlscel.Rows(y & ":" & y).Select()
                    xlscel.Selection.RowHeight = 10.5

                    y = y + 1


                End If
            Next

        End With


        ' se richiamata da excel
        If ModuloVariabili.provenienza = "EXCEL" Then
            ' The saved copy keeps the file format of the opened template. The year is added
            ' directly after NP with no separator.
            quale = Wb.FileFormat
            xlscel.ActiveWorkbook.SaveAs(FileName:=ModuloVariabili.FilePdf & anno & ".xls", _
                                         FileFormat:=quale, CreateBackup:=False)
        End If
        ' settare in modalita pdf
        If ModuloVariabili.provenienza = "PDF" Then
            ' Export uses each sheet's print area, A1:D47, so every sheet becomes one PDF page,
            ' and the PDF is opened when it is done.
            xlscel.ActiveWorkbook.ExportAsFixedFormat(Type:=xlTypePDF, _
                                                      FileName:=ModuloVariabili.FilePdf & anno & ".pdf", _
                                                      Quality:=xlQualityStandard, _
                                                      IncludeDocProperties:=True, _
                                                      IgnorePrintAreas:=False, _
                                                      OpenAfterPublish:=True)
            ' Moves the Excel selection to the range named "pdf" in the workbook.
            xlscel.Application.Goto(Reference:="pdf")
        End If


        ' With alerts off, closing the changed template and quitting Excel do not stop on a save
        ' prompt.
        xlscel.DisplayAlerts = False
        xlscel.Workbooks(ModuloVariabili.DestFile).Close()
        xlscel.Quit()

        ' Clears the output-mode choices and hides SCEGLI so that the next report starts from an
        ' unselected state.
        Resocont.RadioButton4.Checked = False
        Resocont.RadioButton5.Checked = False
        Resocont.RadioButton6.Checked = False
        Resocont.SCEGLI.Visible = False


    End Sub

End Module
