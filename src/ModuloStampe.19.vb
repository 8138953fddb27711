' Prints a per-group annual report through Excel automation, taking its rows from the Resocont
' form. The routine shows a warning box and returns before touching Excel; the code after that
' opens the resoconto.xls workbook from cartelstamp and formats the heading of Foglio1. It then
' walks the ListBox1 items from index 5 up to the count in Label3, splitting each on "|" into a
' description, three income amounts, three expense amounts and a total. Data rows go to sheet rows
' 9 to 23; when the sheet fills it is printed, cleared and reused as the next page, and the TOTALI
' line goes to row 24 before the final print.
Partial Module ModuloStampe
    Sub StampaTotaliGruppi()
        MsgBox("fUNZIONE NON ATTIVA", MsgBoxStyle.Exclamation)
        Exit Sub

        ANNOCORR = Resocont.TextBox2.Text
        LogStamp = cartelloghi & "\LogoStampa.jpg"
        Dim riga, n_max, i, v_appo, rigatot, totmov
        Dim contin As Object
        Dim testo3, testo4 As Object
        testo3 = Resocont.TextBox3.Text
        testo4 = Resocont.TextBox4.Text
        ' Val reads the leading number of the label text, so "20 righe" gives 20 and a non-numeric
        ' text gives 0, in which case the For loop below runs no passes.
        rigatot = Val(Resocont.Label3.Text)
        ' riga is the next sheet row to write; rows 1 to 7 hold the heading and row 8 a spacer.
        riga = 8
        DestFile = cartelstamp & "\resoconto.xls"
        ' From here on a failing automation call, such as a missing workbook or sheet, does not
        ' stop the routine: execution moves on to the next statement.
        On Error Resume Next
        Dim appExcel, orient As Object
        appExcel = CreateObject("Excel.Application")
        Dim foglio, xlSheet As Object
        Dim xlbudget As Object
        ' The workbook must already exist at DestFile; it serves as the page template, and its
        ' Foglio1 sheet is reused for every printed page.
        xlbudget = appExcel.Workbooks.Open(DestFile)
        appExcel.Visible = True
        xlSheet = xlbudget.Worksheets("Foglio1")
        foglio = 1
        ' Selecting the sheet makes it the ActiveSheet, which the PageSetup and Cells calls below
        ' go through instead of xlSheet.
        appExcel.Sheets("Foglio" & foglio).Select()
        xlSheet = xlbudget.Worksheets("Foglio" & foglio)

        appExcel.Columns("A:A").ColumnWidth = 6.43
        appExcel.Columns("B:B").ColumnWidth = 38.57
        appExcel.Columns("C:C").ColumnWidth = 13.29
        appExcel.Columns("D:D").ColumnWidth = 13.29
        appExcel.Columns("E:E").ColumnWidth = 13.29
        appExcel.Columns("F:F").ColumnWidth = 13.29
        appExcel.Columns("G:G").ColumnWidth = 13.29
        appExcel.Columns("H:H").ColumnWidth = 13.29
        appExcel.Columns("I:I").ColumnWidth = 13.29
        ' Rows 1 to 4 are tall for the logo and title, row 5 is a thin gap, and rows 6 and 7 carry
        ' the two heading rows.
        appExcel.Rows("1:3").Select()
        appExcel.Selection.RowHeight = 38.25
        appExcel.Rows("4:4").Select()
        appExcel.Selection.RowHeight = 32.25
        appExcel.Rows("5:5").Select()
        appExcel.Selection.RowHeight = 6
        appExcel.Rows("6:7").Select()
        appExcel.Selection.RowHeight = 23.25

        ' &G is the Excel header code that places the picture given to CenterHeaderPicture, here
        ' the LogoStampa.jpg path built from cartelloghi.
        appExcel.ActiveSheet.PageSetup.CenterHeader = "&G"
        appExcel.ActiveSheet.PageSetup.Orientation = orient
        appExcel.ActiveSheet.PageSetup.PrintArea = "$A$1:$I$24"
        appExcel.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
        ' Cell H4 carries the page number; it is rewritten with the new value at each page break.
        appExcel.Cells(4, 8).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "PAGINA " & foglio
        appExcel.Cells(4, 2).Select()
        appExcel.Selection.Font.Size = 24
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "RESOCONTO PER ATTIVITA' NELL'ANNO " & ANNOCORR
        appExcel.Cells(6, 2).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = ""
        appExcel.Cells(6, 2).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = ""
        ' ENTRATE sits over columns C to E and USCITE over F to H, above the row 7 subheadings.
        appExcel.Cells(6, 3).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "ENTRATE"
        appExcel.Cells(6, 6).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "USCITE"

        appExcel.Cells(7, 1).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = ""
        appExcel.Cells(7, 2).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "  DESCRIZIONE GRUPPI   "
        '-----------------------Entrate------------------------------

        appExcel.Cells(7, 3).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "Contanti"

        appExcel.Cells(7, 4).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "Bonifici"

        appExcel.Cells(7, 5).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "Vers.Cont."

        appExcel.Cells(7, 6).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "Contanti"

        appExcel.Cells(7, 7).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "Bonifici"

        appExcel.Cells(7, 8).Select()
        appExcel.Selection.Font.Size = 14
        appExcel.Selection.Font.Bold = True
        appExcel.ActiveCell.FormulaR1C1 = "Assegni"

        ' Row 8 is a thin spacer, so the first group lands on row 9.
        appExcel.Rows(riga & ":" & riga).Select()
        appExcel.Selection.RowHeight = 10.5
        '--------------------------------------------------------
        riga += 1

        ' Items 0 to 4 of ListBox1 are not read; pass i reads item i - 1, so rigatot must not
        ' exceed the item count.
        For i = 6 To rigatot
            ' Clearing these shared fields on each pass keeps a line from printing values left by
            ' the previous one.
            contin = ""
            DaMovi = ""
            ImPentr(1) = ""
            ImPentr(2) = ""
            ImPentr(3) = ""
            ImpUscit(4) = ""
            ImpUscit(5) = ""
            ImpUscit(6) = ""
            v_appo = Resocont.ListBox1.Items.Item(i - 1)
            elem = Split(v_appo, "|")
            ' A line without any "|" gives UBound 0 and writes nothing; it only goes on to the
            ' page check below.
            n_max = UBound(elem)
            If n_max = 0 Then
            Else


                ' Field 0, before the first "|", is not used; field 1 decides the kind of line.
                If Trim(elem(1)) = "DESCRIZIONE MOVIMENTI" Then
                    appExcel.Cells(6, 2).Select()
                    appExcel.Selection.Font.Size = 14
                    appExcel.Selection.Font.Bold = True
                    appExcel.ActiveCell.FormulaR1C1 = elem(1)
                Else
                    ' The TOTALI line keeps its amounts unpadded and, after this branch, is
                    ' written to row 24 by the block at label 3.
                    If Trim(elem(1)) = "TOTALI" Then
                        contin = Trim(elem(1))
                        ImPentr(1) = elem(2)
                        ImPentr(2) = elem(3)
                        ImPentr(3) = elem(4)
                        ImpUscit(4) = elem(5)
                        ImpUscit(5) = elem(6)
                        ImpUscit(6) = elem(7)
                        totmov = elem(8)

                    Else
                        ' The group search restarts from code 1 for every data line.
                        CODICE = 1

                        Do
                            ' CODICE is zero-padded to three characters before each lookup: 1
                            ' becomes "001", 12 becomes "012".
                            Do While Len(CODICE) < 3
                                CODICE = "0" & CODICE
                            Loop
                            CercaGruppoMovim()
                            ' Only the first 15 characters of DescGrupMov, trimmed, are compared
                            ' with DaMovi trimmed; the CodGrupMov and DescGrupMov values held when
                            ' the loop ends are the ones written to columns A and B below.
                            If Trim(Left(DescGrupMov, 15)) = Trim(DaMovi) Then
                                Exit Do
                            End If
                            CODICE += 1
                        Loop
                        ImPentr(1) = elem(2)
                        ImPentr(2) = elem(3)
                        ImPentr(3) = elem(4)
                        ImpUscit(4) = elem(5)
                        ImpUscit(5) = elem(6)
                        ImpUscit(6) = elem(7)
                        totmov = elem(8)

                        ' Each amount is left-padded with spaces to 9 characters so figures line
                        ' up as text: "150,00" (6 characters) gets 3 leading spaces.
                        Do While Len(ImPentr(1)) < 9
                            ImPentr(1) = Chr(32) & ImPentr(1)
                        Loop
                        Do While Len(ImPentr(2)) < 9
                            ImPentr(2) = Chr(32) & ImPentr(2)
                        Loop
                        Do While Len(ImPentr(3)) < 9
                            ImPentr(3) = Chr(32) & ImPentr(3)
                        Loop
                        Do While Len(ImpUscit(4)) < 9
                            ImpUscit(4) = Chr(32) & ImpUscit(4)
                        Loop
                        Do While Len(ImpUscit(5)) < 9
                            ImpUscit(5) = Chr(32) & ImpUscit(5)
                        Loop
                        ' This loop pads the last expense amount to 9 and the total to 10
                        ' characters, adding at most one space to each per pass, and ends once
                        ' totmov reaches 10.
                        Do
                            If Len(ImpUscit(6)) < 9 Then
                                ImpUscit(6) = Chr(32) & ImpUscit(6)
                            Else
                            End If

                            If Len(totmov) < 10 Then
                                totmov = Chr(32) & totmov
                            Else
                                Exit Do
                            End If
                        Loop

                        appExcel.Cells(riga, 1).Select()
                        appExcel.Selection.Font.Size = 14
                        appExcel.Selection.Font.Bold = False
                        appExcel.ActiveCell.FormulaR1C1 = CodGrupMov
                        appExcel.Cells(riga, 2).Select()
                        appExcel.Selection.Font.Size = 14
                        appExcel.Selection.Font.Bold = False
                        appExcel.ActiveCell.FormulaR1C1 = DescGrupMov
                        appExcel.Cells(riga, 3).Select()
                        appExcel.Selection.Font.Size = 14
                        appExcel.Selection.Font.Bold = False
                        appExcel.ActiveCell.FormulaR1C1 = ImPentr(1)
                        appExcel.Cells(riga, 4).Select()
                        appExcel.Selection.Font.Size = 14
                        appExcel.Selection.Font.Bold = False
                        appExcel.ActiveCell.FormulaR1C1 = ImPentr(2)
                        appExcel.Cells(riga, 5).Select()
                        appExcel.Selection.Font.Size = 14
                        appExcel.Selection.Font.Bold = False
                        appExcel.ActiveCell.FormulaR1C1 = ImPentr(3)
                        appExcel.Cells(riga, 6).Select()
                        appExcel.Selection.Font.Size = 14
                        appExcel.Selection.Font.Bold = False
                        appExcel.ActiveCell.FormulaR1C1 = ImpUscit(4)
                        appExcel.Cells(riga, 7).Select()
                        appExcel.Selection.Font.Size = 14
                        appExcel.Selection.Font.Bold = False
                        appExcel.ActiveCell.FormulaR1C1 = ImpUscit(5)
                        appExcel.Cells(riga, 8).Select()
                        appExcel.Selection.Font.Size = 14
                        appExcel.Selection.Font.Bold = False
                        appExcel.ActiveCell.FormulaR1C1 = ImpUscit(6)
                        appExcel.Cells(riga, 9).Select()
                        appExcel.Selection.Font.Size = 14
                        appExcel.Selection.Font.Bold = False
                        appExcel.ActiveCell.FormulaR1C1 = totmov
                        ' GoTo 1 jumps straight to the page check, skipping the totals block at
                        ' label 3.
                        riga += 1
                        GoTo 1
2:
                        appExcel.Rows(riga & ":" & riga).Select()
                        appExcel.Selection.RowHeight = 10.5
                        riga += 1
                        GoTo 1
                    End If
3:
                    ' Row 24 is the last row of the print area; the same row carries the
                    ' continuation note on full pages.
                    appExcel.Cells(24, 2).Select()
                    appExcel.Selection.Font.Size = 14
                    appExcel.Selection.Font.Bold = False
                    appExcel.ActiveCell.FormulaR1C1 = "      " & contin
                    appExcel.Cells(24, 3).Select()
                    appExcel.Selection.Font.Size = 14
                    appExcel.Selection.Font.Bold = False
                    appExcel.ActiveCell.FormulaR1C1 = ImPentr(1)
                    appExcel.Cells(24, 4).Select()
                    appExcel.Selection.Font.Size = 14
                    appExcel.Selection.Font.Bold = False
                    appExcel.ActiveCell.FormulaR1C1 = ImPentr(2)
                    appExcel.Cells(24, 5).Select()
                    appExcel.Selection.Font.Size = 14
                    appExcel.Selection.Font.Bold = False
                    appExcel.ActiveCell.FormulaR1C1 = ImPentr(3)
                    appExcel.Cells(24, 6).Select()
                    appExcel.Selection.Font.Size = 14
                    appExcel.Selection.Font.Bold = False
                    appExcel.ActiveCell.FormulaR1C1 = ImpUscit(4)
                    appExcel.Cells(24, 7).Select()
                    appExcel.Selection.Font.Size = 14
                    appExcel.Selection.Font.Bold = False
                    appExcel.ActiveCell.FormulaR1C1 = ImpUscit(5)
                    appExcel.Cells(24, 8).Select()
                    appExcel.Selection.Font.Size = 14
                    appExcel.Selection.Font.Bold = False
                    appExcel.ActiveCell.FormulaR1C1 = ImpUscit(6)
                    appExcel.Cells(24, 9).Select()
                    appExcel.Selection.Font.Size = 14
                    appExcel.Selection.Font.Bold = False
                    appExcel.ActiveCell.FormulaR1C1 = totmov
                    ' Lines after TOTALI are ignored; control goes to the final print.
                    Exit For
                End If
            End If
1:
            ' Rows 9 to 23 hold 15 groups per page: after the 15th write riga is 24 and the page
            ' is closed.
            If riga > 23 Then

                appExcel.Cells(24, 1).Select()
                appExcel.Selection.Font.Size = 14
                appExcel.Selection.Font.Name = "Times New Roman"
                appExcel.Selection.Font.Bold = True
                ' foglio + 1 is added before the concatenation, so on page 1 the note reads N° 2.
                appExcel.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & foglio + 1

                appExcel.Range("A24:B24").Select()
                appExcel.Selection.Merge()
                appExcel.DisplayAlerts = False
                ' With DisplayAlerts off, Excel dialogs do not interrupt the print; one copy of
                ' the selected sheet is printed.
                appExcel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

                riga = 8
                ' ClearContents keeps formatting, so only the data rows and row 24 are emptied and
                ' the heading survives; rows 8 to 24 are set to height 24 before row 8 is made
                ' thin again.
                appExcel.Range("A8:i24").Select()
                appExcel.Selection.ClearContents()
                appExcel.Selection.RowHeight = 24
                appExcel.Rows(riga & ":" & riga).Select()
                appExcel.Selection.RowHeight = 10.5
                riga += 1
                ' The same sheet is reused for the next page, so only the page number in H4
                ' changes.
                foglio += 1

                appExcel.Cells(4, 8).Select()
                appExcel.Selection.Font.Size = 14
                appExcel.Selection.Font.Bold = True
                appExcel.ActiveCell.FormulaR1C1 = "PAGINA " & foglio
            End If
        Next i

        ' The last, partly filled page is printed here, whether or not a TOTALI line was found.
        appExcel.DisplayAlerts = False
        appExcel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        ' Closes the template workbook and ends the Excel instance created above.
        appExcel.Workbooks(DestFile).Close()
        appExcel.Quit()

    End Sub
End Module
