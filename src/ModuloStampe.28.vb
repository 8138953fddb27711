' Prints movement detail lines through Excel automation: it opens a workbook from the print folder
' and writes a title. It then fills one row per line from lineastampa, with the line count read
' from one form text box and the total from another. Whenever the row counter reaches 52 it writes
' the total, prints the page, clears rows 7 to 52 and continues. A last total and printout follow
' the loop before Excel quits.
Partial Module ModuloStampe

    Public Sub stampacontiV()

        Dim ik, iriga, intst, rio
        Dim annost, codst, Rig
        Dim ArrayStampa(10)
        DestFile = cartelstamp & "\" & "dettagliomov.xls"
        ' With this setting any failing Excel call is skipped and execution carries on.
        On Error Resume Next


        Dim ExcelFile, ExcelWB, ExcelWS, comodo, vv
        ExcelFile = CreateObject("Excel.Application")
        ExcelWB = ExcelFile.Workbooks.Open(DestFile)
        ExcelFile.Visible = True
        ExcelWS = ExcelWB.Worksheets("Foglio1")
        intst = 1

        annost = PrimNot.TextBox19.Text

        codst = PrimNot.TextBox14.Text
        'titolo stampa

        ik = 1

        ExcelFile.Cells(4, 2).Select()
        ExcelFile.Selection.Font.Size = 14
        ExcelFile.Selection.Font.Bold = True
        ExcelFile.ActiveCell.FormulaR1C1 = " Dettaglio Movimenti  " & provenienza & " Anno gestione " & codst
        iriga = 6
        ' Val of non-numeric text gives 0, so the loop body never runs and only the final total
        ' prints.
        For vv = 1 To Val(annost)
            ExcelFile.Cells(iriga, 1).Select()
            ExcelFile.Selection.Font.Size = 14
            ExcelFile.Selection.Font.Bold = True
            ExcelFile.ActiveCell.FormulaR1C1 = lineastampa(vv)
            'inserisce totale
            iriga = iriga + 1
            ' Rows 6 to 51 take 46 lines per page; after the 46th line iriga becomes 52 and the
            ' page is closed.
            If iriga = 52 Then
                ExcelFile.Cells(iriga, 1).Select()
                ExcelFile.Selection.Font.Size = 14
                ExcelFile.Selection.Font.Bold = True
                ExcelFile.ActiveCell.FormulaR1C1 = "  TOTALE  "
                ExcelFile.Cells(iriga, 3).Select()
                ExcelFile.Selection.Font.Size = 14
                ExcelFile.Selection.Font.Bold = True
                ExcelFile.ActiveCell.FormulaR1C1 = PrimNot.TextBox16.Text

                ExcelFile.DisplayAlerts = False
                ExcelFile.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
                ExcelFile.Range("A7:a52").Select()
                ExcelFile.Selection.ClearContents()


                ' Row 6 is not cleared but is overwritten by the next line.
                iriga = 6
            End If
            ik = ik + 1

        Next
        'inserisce totale
        ExcelFile.Cells(52, 1).Select()
        ExcelFile.Selection.Font.Size = 14
        ExcelFile.Selection.Font.Bold = True
        ExcelFile.ActiveCell.FormulaR1C1 = "  TOTALE  "
        ExcelFile.Cells(52, 3).Select()
        ExcelFile.Selection.Font.Size = 14
        ExcelFile.Selection.Font.Bold = True
        ExcelFile.ActiveCell.FormulaR1C1 = PrimNot.TextBox16.Text
        ExcelFile.DisplayAlerts = False
        ExcelFile.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        ExcelFile.Workbooks(DestFile).Close()
        ExcelFile.Quit()
    End Sub

End Module
