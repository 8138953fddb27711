' Fills a one-page Excel template with the lines of the Resocont form's report list and prints it
' page by page. stampa_resoconto opens resoconto.xls through late-bound Excel automation and
' writes a title and column headings. It then walks whichever list box is visible, splitting each
' item into fields and writing them into rows 8 to 46, with totals on row 47. Whenever the row
' counter passes 46, the sheet is printed, its body is cleared and the page number goes up, so one
' worksheet is reused for every page. After the list it writes five balance lines, can export a
' PDF, prints the last page and closes Excel.
Partial Module ModuloStampe

    Public Sub stampa_resoconto()

        Dim nc
        Dim a
        Dim xx2
        Dim c, LastRow, Dennot
        Dim s1, ss1
        Dim d
        Dim Wbn, Wsn, ww, rr
        Dim d1
        Dim oggetto = Resocont.TextBox2.Text
        Dim xdat
        Dim q, exportformat, qualtots
        Dim Rorizzonte = ""

        xdat = Resocont.TextBox3.Text
        LastRow = Resocont.TextBox4.Text
        d1 = Val(Resocont.Label3.Text)
        xx2 = 7

        DestFile = cartelstamp & "\" & "resoconto.xls"
        ' From here on every error, including a missing template or a failed Excel call, is
        ' skipped silently and execution goes on with the next statement.
        On Error Resume Next
        Dim oExcelApp2 = CreateObject("Excel.Application")

        Wbn = oExcelApp2.Workbooks.Open(DestFile)
        oExcelApp2.Visible = True

        Wsn = Wbn.Worksheets("Foglio1")
        ww = 1

        LogStamp = cartelloghi & "\LogoStampa.jpg"

        ' "&G" is Excel's header code for a picture, filled by the logo file set below; turning
        ' Zoom off lets the fit-to-one-page settings apply, so each print comes out on a single
        ' sheet.
        With oExcelApp2.ActiveSheet.PageSetup
            .CenterHeader = "&G"

            .CenterHorizontally = True

            .Orientation = Rorizzonte

            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With

        oExcelApp2.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

        oExcelApp2.Cells(4, 4).Select()
        oExcelApp2.Selection.Font.Size = 14
        oExcelApp2.Selection.Font.Bold = True
        oExcelApp2.ActiveCell.FormulaR1C1 = "PAGINA " & ww
        oExcelApp2.Cells(4, 2).Select()


        oExcelApp2.Selection.Font.Size = 14
        oExcelApp2.Selection.Font.Bold = True
        oExcelApp2.ActiveCell.FormulaR1C1 = OGGETTORES & oggetto & " AL  " & ModuloVariabili.d.Year
        oExcelApp2.Cells(6, 1).Select()

        oExcelApp2.Selection.Font.Size = 14
        oExcelApp2.Selection.Font.Bold = True
        oExcelApp2.ActiveCell.FormulaR1C1 = "CONTO"
        oExcelApp2.Cells(6, 2).Select()

        oExcelApp2.Selection.Font.Size = 14
        oExcelApp2.Selection.Font.Bold = True
        oExcelApp2.ActiveCell.FormulaR1C1 = "SOTTOCONTO"
        oExcelApp2.Cells(6, 3).Select()

        oExcelApp2.Selection.Font.Size = 14
        oExcelApp2.Selection.Font.Bold = True
        oExcelApp2.ActiveCell.FormulaR1C1 = "ENTRATE"
        oExcelApp2.Cells(6, 4).Select()

        oExcelApp2.Selection.Font.Size = 14
        oExcelApp2.Selection.Font.Bold = True
        oExcelApp2.ActiveCell.FormulaR1C1 = "USCITE"

        ' Row 7 is a thin spacer under the headings; data starts at row 8, and xx2 holds the next
        ' row to write.
        oExcelApp2.Rows(xx2 & ":" & xx2).Select()

        oExcelApp2.Selection.RowHeight = 10.5

        xx2 = xx2 + 1

        ' With ListBox2 shown, items are read from the first; with ListBox1 the first three items
        ' are skipped. nc - 1 is the zero-based item index, so the last item read has index d1 -
        ' 2.
        For nc = If(Resocont.ListBox2.Visible, 1, 4) To d1 - 1
            If nc = 22 Then
                q = q
            End If

            Voce = ""
            a = ""
            S1 = ""
            ss1 = ""
            If Resocont.ListBox2.Visible Then
                c = Resocont.ListBox2.Items.Item(nc - 1)

            Else
                c = Resocont.ListBox1.Items.Item(nc - 1)

            End If

            ' ListBox2 items are split on "|" and ListBox1 items on "*"; rr is the highest field
            ' index, so 0 means a single-field line such as a heading or separator.
            d = If(Resocont.ListBox2.Visible, Split(c, "|"), Split(c, "*"))

            rr = UBound(d)
            If rr = 0 Then
                Voce = d(0)

                ' The long underscore line is dropped without using a row, the two dash lines
                ' become a thin spacer row through label 2, a line starting with RESOCONTO
                ' replaces the title in B4, and any other text becomes a bold heading in column A.
                If Voce = "____________________________________________________________________________________________________" Then
                ElseIf Left(Trim(Voce), 9) = "RESOCONTO" Then
                    oExcelApp2.Cells(4, 2).Select()
                    oExcelApp2.Selection.Font.Size = 14
                    oExcelApp2.Selection.Font.Bold = True
                    oExcelApp2.ActiveCell.FormulaR1C1 = Voce

                ElseIf Voce = "------------------------------------------------------" Then
                    GoTo 2
                ElseIf Trim(Voce) = "---------------------------------" Then
                    GoTo 2
                Else

                    oExcelApp2.Cells(xx2, 1).Select()

                    oExcelApp2.Selection.Font.Size = 14
                    oExcelApp2.Selection.Font.Bold = True
                    oExcelApp2.ActiveCell.FormulaR1C1 = Voce

                    xx2 = xx2 + 1
                End If
                GoTo 1

            End If
            ' DESCRIZIONE MOVIMENTI replaces the B6 heading with its second field and uses no row,
            ' while "TOTALE   GENERALE" (three spaces) goes straight to the row-47 total line.
            If Trim(d(0)) = "DESCRIZIONE MOVIMENTI" Then
                oExcelApp2.Cells(6, 2).Select()
                oExcelApp2.Selection.Font.Size = 14
                oExcelApp2.Selection.Font.Bold = True
                oExcelApp2.ActiveCell.FormulaR1C1 = d(1)
                GoTo 1
            ElseIf Trim(d(0)) = "TOTALE   GENERALE" Then
                Voce = Trim(d(0))
                S1 = d(1)
                ss1 = d(2)
                GoTo 3
            ElseIf Resocont.ListBox2.Visible Then
                a = Trim(d(1))
                S1 = d(2)
                ss1 = d(3)
            Else
                CodCas = ""

                If rr = 3 Then
                    CodCas = Trim(d(0))
                    a = d(1)
                    S1 = d(2)
                    ss1 = d(3)
                Else
                    a = d(0)
                    S1 = d(1)
                    ss1 = d(2)
                End If
            End If
            ' When Label7 reads VOCE, a TOTALE item becomes the footer total on row 47. Otherwise
            ' it stays in the body and its description gets the net value appended: the
            ' subtraction converts both text fields to numbers, so S1 "1500" and ss1 "1200" give
            ' 300, formatted with two decimals (separators follow the regional settings).
            If Resocont.Label7.Text = "VOCE" And Trim(d(0)) = "TOTALE" Then
                Voce = Trim(d(0))
                GoTo 3
            ElseIf Trim(d(0)) = "TOTALE" Then
                Dennot = S1 - ss1
                Dennot = Format(Dennot, "##,##0.00")
                a = a & " € " & Dennot
            End If

            ' Each data item fills columns A to D of the current row in regular weight, 14 point.
            oExcelApp2.Cells(xx2, 1).Select()
            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Bold = False
            oExcelApp2.ActiveCell.FormulaR1C1 = CodCas

            oExcelApp2.Cells(xx2, 2).Select()
            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Bold = False

            oExcelApp2.ActiveCell.FormulaR1C1 = a


            oExcelApp2.Cells(xx2, 3).Select()
            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Bold = False
            oExcelApp2.ActiveCell.FormulaR1C1 = S1

            oExcelApp2.Cells(xx2, 4).Select()
            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Bold = False
            oExcelApp2.ActiveCell.FormulaR1C1 = ss1

            xx2 = xx2 + 1

            ' Only a body TOTALE row is followed by a spacer row; other rows go straight to the
            ' page check.
            If Trim(d(0)) = "TOTALE" Then
            Else
                GoTo 1
            End If
2:
            ' Label 2 adds a thin spacer row, except when the counter has reached row 47, which
            ' belongs to the footer.
            If xx2 = 47 Then GoTo 1
            oExcelApp2.Rows(xx2 & ":" & xx2).Select()

            oExcelApp2.Selection.RowHeight = 10.5
            xx2 = xx2 + 1
            GoTo 1

3:
            ' Label 3 writes totals to the fixed footer row 47, in columns B to D, whatever the
            ' current row; xx2 still moves on by one.
            oExcelApp2.Cells(47, 2).Select()
            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Name = "Times New Roman"
            oExcelApp2.Selection.Font.Bold = True
            oExcelApp2.ActiveCell.FormulaR1C1 = Voce

            oExcelApp2.Cells(47, 3).Select()
            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Name = "Times New Roman"
            oExcelApp2.Selection.Font.Bold = True
            oExcelApp2.ActiveCell.FormulaR1C1 = S1

            oExcelApp2.Cells(47, 4).Select()
            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Name = "Times New Roman"
            oExcelApp2.Selection.Font.Bold = True
            oExcelApp2.ActiveCell.FormulaR1C1 = ss1

            xx2 = xx2 + 1

1:
            ' Label 1 is reached by every item. Once the body has gone past row 46, it prints the
            ' page with a continuation note in A47, clears that note and the body A7:D46, resets
            ' the rows to height 24 with row 7 thin again, and restarts at row 8 under the next
            ' page number.
            If xx2 > 46 Then


                oExcelApp2.Cells(47, 1).Select()
                oExcelApp2.Selection.Font.Size = 14
                oExcelApp2.Selection.Font.Name = "Times New Roman"
                oExcelApp2.Selection.Font.Bold = True
                oExcelApp2.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & (ww + 1)
                oExcelApp2.DisplayAlerts = False

                oExcelApp2.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

                oExcelApp2.Cells(47, 1).ClearContents()
                xx2 = 7

                oExcelApp2.Range("A7:d46").Select()
                oExcelApp2.Selection.ClearContents()
                oExcelApp2.Selection.RowHeight = 24
                oExcelApp2.Rows(xx2 & ":" & xx2).Select()
                oExcelApp2.Selection.RowHeight = 10.5
                xx2 = xx2 + 1
                ww = ww + 1
                oExcelApp2.Cells(4, 4).Select()
                oExcelApp2.Selection.Font.Size = 14
                oExcelApp2.Selection.Font.Bold = True
                oExcelApp2.ActiveCell.FormulaR1C1 = "PAGINA " & ww


            End If


        Next


        ' xx is the number of body rows left below the current row; for example, xx2 = 43 gives 3.
        xx = 46 - xx2
        ' When the body has passed row 40, the page is printed and the balance lines go on a new page.
        If xx < 6 Then
            ' This page reset mirrors label 1 but does not move xx2, because the balance block
            ' below uses fixed rows.
            oExcelApp2.Cells(47, 1).Select()
            oExcelApp2.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & (ww + 1)
            oExcelApp2.DisplayAlerts = False
            oExcelApp2.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
            oExcelApp2.Cells(47, 1).ClearContents()
            oExcelApp2.Range("A7:d46").Select()
            oExcelApp2.Selection.ClearContents()
            oExcelApp2.Selection.RowHeight = 24
            oExcelApp2.Rows("7:7").RowHeight = 10.5
            ww = ww + 1
            oExcelApp2.Cells(4, 4).Select()
            oExcelApp2.ActiveCell.FormulaR1C1 = "PAGINA " & ww
        End If
        ' In the code above, xx2 never goes below 8, so xx is at most 38 and the balance lines are
        ' always written in column B, rows 40 to 44, taking their amounts as text from the form.
        If xx < 39 Then

            xx2 = 40
            oExcelApp2.Cells(40, 2).Select()

            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Name = "Times New Roman"
            oExcelApp2.Selection.Font.Bold = True
            oExcelApp2.ActiveCell.FormulaR1C1 = "SALDO PRECEDENTE       €. " & Resocont.TextBox12.Text


            oExcelApp2.Cells(41, 2).Select()

            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Name = "Times New Roman"
            oExcelApp2.Selection.Font.Bold = True
            oExcelApp2.ActiveCell.FormulaR1C1 = "SALDO PERIODO          €. " & Resocont.TextBox13.Text


            oExcelApp2.Cells(42, 2).Select()

            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Name = "Times New Roman"
            oExcelApp2.Selection.Font.Bold = True
            oExcelApp2.ActiveCell.FormulaR1C1 = "AVANZO/DISAVANZO       €. " & Resocont.TextBox1.Text


            oExcelApp2.Cells(43, 2).Select()

            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Name = "Times New Roman"
            oExcelApp2.Selection.Font.Bold = True
            oExcelApp2.ActiveCell.FormulaR1C1 = "LIGUIDITA' CASSA       €. " & Resocont.TextBox10.Text


            oExcelApp2.Cells(44, 2).Select()

            oExcelApp2.Selection.Font.Size = 14
            oExcelApp2.Selection.Font.Name = "Times New Roman"
            oExcelApp2.Selection.Font.Bold = True
            oExcelApp2.ActiveCell.FormulaR1C1 = "DISPONIBILITA' C.C.    €. " & Resocont.TextBox11.Text
        End If

        ' For a PDF request, the workbook is exported under Cartelpdf joined directly to
        ' "resoconto" and the subject text, with no separator added, and the file opens after
        ' publishing; the selection then jumps to the reference named pdf.
        If provenienza = "PDF" Then
            FilePdf = Cartelpdf & "resoconto"
            oExcelApp2.ActiveWorkbook.ExportAsFixedFormat(Type:=exportformat, FileName:=FilePdf & oggetto _
            & ".pdf", Quality:=qualtots, IncludeDocProperties:=True, IgnorePrintAreas:= _
            False, OpenAfterPublish:=True)

            oExcelApp2.Application.Goto(Reference:="pdf")

        End If


        ' The final print covers the last page, balance block included, whether or not a PDF was
        ' made; the workbook is then closed and the Excel instance created above is ended.
        oExcelApp2.DisplayAlerts = False

        oExcelApp2.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

        oExcelApp2.Workbooks(DestFile).Close()

        oExcelApp2.Quit()

    End Sub

End Module
