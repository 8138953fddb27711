' Fills an Excel template with the movement-detail lines and publishes the result as a PDF,
' driving Excel through late-bound COM automation. stampaconti opens dettagliomov.xls, lays out
' the first sheet (row heights, A4 portrait page setup, logo in the centre header, title in A4),
' then writes lineastampa entries from 1 up to the count typed in PrimNot.TextBox19 down column A.
' Each time a sheet fills, it copies that sheet to a new one and carries on writing there, so each
' sheet prints as one page. At the end the whole workbook is exported to PDF, the workbook is
' closed and Excel is quit.
Partial Module ModuloStampe

    ''' <summary>
    ''' Reads cartelstamp, cartelloghi, CartellaElab, provenienza and lineastampa from outside this
    ''' method, and overwrites DestFile, LogStamp and FilePdf as it runs.
    ''' </summary>
    Public Sub stampaconti()


        Dim riga, foglio1, foglio2, Cartvecchia, Dim1, pag

        DestFile = cartelstamp & "\dettagliomov.xls"


        ' From here on every runtime error is skipped, so if the file cannot be opened or Excel is
        ' absent, the remaining statements still execute and the method ends without reporting
        ' anything.
        On Error Resume Next

        Dim struttstampecart = New Object(10) {}

        Dim wsFolder, wbSrc, xlsApp As Object
        Dim xlAutomatic As Object

        ' Late binding needs no interop reference, but every Excel member used below is resolved
        ' only at run time.
        xlsApp = CreateObject("Excel.Application")
        Dim bks = xlsApp.Workbooks
        With bks
            wbSrc = .Open(DestFile)   'nome del file da aprire
        End With


        With xlsApp
            .Visible = True
        End With

        With wbSrc
            wsFolder = .Worksheets("Foglio1")
        End With

        foglio1 = 1
        ' Number of lines to print; Val turns empty or non-numeric text into 0, and then the loop
        ' writes nothing and only the title page is exported.
        foglio2 = PrimNot.TextBox19.Text
        ' Year text shown in the title and in the PDF name.
        Cartvecchia = PrimNot.TextBox14.Text
        pag = 1
        xx = 0
        Dim1 = 1

        With xlsApp
            ' Layout: rows 1-4 at 48 points hold the heading, row 5 is a 6-point gap, rows 6-39 at
            ' 24 points take one line each.
            .Rows("1:4").Select
            .Selection.RowHeight = 48.0
            .Rows("5:5").Select
            .Selection.RowHeight = 6
            .Range("A6:A39").Select
            .Selection.RowHeight = 24

            With .ActiveSheet.PageSetup
                .PrintTitleRows = ""
                .PrintTitleColumns = ""
            End With
            With .ActiveSheet.PageSetup
                .LeftHeader = ""
                .CenterHeader = ""
                .RightHeader = ""
                .LeftFooter = ""
                .CenterFooter = ""
                .RightFooter = ""
                ' InchesToPoints multiplies by 72, so 0.7087 inches (1.8 cm) becomes about 51
                ' points; 0.748 is 1.9 cm and 0.315 is 0.8 cm.
                .LeftMargin = .Application.InchesToPoints(0.708661417322835)
                .RightMargin = .Application.InchesToPoints(0.708661417322835)
                .TopMargin = .Application.InchesToPoints(0.748031496062992)
                .BottomMargin = .Application.InchesToPoints(0.748031496062992)
                .HeaderMargin = .Application.InchesToPoints(0.31496062992126)
                .FooterMargin = .Application.InchesToPoints(0.31496062992126)
                .PrintHeadings = False
                .PrintGridlines = False
                .PrintComments = .xlPrintNoComments
                .PrintQuality = 360
                .CenterHorizontally = False
                .CenterVertically = False
                .Orientation = xlPortrait
                .Draft = False
                .PaperSize = .xlPaperA4
                .FirstPageNumber = xlAutomatic
                .Order = .xlDownThenOver
                .BlackAndWhite = False
                .Zoom = 80
                .PrintErrors = .xlPrintErrorsDisplayed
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

            LogStamp = cartelloghi & "\LogoStampa.jpg"
            With .ActiveSheet.PageSetup
                ' &G is Excel's header code for the section picture, whose file is set through
                ' CenterHeaderPicture below.
                .CenterHeader = "&G"
                .CenterHorizontally = True
                .Orientation = xlPortrait
                ' Zoom must be False for the FitToPages settings to apply, so each sheet is shrunk
                ' onto exactly one page, replacing the Zoom of 80 set above.
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1

            End With

            With .ActiveSheet.PageSetup.CenterHeaderPicture
                .FileName = LogStamp
            End With

            .Cells(4, 1).Select
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = " Dettaglio Movimenti  " & provenienza & " " & "Anno gestione " & Cartvecchia
            ' The title text is appended straight to CartellaElab with no separator added here;
            ' .pdf is added at export.
            FilePdf = "" & CartellaElab & " Dettaglio Movimenti  " & provenienza & " " & "Anno gestione " & Cartvecchia

            riga = 6

            ' xx indexes lineastampa, starting at 1.
            For xx = Dim1 To Val(foglio2)

                .Cells(riga, 1).Select

                .Selection.Font.Size = 11
                .Selection.Font.Bold = False
                .ActiveCell.FormulaR1C1 = lineastampa(xx)
                riga = riga + 1

                If riga = 39 Then

                    .Cells(riga, 1).Select

                    .Selection.Font.Size = 12
                    .Selection.Font.Name = "Times New Roman"
                    .Selection.Font.Bold = True
                    ' pagg keeps the number of the full sheet so it can still be copied after
                    ' foglio1 moves on.
                    pagg = foglio1
                    foglio1 = foglio1 + 1
                    .ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> " & "N° " & foglio1

                    ' Copying the full sheet, heading included, gives the new page the same title
                    ' rows; its body is wiped further down.
                    .Sheets("Foglio" & pagg).Select
                    .Range("A1:A39").Select
                    .Selection.Copy
                    .Sheets.Add(After:=.Sheets(.Sheets.Count))
                    ' The added sheet is found by the name Foglio plus the new page number, so
                    ' that name must match the one Excel gives it.
                    .Sheets("Foglio" & foglio1).Select
                    wsFolder = wbSrc.Worksheets("Foglio" & foglio1)
                    .Range("A1").Select
                    .ActiveSheet.Paste

                    ' Pasting a range does not carry column widths, so the width is set explicitly
                    ' here.
                    .Columns("A:A").ColumnWidth = 128.46

                    ' Row heights and page setup belong to each sheet, so the first sheet's layout
                    ' is applied again to the new one.
                    .Rows("1:4").Select
                    .Selection.RowHeight = 48.0
                    .Rows("5:5").Select
                    .Selection.RowHeight = 6
                    .Range("A6:A39").Select
                    .Selection.RowHeight = 24

                    With .ActiveSheet.PageSetup
                        .PrintTitleRows = ""
                        .PrintTitleColumns = ""
                    End With
                    With .ActiveSheet.PageSetup
                        .LeftHeader = ""
                        .CenterHeader = ""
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
                        .PrintComments = .xlPrintNoComments
                        .PrintQuality = 360
                        .CenterHorizontally = False
                        .CenterVertically = False
                        .Orientation = xlPortrait
                        .Draft = False
                        .PaperSize = .xlPaperA4
                        .FirstPageNumber = xlAutomatic
                        .Order = .xlDownThenOver
                        .BlackAndWhite = False
                        .Zoom = 80
                        .PrintErrors = .xlPrintErrorsDisplayed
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

                    LogStamp = cartelloghi & "\LogoStampa.jpg"
                    With .ActiveSheet.PageSetup
                        .CenterHeader = "&G"
                        .CenterHorizontally = True
                        .Orientation = xlPortrait
                        .Zoom = False
                        .FitToPagesWide = 1
                        .FitToPagesTall = 1

                    End With

                    With .ActiveSheet.PageSetup.CenterHeaderPicture
                        .FileName = LogStamp
                    End With

                    .Sheets("Foglio" & foglio1).Select
                    ' Limits the new sheet's print area to the 39 layout rows.
                    .ActiveSheet.PageSetup.PrintArea = "$A$1:$A$39"

                    With .ActiveSheet.PageSetup.CenterHeaderPicture
                        .FileName = LogStamp
                    End With


                    ' Clears only the new sheet: the copied lines and the marker go, the previous
                    ' sheet keeps its content, and rows 1-5 stay so the title carries over.
                    .Range("A6:A39").Select
                    .Selection.ClearContents
                    ' Writing restarts under the heading on the new sheet.
                    riga = 6
                End If

                ' Counts lines written, not sheets.
                pag = pag + 1
            Next



        End With



        With xlsApp
            ' Alerts are turned off so the export and the close run without dialogs.
            .DisplayAlerts = False
        End With
        With xlsApp.ActiveWorkbook
            ' Exports every sheet of the workbook into one PDF; with IgnorePrintAreas True the
            ' print areas set above are not used, and OpenAfterPublish opens the file once
            ' written.
            .ExportAsFixedFormat(Type:=xlTypePDF, FileName:=FilePdf & ".pdf", _
            Quality:=xlQualityStandard, _
            IncludeDocProperties:=True, _
            IgnorePrintAreas:=True, _
            OpenAfterPublish:=True)
        End With
        xlsApp.Application.[Goto](Reference:="pdf")
        xlsApp.DisplayAlerts = False
        xlsApp.Workbooks(DestFile).Close()

        ' Ends the Excel instance started by CreateObject; without Quit that process would keep
        ' running.
        xlsApp.Quit()

    End Sub


End Module
