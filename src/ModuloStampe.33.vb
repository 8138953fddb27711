' Prints a list of invoices from the payment-schedule form into an Excel template and sends it to
' the printer. The routine opens the template workbook and writes a heading with the due date and
' optional supplier details. It then copies one row per list entry from whichever of the form's
' two list boxes is visible, splitting each entry on "*". When rows pass row 52, the sheet is
' printed and cleared so the listing continues on a fresh page. The last page carries the total
' before Excel is closed.
Partial Module ModuloStampe

    Sub stampa_listafatture()
        Azione = "FATTURE"
        provenienza = "STAMPA"
        Dim vettore, Row, valreplace, Art As Object
        Dim articolo, datafatt, importo, campid As Object
        Dim CONT0, index, ubicatoref, progrf, orienta, ultimo_rigo As Object
        Dim xlapp, xlwbk, xlfoglio As Object
        valreplace = ""
        DestFile = cartelstamp & "\Resoconto_fatture.xls"
        ' From here on, every runtime error is ignored and execution resumes at the next
        ' statement, so a missing template or a malformed entry does not stop the routine.
        On Error Resume Next
        xlapp = CreateObject("Excel.Application")
        xlwbk = xlapp.Workbooks.Open(DestFile)
        xlapp.Visible = True
        xlfoglio = xlwbk.Worksheets("Foglio1")
        With xlapp
            LogStamp = cartelloghi & "\LogoStampa.jpg"
            With .ActiveSheet.PageSetup
                .CenterHeader = "&G"
                .CenterHorizontally = True
                .Orientation = orienta
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1
            End With
            .ActiveSheet.PageSetup.CenterHeaderPicture.Filename = LogStamp
            .Cells(6, 2).Select()
            ' The due date falls back to the schedule form's text box when the shared value is
            ' empty. The supplier combo falls back to NomFornitor in the same way.
            If datascad2 = "" Then datascad2 = Scadenzario.TextBox20.Text
            If VisuScadenzario.ComboBox1.Text = "" Then VisuScadenzario.ComboBox1.Text = NomFornitor
            .ActiveCell.FormulaR1C1 = messaggioostampa & " con scadenza il " & datascad2
            ' Rows 8 to 12 get the supplier block only when a supplier name is present. Its fields
            ' are read after trovailfornitor is called.
            If VisuScadenzario.ComboBox1.Text <> "" Then
                Call trovailfornitor()
                .Cells(8, 2).Select()
                .ActiveCell.FormulaR1C1 = "ANAGRAFICA FORNITORE : " & NomFornitore
                .Cells(9, 2).Select()
                .ActiveCell.FormulaR1C1 = "VIA : " & IndiFornitore & " - " & CittaFornitore
                .Cells(10, 2).Select()
                .ActiveCell.FormulaR1C1 = "C.F. " & CFiscFornitore & " - P.I. " & PIvaFornitore
                .Cells(12, 2).Select()
                .ActiveCell.FormulaR1C1 = "IBAN : " & IbanFornitore & " - BANCA : " & bancFornitore
            End If
            .Cells(24, 1).Select()
            .ActiveCell.FormulaR1C1 = "Prog."
            .Cells(24, 2).Select()
            .ActiveCell.FormulaR1C1 = "Fornitore"
            .Cells(24, 3).Select()
            .ActiveCell.FormulaR1C1 = "N° Fattura"
            .Cells(24, 4).Select()
            .ActiveCell.FormulaR1C1 = "Data fattura "
            .Cells(24, 5).Select()
            .ActiveCell.FormulaR1C1 = "Importo"
            progrf = 1
            With VisuScadenzario
                ' The row count comes from Rigal2 when ListBox2 is shown, otherwise from TextBox5.
                ' Val gives 0 for non-numeric text, which skips the loop and puts the total on row
                ' 25.
                If .ListBox2.Visible = False Then ultimo_rigo = Val(.TextBox5.Text)
                If .ListBox2.Visible = True Then
                    ultimo_rigo = Val(Rigal2)
                End If
            End With
            ' Invoice rows start on row 25, just under the column headings on row 24.
            index = 25
            valreplace = 0
            For vettore = 1 To ultimo_rigo
                With VisuScadenzario
                    If .ListBox2.Visible = False Then
                        articolo = ""
                        campid = ""
                        datafatt = ""
                        importo = ""
                        ' List items are zero-based while vettore starts at 1. Each entry needs at
                        ' least seven "*"-separated fields: field 6 is the supplier, 1 the invoice
                        ' number, 2 the date and 3 the amount.
                        Row = .ListBox1.Items(vettore - 1)
                        Art = Split(Row, "*")
                        CONT0 = UBound(Art)
                        articolo = Art(6)
                        campid = Art(1)
                        datafatt = Art(2)
                        importo = Art(3)
                    End If
                    If .ListBox2.Visible = True Then
                        articolo = ""
                        campid = ""
                        datafatt = ""
                        importo = ""
                        Row = .ListBox2.Items(vettore - 1)
                        Art = Split(Row, "*")
                        CONT0 = UBound(Art)
                        articolo = Art(6)
                        campid = Art(1)
                        datafatt = Art(2)
                        importo = Art(3)
                    End If
                End With
                .Cells(index, 1).Select()
                .Selection.Font.Size = 12
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = progrf
                .Cells(index, 2).Select()
                .Selection.Font.Size = 12
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = articolo
                .Cells(index, 3).Select()
                .Selection.Font.Size = 12
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = campid
                .Cells(index, 4).Select()
                .Selection.Font.Size = 12
                .Selection.Font.Bold = True
                ' CDate writes the date text as a real date value, so Excel formats it as a date.
                .ActiveCell.FormulaR1C1 = CDate(datafatt)
                .Cells(index, 5).Select()
                .Selection.Font.Size = 12
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = importo
                valreplace = valreplace + Val(importo)
                index = index + 1
                progrf = progrf + 1
                'Se il foglio sta per traboccare lo stampo e poi continuo
                If index > 52 Then
                    ' Clearing A7:G52 also wipes the supplier block and headings, so later pages
                    ' restart at row 7 under the row 6 title. The first page holds 28 invoices
                    ' (rows 25 to 52) and each later page holds 46. For example, with 30 invoices
                    ' the first 28 print inside the loop, the last two land on rows 7 and 8, and
                    ' the total goes on row 9.
                    xlapp.DisplayAlerts = False
                    xlapp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
                    .Range("A7:g52").Select()
                    .Selection.ClearContents()
                    index = 7
                End If
            Next

            ' The total printed is the text of TextBox2, written in column E below the last invoice.
            .Cells(index, 5).Select()
            .Selection.Font.Size = 14
            .Selection.Font.Bold = True
            .ActiveCell.FormulaR1C1 = VisuScadenzario.TextBox2.Text
        End With
        ' Turning off alerts keeps the print, close and quit steps from stopping on Excel dialogs.
        xlapp.DisplayAlerts = False
        ChDir(Cartella)

        ' This prints the last page, holding the remaining invoices and the total.
        xlapp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        xlapp.Workbooks(DestFile).Close
        xlapp.Quit
        ' Clears the shared origin flag that was set to "STAMPA" at the start.
        provenienza = ""
    End Sub

End Module
