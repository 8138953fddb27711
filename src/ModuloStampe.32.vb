' Fills an Excel invoice-list template from the rows shown in the VisuScadenzario form and prints
' it page by page through late-bound Excel automation. Each list item is split on "*" into
' supplier, invoice number, date and amount, which are written from row 7 onward under a title and
' a header row. When a page is full it is printed and cleared, and writing starts again at row 7.
' A running total of all amounts goes in the last page before the final print, then Excel is
' closed. The shared provenienza value is "STAMPA" only while this runs.
Partial Module ModuloStampe


    Public Sub stampa_listafattureF()



        provenienza = "STAMPA"
        DestFile = cartelstamp & "\ListaFattureDaPag.xls"
        ' From here on any failing statement is skipped and the next one runs, so a missing
        ' template or a malformed item does not stop the routine.
        On Error Resume Next

        Dim appexcel
        appexcel = CreateObject("Excel.Application")
        Dim xlsheet

        Dim xlPage
        Dim misuradata

        Dim cont7
        Dim contariga
        Dim wwSo
        Dim wwFil
        Dim Intervento
        Dim RipeFatt
        Dim DataFatt
        Dim prog
        Dim Miastringa
        Dim Impor

        Dim wb
        wb = appexcel.Workbooks.Open(DestFile)

        appexcel.Visible = True

        xlsheet = wb.Worksheets("Foglio1")

        With appexcel
            LogStamp = cartelloghi & "\LogoStampa.jpg"

            With .ActiveSheet.PageSetup
                .CenterHeader = "&G"

                .CenterHorizontally = True
                .Orientation = xlPage
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1

            End With


            ' The "&G" code set in the centre header is what makes Excel show this logo picture.
            .ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
            .Cells(5, 2).Select()

            .Selection.Font.Size = 14
            .Selection.Font.Bold = True

            ' The title in B5 is the message text followed by datascad2.
            .ActiveCell.FormulaR1C1 = messaggioostampa & datascad2


            .Cells(6, 1).Select()
            .ActiveCell.FormulaR1C1 = "Prog."
            .Cells(6, 2).Select()
            .ActiveCell.FormulaR1C1 = "Fornitore"
            .Cells(6, 3).Select()
            .ActiveCell.FormulaR1C1 = "N° Fattura"
            .Cells(6, 4).Select()
            .ActiveCell.FormulaR1C1 = "Data fattura "
            .Cells(6, 5).Select()
            .ActiveCell.FormulaR1C1 = "Importo"


            wwFil = 1
            ' The row count comes from TextBox5. Val gives 0 for non-numeric text, so then no rows
            ' are written.
            wwSo = Val(VisuScadenzario.TextBox5.Text)
            cont7 = 7
            Dim importomaster
            importomaster = 0
            For contariga = 1 To wwSo
                ' Exactly one of the two branches runs for each row. ListBox2 is used when it is
                ' visible, otherwise ListBox1. Both are read from index 0 upward.
                If VisuScadenzario.ListBox2.Visible = False Then

                    Intervento = ""
                    RipeFatt = ""
                    DataFatt = ""
                    Impor = ""
                    prog = VisuScadenzario.ListBox1.Items(contariga - 1)
                    ' Fields 6, 1, 2 and 3 are used, so an item needs at least seven "*"-separated
                    ' parts. With fewer parts, the failing assignments are skipped and the values
                    ' stay "".
                    Miastringa = Split(prog, "*")
                    misuradata = UBound(Miastringa)
                    Intervento = Miastringa(6)
                    RipeFatt = Miastringa(1)
                    DataFatt = Miastringa(2)
                    Impor = Miastringa(3)


                End If
                If VisuScadenzario.ListBox2.Visible = True Then

                    Intervento = ""
                    RipeFatt = ""
                    DataFatt = ""
                    Impor = ""
                    prog = VisuScadenzario.ListBox2.Items(contariga - 1)
                    Miastringa = Split(prog, "*")
                    misuradata = UBound(Miastringa)
                    Intervento = Miastringa(6)
                    RipeFatt = Miastringa(1)
                    DataFatt = Miastringa(2)
                    Impor = Miastringa(3)


                End If

                .Cells(cont7, 1).Select()

                .Selection.Font.Size = 12
                .Selection.Font.Bold = True


                .ActiveCell.FormulaR1C1 = wwFil
                .Cells(cont7, 2).Select()

                .Selection.Font.Size = 12
                .Selection.Font.Bold = True

                .ActiveCell.FormulaR1C1 = Intervento

                .Cells(cont7, 3).Select()
                .Selection.Font.Size = 12
                .Selection.Font.Bold = True

                .ActiveCell.FormulaR1C1 = RipeFatt

                .Cells(cont7, 4).Select()
                .Selection.Font.Size = 12
                .Selection.Font.Bold = True

                .ActiveCell.FormulaR1C1 = CDate(DataFatt)

                .Cells(cont7, 5).Select()
                .Selection.Font.Size = 12
                .Selection.Font.Bold = True

                .ActiveCell.FormulaR1C1 = Impor
                ' The total is never reset, so it sums every item across all pages.
                importomaster = importomaster + CSng(Impor)

                cont7 = cont7 + 1
                wwFil = wwFil + 1

                ' Rows 7 to 41 hold 35 items. After the 35th item cont7 becomes 42, so the page is
                ' printed and A7:G52 is cleared. Writing resumes at row 7, while wwFil continues
                ' from 36.
                If cont7 > 41 Then


                    appexcel.DisplayAlerts = False
                    appexcel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

                    .Range("A7:g52").Select()


                    .Selection.ClearContents()
                    cont7 = 7




                End If
            Next
            ' E43 is written only after the loop, so the grand total appears only on the last
            ' printed page.
            .Cells(43, 5).Select()
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = importomaster
        End With

        ' With alerts off, neither the print nor closing the edited workbook stops for an Excel
        ' prompt.
        appexcel.DisplayAlerts = False
        ChDir(Cartella)
        appexcel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

        wb.Close()
        appexcel.Quit()

        provenienza = ""


    End Sub


End Module
