' Prints the entries of the Resocont list box as a paginated yearly report by driving Excel
' through late-bound automation on the resoconto.xls template in the print folder. It writes the
' page header and column titles, then splits each list entry on "|" to decide whether it is an
' account heading, a spacer, a dated movement with income and expense, or the total. The row
' counter comacchio sets where each line lands. When it passes row 46, the sheet is printed, the
' body is cleared and the page number advances. At the end the last page is printed, the workbook
' is closed and Excel is quit.
Imports System.Data.OleDb
Module ModuloStampe

    Public Sub stampa_voce()

        Dim annoResoconto = Resocont.TextBox2.Text
        Dim spicchetto, appoggio
        Dim testoTre = Resocont.TextBox3.Text
        Dim testoQuattro = Resocont.TextBox4.Text
        ' The loop reads list items 0 to vestiti - 1, one fewer than the number in Label3. For
        ' example, a label of "10" processes items 0 to 8, and a non-numeric label gives Val 0, so
        ' nothing is written.
        Dim vestiti = Val(Resocont.Label3.Text) - 1
        Dim cont
        ' comacchio is the sheet row being written. Row 7 is a thin spacer, data starts at row 8,
        ' and row 47 is kept for the total and the continuation note.
        Dim comacchio = 7
        Dim cost, Data_var, dare, avere, XlApp, orientamento
        Dim numpag, buono, chissa, ws_source


        DestFile = cartelstamp & "\resoconto.xls"

        ' From here on every failing call is skipped and execution continues with the next
        ' statement. If CDate fails, for example, Data_var keeps the empty string set at the top
        ' of the loop.
        On Error Resume Next
        ' lancia la microsoft excell una volta 
        XlApp = CreateObject("Excel.Application")


        buono = XlApp.Workbooks.Open(DestFile)
        XlApp.Visible = True


        'ecco il nome del foglio
        ws_source = buono.Worksheets("Foglio1")

        chissa = 1


        ModuloVariabili.LogStamp = cartelloghi & "\LogoStampa.jpg"

        ' The "&G" code puts the picture named at CenterHeaderPicture into the centre header.
        XlApp.ActiveSheet.PageSetup.CenterHeader = "&G"


        XlApp.ActiveSheet.PageSetup.CenterHorizontally = True
        XlApp.ActiveSheet.PageSetup.Orientation = orientamento
        XlApp.ActiveSheet.PageSetup.Zoom = False
        XlApp.ActiveSheet.PageSetup.FitToPagesWide = 1
        XlApp.ActiveSheet.PageSetup.FitToPagesTall = 1
        XlApp.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
        XlApp.Cells(4, 4).Select()
        XlApp.Selection.Font.Size = 14
        XlApp.Selection.Font.Bold = True
        ' chissa is the page number shown in D4, starting at 1.
        XlApp.ActiveCell.FormulaR1C1 = "PAGINA " & chissa
        XlApp.Cells(4, 2).Select()
        XlApp.Selection.Font.Size = 14
        XlApp.Selection.Font.Bold = True
        XlApp.ActiveCell.FormulaR1C1 = "RESOCONTO  ANNO " & annoResoconto & " AL  " & d.Year
        XlApp.Cells(6, 1).Select()
        XlApp.Selection.Font.Size = 14
        XlApp.Selection.Font.Bold = True
        XlApp.ActiveCell.FormulaR1C1 = "CONTO"
        XlApp.Cells(6, 2).Select()
        XlApp.Selection.Font.Size = 14
        XlApp.Selection.Font.Bold = True
        XlApp.ActiveCell.FormulaR1C1 = "DATA MOV."
        XlApp.Cells(6, 3).Select()
        XlApp.Selection.Font.Size = 14
        XlApp.Selection.Font.Bold = True
        XlApp.ActiveCell.FormulaR1C1 = "ENTRATE"
        XlApp.Cells(6, 4).Select()
        XlApp.Selection.Font.Size = 14
        XlApp.Selection.Font.Bold = True
        XlApp.ActiveCell.FormulaR1C1 = "USCITE"
        XlApp.Rows(comacchio & ":" & comacchio).Select()
        XlApp.Selection.RowHeight = 10.5

        comacchio = comacchio + 1

        For cont = 1 To vestiti

            cost = ""
            Data_var = ""
            dare = ""
            avere = ""

            ' Items is zero-based, so cont - 1 maps the 1-based counter onto it.
            spicchetto = Resocont.ListBox1.Items(cont - 1)


            ' With no "|" in the entry, UBound is 0 and the whole text is a heading. Otherwise
            ' field 1 holds the date or a keyword, field 2 the income and field 3 the expense.
            appoggio = Split(spicchetto, "|")
            numpag = UBound(appoggio)

            If numpag = 0 Then
                cost = appoggio(0)

                ' Underscore lines use no row, while dashed lines jump to qua and become a
                ' 10.5-high spacer row.
                If cost = "______________________________________________________" Then
                    GoTo nono
                End If

                If cost = "------------------------------------------------------" Then
                    GoTo qua
                End If

                XlApp.Cells(comacchio, 1).Select()
                XlApp.Selection.Font.Size = 14
                XlApp.Selection.Font.Bold = True
                XlApp.ActiveCell.FormulaR1C1 = cost
                comacchio = comacchio + 1
                GoTo nono
            End If


            ' Repeated column-title lines inside the list are dropped.
            If Trim(appoggio(1)) = "DATA MOVIMENTO" Then
                GoTo nono
            End If

            ' TOTALE rows go to rosa, which always writes to row 47 rather than the current row.
            If Trim(appoggio(1)) = "TOTALE" Then
                cost = Trim(appoggio(1))
                dare = appoggio(2)
                avere = appoggio(3)

                GoTo rosa
            End If


            Data_var = CDate(Trim(appoggio(1)))

            dare = appoggio(2)
            avere = appoggio(3)

            XlApp.Cells(comacchio, 2).Select()
            XlApp.Selection.Font.Size = 14
            XlApp.Selection.Font.Bold = False
            XlApp.ActiveCell.FormulaR1C1 = Data_var

            XlApp.Cells(comacchio, 3).Select()
            XlApp.Selection.Font.Size = 14
            XlApp.Selection.Font.Bold = False
            XlApp.ActiveCell.FormulaR1C1 = dare

            XlApp.Cells(comacchio, 4).Select()
            XlApp.Selection.Font.Size = 14
            XlApp.Selection.Font.Bold = False
            XlApp.ActiveCell.FormulaR1C1 = avere
            comacchio = comacchio + 1

            GoTo nono
qua:
            XlApp.Rows(comacchio & ":" & comacchio).Select()
            XlApp.Selection.RowHeight = 10.5
            comacchio = comacchio + 1
            GoTo nono
rosa:
            XlApp.Cells(47, 2).Select()
            XlApp.Selection.Font.Size = 14
            XlApp.Selection.Font.Name = "Times New Roman"
            XlApp.Selection.Font.Bold = True
            XlApp.ActiveCell.FormulaR1C1 = cost

            XlApp.Cells(47, 3).Select()
            XlApp.Selection.Font.Size = 14
            XlApp.Selection.Font.Name = "Times New Roman"
            XlApp.Selection.Font.Bold = True
            XlApp.ActiveCell.FormulaR1C1 = dare

            XlApp.Cells(47, 4).Select()
            XlApp.Selection.Font.Size = 14
            XlApp.Selection.Font.Name = "Times New Roman"
            XlApp.Selection.Font.Bold = True
            XlApp.ActiveCell.FormulaR1C1 = avere

            ' The total still advances the counter, so it can trigger the page check below.
            comacchio = comacchio + 1

nono:
            ' Starting from row 8, the 39 written rows 8 to 46 bring comacchio to 47, which prints
            ' the page.
            If comacchio > 46 Then

                XlApp.Cells(47, 1).Select()
                XlApp.Selection.Font.Size = 14
                XlApp.Selection.Font.Name = "Times New Roman"
                XlApp.Selection.Font.Bold = True
                ' On page 1 this writes "SEGUE PAGINA -----> N° 2".
                XlApp.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & chissa + 1
                ' Turning alerts off suppresses Excel dialogs that would otherwise stop the
                ' automated print.
                XlApp.DisplayAlerts = False

                XlApp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

                comacchio = 7


                ' Only the note in A47 is cleared from row 47, and cleared rows get back their normal 24
                ' height.
                XlApp.Range("A47").ClearContents()
                XlApp.Range("A7:d46").Select()
                XlApp.Selection.ClearContents()
                XlApp.Selection.RowHeight = 24

                ' After the reset to 7, row 7 is shrunk again so the next page body starts at row
                ' 8, like the first page.
                XlApp.Rows(comacchio & ":" & comacchio).Select()
                XlApp.Selection.RowHeight = 10.5
                comacchio = comacchio + 1
                chissa = chissa + 1



                XlApp.Cells(4, 4).Select()
                XlApp.Selection.Font.Size = 14
                XlApp.Selection.Font.Bold = True
                XlApp.ActiveCell.FormulaR1C1 = "PAGINA " & chissa
            End If
        Next cont
        XlApp.DisplayAlerts = False

        ' The page still in progress is printed after the loop, whether or not it is full.
        XlApp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)


        XlApp.Workbooks(DestFile).Close()

        XlApp.Quit()


    End Sub
End Module
