' Opens an existing Excel workbook through late-bound COM automation, writes a title, column
' headings and one code/description row for each InsGruppiSpesa list entry, then prints the
' selected sheets, closes the workbook and quits Excel. The number of rows printed comes from
' TextBox3.
Partial Module ModuloStampe

    Public Sub stampa_GruppiSpesa()

        Dim Papp, Riga5, TotC, SaltoRiga, Elem, GSpesa, DescGruppo, TotSplit, XLRow, Inizio

        Dim Vettore(10)

        DestFile = cartelstamp & "\GruppoMovimenti.xls"

        ' From here on, any failing statement is skipped and execution continues with the next
        ' one.
        On Error Resume Next

        Dim App, XLBook, XLSheet, Contatore, Orientamento

        App = CreateObject("Excel.Application")
        XLBook = App.Workbooks.Open(DestFile)

        App.Visible = True

        XLSheet = XLBook.Worksheets("Foglio1")
        XLRow = 1
        ' Val returns 0 for non-numeric text, in which case the loop below runs no times.
        TotC = Val(InsGruppiSpesa.TextBox3.Text)

        Inizio = 1
        SaltoRiga = 1

        '++++++++++++++++++++++++++
        ' Gestione della stampa... 
        '++++++++++++++++++++++++++ 
        With App

            LogStamp = cartelloghi & "\LogoStampa.jpg"

            With .ActiveSheet.PageSetup
                ' The "&G" code places the header picture whose file is set below.
                .CenterHeader = "&G"
                .CenterHorizontally = True
                .Orientation = Orientamento
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1
            End With

            .ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

            .Cells(4, 2).Select()
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = "ELENCO GRUPPI MOVIMENTI "

            .Cells(6, 1).Select()
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = "Codice"

            .Cells(6, 2).Select()
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = "Descrizione"


            ' Data rows start at row 7, just below the headings on row 6.
            Riga5 = 7

            For Contatore = Inizio To TotC

                ' SaltoRiga starts at 1, so list index 0 is read first.
                Elem = InsGruppiSpesa.ListBox1.Items(SaltoRiga - 1)

                ' For example, "01-Food" gives code "01" and description "Food". Any text after a
                ' second hyphen is not written.
                Papp = Split(Elem, "-")

                TotSplit = UBound(Papp)

                GSpesa = Papp(0)
                DescGruppo = Papp(1)

                .Cells(Riga5, 1).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = GSpesa

                .Cells(Riga5, 2).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = DescGruppo


                Riga5 = Riga5 + 1
                SaltoRiga = SaltoRiga + 1
            Next

        End With

        ' Turning alerts off keeps Excel from prompting while the changed workbook is printed and
        ' closed.
        App.DisplayAlerts = False

        App.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

        XLBook.Close()
        App.Quit()
        '++++++++++++++++++++++++++++++++
        'chiudo excel lasciando l'oggetto
        '++++++++++++++++++++++++++++++++

    End Sub
End Module
