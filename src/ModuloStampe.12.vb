' Fills a two-part declaration form, in which an instructor confirms receiving a sum as a
' flat-rate expense refund, and prints it through Excel. Centre details come from globals such as
' NomeCentro and Via_Ce, and the amount, course, period and date come from ListaFreg controls. All
' text is first staged in string arrays indexed by worksheet row. Only then is the
' CompenzoSport.xls template opened through COM automation, logos added, the arrays written into
' fixed columns, the active sheet printed, and Excel closed.
Partial Module ModuloStampe

    Public Sub StampaRicevIstruttore()
        ' One array per target column, indexed by worksheet row: rg goes to column B, ru to E, zr
        ' to F, nr to H and zu to I; only indices 2 to 53 are ever read.
        Dim rg(60), ru(60), zr(60), nr(60), zu(60) As String
        Dim t, x, ExcelApp, ExcelWB, j As Object
        Dim ness, cella, creg As Object
        ' Every row the write loop visits starts as an empty string, which that loop treats as
        ' "leave this cell untouched".
        For t = 2 To 53
            rg(t) = ""
            ru(t) = ""
            zr(t) = ""
            nr(t) = ""
            zu(t) = ""

        Next t
        ness = ListaFreg.TextBox13.Text
        ' The period text is TextBox1 and TextBox14 joined by a slash, and TextBox14 alone is
        ' reused as the calendar year in rows 16 and 44.
        cella = ListaFreg.TextBox1.Text & "/" & ListaFreg.TextBox14.Text
        creg = ListaFreg.Label51.Text
        ' The form is laid out twice on the sheet, with the lower copy 28 rows below the upper
        ' one, so rg(12) pairs with rg(40) and the date rg(20) pairs with rg(48).
        rg(2) = NomeCentro
        ru(30) = NomeCentro
        rg(4) = Via_Ce
        ru(32) = Via_Ce
        rg(6) = "Email : " & email_Ce
        rg(34) = "Email : " & email_Ce
        rg(9) = "     IO Sottoscritto/a  ________________________________Cod.Fiscale ____________________________"
        rg(10) = " residente a ______________________________, via _______________________________________ n. ___ "
        rg(11) = "DICHIARA"
        rg(12) = " di aver percepito in data odierna la somma di Euro " & ness & ", per corso " & creg & " (attività sportiva dilet_"
        rg(13) = " tantistica di cuiall'art. 67, comma 1, lett. m), svolta presso il " & NomeCentro & " in via:"
        rg(14) = Via_Ce & " a titolo di rimborso forfettario di spesa per il periodo " & cella
        rg(15) = " Consapevole delle sanzioni penali previste in caso di dichiarazioni non veritiere e di falsità negli atti (art. 26 L. n. 15/68 e art. 489 c.p.), sotto la propria responsabilità, in relazione al pagamento di cui sopra. "
        rg(16) = " Dichiara oltresì che le somme percepite, per l'anno solare " & ListaFreg.TextBox14.Text & ", alla data odierna, sono inferiori complessivamente ad euro 7.500,00."
        rg(37) = "     IO Sottoscritto/a  ________________________________Cod.Fiscale ____________________________"
        rg(38) = " residente a ______________________________, via _______________________________________ n. ___ "
        rg(39) = "DICHIARA"
        rg(40) = " di aver percepito in data odierna la somma di Euro " & ness & ", per corso " & creg & " (attività sportiva dilet_"
        rg(41) = "tantistica di cuiall'art. 67, comma 1, lett. m), svolta presso il " & NomeCentro & " in via: "
        rg(42) = Via_Ce & " a titolo di rimborso forfettario di spesa per il periodo " & cella
        rg(43) = "Consapevole delle sanzioni penali previste in caso di dichiarazioni non veritiere e di falsità negli atti (art. 26 L. n. 15/68 e art. 489 c.p.), sotto la propria responsabilità, in relazione al pagamento di cui sopra. "
        rg(44) = " Dichiara oltresì che le somme percepite, per l'anno solare " & ListaFreg.TextBox14.Text & ", alla data odierna, sono inferiori complessivamente ad euro 7.500,00."
        rg(20) = Citta_Ce & " Li " & ListaFreg.TextBox8.Text
        rg(48) = Citta_Ce & " Li " & ListaFreg.TextBox8.Text
        zu(20) = "     FIRMA "
        zu(48) = "     FIRMA "
        zu(22) = "______________________"
        zu(50) = "______________________"
        DestFile = cartelstamp & "\CompenzoSport.xls"
        ' Operazioni di stampa 
        On Error Resume Next
        ExcelApp = CreateObject("Excel.Application")
        ExcelWB = ExcelApp.Workbooks.Open(DestFile)
        ExcelApp.Visible = True
        x = ExcelWB.Worksheets("Foglio1")
        ' One logo is placed 50 points above row 35 for the lower copy and one above row 1 for the
        ' upper copy; the next three lines size and align the sheet's whole Pictures collection,
        ' so both logos get the same Left, Height and Width.
        Dim logoBasso As Object = ExcelApp.ActiveSheet.Pictures.Insert(cartelloghi & "\logo.jpg")
        logoBasso.Top = ExcelApp.Range("b" & 35).Top - 50
        Dim logoAlto As Object = ExcelApp.ActiveSheet.Pictures.Insert(cartelloghi & "\logo.jpg")
        logoAlto.Top = ExcelApp.Range("b" & 1).Top - 50
        ExcelApp.ActiveSheet.Pictures.Left = ExcelApp.Range("b" & 3).Left - 20
        ExcelApp.ActiveSheet.Pictures.Height = ExcelApp.Range("b" & 4).Height - 20
        ExcelApp.ActiveSheet.Pictures.Width = ExcelApp.Range("b" & 5).Width + 50

        ' Each non-empty entry is written to its row in its array's column by selecting the cell
        ' first; zu cells also get 14-point bold font on the selection before the text goes in.
        For j = 2 To 53
            If rg(j) <> "" Then
                ExcelApp.Cells(j, 2).Select()
                ExcelApp.ActiveCell.FormulaR1C1 = rg(j)
            End If
            If ru(j) <> "" Then
                ExcelApp.Cells(j, 5).Select()
                ExcelApp.ActiveCell.FormulaR1C1 = ru(j)
            End If
            If zr(j) <> "" Then
                ExcelApp.Cells(j, 6).Select()
                ExcelApp.ActiveCell.FormulaR1C1 = zr(j)
            End If
            If zu(j) <> "" Then
                ExcelApp.Cells(j, 9).Select()
                ExcelApp.Selection.Font.Size = 14
                ExcelApp.Selection.Font.Bold = True
                ExcelApp.ActiveCell.FormulaR1C1 = zu(j)
            End If
            If nr(j) <> "" Then
                ExcelApp.Cells(j, 8).Select()
                ExcelApp.ActiveCell.FormulaR1C1 = nr(j)
            End If
        Next j
        ' Alerts are turned off so closing the modified workbook does not stop on a save prompt.
        ExcelApp.DisplayAlerts = False
        ChDir(Cartella)
        ExcelApp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        ExcelApp.Workbooks(DestFile).Close()
        ExcelApp.Quit()

    End Sub

End Module
