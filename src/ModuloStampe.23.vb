' Builds a per-activity income and expense summary in Excel from the pipe-separated lines of the
' Resocont form's ListBox1, then saves it as an .xls copy or exports it to PDF depending on the
' module-level provenienza value. It opens resocontoor.xls through late-bound Excel automation and
' gives Foglio1 fixed column widths, row heights, a logo header and column titles, then writes
' each list line as one row from row 9 down. When a page fills, its first 24 rows are copied to a
' new sheet, the data area is cleared and the page counter WB1 advances, so every page repeats the
' same heading. A TOTALI line writes the totals into row 24 and ends the listing, after which
' Excel is closed and the form's output choice controls are reset. Shared module-level state
' includes WB1, NomeFile, gruppo, CodGrupMov and DescGrupMov, and the latter two are read after
' calling CercaGruppoMovim with a code in gruppo.
Partial Module ModuloStampe

    Sub pdf_TotaliGruppi()

        Dim RigaTesto, Rigasuddivisa, DaAnno, AnnoCor, XL, FFile
        Dim genere(10), lire(10)
        Dim BeneRifugio
        Dim NumBeneficiario, i
        Dim RigaStampa, SottoG, SottoGruppo, k1, TotPagina, WB2, SH2, Pr1, commento, Direction, Formato, Ordine, Errori
        Const xlWorkbookNormal = -4143


        ' DaAnno is the year shown in the title and appended to the output file name, e.g. "2023"
        ' gives resocontoGruppi2023.pdf.
        DaAnno = Resocont.TextBox2.Text
        LogStamp = cartelloghi & "\LogoStampa.jpg"

        AnnoCor = Resocont.TextBox3.Text
        BeneRifugio = Resocont.TextBox4.Text
        ' NumBeneficiario sets the loop's upper bound, so ListBox1 items 5 through NumBeneficiario
        ' - 1 (zero-based) are read; a value below 6, including the 0 that Val returns for
        ' non-numeric text, leaves only the page heading.
        NumBeneficiario = Val(Resocont.Label3.Text)

        ' Row 8 is a thin spacer, so data starts at row 9; rows 9 to 23 hold 15 lines per page,
        ' and row 24 is kept for the totals or the continuation note.
        RigaStampa = 8


        DestFile = cartelstamp & "\resocontoor.xls"
        ' No separator is inserted here, so Cartelpdf must already end with one for the file to
        ' land inside that folder; the year and extension are added at save time.
        FilePdf = Cartelpdf & "resocontoGruppi"

        ' From here on, any failing Excel call is skipped and execution carries on with the next
        ' line, except where Err is checked below.
        On Error Resume Next
        XL = CreateObject("Excel.Application")
        WB2 = XL.Workbooks.Open(DestFile)
        ' Only a failure to open the workbook is caught here, and the Excel instance created above
        ' is told to quit before leaving.
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            XL.Quit()
            Exit Sub
        End If

        XL.Visible = True

        ' WB1 is both the page number printed in H4 and the sheet name suffix, so page n is
        ' written on sheet "Foglio" & n.
        WB1 = 1
        Err.Clear()
        ' Err is cleared so the check below reflects only the sheet selection and lookup.
        XL.Sheets("Foglio" & WB1).Select()
        SH2 = WB2.Worksheets("Foglio" & WB1)
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            XL.DisplayAlerts = False
            WB2.Close()
            XL.Quit()
            Exit Sub
        End If
        ' The same widths and heights are applied again to every added page, since a plain Paste
        ' of a range does not carry column widths or row heights.
        XL.Columns("A:A").ColumnWidth = 6.43
        XL.Columns("B:B").ColumnWidth = 38.57
        XL.Columns("C:C").ColumnWidth = 13.29
        XL.Columns("D:D").ColumnWidth = 13.29
        XL.Columns("E:E").ColumnWidth = 13.29
        XL.Columns("F:F").ColumnWidth = 13.29
        XL.Columns("G:G").ColumnWidth = 13.29
        XL.Columns("H:H").ColumnWidth = 13.29
        XL.Columns("I:I").ColumnWidth = 13.29

        XL.Rows("1:3").Select()
        XL.Selection.RowHeight = 38.25
        XL.Rows("4:4").Select()
        XL.Selection.RowHeight = 32.25
        XL.Rows("5:5").Select()
        XL.Selection.RowHeight = 6
        XL.Rows("6:7").Select()
        XL.Selection.RowHeight = 23.25

        ' The &G header code shows the picture whose file is set to the logo path two lines below.
        XL.ActiveSheet.PageSetup.CenterHeader = "&G"

        XL.ActiveSheet.PageSetup.Orientation = Direction
        ' The print area is limited to A1:I24, the block that makes up one printed page.
        XL.ActiveSheet.PageSetup.PrintArea = "$A$1:$I$24"
        XL.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

        XL.Cells(4, 2).Select()
        XL.Selection.Font.Size = 24
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = "RESOCONTO PER ATTIVITA' NELL'ANNO " & DaAnno

        XL.Cells(4, 8).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = "PAGINA " & WB1

        XL.Cells(6, 2).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = ""
        '----------------------
        XL.Cells(6, 2).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = ""

        XL.Cells(6, 3).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = "ENTRATE"

        XL.Cells(6, 6).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = "USCITE"

        XL.Cells(7, 1).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = ""
        '-------------
        XL.Cells(7, 2).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = " DESCRIZIONE ATTIVITA "
        XL.Cells(7, 3).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = "Contanti"

        XL.Cells(7, 4).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = "Bonifici"

        XL.Cells(7, 5).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = "Vers.Cont."
        '----
        XL.Cells(7, 6).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = "Contanti"

        XL.Cells(7, 7).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = "Bonifici"

        XL.Cells(7, 8).Select()
        XL.Selection.Font.Size = 14
        XL.Selection.Font.Bold = True
        XL.ActiveCell.FormulaR1C1 = "Assegni"

        ' Row 8 becomes the 10.5-point spacer and RigaStampa moves to 9, the first data row.
        XL.Rows(RigaStampa & ":" & RigaStampa).Select()
        XL.Selection.RowHeight = 10.5
        RigaStampa = RigaStampa + 1

        '------------------------
        For i = 6 To NumBeneficiario Step 1

            SottoG = ""
            SottoGruppo = ""
            genere(1) = ""
            genere(2) = ""
            genere(3) = ""
            lire(4) = ""
            lire(5) = ""
            lire(6) = ""

            ' Since i starts at 6, Items(i - 1) skips the first five list lines.
            RigaTesto = Resocont.ListBox1.Items.Item(i - 1)
            ' After the split, field 1 is the description, fields 2 to 4 are the income amounts, 5
            ' to 7 the expense amounts and 8 the line total; field 0 is not read.
            Rigasuddivisa = Split(RigaTesto, "|")

            k1 = UBound(Rigasuddivisa)

            ' A line with no "|" splits into a single element (UBound 0) and is skipped, and so is
            ' a blank line.
            If k1 = 0 Then GoTo prossima
            '-----
            If Trim(Rigasuddivisa(1)) = "DESCRIZIONE MOVIMENTI" Then


                ' A DESCRIZIONE MOVIMENTI line only replaces the text in B6 of the current page
                ' and writes no data row.
                XL.Cells(6, 2).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = True
                XL.ActiveCell.FormulaR1C1 = Rigasuddivisa(1)

                GoTo prossima
            End If

            '------

            If Trim(Rigasuddivisa(1)) = "TOTALI" Then

                ' A TOTALI line keeps its values unpadded and falls past the If to the row 24
                ' block below, which then ends the loop.
                SottoG = Trim(Rigasuddivisa(1))
                genere(1) = Rigasuddivisa(2)
                genere(2) = Rigasuddivisa(3)
                genere(3) = Rigasuddivisa(4)
                lire(4) = Rigasuddivisa(5)
                lire(5) = Rigasuddivisa(6)
                lire(6) = Rigasuddivisa(7)
                TotPagina = Rigasuddivisa(8)

            Else

                NomeFile = 1
                ' NomeFile counts up as a group code, padded to three digits before each lookup: 1
                ' becomes "01", then "001", and the lookup runs. On a mismatch, "001" + 1 gives
                ' the number 2, which is padded again to "002". The loop exits when the first
                ' 15 characters of DescGrupMov match this line's group description, or after code 999.
                Do

                    If Len(NomeFile) < 3 Then
                        NomeFile = "0" & NomeFile
                    Else

                        gruppo = NomeFile
                        ' The code to look up is passed through gruppo; DescGrupMov is compared
                        ' and CodGrupMov is printed after the call returns.
                        CercaGruppoMovim()

                        SottoGruppo = Trim(Rigasuddivisa(1))
                        ' Only the first 15 characters of the found description are compared, so a
                        ' trimmed list description longer than 15 characters can never match and
                        ' always ends in the 999 fallback.
                        If Trim(Left(DescGrupMov, 15)) <> Trim(SottoGruppo) Then
                            NomeFile = NomeFile + 1
                            ' No group up to 999 matches: the line is printed with its own description and no code.
                            If Val(NomeFile) > 999 Then CodGrupMov = "" : DescGrupMov = SottoGruppo : Exit Do
                        Else
                            Exit Do


                        End If

                    End If

                Loop

                genere(1) = Rigasuddivisa(2)
                genere(2) = Rigasuddivisa(3)
                genere(3) = Rigasuddivisa(4)
                lire(4) = Rigasuddivisa(5)
                lire(5) = Rigasuddivisa(6)
                lire(6) = Rigasuddivisa(7)
                TotPagina = Rigasuddivisa(8)

                Do
                    ' Each amount is left-padded with spaces to at least 9 characters, e.g.
                    ' "1.234,50" (8 characters) becomes " 1.234,50"; longer values are left as
                    ' they are.
                    If Len(genere(1)) < 9 Then
                        genere(1) = " " & genere(1)
                    Else

                        Exit Do

                    End If


                Loop
                Do
                    If Len(genere(2)) < 9 Then
                        genere(2) = " " & genere(2)
                    Else

                        Exit Do

                    End If

                Loop

                Do

                    If Len(genere(3)) < 9 Then
                        genere(3) = " " & genere(3)
                    Else

                        Exit Do

                    End If

                Loop

                Do
                    If Len(lire(4)) < 9 Then
                        lire(4) = " " & lire(4)
                    Else
                        Exit Do

                    End If

                Loop

                Do

                    If Len(lire(5)) < 9 Then
                        lire(5) = " " & lire(5)
                    Else
                        Exit Do

                    End If

                Loop

                Do

                    If Len(lire(6)) < 9 Then
                        lire(6) = " " & lire(6)
                    Else

                        Exit Do

                    End If

                Loop

                Do

                    ' The line total is padded to 10 characters instead, e.g. "12.345,00" (9)
                    ' becomes " 12.345,00".
                    If Len(TotPagina) < 10 Then
                        TotPagina = " " & TotPagina
                    Else

                        Exit Do

                    End If

                Loop

                ' The fields go into row RigaStampa, columns A to I, in this order: code,
                ' description, three income amounts, three expense amounts, total.
                XL.Cells(RigaStampa, 1).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = False

                ' CodGrupMov holds the matched group's code, or is empty when no code up to 999
                ' matched.
                XL.ActiveCell.FormulaR1C1 = CodGrupMov

                XL.Cells(RigaStampa, 2).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = False

                XL.ActiveCell.FormulaR1C1 = DescGrupMov

                XL.Cells(RigaStampa, 3).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = False

                XL.ActiveCell.FormulaR1C1 = genere(1)

                XL.Cells(RigaStampa, 4).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = False

                XL.ActiveCell.FormulaR1C1 = genere(2)

                XL.Cells(RigaStampa, 5).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = False

                XL.ActiveCell.FormulaR1C1 = genere(3)

                XL.Cells(RigaStampa, 6).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = False

                XL.ActiveCell.FormulaR1C1 = lire(4)

                XL.Cells(RigaStampa, 7).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = False

                XL.ActiveCell.FormulaR1C1 = lire(5)

                XL.Cells(RigaStampa, 8).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = False

                XL.ActiveCell.FormulaR1C1 = lire(6)

                XL.Cells(RigaStampa, 9).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = False

                XL.ActiveCell.FormulaR1C1 = TotPagina

                ' After the row is written, the counter advances and control jumps to prossima to
                ' check whether the page is full.
                RigaStampa = RigaStampa + 1

                GoTo prossima

            End If

            ' Reached only by a TOTALI line, whose label and values go into row 24 of the current
            ' page; Exit For then stops reading list lines and skips the page-full check.
            XL.Cells(24, 2).Select()
            XL.Selection.Font.Size = 14
            XL.Selection.Font.Bold = False
            ' Six leading spaces indent the TOTALI label within column B.
            XL.ActiveCell.FormulaR1C1 = "      " & SottoG

            XL.Cells(24, 3).Select()
            XL.Selection.Font.Size = 14
            XL.Selection.Font.Bold = False
            XL.ActiveCell.FormulaR1C1 = genere(1)

            XL.Cells(24, 4).Select()
            XL.Selection.Font.Size = 14
            XL.Selection.Font.Bold = False
            XL.ActiveCell.FormulaR1C1 = genere(2)

            XL.Cells(24, 5).Select()
            XL.Selection.Font.Size = 14
            XL.Selection.Font.Bold = False
            XL.ActiveCell.FormulaR1C1 = genere(3)

            XL.Cells(24, 6).Select()
            XL.Selection.Font.Size = 14
            XL.Selection.Font.Bold = False
            XL.ActiveCell.FormulaR1C1 = lire(4)

            XL.Cells(24, 7).Select()
            XL.Selection.Font.Size = 14
            XL.Selection.Font.Bold = False
            XL.ActiveCell.FormulaR1C1 = lire(5)

            XL.Cells(24, 8).Select()
            XL.Selection.Font.Size = 14
            XL.Selection.Font.Bold = False
            XL.ActiveCell.FormulaR1C1 = lire(6)

            XL.Cells(24, 9).Select()
            XL.Selection.Font.Size = 14
            XL.Selection.Font.Bold = False
            XL.ActiveCell.FormulaR1C1 = TotPagina

            Exit For

prossima:

            ' Once row 23 has been written, RigaStampa is 24, so a page holds 15 data lines before
            ' a new sheet starts.
            If RigaStampa > 23 Then
                XL.Cells(24, 1).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Name = "Times New Roman"
                XL.Selection.Font.Bold = True

                ' Pr1 keeps the full page's number so its sheet can still be selected for copying
                ' after WB1 has moved on.
                Pr1 = WB1
                WB1 = WB1 + 1
                XL.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & WB1

                ' A24 and B24 are merged so the continuation note spans both columns.
                XL.Range("A24:B24").Select()
                XL.Selection.Merge()

                XL.Sheets("Foglio" & Pr1).Select()

                ' The whole page, heading rows included, is copied so the new sheet starts with
                ' the same title and column labels.
                XL.Range("A1:i24").Select()
                XL.Selection.Copy()

                ' The new sheet is added after the last one and then found by the name "Foglio" &
                ' WB1, so that name must match the sheet just added.
                XL.Sheets.Add(After:=XL.Sheets(XL.Sheets.Count))
                XL.Sheets("Foglio" & WB1).Select()
                SH2 = WB2.Worksheets("Foglio" & WB1)
                XL.Range("A1").Select()
                XL.ActiveSheet.Paste()

                XL.Columns("A:A").ColumnWidth = 6.43
                XL.Columns("B:B").ColumnWidth = 38.57
                XL.Columns("C:C").ColumnWidth = 13.29
                XL.Columns("D:D").ColumnWidth = 13.29
                XL.Columns("E:E").ColumnWidth = 13.29
                XL.Columns("F:F").ColumnWidth = 13.29
                XL.Columns("G:G").ColumnWidth = 13.29
                XL.Columns("H:H").ColumnWidth = 13.29
                XL.Columns("I:I").ColumnWidth = 13.29

                XL.Rows("1:3").Select()
                XL.Selection.RowHeight = 38.25
                XL.Rows("4:4").Select()
                XL.Selection.RowHeight = 32.25
                XL.Rows("5:5").Select()
                XL.Selection.RowHeight = 6
                XL.Rows("6:7").Select()
                XL.Selection.RowHeight = 23.25

                '----

                XL.ActiveSheet.PageSetup.PrintTitleRows = ""
                XL.ActiveSheet.PageSetup.PrintTitleColumns = ""

                ' The print area is emptied before the page setup is rewritten and is set back to
                ' A1:I24 after the With block.
                XL.ActiveSheet.PageSetup.PrintArea = ""

                ' Added sheets get zero page margins, horizontal centering and FitToPagesWide/Tall
                ' of 1 with Zoom off, so each sheet is fitted to one printed page.
                With XL.ActiveSheet.PageSetup
                    .LeftHeader = ""
                    .CenterHeader = "&G"
                    .RightHeader = ""
                    .LeftFooter = ""
                    .CenterFooter = ""
                    .RightFooter = ""
                    .LeftMargin = .Application.InchesToPoints(0)
                    .RightMargin = .Application.InchesToPoints(0)
                    .TopMargin = .Application.InchesToPoints(0)
                    .BottomMargin = .Application.InchesToPoints(0)
                    ' The header margin of 0.31496062992126 inches equals 0.8 cm, and the footer
                    ' margin of 0.196850393700787 inches equals 0.5 cm.
                    .HeaderMargin = .Application.InchesToPoints(0.31496062992126)
                    .FooterMargin = .Application.InchesToPoints(0.196850393700787)
                    .PrintHeadings = False
                    .PrintGridlines = False
                    .PrintComments = commento
                    .CenterHorizontally = True
                    .CenterVertically = False
                    .Orientation = Direction
                    .Draft = False
                    .PaperSize = Formato
                    .FirstPageNumber = 0
                    .Order = Ordine
                    .BlackAndWhite = False
                    .Zoom = False
                    .FitToPagesWide = 1
                    .FitToPagesTall = 1
                    .PrintErrors = Errori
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



                XL.ActiveSheet.PageSetup.PrintArea = "$A$1:$I$24"
                XL.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

                ' RigaStampa goes back to 8 for the spacer row and then to 9 for the first data
                ' row of the new page.
                RigaStampa = 8

                ' ClearContents empties the copied data and the continuation note but keeps
                ' formats, so the A24:B24 merge and the fonts carry over to the new page.
                XL.Range("A8:i24").Select()
                XL.Selection.ClearContents()

                ' The cleared rows are set to 21 points, and row 8 is then set back to the
                ' 10.5-point spacer.
                XL.Selection.RowHeight = 21
                XL.Rows(RigaStampa & ":" & RigaStampa).Select()
                XL.Selection.RowHeight = 10.5
                RigaStampa = RigaStampa + 1

                ' The page number copied from the previous page's heading is overwritten with the
                ' new one.
                XL.Cells(4, 8).Select()
                XL.Selection.Font.Size = 14
                XL.Selection.Font.Bold = True
                XL.ActiveCell.FormulaR1C1 = "PAGINA " & WB1

            End If

        Next

        ' When provenienza is EXCEL, the workbook is saved as .xls in Cartelpdf; when it is PDF,
        ' the whole workbook is exported to one PDF and opened; any other value writes no file.
        If provenienza = "EXCEL" Then


            XL.ChDir(Cartelpdf)
            Err.Clear()
            ' xlWorkbookNormal (-4143) selects the standard workbook format, e.g. FilePdf & "2023"
            ' & ".xls" gives resocontoGruppi2023.xls.
            XL.ActiveWorkbook.SaveAs(FileName:=FilePdf & DaAnno & ".xls", FileFormat:=xlWorkbookNormal, Password:="", WriteResPassword:="", ReadOnlyRecommended:=False, CreateBackup:=False)
            ' A save failure is only reported, and Excel is still closed below.
            If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Critical)

        End If
        If provenienza = "PDF" Then
            Err.Clear()
            ' With IgnorePrintAreas set to False, each sheet exports only its A1:I24 print area,
            ' and OpenAfterPublish opens the resulting PDF.
            XL.ActiveWorkbook.ExportAsFixedFormat(Type:=xlTypePDF, FileName:=FilePdf & DaAnno & ".pdf", Quality:=xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas:=False, OpenAfterPublish:=True)
            If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Critical)

            XL.Application.Goto(Reference:="pdf")

        End If


        ' Alerts are turned off so that closing the workbook and quitting do not stop on a save
        ' prompt.
        XL.DisplayAlerts = False
        XL.Workbooks(DestFile).Close()

        XL.Quit()

        ' The output choice radio buttons are cleared and SCEGLI is hidden, so the form shows no
        ' choice selected after the report.
        Resocont.RadioButton4.Checked = False
        Resocont.RadioButton5.Checked = False
        Resocont.RadioButton6.Checked = False



        Resocont.SCEGLI.Visible = False
    End Sub


End Module
