' Builds a bank statement report in Excel through late-bound COM automation and exports it as a
' PDF. It opens a template workbook and writes a title, column headings and an opening-balance
' row. It then writes one row per ListBox1 entry on the ResocontBanc form, adding each amount into
' the shared module totals TotaleEntrate and TotaleUscite. When the row counter passes 51, it
' copies the current sheet to a new one, clears the body and renumbers the page. Grand totals go
' on row 52 of the active sheet, then the workbook is exported to PDF and Excel quits.
Partial Module ModuloStampe
    Public Sub stampa_resocontobanc()
        Dim mese = ELSAVO.ResocontBanc.TextBox1.Text
        TotaleEntrate = 0
        TotaleUscite = 0
        Dim righepari As Object
        ' righepari sets how many ListBox1 items the loop reads. riga starts at 7, the thin spacer
        ' row under the headings.
        righepari = Val(ELSAVO.ResocontBanc.Label7.Text)
        Dim w1 As Object
        Dim riga As Object
        riga = 7
        pag = 1
        DestFile = cartelstamp & "\resoconto_banca.xls"
        ' From here on, any failing COM call or conversion is skipped and execution continues with
        ' the next statement.
        On Error Resume Next
        Dim w11 As Object
        Dim xlQualityStandard As Object
        Dim oXL As Object
        Dim oBook As Object
        Dim xlTypePDF As Object
        Dim itesto As String
        Dim CodDescr As Object
        Dim Contoo As Object
        Dim Dataaa As Object
        oXL = CreateObject("Excel.Application")
        oBook = oXL.Workbooks.Open(DestFile)
        oXL.Visible = True
        w1 = oBook.Worksheets("Foglio1")
        LogStamp = cartelloghi & "\LogoStampa.jpg"
        ' The sheet is fitted to one page wide and tall. "&G" places a picture in the centre
        ' header, and that picture is set from LogStamp just below.
        With oXL.ActiveSheet.PageSetup
            .CenterHeader = "&G"
            .CenterHorizontally = True
            .Orientation = w11
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With
        oXL.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
        oXL.Cells(4, 1).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Bold = True
        oXL.ActiveCell.FormulaR1C1 = "RESOCONTO BANCA PER L'ANNO " & mese & " AL  " & CDate(ResocontBanc.TextBox3.Text)
        oXL.Cells(4, 5).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Bold = True
        oXL.ActiveCell.FormulaR1C1 = "PAGINA " & pag
        ' Row 5 is shrunk to a thin spacer between the title row and the headings on row 6.
        oXL.Rows(5 & ":" & 5).select()
        oXL.Selection.RowHeight = 10.5
        oXL.Cells(6, 1).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Bold = True
        oXL.ActiveCell.FormulaR1C1 = "DATA"
        oXL.Cells(6, 2).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Bold = True
        oXL.ActiveCell.FormulaR1C1 = "MOVIMENTO"
        oXL.Cells(6, 3).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Bold = True
        oXL.ActiveCell.FormulaR1C1 = "ENTRATE"
        oXL.Cells(6, 4).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Bold = True
        oXL.ActiveCell.FormulaR1C1 = "USCITE"
        oXL.Cells(6, 5).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Bold = True
        oXL.ActiveCell.FormulaR1C1 = "IMPUTAZ"
        ' Row 7 is shrunk too, and riga moves on to 8, the first data row.
        oXL.Rows(riga & ":" & riga).select()
        oXL.Selection.RowHeight = 10.5
        riga = riga + 1
        oXL.Cells(riga, 1).Select()
        oXL.Selection.Font.Size = 12
        oXL.Selection.Font.Bold = False
        ' The opening balance takes its date from TextBox2 and its amount from TextBox4.
        oXL.ActiveCell.FormulaR1C1 = CDate(ResocontBanc.TextBox2.Text)
        oXL.Cells(riga, 2).Select()
        oXL.Selection.Font.Size = 12
        oXL.Selection.Font.Bold = False
        oXL.ActiveCell.FormulaR1C1 = " Situazione iniziale "
        itesto = ResocontBanc.TextBox4.Text
        ' The sign of itesto picks the column. Zero or negative goes under USCITE.
        If Val(itesto) > 0 Then
            oXL.Cells(riga, 3).Select()
            oXL.Selection.Font.Size = 12
            oXL.Selection.Font.Bold = False
            oXL.ActiveCell.FormulaR1C1 = itesto
            ' itesto is a string. It is converted to a number when added, so the totals hold
            ' numbers.
            TotaleEntrate = TotaleEntrate + itesto
        Else
            oXL.Cells(riga, 4).Select()
            oXL.Selection.Font.Size = 12
            oXL.Selection.Font.Bold = False
            oXL.ActiveCell.FormulaR1C1 = itesto
            TotaleUscite = TotaleUscite + itesto
        End If
        ' Negative amounts are added into TotaleUscite, so the sum of both totals is the net
        ' balance. For example, opening 1000 and one entry of -200 give 1000 + (-200) = 800.
        DisavanzTot = TotaleEntrate + TotaleUscite
        riga = riga + 1
        Dip = 0
        ' ListBox1 is zero-based, hence Dip - 1. On the first pass, for example, Dip is 1 and item
        ' 0 is read.
        For Dip = 1 To righepari Step 1
            MioDato = ResocontBanc.ListBox1.Items(Dip - 1)
            ' Each item is a string split on "*". Field 0 holds a date, field 1 the text for
            ' column B, field 2 the amount and field 4 the account code.
            elem = Split(MioDato, "*")
            NumElem = UBound(elem)
            CodDescr = elem(0)
            Dataaa = elem(1)
            itesto = elem(2)
            Contoo = elem(4)
            oXL.Cells(riga, 1).Select()
            oXL.Selection.Font.Size = 12
            oXL.Selection.Font.Bold = False
            ' The date comes from CodDescr (field 0), while Dataaa (field 1) supplies the column B
            ' text.
            oXL.ActiveCell.FormulaR1C1 = CDate(CodDescr)
            oXL.Cells(riga, 2).Select()
            oXL.Selection.Font.Size = 12
            oXL.Selection.Font.Bold = False
            oXL.ActiveCell.FormulaR1C1 = Dataaa
            If Val(itesto) > 0 Then
                oXL.Cells(riga, 3).Select()
                oXL.Selection.Font.Size = 12
                oXL.Selection.Font.Bold = False
                oXL.ActiveCell.FormulaR1C1 = itesto
                TotaleEntrate = TotaleEntrate + itesto
            Else
                oXL.Cells(riga, 4).Select()
                oXL.Selection.Font.Size = 12
                oXL.Selection.Font.Bold = False
                oXL.ActiveCell.FormulaR1C1 = itesto
                TotaleUscite = TotaleUscite + itesto
            End If
            oXL.cells(riga, 5).Select()
            oXL.Selection.Font.Size = 12
            oXL.Selection.Font.Bold = False
            ' The leading apostrophe makes Excel store the code as text, so it is not reformatted
            ' as a number.
            oXL.activecell.FormulaR1C1 = "'" & Contoo
            DisavanzTot = TotaleEntrate + TotaleUscite
            riga = riga + 1
            ' Data rows run from 8 to 51, which gives 44 entries per page. Writing row 51 moves
            ' riga to 52, and that starts a new page, with row 52 holding the continuation note.
            If riga <= 51 Then
            Else
                oXL.Cells(riga, 1).Select()
                oXL.Selection.Font.Size = 12
                oXL.Selection.Font.Name = "Times New Roman"
                oXL.Selection.Font.Bold = True
                pagg = pag
                pag = pag + 1
                oXL.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & pag
                ' The previous page is found by the name "Foglio" plus the old page number. The
                ' new sheet is then selected as "Foglio" plus the new number, so this relies on
                ' added sheets taking that default name in sequence.
                oXL.Sheets("Foglio" & pagg).Select()
                oXL.Range("A1:E52").select()
                oXL.Selection.Copy()
                oXL.Sheets.Add(After:=oXL.Sheets(oXL.Sheets.Count))
                oXL.Sheets("Foglio" & pag).Select()
                w1 = oBook.Worksheets("Foglio" & pag)
                oXL.Range("A1").Select()
                oXL.ActiveSheet.Paste()
                ' Column widths and the heights of the heading rows are set again on the new
                ' sheet.
                oXL.Columns("A:A").ColumnWidth = 10.71
                oXL.Columns("B:B").ColumnWidth = 72
                oXL.Columns("C:C").ColumnWidth = 16
                oXL.Columns("D:D").ColumnWidth = 16
                oXL.Columns("E:E").ColumnWidth = 16
                oXL.Rows("1:7").select()
                oXL.Selection.RowHeight = 28
                With oXL.ActiveSheet.PageSetup
                    .PrintTitleRows = ""
                    .PrintTitleColumns = ""
                End With
                With oXL.ActiveSheet.PageSetup
                    .PrintArea = ""
                End With
                With oXL.ActiveSheet.PageSetup
                    .CenterHeader = "&G"
                    .CenterHorizontally = True
                    .Orientation = w11
                    .Zoom = False
                    .FitToPagesWide = 1
                    .FitToPagesTall = 1
                End With
                With oXL.ActiveSheet.PageSetup
                    .PrintArea = "$A$1:$E$52"
                End With
                oXL.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
                ' riga steps through rows 5, 6 and 7 to set their heights and ends at 8, the first
                ' data row of the new page.
                riga = 5
                oXL.Rows(riga & ":" & riga).select()
                oXL.Selection.RowHeight = 10.5
                riga = riga + 1
                oXL.Rows(riga & ":" & riga).select()
                oXL.Selection.RowHeight = 24
                riga = riga + 1
                oXL.Rows(riga & ":" & riga).select()
                oXL.Selection.RowHeight = 10.5
                riga = riga + 1
                ' The body copied from the previous page (rows 8 to 52) is cleared, while the
                ' title and headings are kept. Only the page number in E4 is rewritten.
                oXL.Range("A8:E52").select()
                oXL.Selection.ClearContents()
                oXL.Selection.RowHeight = 24
                oXL.Cells(4, 5).Select()
                oXL.Selection.Font.Size = 14
                oXL.Selection.Font.Bold = True
                oXL.ActiveCell.FormulaR1C1 = "PAGINA " & pag
            End If
        Next Dip
        ' Totals go on row 52 of whichever sheet is active, which is the last one created. If the
        ' final entry fills row 51, the totals land on a fresh, empty page.
        oXL.Cells(52, 1).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Name = "Times New Roman"
        oXL.Selection.Font.Bold = True
        oXL.ActiveCell.FormulaR1C1 = "TOTALE GENERALE"
        oXL.Cells(52, 3).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Name = "Times New Roman"
        oXL.Selection.Font.Bold = True
        oXL.ActiveCell.FormulaR1C1 = TotaleEntrate
        oXL.Cells(52, 4).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Name = "Times New Roman"
        oXL.Selection.Font.Bold = True
        oXL.ActiveCell.FormulaR1C1 = TotaleUscite
        oXL.Cells(52, 5).Select()
        oXL.Selection.Font.Size = 14
        oXL.Selection.Font.Name = "Times New Roman"
        oXL.Selection.Font.Bold = True
        ' Column E gets the net balance from the running sum of both totals.
        oXL.ActiveCell.FormulaR1C1 = DisavanzTot
        ' The PDF name joins CartellaElab directly with the title text and the end date formatted
        ' as dd-MM-yyyy.
        FilePdf = CartellaElab & "RESOCONTO BANCA PER L'ANNO " & mese & " AL  " & Format(CDate(ResocontBanc.TextBox3.Text), "dd-MM-yyyy")
        ' Suppressing alerts keeps Excel from stopping at prompts, such as a save confirmation
        ' when the workbook closes.
        oXL.DisplayAlerts = False
        ' The whole workbook is exported, so every page sheet goes into one PDF. Print areas are
        ' ignored, and the file opens once it is written.
        oXL.ActiveWorkbook.ExportAsFixedFormat( _
        Type:=xlTypePDF, _
        FileName:=FilePdf & ".pdf", _
        Quality:=xlQualityStandard, _
        IncludeDocProperties:=True, _
        IgnorePrintAreas:=True, _
        OpenAfterPublish:=True)
        oXL.Application.Goto(Reference:="pdf")
        ' The workbook is looked up by the full template path. Quit then ends the Excel instance
        ' created at the start.
        oXL.Workbooks(DestFile).Close()
        oXL.Quit()
    End Sub
End Module
