' Prints a monthly income and expense report for a selected year by driving Excel through
' late-bound COM automation. StampaMovimMese opens a template workbook and lays out the title and
' column headings on its first sheet. It then walks pipe-separated lines from a list box on the
' Resocont form, writing one detail row per line. When a page fills, it prints the sheet, clears
' the data area and continues on the same sheet under a higher page number. A TOTALI line goes to
' the fixed last row and ends the walk, and the final page is printed before Excel quits.
Partial Module ModuloStampe

    Public Sub StampaMovimMese()
        Dim i, iRig, Elem1, Elem2, DesMov, IncPlus, datalog, TipoEff As Object
        Dim Parti, tot As Object
        Dim Par(10), Par2(10) As Object
        Dim AnnoSel, Excel, Wkb, Wks, Foglio, r, xlPortrait As Object

        ' The year shown in the report title comes from TextBox2.
        AnnoSel = Resocont.TextBox2.Text
        LogStamp = cartelloghi & "\LogoStampa.jpg"
        Elem1 = Resocont.TextBox3.Text
        Elem2 = Resocont.TextBox4.Text
        ' Val turns the label text into the last list position to read; non-numeric text gives 0,
        ' so the loop below does not run.
        iRig = Val(Resocont.Label3.Text)
        ' r is the next worksheet row to fill; row 8 becomes a thin spacer below the headings, so
        ' detail rows start at row 9.
        r = 8


        ' The report is built in this template workbook inside the print folder.
        DestFile = cartelstamp & "\resocontoor.xls"
        ' From here on a failing statement is skipped and execution continues with the next one; a
        ' line with fewer than nine fields, for example, leaves the unread amounts at the empty
        ' strings set at the top of the loop.
        On Error Resume Next

        Excel = CreateObject("Excel.Application")

        Wkb = Excel.Workbooks.Open(DestFile)

        Excel.Visible = True
        Wks = Wkb.Worksheets("Foglio1")
        Foglio = 1
        ' Selecting the sheet matters because the page setup, every Selection and ActiveCell write
        ' and the PrintOut calls act on the active sheet and window, not on Wks.
        Excel.Sheets("Foglio" & Foglio).Select()
        Wks = Wkb.Worksheets("Foglio" & Foglio)

        Wks.Columns("A:A").ColumnWidth = 6.43
        Wks.Columns("B:B").ColumnWidth = 38.57
        Wks.Columns("C:C").ColumnWidth = 13.29
        Wks.Columns("D:D").ColumnWidth = 13.29
        Wks.Columns("E:E").ColumnWidth = 13.29
        Wks.Columns("F:F").ColumnWidth = 13.29
        Wks.Columns("G:G").ColumnWidth = 13.29
        Wks.Columns("H:H").ColumnWidth = 13.29
        Wks.Columns("I:I").ColumnWidth = 13.29

        Wks.Rows("1:3").Select()
        Excel.Selection.RowHeight = 45
        Wks.Rows("4:4").Select()
        Excel.Selection.RowHeight = 32.25
        Wks.Rows("5:5").Select()
        Excel.Selection.RowHeight = 6
        Wks.Rows("6:7").Select()
        Excel.Selection.RowHeight = 23.25

        ' The &G code places a header picture in the centre section; the picture file is the logo
        ' assigned two lines below.
        Excel.ActiveSheet.PageSetup.CenterHeader = "&G"
        Excel.ActiveSheet.PageSetup.Orientation = xlPortrait

        ' Only A1:I24 is printed, which matches the page the loop fills: layout in rows 1 to 7,
        ' detail up to row 23, and row 24 for totals or the continuation note.
        Excel.ActiveSheet.PageSetup.PrintArea = "$A$1:$I$24"
        Excel.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

        Wks.Cells(4, 8).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "PAGINA " & Foglio
        Wks.Cells(4, 2).Select()
        Excel.Selection.Font.Size = 24
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "RESOCONTO PER MESE  NELL'ANNO " & AnnoSel
        Wks.Cells(6, 2).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = ""
        Wks.Cells(6, 2).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = ""
        Wks.Cells(6, 3).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "ENTRATE"

        Wks.Cells(6, 6).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "USCITE"
        Wks.Cells(7, 1).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = ""
        Wks.Cells(7, 2).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "  M E S E   "

        Wks.Cells(7, 3).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "Contanti"
        Wks.Cells(7, 4).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "Bonifici"
        Wks.Cells(7, 5).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "Vers.Cont."

        Wks.Cells(7, 6).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "Contanti"
        Wks.Cells(7, 7).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "Bonifici"
        Wks.Cells(7, 8).Select()
        Excel.Selection.Font.Size = 14
        Excel.Selection.Font.Bold = True
        Excel.ActiveCell.FormulaR1C1 = "Assegni"
        Wks.Rows(r & ":" & r).Select()
        Excel.Selection.RowHeight = 10.5
        r = r + 1

        ' Items are read at position i - 1, so items 0 to 4 are never printed; with Label3 showing
        ' 20 the loop reads items 5 to 19.
        For i = 6 To iRig

            ' Every field is reset on each pass so values from the previous line never carry over
            ' to a short or skipped line.
            IncPlus = ""
            DesMov = ""
            TipoEff = ""
            Par(1) = ""
            Par(2) = ""
            Par(3) = ""
            Par2(4) = ""
            Par2(5) = ""
            Par2(6) = ""

            ' Field 1 holds the description or marker, fields 2 to 4 the ENTRATE amounts, fields 5
            ' to 7 the USCITE amounts and field 8 the value for column I; field 0 is never read.
            datalog = Resocont.ListBox1.Items(i - 1)
            Parti = Split(datalog, "|")
            ' UBound is 0 when the line holds no pipe; such lines write nothing but still pass
            ' through the page check at label 1.
            tot = UBound(Parti)
            If tot = 0 Then
                GoTo 1
            End If

            ' This marker line only replaces the heading in B6 and adds no row.
            If Trim(Parti(1)) = "DESCRIZIONE MOVIMENTI" Then
                Wks.Cells(6, 2).Select()
                Excel.Selection.Font.Size = 14
                Excel.Selection.Font.Bold = True
                Excel.ActiveCell.FormulaR1C1 = Parti(1)

            Else

                ' A TOTALI line keeps its fields unpadded and falls through to label 3 below.
                If Trim(Parti(1)) = "TOTALI" Then


                    IncPlus = Trim(Parti(1))
                    Par(1) = Parti(2)
                    Par(2) = Parti(3)
                    Par(3) = Parti(4)
                    Par2(4) = Parti(5)
                    Par2(5) = Parti(6)
                    Par2(6) = Parti(7)

                    TipoEff = Parti(8)

                Else

                    DesMov = Trim(Parti(1))
                    Par(1) = Parti(2)
                    Par(2) = Parti(3)
                    Par(3) = Parti(4)
                    Par2(4) = Parti(5)
                    Par2(5) = Parti(6)
                    Par2(6) = Parti(7)
                    TipoEff = Parti(8)

                    ' Each amount is left-padded with spaces to at least nine characters and field
                    ' 8 to ten; for example 12,50 gains four spaces, and longer values stay
                    ' unchanged.
                    Do Until Len(Par(1)) >= 9

                        Par(1) = " " & Par(1)

                    Loop

                    Do Until Len(Par(2)) >= 9

                        Par(2) = " " & Par(2)

                    Loop

                    Do Until Len(Par(3)) >= 9

                        Par(3) = " " & Par(3)

                    Loop

                    Do Until Len(Par2(4)) >= 9

                        Par2(4) = " " & Par2(4)

                    Loop

                    Do Until Len(Par2(5)) >= 9

                        Par2(5) = " " & Par2(5)

                    Loop

                    Do Until Len(Par2(6)) >= 9

                        Par2(6) = " " & Par2(6)

                    Loop

                    Do Until Len(TipoEff) >= 10

                        TipoEff = " " & TipoEff

                    Loop

                    Wks.Cells(r, 2).Select()
                    Excel.Selection.Font.Size = 14
                    Excel.Selection.Font.Bold = False
                    Excel.ActiveCell.FormulaR1C1 = DesMov

                    Wks.Cells(r, 3).Select()
                    Excel.Selection.Font.Size = 14
                    Excel.Selection.Font.Bold = False
                    Excel.ActiveCell.FormulaR1C1 = Par(1)

                    Wks.Cells(r, 4).Select()
                    Excel.Selection.Font.Size = 14
                    Excel.Selection.Font.Bold = False
                    Excel.ActiveCell.FormulaR1C1 = Par(2)

                    Wks.Cells(r, 5).Select()
                    Excel.Selection.Font.Size = 14
                    Excel.Selection.Font.Bold = False
                    Excel.ActiveCell.FormulaR1C1 = Par(3)

                    Wks.Cells(r, 6).Select()
                    Excel.Selection.Font.Size = 14
                    Excel.Selection.Font.Bold = False
                    Excel.ActiveCell.FormulaR1C1 = Par2(4)

                    Wks.Cells(r, 7).Select()
                    Excel.Selection.Font.Size = 14
                    Excel.Selection.Font.Bold = False
                    Excel.ActiveCell.FormulaR1C1 = Par2(5)

                    Wks.Cells(r, 8).Select()
                    Excel.Selection.Font.Size = 14
                    Excel.Selection.Font.Bold = False
                    Excel.ActiveCell.FormulaR1C1 = Par2(6)

                    Wks.Cells(r, 9).Select()
                    Excel.Selection.Font.Size = 14
                    Excel.Selection.Font.Bold = False
                    Excel.ActiveCell.FormulaR1C1 = TipoEff
                    r = r + 1
                    GoTo 1
2:
                    Wks.Rows(r & ":" & r).Select()
                    Excel.Selection.RowHeight = 10.5
                    r = r + 1
                    GoTo 1

                End If
3:
                ' Reached only from the TOTALI branch: totals always land in row 24, whatever row
                ' the detail reached, and Exit For below ignores any later list lines.
                Wks.Cells(24, 2).Select()
                Excel.Selection.Font.Size = 14
                Excel.Selection.Font.Bold = False
                Excel.ActiveCell.FormulaR1C1 = "      " & IncPlus

                Wks.Cells(24, 3).Select()
                Excel.Selection.Font.Size = 14
                Excel.Selection.Font.Bold = False
                Excel.ActiveCell.FormulaR1C1 = Par(1)

                Wks.Cells(24, 4).Select()
                Excel.Selection.Font.Size = 14
                Excel.Selection.Font.Bold = False
                Excel.ActiveCell.FormulaR1C1 = Par(2)

                Wks.Cells(24, 5).Select()
                Excel.Selection.Font.Size = 14
                Excel.Selection.Font.Bold = False
                Excel.ActiveCell.FormulaR1C1 = Par(3)

                Wks.Cells(24, 6).Select()
                Excel.Selection.Font.Size = 14
                Excel.Selection.Font.Bold = False
                Excel.ActiveCell.FormulaR1C1 = Par2(4)

                Wks.Cells(24, 7).Select()
                Excel.Selection.Font.Size = 14
                Excel.Selection.Font.Bold = False
                Excel.ActiveCell.FormulaR1C1 = Par2(5)

                Wks.Cells(24, 8).Select()
                Excel.Selection.Font.Size = 14
                Excel.Selection.Font.Bold = False
                Excel.ActiveCell.FormulaR1C1 = Par2(6)

                Wks.Cells(24, 9).Select()
                Excel.Selection.Font.Size = 14
                Excel.Selection.Font.Bold = False
                Excel.ActiveCell.FormulaR1C1 = TipoEff
                Exit For

            End If

1:
            ' When r passes 23 the page is full, so the first page holds 15 detail rows, rows 9 to
            ' 23.
            If r > 23 Then
                Wks.Cells(24, 1).Select()
                Excel.Selection.Font.Size = 14
                Excel.Selection.Font.Name = "Times New Roman"
                Excel.Selection.Font.Bold = True
                ' The + binds before the &, so with Foglio at 1 the note reads N° 2.
                Excel.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & Foglio + 1
                Excel.DisplayAlerts = False
                ' Alerts are turned off first so printing raises no dialog.
                Excel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
                r = 7
                ' The clear also wipes the column headings in row 7, so later pages keep only rows
                ' 1 to 6 of the layout; row 7 becomes the spacer and detail restarts at row 8,
                ' giving 16 rows per page.
                Wks.Range("A7:I46").Select()
                Excel.Selection.ClearContents()
                Excel.Selection.RowHeight = 24
                Wks.Rows(r & ":" & r).Select()
                Excel.Selection.RowHeight = 10.5
                r = r + 1
                Foglio = Foglio + 1
                ' Only the page-number cell changes; the same Foglio1 sheet is reused for every
                ' page.
                Wks.Cells(4, 8).FormulaR1C1 = "PAGINA " & Foglio
            End If


        Next
        Wks = Nothing

        Excel.DisplayAlerts = False

        ' Prints the last, partly filled page, including the totals row when a TOTALI line was
        ' met.
        Excel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        ' Alerts remain off, so closing the workbook and quitting Excel proceed without dialogs.
        Excel.Workbooks(DestFile).Close()

        Excel.Quit()


    End Sub
End Module
