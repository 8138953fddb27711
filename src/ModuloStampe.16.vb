' Prints the single-month report held in Resocont.ListBox1 through Excel automation. It opens the
' resoconto.xls template from the print folder, writes the column headings in row 6, then walks
' the list items, splitting each on "|" and placing the parts in columns A to D. RigheSocio holds
' the next free row, starting below a thin spacer at row 7. Once it passes 46, the sheet is
' printed with a "continues on page" note in row 47, rows 7–46 are cleared, and the page number
' NRig shown in D4 goes up by one. The month total goes in row 47, and after the loop the last
' page is printed and Excel is closed.
Partial Module ModuloStampe

    Public Sub StampaMeseSingolo()

        Dim DaR, DaA As Object
        Dim TotG As Object
        Dim Dx As Object
        Dim OrientamentoV As Object
        Dim RigheSocio As Object
        Dim NC As Object
        Dim MasterR, MIA, FM, C1, C2, C3, C4 As Object
        LogStamp = cartelloghi & "\LogoStampa.jpg"
        MasterR = Resocont.TextBox2.Text
        DaR = Resocont.TextBox3.Text
        DaA = Resocont.TextBox4.Text
        ' Val turns non-numeric label text into 0, in which case the loop below writes no rows.
        TotG = Val(Resocont.Label3.Text)
        RigheSocio = 7
        DestFile = cartelstamp & "\resoconto.xls"
        'Creo Istanza di Excel
        On Error Resume Next
        Dim objXLS As Object
        Dim objWorkBook As Object
        Dim objWorkSheet As Object
        Dim a, NRig As Object
        objXLS = CreateObject("Excel.Application")
        objWorkBook = objXLS.Workbooks.Open(DestFile)
        objXLS.Visible = True
        objWorkSheet = objWorkBook.Worksheets("Foglio1")
        NRig = 1
        ' "&G" in the header shows the picture set as CenterHeaderPicture a few lines below, and
        ' the 1×1 FitToPages settings with Zoom off shrink each printed page onto one sheet.
        objXLS.ActiveSheet.PageSetup.CenterHeader = "&G"
        objXLS.ActiveSheet.PageSetup.CenterHorizontally = True
        objXLS.ActiveSheet.PageSetup.Orientation = OrientamentoV
        objXLS.ActiveSheet.PageSetup.Zoom = False
        objXLS.ActiveSheet.PageSetup.FitToPagesWide = 1
        objXLS.ActiveSheet.PageSetup.FitToPagesTall = 1
        objXLS.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
        objXLS.Cells(4, 4).Select()

        With objXLS.Selection.Font
            .Size = 14
            .Bold = True
        End With

        objXLS.ActiveCell.FormulaR1C1 = "PAGINA " & NRig
        objXLS.Cells(4, 2).Select()

        With objXLS.Selection.Font
            .Size = 14
            .Bold = True
        End With

        objXLS.ActiveCell.FormulaR1C1 = "     "

        objXLS.Cells(6, 1).Select()

        With objXLS.Selection.Font
            .Size = 14
            .Bold = True
        End With

        objXLS.ActiveCell.FormulaR1C1 = "CONTO"


        objXLS.Cells(6, 2).Select()

        With objXLS.Selection.Font
            .Size = 14
            .Bold = True
        End With

        objXLS.ActiveCell.FormulaR1C1 = "DATA MOV."

        objXLS.Cells(6, 3).Select()

        With objXLS.Selection.Font
            .Size = 14
            .Bold = True
        End With

        objXLS.ActiveCell.FormulaR1C1 = "ENTRATE"

        objXLS.Cells(6, 4).Select()

        With objXLS.Selection.Font
            .Size = 14
            .Bold = True
        End With

        objXLS.ActiveCell.FormulaR1C1 = "USCITE"

        ' Row 7 is made a thin spacer, so the first data row is 8.
        objXLS.Rows(RigheSocio & ":" & RigheSocio).Select()
        objXLS.Selection.RowHeight = 10.5
        RigheSocio = RigheSocio + 1

        For Dx = 1 To TotG

            If Dx = 22 Then
                a = a
            End If
            C1 = ""
            C2 = ""
            C3 = ""
            C4 = ""
            ' Dx counts from 1 while the list items are indexed from 0, so item Dx - 1 is read.
            MIA = Resocont.ListBox1.Items.Item(Dx - 1)
            FM = Split(MIA, "|")
            ' NC is the highest index after splitting, so 0 means the item had no "|", for example
            ' "abc" gives FM = {"abc"}.
            NC = UBound(FM)
            If NC = 0 Then

                C1 = FM(0)
                ' A line with no "|" is handled in one of four ways: the long underline is
                ' skipped, a line starting with RESOCONTO becomes the title in B4, the dashed line
                ' adds a spacer row, and any other text goes bold into column A.
                If C1 = "____________________________________________________________________________________________________" Then
                    GoTo 1
                End If
                If Left(Trim(C1), 9) = "RESOCONTO" Then
                    objXLS.Cells(4, 2).Select()

                    With objXLS.Selection.Font
                        .Size = 14
                        .Bold = True
                    End With
                    objXLS.ActiveCell.FormulaR1C1 = C1
                    GoTo 1
                End If
                If C1 = "------------------------------------------------------" Then
                    GoTo 2
                End If

                objXLS.Cells(RigheSocio, 1).Select()

                With objXLS.Selection.Font
                    .Size = 14
                    .Bold = True
                End With
                objXLS.ActiveCell.FormulaR1C1 = C1
                RigheSocio = RigheSocio + 1
                GoTo 1
            End If

            ' Items that contain "|" carry a description in FM(1), with FM(2) and FM(3) placed
            ' under ENTRATE and USCITE, and the DESCRIZIONE MOVIMENTI heading line replaces the B6
            ' heading.
            If Trim(FM(1)) = "DESCRIZIONE MOVIMENTI" Then
                objXLS.Cells(6, 2).Select()
                With objXLS.Selection.Font
                    .Size = 14
                    .Bold = True
                End With
                objXLS.ActiveCell.FormulaR1C1 = FM(1)
                GoTo 1
            End If

            ' The month total skips the normal row and jumps to the fixed footer row 47.
            If Trim(FM(1)) = "T O T A L E   M E S E" Then

                C1 = Trim(FM(1))
                C3 = FM(2)
                C4 = FM(3)
                GoTo 3
            End If
            ' An ordinary movement fills columns B to D in normal weight, leaving column A empty.
            C2 = Trim(FM(1))
            C3 = FM(2)
            C4 = FM(3)
            objXLS.Cells(RigheSocio, 2).Select()
            With objXLS.Selection.Font
                .Size = 14
                .Bold = False
            End With
            objXLS.ActiveCell.FormulaR1C1 = C2

            objXLS.Cells(RigheSocio, 3).Select()

            With objXLS.Selection.Font
                .Size = 14
                .Bold = False
            End With
            objXLS.ActiveCell.FormulaR1C1 = C3


            objXLS.Cells(RigheSocio, 4).Select()
            With objXLS.Selection.Font
                .Size = 14
                .Bold = False
            End With
            objXLS.ActiveCell.FormulaR1C1 = C4

            RigheSocio = RigheSocio + 1
            GoTo 1
2:
            objXLS.Rows(RigheSocio & ":" & RigheSocio).Select()
            objXLS.Selection.RowHeight = 10.5
            RigheSocio = RigheSocio + 1

            GoTo 1
3:
            ' Row 47 is also where the page-continuation note is written, and the counter still
            ' advances, which can trigger a page break.
            objXLS.Cells(47, 2).Select()

            With objXLS.Selection.Font
                .Size = 14
                .Name = "Times New Roman"
                .Bold = True
            End With
            objXLS.ActiveCell.FormulaR1C1 = C1

            objXLS.Cells(47, 3).Select()
            With objXLS.Selection.Font
                .Size = 14
                .Name = "Times New Roman"
                .Bold = True
            End With
            objXLS.ActiveCell.FormulaR1C1 = C3

            objXLS.Cells(47, 4).Select()
            With objXLS.Selection.Font
                .Size = 14
                .Name = "Times New Roman"
                .Bold = True
            End With
            objXLS.ActiveCell.FormulaR1C1 = C4
            RigheSocio = RigheSocio + 1

1:
            ' Every branch ends here, so the page check runs for each item. Starting at 8, after
            ' 39 written rows RigheSocio reaches 47 and the page is printed.
            If RigheSocio > 46 Then

                objXLS.Cells(47, 1).Select()

                With objXLS.Selection.Font
                    .Size = 14
                    .Name = "Times New Roman"
                    .Bold = True
                End With
                objXLS.ActiveCell.FormulaR1C1 = "SEGUE PAGINA -----> N° " & NRig + 1
                ' Turning alerts off keeps Excel from showing dialogs during the print.
                objXLS.DisplayAlerts = False
                objXLS.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
                RigheSocio = 7

                ' The footer and body are cleared and their rows reset to height 24, while the
                ' headings in rows 1–6 stay. Row 7 is then made thin again and writing restarts at
                ' row 8.
                objXLS.Range("A47:D47").ClearContents()
                objXLS.Range("A7:d46").Select()
                objXLS.Selection.ClearContents()
                objXLS.Selection.RowHeight = 24
                objXLS.Rows(RigheSocio & ":" & RigheSocio).Select()
                objXLS.Selection.RowHeight = 10.5
                RigheSocio = RigheSocio + 1
                NRig = NRig + 1
                objXLS.Cells(4, 4).FormulaR1C1 = "PAGINA " & NRig

            End If

        Next
        objXLS.DisplayAlerts = False
        ' The last page is printed unless no rows were written after the previous break.
        If NRig = 1 Or RigheSocio > 8 Then
            objXLS.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        End If
        objXLS.Workbooks(DestFile).Close()
        ' This ends the Excel instance created at the start.
        objXLS.Quit()
    End Sub

End Module
