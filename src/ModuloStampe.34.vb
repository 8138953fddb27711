' Fills an Excel template with an event's participant list, one row per entry taken from a list
' box on the ListaIscrStra form, then leaves it open, saves it, prints it or exports it to PDF.
' The single routine drives Excel through late-bound COM automation and writes each heading and
' cell by selecting it and setting the active cell. When a sheet's rows are full, the routine
' copies that sheet's layout onto the next numbered sheet and carries on there. Radio buttons on
' the form decide how each entry is split into fields and which columns appear. The module-level
' provenienza value decides what happens to the workbook once it is filled.
Partial Module ModuloStampe

    ''' <summary>
    ''' Needs ElencoSTRA.xls in cartelstamp with sheets named Foglio1, Foglio2 and so on, one per
    ''' printed page. Rows 8 to 53 of each sheet hold 46 entries. For example, 100 entries put
    ''' entries 1 to 46 on Foglio1, 47 to 92 on Foglio2 and 93 to 100 in rows 8 to 15 of Foglio3,
    ''' leaving nfoglio at 3.
    ''' </summary>
    Public Sub pdflistastra()
        Dim prog As Object
        Dim nome As Object
        Dim NtessR As Object
        Dim eta As Object
        Dim Telef As Object
        Dim naz As Object
        Dim stato As Object
        Dim aNazione As Object
        Dim tess As Object
        Dim mmm As Object
        Dim mmm1 As Object
        Dim nomeF As Object
        Dim stringa As Object
        Dim Valore As Object
        Dim nval As Object
        ' nfoglio is the current sheet number. It goes into the "Pagina" label, builds each sheet
        ' name, and at the end is the count of sheets to print.
        Dim nfoglio As Object = 1
        Dim num As Object = 1
        Dim rownumb As Object
        Dim NEWPAG As Object
        Dim VAL1 As Object
        Dim par As String

        DestFile = cartelstamp & "\ElencoSTRA.xls"

        ' From here on, each failing statement is skipped and the routine carries on, for example
        ' an index past the end of a split entry or a missing sheet. A skipped assignment leaves
        ' its variable at its earlier value.
        On Error Resume Next

        Dim Inizio As Object
        Dim GIOCONT As Object
        Dim xlAutomatic As Object
        Dim xOrientation As Object
        Dim xlDownThenOver As Object
        Dim xlPaper As Object
        Dim xlPrintErrorsDisplayed As Object
        Dim xlPrintNoComments As Object
        Dim xxgg As Object
        Dim cOggetto As Object
        Dim NewApp As Object
        Dim wb As Object

        ' Because Excel is late bound, each member below is resolved at run time. The workbook
        ' stays visible while it is filled.
        NewApp = CreateObject("Excel.Application")

        wb = NewApp.Workbooks.Open(DestFile)
        NewApp.Visible = True
        cOggetto = wb.Worksheets("Foglio1")
        With NewApp
            LogStamp = cartelloghi & "\LogoStampa.jpg"

            ' "&G" in the centre header shows the picture set as CenterHeaderPicture, and the fit
            ' settings scale the sheet to one page.
            With .ActiveSheet.PageSetup
                .CenterHeader = "&G"
                .CenterHorizontally = True
                .Orientation = xOrientation
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1
            End With

            .ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

            .Cells(5, 2).Select

            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            ' Row 5 carries the title with evento and the date part of d. The page label in F5 is
            ' rewritten at the start of each entry, so the copy pasted onto a new sheet shows that
            ' sheet's own number.
            .ActiveCell.FormulaR1C1 = " Partecipanti al  * " & evento & " *          al " & d.Date

            .Cells(5, 6).Select
            .ActiveCell.FormulaR1C1 = "Pagina : " & nfoglio
            .Cells(7, 1).Select
            .ActiveCell.FormulaR1C1 = "Prog."
            .Cells(7, 2).Select
            ' RadioButton9 selects the layout with birth data and room headings. Any other choice
            ' uses the card, age, booking, phone and ticket headings.
            If ListaIscrStra.RadioButton9.Checked = True Then
                .ActiveCell.FormulaR1C1 = "Cognome E Nome"
                .Cells(7, 3).Select
                .ActiveCell.FormulaR1C1 = " Età "
                .Cells(7, 4).Select
                .ActiveCell.FormulaR1C1 = "Data di nascita"
                .Cells(7, 5).Select
                .ActiveCell.FormulaR1C1 = "Città di nascita - Provincia "
                .Cells(7, 6).Select
                .ActiveCell.FormulaR1C1 = "Cod.Fiscale"
                .Cells(7, 7).Select
                .ActiveCell.FormulaR1C1 = "Camera"

            Else

                .ActiveCell.FormulaR1C1 = "Cognome E Nome"
                .Cells(7, 3).Select
                .ActiveCell.FormulaR1C1 = "N° Tessera"
                .Cells(7, 4).Select
                .ActiveCell.FormulaR1C1 = " Età "
                .Cells(7, 5).Select
                .ActiveCell.FormulaR1C1 = "Data Prenotazione"
                .Cells(7, 6).Select
                .ActiveCell.FormulaR1C1 = "N°Telel"
                .Cells(7, 7).Select
                .ActiveCell.FormulaR1C1 = "N° Bigl."

            End If
            ' NEWPAG is the running row number written in column A. Unlike Inizio, it keeps
            ' counting across sheets.
            NEWPAG = 1
            ' The entry count comes from the text of Label3, not from the list box. Val gives 0
            ' for text that does not start with a number, and then the loop does not run.
            VAL1 = Val(ListaIscrStra.Label3.Text)
            ' Inizio is the next sheet row to write, starting at 8, just below the headings in row
            ' 7.
            Inizio = 8
            rownumb = 0

            For GIOCONT = 1 To VAL1
                .Cells(5, 6).Select
                .ActiveCell.FormulaR1C1 = "Pagina : " & nfoglio

                ' These fields are cleared for each entry, so a field that a short entry lacks
                ' prints empty. mmm, mmm1, nomeF and tess are not cleared here.
                prog = ""
                eta = ""
                nome = ""
                Telef = ""
                aNazione = ""
                NtessR = ""
                naz = ""
                stato = ""

                stringa = ListaIscrStra.ListBox1.Items.Item(GIOCONT - 1)

                ' Each list item is split on "-" into positional fields. Which positions hold the
                ' number, the name and the card depends on which radio button is checked.
                Valore = Split(stringa, "-")

                nval = UBound(Valore)
                If ListaIscrStra.RadioButton4.Checked = True Then

                    prog = Valore(0)
                    nome = Trim(Valore(1))
                    NtessR = Valore(2)

                End If
                If ListaIscrStra.RadioButton5.Checked = True Then

                    prog = Valore(1)
                    nome = Trim(Valore(0))
                    NtessR = Valore(2)
                    tess = Valore(3)

                End If
                If ListaIscrStra.RadioButton6.Checked = True Then
                    prog = Valore(1)
                    nome = Trim(Valore(2))
                    NtessR = Valore(0)

                End If
                If ListaIscrStra.RadioButton9.Checked = True Then

                    prog = Valore(1)
                    nomeF = Trim(Valore(2))
                    mmm = Valore(3)
                    mmm1 = Valore(4)
                End If

                ' Fields 3, 5, 6 and 9 are read in every layout. When field 9 is "SI", stato
                ' becomes SINGOLA, which column G shows in the RadioButton9 layout. An entry with
                ' fewer than ten fields leaves aNazione empty.
                naz = Valore(3)
                Telef = Valore(5)
                eta = Valore(6)
                aNazione = Trim(Valore(9))

                If aNazione = "SI" Then
                    stato = "SINGOLA"
                    num = Val(num) + 1
                    rownumb = 0
                End If

                .Cells(Inizio, 1).Select
                .Selection.Font.Size = 10
                .Selection.Font.Bold = True

                ' In both layouts, column A gets the running counter NEWPAG and column B gets
                ' prog.
                .ActiveCell.FormulaR1C1 = NEWPAG
                .Cells(Inizio, 2).Select
                .Selection.Font.Size = 10
                .Selection.Font.Bold = True

                .ActiveCell.FormulaR1C1 = prog

                ' In the RadioButton9 layout, columns C to G take field 5, field 3, field 4, field
                ' 2 and stato. Otherwise they take NtessR, age, field 3, phone and name.
                If ListaIscrStra.RadioButton9.Checked = True Then
                    .Cells(Inizio, 3).Select
                    .Selection.Font.Size = 10
                    .Selection.Font.Bold = True

                    .ActiveCell.FormulaR1C1 = Valore(5)
                    .Cells(Inizio, 4).Select
                    .Selection.Font.Size = 10
                    .Selection.Font.Bold = True

                    .ActiveCell.FormulaR1C1 = mmm

                    .Cells(Inizio, 5).Select
                    .Selection.Font.Size = 10
                    .Selection.Font.Bold = True

                    .ActiveCell.FormulaR1C1 = mmm1
                    .Cells(Inizio, 6).Select
                    .Selection.Font.Size = 10
                    .Selection.Font.Bold = True

                    .ActiveCell.FormulaR1C1 = nomeF
                    .Cells(Inizio, 7).Select
                    .Selection.Font.Size = 10
                    .Selection.Font.Bold = True

                    .ActiveCell.FormulaR1C1 = stato

                Else
                    .Cells(Inizio, 3).Select
                    .Selection.Font.Size = 10
                    .Selection.Font.Bold = True

                    .ActiveCell.FormulaR1C1 = NtessR

                    .Cells(Inizio, 4).Select
                    .Selection.Font.Size = 10
                    .Selection.Font.Bold = True

                    .ActiveCell.FormulaR1C1 = eta

                    .Cells(Inizio, 5).Select
                    .Selection.Font.Size = 10
                    .Selection.Font.Bold = True

                    .ActiveCell.FormulaR1C1 = naz

                    .Cells(Inizio, 6).Select
                    .Selection.Font.Size = 10
                    .Selection.Font.Bold = True

                    .ActiveCell.FormulaR1C1 = Telef
                    .Cells(Inizio, 7).Select
                    .Selection.Font.Size = 10
                    .Selection.Font.Bold = True

                    .ActiveCell.FormulaR1C1 = nome
                End If
                ' Both counters advance after the row is written, so the check below sees the row
                ' just used.
                Inizio = Inizio + 1
                NEWPAG = NEWPAG + 1

                ' The sheet is full once row 53 has been written. If that row held the final
                ' entry, a further sheet is still prepared and counted in nfoglio.
                If Inizio > 53 Then
                    ' The whole filled range, title and headings included, is copied to A1 of the
                    ' next sheet, so the headings carry over. The data rows are cleared further
                    ' down.
                    .Sheets("Foglio" & nfoglio).Select
                    .Range("A1:G53").Select
                    .Selection.Copy
                    nfoglio = nfoglio + 1
                    .Sheets("Foglio" & nfoglio).Select

                    cOggetto = wb.Worksheets("Foglio" & nfoglio)
                    .Range("A1").Select

                    .ActiveSheet.Paste
                    ' Column widths and row heights are set explicitly because pasting a range
                    ' does not carry column widths.
                    .Columns("A:A").ColumnWidth = 7
                    .Columns("B:B").ColumnWidth = 49
                    .Columns("C:C").ColumnWidth = 10
                    .Columns("D:D").ColumnWidth = 10
                    .Columns("E:E").ColumnWidth = 26
                    .Columns("F:F").ColumnWidth = 21
                    .Columns("G:G").ColumnWidth = 10
                    .Rows("4:5").Select
                    .Selection.RowHeight = 24
                    .Rows("6:6").Select
                    .Selection.RowHeight = 6
                    .Rows("7:53").Select
                    .Selection.RowHeight = 24

                    ' The page setup belongs to each sheet and does not come across with the
                    ' paste. It is first reset to a full default state, and then the logo header,
                    ' one-page fit and print area from the first sheet are applied again.
                    With .ActiveSheet.PageSetup
                        .PrintTitleRows = ""
                        .PrintTitleColumns = ""
                    End With
                    With .ActiveSheet.PageSetup
                        .PrintArea = ""
                    End With

                    With .ActiveSheet.PageSetup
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
                        .CenterHorizontally = False
                        .CenterVertically = False
                        .Orientation = xOrientation
                        .Draft = False
                        .PaperSize = xlPaper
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
                    LogStamp = cartelloghi & "\LogoStampa.jpg"

                    With .ActiveSheet.PageSetup
                        .CenterHeader = "&G"
                        .CenterHorizontally = True
                        .Orientation = xOrientation
                        .Zoom = False
                        .FitToPagesWide = 1
                        .FitToPagesTall = 1
                    End With

                    .ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
                    With .ActiveSheet.PageSetup
                        ' Limiting the print area to A1:G53 prints only the title, the headings
                        ' and the 46 data rows.
                        .PrintArea = "$A$1:$G$53"
                    End With

                    ' ClearContents removes values but keeps fonts and formats for the next rows.
                    ' Inizio goes back to the first data row.
                    .Range("A8:g53").Select
                    .Selection.ClearContents
                    Inizio = 8

                End If
            Next
        End With

        ' "CARI" leaves Excel open, with the filled workbook visible and unsaved, for the user.
        If provenienza = "CARI" Then
            Exit Sub
        End If

        ' "STAM" saves a copy under a new name, then prints each filled sheet before closing
        ' Excel. With DisplayAlerts off, an existing file with the same name is replaced without a
        ' prompt.
        If provenienza = "STAM" Then
            NewApp.DisplayAlerts = False
            ChDir(CartellaElab)
            ' par is the workbook name up to its first dot, so ElencoSTRA.xls gives "ElencoSTRA".
            ' The copy is saved as CartellaElab & "ElencoSTRA-" & evento, and the template file
            ' itself is not overwritten.
            par = Left(NewApp.ActiveWorkbook.Name, InStr(NewApp.ActiveWorkbook.Name, ".") - 1)
            NewApp.ActiveWorkbook.SaveAs(FileName:=CartellaElab & par & "-" & evento)
            DestFile = CartellaElab & par & "-" & evento
            ' Only sheets 1 to nfoglio, the ones used in this run, are printed, one copy each.
            For xxgg = 1 To nfoglio

                NewApp.Sheets("Foglio" & xxgg).Select
                NewApp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

            Next

            NewApp.Workbooks(DestFile).Close
            NewApp.Quit
        End If

        ' "EXCL" saves the same renamed copy, neither prints nor exports, then closes the workbook
        ' and quits Excel.
        If provenienza = "EXCL" Then
            NewApp.DisplayAlerts = False
            ChDir(CartellaElab)
            par = Left(NewApp.ActiveWorkbook.Name, InStr(NewApp.ActiveWorkbook.Name, ".") - 1)
            NewApp.ActiveWorkbook.SaveAs(FileName:=CartellaElab & par & "-" & evento)
            DestFile = CartellaElab & par & "-" & evento

            NewApp.ActiveWorkbook.Close()
            NewApp.Quit()

        End If

        ' "PDF" exports the active workbook to evento.pdf in CartellaElab, honouring each sheet's
        ' print area, and opens the file afterwards. In this branch the workbook is not saved as a
        ' renamed copy.
        If provenienza = "PDF" Then

            FilePdf = CartellaElab & evento & ".pdf"
            NewApp.DisplayAlerts = False
            ChDir(CartellaElab)
            NewApp.ActiveWorkbook.ExportAsFixedFormat(Type:=xlTypePDF, FileName:=FilePdf, _
            Quality:=xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas:= _
            False, OpenAfterPublish:=True)
            NewApp.Application.Goto(Reference:="pdf")

            NewApp.Workbooks(DestFile).Close
            NewApp.Quit

        End If

    End Sub

End Module
