' Builds a monthly activity contribution report by driving Excel through late-bound COM. It opens
' the ElencoSoci.xls template, fills one sheet per page from the pipe-separated items of
' ListaFreg.ListBox1, then saves the workbook and a PDF into CartellaElab. Each page has a title
' on row 4, column headings on row 6 and data on rows 7 to 29; when a page fills, its block is
' copied onto the next Foglio sheet and its data rows are cleared. Month totals build up across
' all pages and are written on row 29 of the sheet that is active when the loop ends. Paths, the
' action text and the activity name come from module-level variables such as cartelstamp,
' cartelloghi, CartellaElab and ATTIVITAS, which must be set before the call.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.DirectoryServices
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.DataRowView
Imports Microsoft.VisualBasic.PowerPacks

Partial Module ModuloStampe
    ''' <summary>
    ''' Needs ListaFreg to be filled first: Label2 holds the item count and ListBox1 the items. Each
    ''' item is split on "|", with field 0 the name, field 1 the contribution and fields 3 to 10 the
    ''' October to May amounts; field 2 is not read.
    ''' </summary>
    Public Sub Stampa_Attivita_Mese()
        Dim NumRighe As Integer
        Dim nu As Object
        Dim lun As Object
        Dim RigaOrig As Object
        Dim col As Object
        Dim wbname As Object
        Dim xlApp As Object
        Dim TotColonne As Object
        Dim nu1 As Object
        Dim Col1 As Object
        Dim ws1 As Object
        Dim wb1 As Object
        Dim SpoolName As Object
        Dim SpoolFine As Object
        ' Slots 1 to 8 hold the running totals of item fields 3 to 10, that is October to May;
        ' slot 0 is not used.
        Dim ImportoPartMese(8) As Object
        Dim ImportoMese As Object
        Dim totimpmese As Object
        Dim totpartmese As Object
        Dim NomeScheda As Object
        Dim Halign As Object
        Dim Valign As Object
        Dim Orientation As Object
        Dim Paste As Object
        Dim Operation As Object
        Dim colMese As Integer
        Dim ags() As String

        ImportoMese = 0
        totpartmese = 0
        totimpmese = 0
        Halign = -4108
        Valign = -4108
        Orientation = 2 ' landscape; xlLandscape is never set

        ' Val reads only the leading number of the label text, so text with no number gives 0 and
        ' the loop writes no items, leaving only headings and zero totals.
        NumRighe = CInt(Val(ListaFreg.Label2.Text))

        ' The template must already hold sheets named Foglio1, Foglio2 and so on, because every
        ' page is reached by that name.
        DestFile = cartelstamp & "\ElencoSoci.xls"

        ' From here on, any failing call is skipped and execution goes on with the next line, so
        ' a short list field or a missing spare sheet does not stop the report. A missing template
        ' and a failed export are told to the user.
        On Error Resume Next

        xlApp = CreateObject("Excel.Application")
        Wb1 = xlApp.Workbooks.Open(DestFile)
        ' Only the CreateObject and Open steps are checked here; any other failure further on is
        ' skipped silently.
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            xlApp.Quit()
            Exit Sub
        End If
        xlApp.Visible = True

        ws1 = Wb1.Worksheets("Foglio1")
        nu1 = CInt(1)

        ' Row 6 takes the column headings; data rows start at row 7.
        RigaOrig = 6

        Azione = ListaFreg.Text

        NomeScheda = ATTIVITAS

        LogStamp = cartelloghi & "\LogoStampa.jpg"
        With xlApp.ActiveSheet.PageSetup

            ' &G places the header picture, whose file is set just after the With block.
            .CenterHeader = "&G"
            .CenterHorizontally = True
            .Orientation = Orientation
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With
        xlApp.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
        xlApp.Range("B4:I4").Select()
        xlApp.Selection.HorizontalAlignment = Halign
        xlApp.Selection.VerticalAlignment = Valign
        xlApp.Selection.Font.Name = "Calibri"
        xlApp.Selection.Font.Size = 18
        ' With B4:I4 selected the active cell is B4, so the title goes there and the merge below
        ' spreads it across the range; the page number starts at 1.
        xlApp.ActiveCell.FormulaR1C1 = Azione & " PER L'ATTIVITA' " & NomeScheda & "                  Pagina " & nu1

        xlApp.Selection.Merge()
        xlApp.Cells(RigaOrig, 1).Select()
        xlApp.ActiveCell.FormulaR1C1 = "NOMINATIVO"
        xlApp.Cells(RigaOrig, 2).Select()
        xlApp.ActiveCell.FormulaR1C1 = "CONTRIBUTO"
        xlApp.Cells(RigaOrig, 3).Select()
        xlApp.ActiveCell.FormulaR1C1 = "OTTOBRE"
        xlApp.Cells(RigaOrig, 4).Select()
        xlApp.ActiveCell.FormulaR1C1 = "NOVEMBRE"
        xlApp.Cells(RigaOrig, 5).Select()
        xlApp.ActiveCell.FormulaR1C1 = "DICEMBRE"
        xlApp.Cells(RigaOrig, 6).Select()
        xlApp.ActiveCell.FormulaR1C1 = "GENNAIO"
        xlApp.Cells(RigaOrig, 7).Select()
        xlApp.ActiveCell.FormulaR1C1 = "FEBBRAIO"
        xlApp.Cells(RigaOrig, 8).Select()
        xlApp.ActiveCell.FormulaR1C1 = "MARZO"
        xlApp.Cells(RigaOrig, 9).Select()
        xlApp.ActiveCell.FormulaR1C1 = "APRILE"
        xlApp.Cells(RigaOrig, 10).Select()
        xlApp.ActiveCell.FormulaR1C1 = "MAGGIO"

        xlApp.Columns("A:A").Select()
        xlApp.Selection.ColumnWidth = 31.0
        xlApp.Columns("B:J").Select()
        xlApp.Selection.VerticalAlignment = Halign
        xlApp.Selection.HorizontalAlignment = Halign
        xlApp.Selection.ColumnWidth = 18.0

        xlApp.Range(("K9")).Select()
        xlApp.ActiveWindow.ScrollColumn = 1

        RigaOrig = 7

        col = 1

        RigaOrig = 7
        ' Each pass writes one item on row RigaOrig and adds its month amounts to the totals, so a
        ' page holds 23 items, on rows 7 to 29.
        Do
            If col <= NumRighe Then

                SpoolName = ListaFreg.ListBox1.Items.Item(CInt(col - 1))
                Col1 = Split(SpoolName, "|")

                TotColonne = UBound(Col1)

                xlApp.Cells(RigaOrig, 1).Select()

                ' Columns 1 and 2 take fields 0 and 1, and columns 3 to 10 take fields 3 to 10.
                xlApp.ActiveCell.FormulaR1C1 = Trim(Col1(0))
                xlApp.Cells(RigaOrig, 2).Select()
                xlApp.ActiveCell.FormulaR1C1 = Col1(1)
                xlApp.Cells(RigaOrig, 3).Select()
                xlApp.ActiveCell.FormulaR1C1 = Col1(3)
                ' These totals run over all pages, not per page. CSng reads the cents; an empty
                ' field raises an error, so On Error Resume Next skips the line and adds nothing.
                ImportoPartMese(1) = Val(ImportoPartMese(1)) + CSng(Col1(3))

                xlApp.Cells(RigaOrig, 4).Select()
                xlApp.ActiveCell.FormulaR1C1 = Col1(4)
                ImportoPartMese(2) = Val(ImportoPartMese(2)) + CSng(Col1(4))

                xlApp.Cells(RigaOrig, 5).Select()
                xlApp.ActiveCell.FormulaR1C1 = Col1(5)
                ImportoPartMese(3) = Val(ImportoPartMese(3)) + CSng(Col1(5))

                xlApp.Cells(RigaOrig, 6).Select()
                xlApp.ActiveCell.FormulaR1C1 = Col1(6)
                ImportoPartMese(4) = Val(ImportoPartMese(4)) + CSng(Col1(6))

                xlApp.Cells(RigaOrig, 7).Select()
                xlApp.ActiveCell.FormulaR1C1 = Col1(7)
                ImportoPartMese(5) = Val(ImportoPartMese(5)) + CSng(Col1(7))

                xlApp.Cells(RigaOrig, 8).Select()
                xlApp.ActiveCell.FormulaR1C1 = Col1(8)
                ImportoPartMese(6) = Val(ImportoPartMese(6)) + CSng(Col1(8))

                xlApp.Cells(RigaOrig, 9).Select()
                xlApp.ActiveCell.FormulaR1C1 = Col1(9)
                ImportoPartMese(7) = Val(ImportoPartMese(7)) + CSng(Col1(9))

                xlApp.Cells(RigaOrig, 10).Select()
                xlApp.ActiveCell.FormulaR1C1 = Col1(10)
                ImportoPartMese(8) = Val(ImportoPartMese(8)) + CSng(Col1(10))

                col = col + 1
                RigaOrig = RigaOrig + 1
                ' Once row 29 is written the page is full and the code below starts a new one;
                ' otherwise the loop moves on to the next item, or ends when none are left.
                If RigaOrig > 29 Then
                Else
                    If col <= NumRighe Then
                        Continue Do
                    End If
                    Exit Do
                End If

                ' pagg keeps the number of the filled sheet so that its A1:J29 block, title and
                ' headings included, can be copied to the next page.
                pagg = nu1
                nu1 = nu1 + 1
                xlApp.Sheets("Foglio" & pagg).Select()
                xlApp.Range("A1:j29").Select()
                xlApp.Selection.Copy()
                xlApp.Sheets.Add(After:=xlApp.Sheets(xlApp.Sheets.Count))
                ' The next page is reached by the name Foglio plus the page number, not through
                ' the sheet just added, so the template must already hold a sheet with that name.
                xlApp.Sheets("Foglio" & nu1).Select()
                ws1 = Wb1.Worksheets("Foglio" & nu1)
                xlApp.Sheets("Foglio" & nu1).Select()
                xlApp.Orientation = xlLandscape
                xlApp.Range("A1").Select()
                xlApp.ActiveSheet.Paste()
                xlApp.Selection.PasteSpecial(Paste:=Paste, Operation:=Operation, SkipBlanks:= _
                    False, Transpose:=False)
                LogStamp = cartelloghi & "\LogoStampa.jpg"
                With xlApp.ActiveSheet.PageSetup

                    .CenterHeader = "&G"
                    .CenterHorizontally = True
                    .Orientation = Orientation
                    .Zoom = False
                    .FitToPagesWide = 1
                    .FitToPagesTall = 1
                End With
                xlApp.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
                ' The title is written again with the new page number, because the pasted copy
                ' still shows the previous one.
                xlApp.Range("B4:I4").Select()
                xlApp.Selection.HorizontalAlignment = Halign
                xlApp.Selection.VerticalAlignment = Valign
                xlApp.Selection.Font.Name = "Calibri"
                xlApp.Selection.Font.Size = 18
                xlApp.ActiveCell.FormulaR1C1 = Azione & " PER L'ATTIVITA' " & NomeScheda & "                  Pagina " & nu1
                xlApp.Selection.Merge()
                xlApp.Columns("A:A").Select()
                xlApp.Selection.ColumnWidth = 31.0
                xlApp.Columns("B:J").Select()
                xlApp.Selection.ColumnWidth = 18.0
                xlApp.Columns("B:J").Select()
                xlApp.Selection.VerticalAlignment = Halign
                xlApp.Columns("B:J").Select()
                xlApp.Selection.HorizontalAlignment = Halign
                xlApp.Selection.ColumnWidth = 18.0
                ' Row heights are set only on copied pages; page 1 keeps the heights stored in the
                ' template.
                xlApp.Rows("1:3").Select()
                xlApp.Selection.RowHeight = 36.75
                xlApp.Rows("4:4").Select()
                xlApp.Selection.RowHeight = 30
                xlApp.Rows("5:5").Select()
                xlApp.Selection.RowHeight = 8.75
                xlApp.Rows("6:6").Select()
                xlApp.Selection.RowHeight = 30.75
                xlApp.Rows("7:29").Select()
                xlApp.Selection.RowHeight = 26.25
                xlApp.Columns("A:A").Select()
                xlApp.Range("A3").Activate()
                xlApp.Selection.ColumnWidth = 31
                xlApp.Columns("B:J").Select()
                xlApp.Range("B3").Activate()
                xlApp.Selection.ColumnWidth = 18

                xlApp.ActiveSheet.PageSetup.PrintArea = "$A$1:$j$29"
                xlApp.Zoom = 75
                xlApp.ActiveSheet.PageSetup.PrintArea = "$A$1:$j$29"
                xlApp.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
                xlApp.ActiveSheet.PageSetup.Orientation = xlLandscape
                xlApp.ActiveSheet.CenterHorizontally = True
                xlApp.Range("A7:j29").Select()
                ' Clears the copied data rows so the new page starts empty but keeps its layout
                ' and headings.
                xlApp.Selection.ClearContents()
                If SpoolFine = "FINE" Then
                    RigaOrig = 7
                End If

                ' SpoolFine is not assigned in this method, so while it stays empty the row
                ' counter returns to 7 and the loop goes on with the new sheet. Any other value
                ' ends the loop with RigaOrig at 30, which skips the totals.
                If SpoolFine = "" Then
                    RigaOrig = 7
                Else
                    Exit Do
                End If

            Else
                ' Reached when every item has been written.
                Exit Do
            End If
        Loop

        Halign = -4108

        colMese = 3

        lun = 0
        ' Totals go on row 29 of the active sheet only when RigaOrig is 29 or less. For example,
        ' 22 items fill rows 7 to 28 and leave RigaOrig at 29, so totals go on row 29.
        If RigaOrig <= 29 Then
            ' Writes totals 1 to 8 into columns 3 to 10 of row 29 and adds them into lun for the
            ' grand total. For example, with 23 items row 29 holds the last item, so a fresh sheet
            ' is built and cleared, RigaOrig returns to 7, and the totals land on row 29 of that
            ' second sheet.
            For nu = 1 To 8

                lun = Val(lun) + Val(ImportoPartMese(nu))

                xlApp.Cells(29, colMese).Select()
                xlApp.Selection.NumberFormat = "#,##0.00"
                xlApp.Selection.HorizontalAlignment = Halign

                ' A month with no amounts becomes 0, so its cell shows 0.00 instead of staying
                ' blank.
                If Val(ImportoPartMese(nu)) = 0 Then
                    ImportoPartMese(nu) = 0
                End If
                xlApp.ActiveCell.FormulaR1C1 = ImportoPartMese(nu)
                colMese = colMese + 1
            Next
            xlApp.Cells(29, 1).Select()
            xlApp.ActiveCell.FormulaR1C1 = " TOTALE VERSATI "
            xlApp.Cells(29, 2).Select()
            xlApp.Selection.NumberFormat = "#,##0.00"
            xlApp.Selection.HorizontalAlignment = Halign

            ' The grand total of all eight months goes in column B, next to the label.
            xlApp.ActiveCell.FormulaR1C1 = lun
        End If
        evento = Azione & " PER L'ATTIVITA' " & NomeScheda

        ' Keeps Excel from asking for confirmation on each sheet deletion below and on overwriting
        ' an existing file at SaveAs.
        xlApp.DisplayAlerts = False

        ChDir(CartellaElab)

        ' Removes the template's spare sheets from the one after the last used page up to
        ' Foglio53; a sheet name that does not exist fails silently under On Error Resume Next.
        For nu = nu1 + 1 To 53
            xlApp.Sheets("Foglio" & nu).Select()
            xlApp.ActiveWindow.SelectedSheets.Delete()
        Next
        xlApp.Sheets("Foglio1").Select()

        ChDir(CartellaElab)

        ' Takes the workbook name up to its first dot, so ElencoSoci.xls gives ElencoSoci.
        Wbname = Left(xlApp.ActiveWorkbook.Name, InStr(xlApp.ActiveWorkbook.Name, ".") - 1)

        ' No separator is added after CartellaElab, so it must end with a backslash; the saved
        ' name joins the workbook name, a dash and the text of evento.
        xlApp.ActiveWorkbook.SaveAs(FileName:=CartellaElab & Wbname & "-" & evento)

        ags = Split(Azione, "-")

        FilePdf = CartellaElab & evento & ".pdf"

        xlApp.DisplayAlerts = False

        ' Clears errors skipped earlier so the check after the export reports only an export
        ' failure.
        Err.Clear()
        ' OpenAfterPublish opens the PDF as soon as it is written.
        xlApp.ActiveWorkbook.ExportAsFixedFormat([Type]:=xlTypePDF, _
                   FileName:=FilePdf, Quality:= _
                   xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas _
                   :=False, OpenAfterPublish:=True)
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Critical)

        xlApp.Application.Goto(Reference:="pdf")

        xlApp.Workbooks(DestFile).Close()

        ' Ends the Excel instance started by CreateObject at the top of the method.
        xlApp.Quit()
    End Sub
End Module
