' Turns the lines shown in the report form's list box into a paginated Excel sheet with a logo
' header, then exports the workbook as a PDF. It opens the resoconto.xls template, writes a column
' header on row 6, and walks the list items in order, sending each one to a cell according to how
' many pipe-separated fields it has. Rows are filled downward from row 8. When the row counter
' passes 46, the page block A1:D47 is copied onto a new sheet, its data area is cleared and
' writing goes on there. The single counter Controllerighe ties the row filling and the page break
' together. Every Excel call is late-bound on Object, which is why strict typing is off.
Option Strict Off
Option Explicit On
Partial Module ModuloStampe
    Public Sub StampaMovMeseSingolo()
        Dim FILESTAMPA As String
        Dim ValoreDaStampare As Object
        Dim conta As Object
        Dim num_fogl As Object
        Dim num_max_righe As Object
        Dim RevisioneDoc As Object
        Dim RigaAttuale As Object
        Dim RigaAttuale1 As Object
        Dim RigaAttuale2 As Object
        Dim RigaAttuale3 As Object
        Dim RigaAttuale4 As Object
        Dim RigaAttualeBis As Object
        Dim RigaAttualeBis2 As Object
        Dim FoglioAttuale As Object
        Dim Controllerighe As Object
        Dim SelValore As Object
        Dim SelValoreCVT As Object
        Dim SelValoreMOV As Object
        Dim SelValore1 As Object
        Dim SelValore2 As Object
        Dim SelValore3 As Object
        Dim SelPagina As Object
        Dim StringApp As Object
        Dim x As Object
        Dim Divisore As Object
        Dim MyExcel As Object
        Dim ExcelWorkBook As Object
        Dim ExcelSheet As Object
        Dim MyWorkBook As Object
        Dim SalvaComeD As Object
        Dim SalvaComeA As Object
        Dim SalvaComeQ As Object
        Dim SelPDF As Object
        Dim CONFERMA As Object
        Dim SelImm As Object
        Dim esercizio As Object
        Dim intestazione As Object
        Dim rigadastamp As Object
        Dim matvalori As Object
        Dim NumCampi As Object
        Dim Pagtot As Object
        Dim contapag As Object

        Dim Orientamento As Object
        Dim SelIncolla As Object
        Dim SelOperazione As Object
        Dim SelCommenti As Object
        Dim CarSetMod As Object
        Dim CarPrimaPag As Object
        Dim CarOrdine As Object
        Dim CarErrori As Object

        Dim daStampa1 As Object
        Dim daStampa2 As Object
        Dim daStampa3 As Object
        Dim daStampa4 As Object

        Dim NomePianoConti As Object
        Dim DadateStampa As Object
        Dim ADateStampa As Object
        Dim GiustificaStampa As Object
        Dim NomeCantiere As Object

        ' Only the first of these three text fields is used later, as the suffix of the PDF file
        ' name.
        daStampa1 = Resocont.TextBox2.Text 'cliente
        daStampa2 = Resocont.TextBox3.Text ' fornitore
        daStampa3 = Resocont.TextBox4.Text 'causale
        NomeCantiere = Resocont.Label3.Text ''numpag
        ' Val turns the label text into the number of list items to print, for example "12" gives
        ' 12. Text that does not start with a digit gives 0, and then the loop body never runs.
        NomeCantiere = Val(NomeCantiere)

        ' Rows 1–6 hold the logo, title, page number and column header, so row 7 is the first free
        ' row. After the spacer below, data starts on row 8.
        Controllerighe = 7

        DestFile = cartelstamp & "\resoconto.xls"
        ' From here on any failing Excel or conversion call is skipped without notice and
        ' execution continues with the next statement. A missing template or sheet therefore shows
        ' up only as an empty or partial output.
        On Error Resume Next
        MyExcel = CreateObject("Excel.Application")
        ExcelWorkBook = MyExcel.Workbooks.Open(DestFile)
        MyExcel.Visible = True
        ' Everything below is written through MyExcel's active sheet and selection, not through
        ' ExcelSheet. It assumes the template opens with Foglio1 active.
        ExcelSheet = ExcelWorkBook.Worksheets("Foglio1")
        SelPagina = 1
        LogStamp = cartelloghi & "\LogoStampa.jpg"
        ' &G is the Excel header code that shows a picture; the picture itself is set from
        ' LogStamp a few lines further down.
        MyExcel.ActiveSheet.PageSetup.CenterHeader = "&G"
        MyExcel.ActiveSheet.PageSetup.CenterHorizontally = True
        MyExcel.ActiveSheet.PageSetup.Orientation = Orientamento
        MyExcel.ActiveSheet.PageSetup.Zoom = False
        MyExcel.ActiveSheet.PageSetup.FitToPagesWide = 1
        MyExcel.ActiveSheet.PageSetup.FitToPagesTall = 1


        MyExcel.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp ' Logo 

        MyExcel.Cells(4, 4).Select()
        MyExcel.Selection.Font.Size = 14
        MyExcel.Selection.Font.Bold = True
        MyExcel.ActiveCell.FormulaR1C1 = "PAGINA " & SelPagina

        MyExcel.Cells(6, 1).Select()
        MyExcel.Selection.Font.Size = 14
        MyExcel.Selection.Font.Bold = True
        MyExcel.ActiveCell.FormulaR1C1 = " DATA MOV."

        MyExcel.Cells(6, 2).Select()
        MyExcel.Selection.Font.Size = 14
        MyExcel.Selection.Font.Bold = True
        MyExcel.ActiveCell.FormulaR1C1 = "CAUSALE MOVIMENTO  "

        MyExcel.Cells(6, 3).Select()
        MyExcel.Selection.Font.Size = 14
        MyExcel.Selection.Font.Bold = True
        MyExcel.ActiveCell.FormulaR1C1 = "ENTRATE"


        MyExcel.Cells(6, 4).Select()
        MyExcel.Selection.Font.Size = 14
        MyExcel.Selection.Font.Bold = True
        MyExcel.ActiveCell.FormulaR1C1 = "USCITE"

        ' Row 7 is kept as a thin 10.5-point spacer between the column header and the first
        ' movement row.
        MyExcel.Rows(Controllerighe & ":" & Controllerighe).Select()
        MyExcel.Selection.RowHeight = 10.5
        Controllerighe = Controllerighe + 1


        ' Items are indexed from 0, so item conta-1 is read. The count comes from the label, not
        ' from the list box itself.
        For conta = 1 To NomeCantiere

            SelValore = ""

            SelValore1 = ""
            SelValore2 = ""
            SelValore3 = ""
            SelValoreMOV = ""
            SelValoreMOV = Resocont.ListBox1.Items(conta - 1)

            ' Each item is split on "|". For example "|TOTALE|500|300" gives four elements (UBound
            ' 3), and element 0, the text before the first pipe, is never read.
            matvalori = Split(SelValoreMOV, "|")

            NumCampi = UBound(matvalori)

            ValoreDaStampare = 0

            ' Items without a pipe (UBound 0) are free text: underscore separator lines, report
            ' titles, or section lines.
            If NumCampi <= 0 Then


                SelValore = matvalori(0)
                ValoreDaStampare = Len("____________________________________________________________________________________________________")

                ' A line that starts with 100 underscores is a separator and produces no cell.
                If Left(SelValore, 100) = "____________________________________________________________________________________________________" Then

                ElseIf Left(Trim(SelValore), 9) = "MOVIMENTI" Or Left(Trim(SelValore), 9) = "RESOCONTO" Or Left(Trim(SelValore), 7) = "FATTURE" Then

                    ' A title line that starts with MOVIMENTI, RESOCONTO or FATTURE goes to B4,
                    ' next to the page number. The row counter does not move.
                    MyExcel.Cells(4, 2).Select()
                    MyExcel.Selection.Font.Size = 14
                    MyExcel.Selection.Font.Bold = True
                    MyExcel.ActiveCell.FormulaR1C1 = Trim(SelValore)

                Else
                    'intestazione
                    ValoreDaStampare = Len("----------------------------------------------------------------------------------------------------")

                    ' A line of 100 dashes is likewise skipped. Any other text is written bold in
                    ' column A and takes up one row.
                    If Left(SelValore, 100) = "----------------------------------------------------------------------------------------------------" Then

                    Else
                        MyExcel.Cells(Controllerighe, 1).Select()

                        MyExcel.Selection.Font.Size = 14
                        MyExcel.Selection.Font.Bold = True
                        MyExcel.ActiveCell.FormulaR1C1 = SelValore

                        Controllerighe = Controllerighe + 1

                    End If
                End If

            Else
                ' A field 1 equal to "Causale movimento" marks the list's own column header, which
                ' is already printed on row 6, so it is skipped.
                If Trim(matvalori(1)) = "Causale movimento" Then
                Else
                    If Trim(matvalori(1)) = "TOTALE" Then
                        SelValore = Trim(matvalori(1))
                        SelValore2 = matvalori(2)
                        SelValore3 = matvalori(3)

                        ' The total always goes to the fixed row 47, columns B–D, whatever row the
                        ' counter has reached. Fields 2 and 3 are entrate and uscite, for example
                        ' C47=500 and D47=300.
                        MyExcel.Cells(47, 2).Select()
                        MyExcel.Selection.Font.Size = 14
                        MyExcel.Selection.Font.Name = "Times New Roman"
                        MyExcel.Selection.Font.Bold = True
                        MyExcel.ActiveCell.FormulaR1C1 = SelValore

                        MyExcel.Cells(47, 3).Select()
                        MyExcel.Selection.Font.Size = 14
                        MyExcel.Selection.Font.Name = "Times New Roman"
                        MyExcel.Selection.Font.Bold = True
                        MyExcel.ActiveCell.FormulaR1C1 = SelValore2

                        MyExcel.Cells(47, 4).Select()
                        MyExcel.Selection.Font.Size = 14
                        MyExcel.Selection.Font.Name = "Times New Roman"
                        MyExcel.Selection.Font.Bold = True
                        MyExcel.ActiveCell.FormulaR1C1 = SelValore3

                        Controllerighe = Controllerighe + 1

                    Else
                        MotivoMov = Trim(matvalori(1))
                        ' With error resumption on, a field 2 that is not a date leaves SelValore1
                        ' as the empty string set at the top of the loop, so column A stays blank
                        ' for that row.
                        SelValore1 = CDate(matvalori(2))

                        SelValore2 = matvalori(3)
                        SelValore3 = matvalori(4)

                        ' A movement fills one row: A date, B causale, C entrate, D uscite. It
                        ' then moves the counter down by one.
                        MyExcel.Cells(Controllerighe, 1).Select()

                        MyExcel.Selection.Font.Size = 14 ' riga fissa

                        MyExcel.Selection.Font.Bold = False ' riga fissa

                        MyExcel.ActiveCell.FormulaR1C1 = SelValore1 ' data


                        MyExcel.Cells(Controllerighe, 2).Select()

                        MyExcel.Selection.Font.Size = 14 ' riga fissa

                        MyExcel.Selection.Font.Bold = False ' riga fissa

                        MyExcel.ActiveCell.FormulaR1C1 = MotivoMov ' causale


                        MyExcel.Cells(Controllerighe, 3).Select()

                        MyExcel.Selection.Font.Size = 14 ' riga fissa

                        MyExcel.Selection.Font.Bold = False ' riga fissa

                        MyExcel.ActiveCell.FormulaR1C1 = SelValore2 ' entrate
                        MyExcel.Cells(Controllerighe, 4).Select()

                        MyExcel.Selection.Font.Size = 14 ' riga fissa

                        MyExcel.Selection.Font.Bold = False ' riga fissa

                        MyExcel.ActiveCell.FormulaR1C1 = SelValore3 'uscite

                        Controllerighe = Controllerighe + 1

                        ' Every branch ends up at the page-full check below.
                        GoTo imposto
                    End If
                End If
            End If


imposto:
            ' Data can use rows 8 to 46, which is 39 rows per page. Row 47 is kept for the total
            ' or the continuation note.
            If Controllerighe > 46 Then

                SelPagina = SelPagina + 1

                ' The continuation note takes A47, so on a full page that cell holds the note
                ' instead of any total.
                MyExcel.Cells(47, 1).Select()

                MyExcel.Selection.Font.Size = 14
                MyExcel.Selection.Font.Name = "Times New Roman"
                MyExcel.Selection.Font.Bold = True
                MyExcel.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & SelPagina
                MyExcel.Columns("A:A").EntireColumn.AutoFit()

                MyExcel.DisplayAlerts = False


                ' The block to copy is taken from the sheet named "Foglio" followed by pagg, so it
                ' carries the logo rows, title and column header onto the new page.
                MyExcel.Sheets("Foglio" & pagg).Select()
                MyExcel.Range("A1:D47").Select()

                MyExcel.Selection.Copy()

                ' The new sheet is added after the last one. The next lines reach it as "Foglio"
                ' followed by the new page number, which relies on Excel's default naming of added
                ' sheets matching the page count.
                MyExcel.Sheets.Add(After:=MyExcel.Sheets(MyExcel.Sheets.Count))
                MyExcel.Selection.PasteSpecial(Paste:=SelIncolla, Operation:=SelOperazione, SkipBlanks:= _
                    False, Transpose:=False)
                MyExcel.Sheets("Foglio" & SelPagina).Select()
                ExcelSheet = ExcelWorkBook.Worksheets("Foglio" & SelPagina)
                ' rimpostaggio della pagina
                MyExcel.Range("A1").Select()
                MyExcel.ActiveSheet.Paste()

                ' Column widths and header row heights do not travel with a pasted range, so they
                ' are set again on every new sheet.
                MyExcel.Columns("A:A").ColumnWidth = 17
                MyExcel.Columns("B:B").ColumnWidth = 72
                MyExcel.Columns("C:C").ColumnWidth = 16
                MyExcel.Columns("D:D").ColumnWidth = 16

                MyExcel.Rows("1:3").Select()
                MyExcel.Selection.RowHeight = 38.25

                MyExcel.Rows("4:4").Select()
                MyExcel.Selection.RowHeight = 33


                With MyExcel.ActiveSheet.PageSetup
                    .PrintTitleRows = ""
                    .PrintTitleColumns = ""
                End With

                MyExcel.ActiveSheet.PageSetup.PrintArea = ""


                ' Page setup is per sheet, so the logo header, margins and fit-to-one-page scaling
                ' are reapplied here. Without this, later pages would print without the logo.
                With MyExcel.ActiveSheet.PageSetup
                    .LeftHeader = ""
                    .CenterHeader = "&G"
                    .CenterHeaderPicture.FileName = LogStamp
                    .RightHeader = ""
                    .LeftFooter = ""
                    .CenterFooter = ""
                    .RightFooter = ""

                    ' These inch values are 1.8 cm side margins, 1.9 cm top and bottom margins,
                    ' and 0.8 cm header and footer margins.
                    .LeftMargin = .Application.InchesToPoints(0.708661417322835)
                    .RightMargin = .Application.InchesToPoints(0.708661417322835)
                    .TopMargin = .Application.InchesToPoints(0.748031496062992)
                    .BottomMargin = .Application.InchesToPoints(0.748031496062992)
                    .HeaderMargin = .Application.InchesToPoints(0.31496062992126)
                    .FooterMargin = .Application.InchesToPoints(0.31496062992126)
                    .PrintHeadings = False
                    .PrintGridlines = False
                    .PrintComments = SelCommenti
                    .CenterHorizontally = True
                    .CenterVertically = False
                    .Orientation = Orientamento
                    .Draft = False
                    .PaperSize = CarSetMod
                    .FirstPageNumber = CarPrimaPag
                    .Order = CarOrdine
                    .BlackAndWhite = False
                    .Zoom = False
                    .FitToPagesWide = 1
                    .FitToPagesTall = 1
                    .PrintErrors = CarErrori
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
                ' area di stampa 

                MyExcel.ActiveSheet.PageSetup.PrintArea = "$A$1:$D$47"

                ' The counter is reset to rebuild the header spacing. Row 5 becomes 6 points and
                ' row 6 becomes 24 points.
                Controllerighe = 5

                MyExcel.Rows(Controllerighe & ":" & Controllerighe).Select()
                MyExcel.Selection.RowHeight = 6

                Controllerighe = Controllerighe + 1

                MyExcel.Rows(Controllerighe & ":" & Controllerighe).Select()
                MyExcel.Selection.RowHeight = 24

                Controllerighe = Controllerighe + 1

                ' The movement rows, the total and the continuation note copied from the previous
                ' page are cleared, while rows 1–6 keep the copied title and column header. Then
                ' row 7 is made the 10.5-point spacer again and writing restarts at row 8.
                MyExcel.Range("A7:d47").Select()
                MyExcel.Selection.ClearContents()

                MyExcel.Selection.RowHeight = 24

                MyExcel.Rows(Controllerighe & ":" & Controllerighe).Select()
                MyExcel.Selection.RowHeight = 10.5


                Controllerighe = Controllerighe + 1

                ' num pagine

                MyExcel.Cells(4, 4).Select()

                MyExcel.Selection.Font.Size = 14
                MyExcel.Selection.Font.Bold = True
                ' D4 is overwritten with the new page number. The copy would otherwise show the
                ' previous page's number.
                MyExcel.ActiveCell.FormulaR1C1 = "PAGINA " & SelPagina

            End If

        Next conta
        'salva come pdf

        MyWorkBook = MyExcel.ActiveWorkbook
        FilePdf = Cartelpdf & "resoconto mese "

        ' The whole active workbook is exported, every sheet in turn. IgnorePrintAreas False keeps
        ' each sheet limited to A1:D47, and the file name ends with the first text field.
        MyWorkBook.ExportAsFixedFormat(Type:=SalvaComeD _
                , FileName:=FilePdf & daStampa1 & ".pdf" _
                , Quality:=SalvaComeQ, _
                IncludeDocProperties:=True, _
                 IgnorePrintAreas:=False, _
                 OpenAfterPublish:=True)

        ' Goto selects the workbook name "pdf". When no such name exists, the error is absorbed by
        ' the resume-next handler.
        MyExcel.Application.Goto(Reference:="pdf")

        ' Alerts are turned off before closing so that Excel does not stop on a save prompt.
        MyExcel.DisplayAlerts = False

        ExcelWorkBook.Close()
        ' Quit ends the Excel instance started by CreateObject. The references are then cleared so
        ' the process can actually exit.
        MyExcel.Quit()
        ExcelSheet = Nothing
        MyWorkBook = Nothing
        ExcelWorkBook = Nothing
        MyExcel = Nothing
        ' The collection followed by waiting for finalizers releases the COM wrappers behind the
        ' late-bound objects. Until those wrappers are released, the Excel process can stay alive
        ' in the background.
        GC.Collect()
        GC.WaitForPendingFinalizers()

    End Sub


End Module
