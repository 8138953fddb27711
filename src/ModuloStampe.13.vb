' Prints a yearly cash-movements report by opening a prepared Excel workbook through late-bound
' automation, writing a header and one row per entry of Resocont.ListBox1, then printing and
' closing it. Each list entry is either plain text (a heading or a dashed separator) or a
' "*"-separated triple for the subaccount, income and expense columns. Rows fill downward from row
' 7, and a difference taken from the last processed entry goes in row 47 before printing.
Imports System.Data.OleDb

Partial Module ModuloStampe

    '____________________________________________________________
    Public Sub Stampa_ResocNote()
        Dim NumeroRighe As Object

        Dim Anno As Object
        Dim Dati As Object
        Dim Dati1 As Object
        Dim ContaPagine As Object
        Dim Records As Object

        Dim Contaquanti As Object
        Dim Riga As Object
        Dim passo As Object
        Dim Barra As Object
        Dim DataAl As Object
        Dim RecordsTestata As Object
        Dim SaldoFinePrec As Object
        Dim dati_valore(10) As Object
        Dim Pos As Object
        Dim ContaElementi As Object

        Anno = Resocont.TextBox2.Text
        DataAl = InsNote.TextBox6.Text
        SaldoFinePrec = InsNote.TextBox3.Text


        'TESTATA
        ContaPagine = 7

        ' The template workbook is opened and changed in place, so the header cells get
        ' overwritten on each run.
        DestFile = cartelstamp & "\resoconto.xls"
        ' From here on, any failing call is skipped silently. A missing file or a bad entry
        ' therefore leaves cells empty instead of stopping the print.
        On Error Resume Next
        Dim xlApp As Object
        xlApp = CreateObject("Excel.Application")
        Dim fogli As Object
        fogli = xlApp.Workbooks
        Records = fogli.Open(DestFile)


        xlApp.Visible = True

        Dim Wbr2 As Object
        Dim FoglioDati As Object
        Wbr2 = Records

        FoglioDati = Wbr2.Worksheets("Foglio1")



        Dim contapa As Object

        contapa = 1

        'prima pagina

        xlApp.Cells(4, 4).Select()
        ' Each cell is selected first because the formatting and value go through Selection and
        ' ActiveCell, not through the cell object.
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "PAGINA " & contapa

        xlApp.Cells(4, 2).Select()
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "RESOCONTO MOVIMENTI CASSA ANNO " & Anno & " AL  " & d.Year

        xlApp.Cells(6, 1).Select()
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "CONTO"

        xlApp.Cells(6, 2).Select()
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "SOTTOCONTO"

        xlApp.Cells(6, 3).Select()
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "ENTRATE"

        xlApp.Cells(6, 4).Select()
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "USCITE"

        xlApp.Rows(ContaPagine & ":" & ContaPagine).Select()







        passo = 1
        ' Label3 holds the entry count. The loop stops once passo reaches it, so with NumeroRighe
        ' = 3 only items 0 and 1 are printed.
        NumeroRighe = Val(Resocont.Label3.Text)
        ContaPagine = 7
        ' ContaPagine is reset to the first data row, just below the column titles on row 6.
        Riga = 29

Ricominciaaa:
        Dati = Resocont.ListBox1.Items(passo - 1)
        ' An entry "Cassa*100*50" splits into three parts, giving Pos = 2. An entry with no "*"
        ' gives Pos = 0.
        Dati1 = Split(Dati, "*")

        Pos = UBound(Dati1)
        If Pos = 0 Then
            dati_valore(1) = Dati1(0)
            ' Entries ending in ten dashes are separator lines. They draw dashes under the income
            ' and expense columns on a shorter row.
            If Right(dati_valore(1), 10) = "----------" Then
                dati_valore(3) = "----------------"
                dati_valore(4) = "----------------"


                xlApp.Rows(ContaPagine & ":" & ContaPagine).Select()
                xlApp.Selection.RowHeight = 10.5

                xlApp.Cells(ContaPagine, 3).Select()
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = True
                xlApp.ActiveCell.FormulaR1C1 = dati_valore(3)

                xlApp.Cells(ContaPagine, 4).Select()
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = True
                xlApp.ActiveCell.FormulaR1C1 = dati_valore(4)


                ContaPagine = ContaPagine + 1

            Else

                ' Any other single-part entry is an account heading, written in column 1.
                xlApp.Cells(ContaPagine, 1).Select()
                xlApp.Selection.Font.Size = 14
                xlApp.Selection.Font.Bold = True
                xlApp.ActiveCell.FormulaR1C1 = dati_valore(1)
                ContaPagine = ContaPagine + 1

            End If


        End If


        ' The first three parts fill columns 2–4. Extra parts are ignored, and an entry with only
        ' one "*" leaves part 3 unread.
        If Pos >= 1 Then
            dati_valore(1) = ""
            dati_valore(2) = Dati1(0)
            dati_valore(3) = Dati1(1)
            dati_valore(4) = Dati1(2)

            xlApp.Cells(ContaPagine, 2).Select()
            xlApp.Selection.Font.Size = 14
            xlApp.Selection.Font.Bold = True
            xlApp.ActiveCell.FormulaR1C1 = dati_valore(2)

            xlApp.Cells(ContaPagine, 3).Select()
            xlApp.Selection.Font.Size = 14
            xlApp.Selection.Font.Bold = True
            xlApp.ActiveCell.FormulaR1C1 = dati_valore(3)

            xlApp.Cells(ContaPagine, 4).Select()
            xlApp.Selection.Font.Size = 14
            xlApp.Selection.Font.Bold = True
            xlApp.ActiveCell.FormulaR1C1 = dati_valore(4)

            ContaPagine = ContaPagine + 1

        End If


        passo = passo + 1

        ' The loop is built with GoTo, so an empty list still processes item 0 once.
        If passo < NumeroRighe Then GoTo Ricominciaaa


        ' Only the income and expense values left from the last processed entry are used. For
        ' example, 1500 minus 200 gives 1300.
        Barra = dati_valore(3) - dati_valore(4)
        ' The result is formatted with thousands grouping and two decimals, using the current
        ' culture's separators.
        Barra = Format(Barra, "##,##0.00")
        xlApp.Cells(47, 1).Select()
        xlApp.Selection.Font.Size = 14
        xlApp.Selection.Font.Bold = True
        xlApp.ActiveCell.FormulaR1C1 = "   DISAVANZO                 €  " & Barra


        'STAMPA

        FoglioDati = Nothing
        ' Alerts are turned off so that closing the changed workbook does not prompt to save.
        xlApp.DisplayAlerts = False
        ' Only the active sheet is printed, once, before the workbook closes and Excel quits.
        xlApp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        xlApp.Workbooks(DestFile).Close()
        xlApp.Quit()

    End Sub

End Module
