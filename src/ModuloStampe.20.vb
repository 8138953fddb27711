''' <summary>
''' Prints a ledger report into an Excel workbook, driving Excel through late-bound COM automation.
''' stampaGruppoSingolo opens the report template from the print folder and sets up a logo header
''' and column titles. It then walks the rows of Resocont.ListBox1 and routes each row by its
''' asterisk-separated fields: to the title, a text line, a spacer, a detail row or the total in row
''' 47. Whenever writing passes row 46, it prints the sheet, clears the body and continues on the
''' next page number. At the end it prints the last page and quits Excel.
''' </summary>
Module ModuloStampe
    
    Public Sub stampaGruppoSingolo()
        Dim datacerc, sx, dx, conto, primadata
        Dim Orientam
        datacerc = Resocont.TextBox2.Text
        sx = Resocont.TextBox3.Text
        dx = Resocont.TextBox4.Text
        ' Val turns the label text into the number of list rows to print; non-numeric text gives
        ' 0, so the loop is skipped and a single page with only headers is printed.
        primadata = Val(Resocont.Label3.Text)
        Dim indi, y
        Dim app As Object
        Dim wsheet As Object
        Dim wbook As Object
        Dim intj
        Dim myfile
        Dim strline
        Dim intk
        Dim data, riga, descrizio, importo
        Dim utentn As String
        Dim data_contn As String
        ' intj is the next sheet row to write; rows 7 to 46 form the page body, and row 47 holds
        ' the total or the continuation note.
        intj = 7

        DestFile = cartelstamp & "\resoconto.xls"
        'carica il logo su excel
        On Error Resume Next
        ' From here on, a failing Excel call does not stop the routine; execution simply resumes
        ' at the next line.
        app = CreateObject("Excel.Application")
        wbook = app.Workbooks.Open(DestFile)
        With app
            .Visible = True
        End With
        wsheet = wbook.Worksheets("Foglio1")
        y = 1
        With app

            LogStamp = cartelloghi & "\LogoStampa.jpg"
            ' ACTIVESHEET di EXCEL
            With .ActiveSheet.PageSetup
                ' &G shows the picture assigned to CenterHeaderPicture below, and the fit settings
                ' scale the sheet onto one printed page.
                .CenterHeader = "&G"
                .CenterHorizontally = True
                .Orientation = Orientam
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1
            End With
            .ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

            '----------------------------------------------------------------------------
    
            .Cells(4, 4).Select
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = "PAGINA " & y
            .Cells(4, 2).Select
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = "     "

            .Cells(6, 1).Select
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = ""

            .Cells(6, 2).Select
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = ""

            .Cells(6, 3).Select
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = "DESCRIZIONE MOVIMENTO"

            .Cells(6, 4).Select
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = "ENTRATE"

            .Cells(6, 5).Select
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = "USCITE"


            ' Row 7 becomes a thin spacer under the column titles, so the first written row is 8.
            .Rows(intj & ":" & intj).Select
            .Selection.RowHeight = 10.5

            intj = intj + 1

            ' ListBox items are zero-based, hence indi - 1; a row with no asterisk splits into a
            ' single field, so UBound is 0.
            For indi = 1 To primadata
                strline = ""
                data = ""
                descrizio = ""
                importo = ""
                riga = Resocont.ListBox1.Items(indi - 1)
                myfile = Split(riga, "*")
                intk = UBound(myfile)
                ' Single-field rows: the long rules and the RESOCONTO heading are dropped, the
                ' SINGOLO E line sets the B4 title from TextBox8, the two shorter dashed rules
                ' become spacer rows, and any other text goes bold into column A.
                If intk = 0 Then
                    strline = Trim(myfile(0))
                    If strline = "____________________________________________________________________________________________________" Then
                        GoTo 40
                    End If
                    If Left(Trim(strline), 9) = "RESOCONTO" Then
                        GoTo 40
                    End If
                    If Left(Trim(strline), 9) = "SINGOLO E" Then
                        .Cells(4, 2).Select
                        .Selection.Font.Size = 14
                        .Selection.Font.Bold = True
                        .ActiveCell.FormulaR1C1 = " RESOCONTO  " & Resocont.TextBox8.Text
                        GoTo 40
                    End If
                    If strline = "----------------------------------------------------------------------------------------------------" Then
                        GoTo 40
                    End If
                    If strline = "------------------------------------------------------" Then
                        GoTo 20
                    End If
                    If strline = "---------------------------------" Then
                        GoTo 20
                    End If
                    .Cells(intj, 1).Select
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = strline
                    intj = intj + 1
                    GoTo 40
                End If
                ' Multi-field rows: a SINGOLO E line uses its first field as the title, TOTALE is
                ' diverted to the fixed total row, and everything else becomes a date, description
                ' and amount row in columns B to D.
                If Left(Trim(myfile(0)), 9) = "SINGOLO E" Then
                    .Cells(4, 2).Select
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = myfile(0)
                    GoTo 40
                End If
                If Trim(myfile(0)) = "TOTALE" Then
                    strline = Trim(myfile(0))
                    descrizio = myfile(1)
                    importo = myfile(2)
                    GoTo 30
                End If
                data = Trim(myfile(0))
                descrizio = myfile(1)
                importo = myfile(2)
                .Cells(intj, 2).Select
                .Selection.Font.Size = 14
                .Selection.Font.Bold = False
                .ActiveCell.FormulaR1C1 = data
                .Cells(intj, 3).Select
                .Selection.Font.Size = 14
                .Selection.Font.Bold = False
                .ActiveCell.FormulaR1C1 = descrizio
                .Cells(intj, 4).Select
                .Selection.Font.Size = 14
                .Selection.Font.Bold = False
                .ActiveCell.FormulaR1C1 = importo
                intj = intj + 1
                GoTo 40
20:
                ' Spacer rows use the same 10.5 height as row 7 and take up one row of the page.
                .Rows(intj & ":" & intj).Select
                .Selection.RowHeight = 10.5
                intj = intj + 1
                GoTo 40
30:
                ' The total is written to row 47 whatever intj is, yet intj still advances, so a
                ' total can trigger the page-break check like any written row.
                .Cells(47, 2).Select
                .Selection.Font.Size = 14
                .Selection.Font.Name = "Times New Roman"
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = strline
                .Cells(47, 3).Select
                .Selection.Font.Size = 14
                .Selection.Font.Name = "Times New Roman"
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = descrizio
                .Cells(47, 4).Select
                .Selection.Font.Size = 14
                .Selection.Font.Name = "Times New Roman"
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = importo
                intj = intj + 1
40:             If intj > 46 Then
                    ' Worked example: a page starts at row 8; after a row is written at row 46,
                    ' intj becomes 47 and the page is printed, so a page holds at most 39 rows,
                    ' spacers included.
                    .Cells(47, 1).Select
                    .Selection.Font.Size = 14
                    .Selection.Font.Name = "Times New Roman"
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & y + 1
                    app.DisplayAlerts = False
                    ' With alerts off, the current page is printed without Excel showing a dialog.
                    Call app.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
                    intj = 7
                    .Cells(47, 1).ClearContents()
                    ' Only A7:D46 and the note in A47 are cleared, so the column titles and the rest
                    ' of row 47 carry over to the next page until they are overwritten.
                    .Range("A7:d46").Select
                    'rimuove il testo
                    .Selection.ClearContents
                    'rimuove altezza riga
                    .Selection.RowHeight = 24
                    ' The clear above set every body row to height 24, so row 7 is shrunk again to
                    ' repeat the first page's layout, and writing resumes at row 8.
                    .Rows(intj & ":" & intj).Select
                    .Selection.RowHeight = 10.5
                    intj = intj + 1
                    y = y + 1
                    ' Only the page number in D4 is rewritten; the title in B4 stays from the
                    ' earlier page.
                    .Cells(4, 4).FormulaR1C1 = "PAGINA " & y
                End If
            Next
        End With
        ' The last, possibly partial, page is printed after the loop, so one page is printed even
        ' when there are no rows.
        app.DisplayAlerts = False
        Call app.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        ' Closing the workbook and quitting ends the Excel instance started by CreateObject above.
        Call wbook.Close()
        app.Quit()
    End Sub


End Module
