' Builds and prints the yearly bank report by filling an Excel workbook through late-bound
' automation. The routine calls resoconto_banca first, then opens resoconto_banca.xls in
' cartelstamp and writes a title, column headings, one block per item and a grand-total row. It
' prints the active sheet and closes Excel. The item count and the number of detail positions per
' item come from InsNote text boxes, and the year comes from ResocontBanc.
Partial Module ModuloStampe
    Sub stampa_resocontobancv()
        Dim n, P
        ' The year is kept as entered text and is used only in the title line.
        Dim esercizio = ResocontBanc.TextBox1.Text
        ' Runs before the workbook is opened, so every report value written below is read after it
        ' returns.
        resoconto_banca()
        ' col1 bounds the outer loop, giving one block per item.
        Dim col1 = InsNote.TextBox6.Text
        ' rig bounds the inner loop, giving the detail positions scanned for each item.
        Dim rig = InsNote.TextBox3.Text
        ' riga is the running sheet row. It starts at 7, the spacer row under the headings.
        Dim riga = 7
        DestFile = cartelstamp & "\resoconto_banca.xls"
        ' From here on, any failing Excel call is skipped and the next line runs, so a missing
        ' file or sheet does not stop the routine.
        On Error Resume Next
        Dim applicazione = CreateObject("Excel.Application")
        Dim cartladestraz = applicazione.Workbooks.Open(DestFile)
        applicazione.Visible = True
        Dim fogliolavor = cartladestraz.Worksheets("Foglio1")
        ' Cells, Selection and ActiveCell on the application object act on the active sheet, which
        ' is the one just opened.
        applicazione.Cells(4, 1).Select()
        applicazione.Selection.Font.Size = 14
        applicazione.Selection.Font.Bold = True
        applicazione.ActiveCell.FormulaR1C1 = "RESOCONTO BANCA PER L'ANNO " & esercizio & " AL  " & dd
        applicazione.Cells(6, 1).Select()
        applicazione.Selection.Font.Size = 14
        applicazione.Selection.Font.Bold = True
        applicazione.ActiveCell.FormulaR1C1 = "CONTO"
        applicazione.Cells(6, 2).Select()
        applicazione.Selection.Font.Size = 14
        applicazione.Selection.Font.Bold = True
        applicazione.ActiveCell.FormulaR1C1 = "SOTTOCONTO"
        applicazione.Cells(6, 3).Select()
        applicazione.Selection.Font.Size = 14
        applicazione.Selection.Font.Bold = True
        applicazione.ActiveCell.FormulaR1C1 = "ENTRATE"
        applicazione.Cells(6, 4).Select()
        applicazione.Selection.Font.Size = 14
        applicazione.Selection.Font.Bold = True
        applicazione.ActiveCell.FormulaR1C1 = "USCITE"
        applicazione.Cells(6, 5).Select()
        applicazione.Selection.Font.Size = 14
        applicazione.Selection.Font.Bold = True
        applicazione.ActiveCell.FormulaR1C1 = "DISAVANZO"
        ' Row 7 is shrunk to 10.5 points as a spacer, and item blocks start at row 8.
        applicazione.Rows(riga & ":" & riga).Select()
        applicazione.Selection.RowHeight = 10.5
        riga = riga + 1
        ' Each pass writes the item name row, its detail rows, a spacer, a total row and another
        ' spacer. For example, an item with two written details starting at row 8 uses rows 8 to
        ' 13, and the next item starts at row 14.
        For P = 1 To col1
            applicazione.Cells(riga, 1).Select()
            applicazione.Selection.Font.Size = 14
            applicazione.Selection.Font.Bold = True
            applicazione.ActiveCell.FormulaR1C1 = Voce
            riga = riga + 1
            For n = 1 To rig
                ' Detail rows are written only when VoceCosti matches Voce, ignoring leading and
                ' trailing spaces.
                If Trim(VoceCosti) = Trim(Voce) Then
                    If Val(EntrTot(riga, n)) = 0 And Val(UsciTot(riga, n)) = 0 Then
                        ' When both amounts are zero, jumping to paolo skips the writes and the
                        ' row increment, so no empty line is left.
                        GoTo paolo
                    End If
                    applicazione.Cells(riga, 2).Select()
                    applicazione.Selection.Font.Size = 14
                    applicazione.Selection.Font.Bold = False
                    applicazione.ActiveCell.FormulaR1C1 = NotaPre
                    applicazione.Cells(riga, 3).Select()
                    applicazione.Selection.Font.Size = 14
                    applicazione.Selection.Font.Bold = False
                    applicazione.ActiveCell.FormulaR1C1 = EntrTot
                    applicazione.Cells(riga, 4).Select()
                    applicazione.Selection.Font.Size = 14
                    applicazione.Selection.Font.Bold = False
                    applicazione.ActiveCell.FormulaR1C1 = UsciTot
                    ' The row advances only after a detail is actually written.
                    riga = riga + 1
                End If
paolo:
            Next
            applicazione.Rows(riga & ":" & riga).Select()
            applicazione.Selection.RowHeight = 10.5
            riga = riga + 1
            applicazione.Cells(riga, 2).Select()
            applicazione.Selection.Font.Size = 14
            applicazione.Selection.Font.Name = "Times New Roman"
            applicazione.Selection.Font.Bold = True
            ' The item total row puts its label in column 2 and entries, exits and deficit in
            ' columns 3 to 5.
            applicazione.ActiveCell.FormulaR1C1 = " Totale " & Voce
            applicazione.Cells(riga, 3).Select()
            applicazione.Selection.Font.Size = 14
            applicazione.Selection.Font.Name = "Times New Roman"
            applicazione.Selection.Font.Bold = True
            applicazione.ActiveCell.FormulaR1C1 = TotaleEn
            applicazione.Cells(riga, 4).Select()
            applicazione.Selection.Font.Size = 14
            applicazione.Selection.Font.Name = "Times New Roman"
            applicazione.Selection.Font.Bold = True
            applicazione.ActiveCell.FormulaR1C1 = TotaleUs
            applicazione.Cells(riga, 5).Select()
            applicazione.Selection.Font.Size = 14
            applicazione.Selection.Font.Name = "Times New Roman"
            applicazione.Selection.Font.Bold = True
            applicazione.ActiveCell.FormulaR1C1 = Disavanz
            riga = riga + 1
            applicazione.Rows(riga & ":" & riga).Select()
            applicazione.Selection.RowHeight = 10.5
            riga = riga + 1
        Next
        ' Grand totals go on row 52, or on the next free row when the item blocks reach past it.
        riga = Math.Max(52, riga)
        applicazione.Cells(riga, 1).Select()
        applicazione.Selection.Font.Size = 14
        applicazione.Selection.Font.Name = "Times New Roman"
        applicazione.Selection.Font.Bold = True
        applicazione.ActiveCell.FormulaR1C1 = "TOTALE GENERALE"
        applicazione.Cells(riga, 3).Select()
        applicazione.Selection.Font.Size = 14
        applicazione.Selection.Font.Name = "Times New Roman"
        applicazione.Selection.Font.Bold = True
        applicazione.ActiveCell.FormulaR1C1 = TotaleEntrate
        applicazione.Cells(riga, 4).Select()
        applicazione.Selection.Font.Size = 14
        applicazione.Selection.Font.Name = "Times New Roman"
        applicazione.Selection.Font.Bold = True
        applicazione.ActiveCell.FormulaR1C1 = TotaleUscite
        applicazione.Cells(riga, 5).Select()
        applicazione.Selection.Font.Size = 14
        applicazione.Selection.Font.Name = "Times New Roman"
        applicazione.Selection.Font.Bold = True
        applicazione.ActiveCell.FormulaR1C1 = DisavanzTot
        ' Excel prompts are suppressed so the later Close does not wait for an answer about
        ' saving.
        applicazione.DisplayAlerts = False
        'ANDIAMO CON LA STAMPA
        ChDir(Cartella)

        'stampa
        applicazione.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        ' The workbook is closed before the Excel instance quits.
        applicazione.Workbooks(DestFile).Close()
        applicazione.Quit()

   End Sub
End Module
