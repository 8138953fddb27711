' Builds a paged Excel list of the members who paid, taken from the lines of ListaFreg.ListBox1,
' then saves it, exports it to PDF and offers to print it. Each line is split on "|". Members
' whose amount in the field at index Val(Colon) is zero or less are skipped. The rest are looked
' up by name in the soci table and written one per row. Rows 7 to 28 of a sheet hold members and
' row 29 holds the totals. A full sheet is copied to a new one, cleared below row 6, and filling
' goes on there, with scx as the next row, i as the 1-based list position and foglio as the sheet
' number.
Partial Module ModuloStampe
    Public Sub stamp_elenco_pagam()
        Dim Eta As Object
        Dim scx As Object
        Dim AliVert As Object
        Dim Orienta As Object
        Dim m, J, z As Object
        Dim var11, Stringa, Riga As Object
        Dim periodo() As String
        Dim i As Object
        Dim PoSoc As Object
        Dim Applic, Wbook, Wsheet As Object
        Dim foglio As Object
        Dim tot1, tot As Object
        Dim thisRange As Object
        Dim m2 As Object
        Dim var33 As Object
        Dim Tota As Object
        Dim Tagli As Object
        Dim NumStrs As Object
        Dim xx As Object
        Dim comando As OleDb.OleDbCommand
        NumStrs = 0
        thisRange = 0
        m2 = 0
        ' Number of list lines to process, read from the label text rather than from the list
        ' itself; Val gives 0 for text that doesn't start with a number.
        Dim NumElementi As Integer = CInt(Val(ListaFreg.Label2.Text))
        tot1 = 0
        Tota = 0
        ' i is 1-based, so item i is read at index i - 1 of the list.
        Riga = 1
        i = Riga
        Stringa = ""

        DestFile = cartelstamp & "\ElencoSoci.xls"

        ' From here any failing call is skipped and execution continues with the next line. A
        ' missing template and a failed export are told to the user.
        On Error Resume Next

        ' Late-bound Excel instance; every write goes through the active sheet and the selection,
        ' so whichever sheet is active receives the data, not Wsheet.
        Applic = CreateObject("Excel.Application")
        Wbook = Applic.Workbooks.Open(DestFile)
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            Applic.Quit()
            Exit Sub
        End If
        Applic.Visible = True
        foglio = 1
        Wsheet = Wbook.Worksheets("Foglio" & foglio)

' Start of a sheet: reached for the first sheet and again after each new sheet made at pari, so
' title, headers and page setup are written on every sheet.
again:

        scx = 6

        LogStamp = cartelloghi & "\LogoStampa.jpg"

        ' Runs after pari's Zoom = 71 on new sheets, so every sheet ends up fitted to one page
        ' wide and one page tall.
        With Applic.ActiveSheet.PageSetup
            .CenterHeader = "&G"
            .CenterHorizontally = True
            .Orientation = 2 ' landscape; xlLandscape is never set
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 1
        End With

        Applic.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

        ' Title from Azione goes into B4 and is merged across to I4; merging keeps the top-left
        ' value.
        Applic.Range("B4:I4").Select()
        Applic.Selection.HorizontalAlignment = 3
        Applic.Selection.VerticalAlignment = 2
        Applic.Selection.Font.Name = "Calibri"
        Applic.Selection.Font.Size = 18
        Applic.ActiveCell.FormulaR1C1 = Azione
        Applic.Selection.Merge()

        Applic.Cells(scx, 1).Select()
        Applic.ActiveCell.FormulaR1C1 = "TESSERA NUMERO"

        Applic.Cells(scx, 2).Select()
        Applic.ActiveCell.FormulaR1C1 = "COGNOME E NOME"

        Applic.Cells(scx, 3).Select()
        Applic.ActiveCell.FormulaR1C1 = "VIA DI RESIDENZA"

        Applic.Cells(scx, 4).Select()
        Applic.ActiveCell.FormulaR1C1 = "COMUNE DI RESIDENZA"

        Applic.Cells(scx, 5).Select()
        Applic.ActiveCell.FormulaR1C1 = "DATA DI NASCITA"

        Applic.Cells(scx, 6).Select()
        Applic.ActiveCell.FormulaR1C1 = "C.F."

        Applic.Cells(scx, 7).Select()
        Applic.ActiveCell.FormulaR1C1 = "TELEFONO"

        Applic.Cells(scx, 8).Select()
        Applic.ActiveCell.FormulaR1C1 = "ETA"

        Applic.Cells(scx, 9).Select()
        Applic.ActiveCell.FormulaR1C1 = "CONTRIBUTO"

        Applic.Cells(scx, 10).Select()
        Applic.ActiveCell.FormulaR1C1 = "CONTRIBUTO SOCI"

        ' First member row; row 6 holds the headers.
        scx = 7

ricomincia:
        Dim ListElements
        ListElements = ListaFreg.ListBox1.Items(i - 1)
        Dim DivisoreFreguesia
        ' Field 0 is the name, field 1 the contribution, and Colon picks the amount field; for
        ' example "A|20|x|15" with Val(Colon) = 3 gives J "A", z "20", Tagli "15".
        DivisoreFreguesia = Split(ListElements, "|", , CompareMethod.Binary)
        M = UBound(DivisoreFreguesia)

        J = DivisoreFreguesia(0)
        ' in J è memorizzato il NOMESOCIO 

        z = DivisoreFreguesia(1)
        '  in z è memorizzato il CONTRIBUTO
        var11 = DivisoreFreguesia(2)

        ' Zero, negative, empty or non-numeric amounts (Val reads the last two as 0) skip the
        ' member without using a row; if that was the last line, the totals are still written.
        Tagli = DivisoreFreguesia(Val(Colon))
        If Val(Tagli) <= 0 Then
            i = i + 1
            If i > NumElementi Then
                Stringa = "FINE"
                GoTo totali
            End If
            GoTo ricomincia
        End If
1:
        ' Closed first because Open on an already open connection throws, while Close on a closed
        ' one does nothing.
        ConnessioneS.Close()
        comando = New OleDb.OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
        ' OleDb binds "?" by position, so the parameter name is only a label.
        comando.Parameters.AddWithValue("@NomeSocio", Trim(J))
        ConnessioneS.Open()
        comando.Connection = ConnessioneS
        rst = comando.ExecuteReader()
        ' If several rows share the name, the last one read wins; if none match, only the name
        ' from the list is filled in.
        nomecli = Trim(J)
        viacli = Nothing
        capcli = Nothing
        cittacli = Nothing
        datnasccli = Nothing
        CodFisCli = Nothing
        numcli = Nothing
        telecli = Nothing
        While (rst.Read)
            nomecli = rst.Item("NomeSocio")
            viacli = rst.Item("ViaSocio")
            capcli = rst.Item("CapSocio")
            cittacli = rst.Item("CittaSocio")
            datnasccli = rst.Item("DataNascita")
            CodFisCli = rst.Item("CodFisSocio")
            numcli = rst.Item("Codicesocio")
            telecli = rst.Item("TelefonoSocio")
        End While
        ConnessioneS.Close()
        ' With an empty birth date, Eta is left empty.
        Eta = Nothing
        If datnasccli <> "" Then
            ' Date.Parse follows the current culture; a birth date it can't read raises an error,
            ' the line is skipped, and Eta stays Nothing.
            Eta = etaAnni(Date.Parse(datnasccli), Date.Parse(d.Date))
        End If

        Applic.Cells(scx, 1).Select()
        ' The leading apostrophe makes Excel store the value as text, so codes keep leading zeros
        ' and the birth date isn't turned into a date serial.
        Applic.ActiveCell.FormulaR1C1 = "'" & numcli
        Applic.Cells(scx, 2).Select()
        Applic.ActiveCell.FormulaR1C1 = nomecli
        Applic.Cells(scx, 3).Select()
        Applic.ActiveCell.FormulaR1C1 = viacli
        Applic.Cells(scx, 4).Select()
        Applic.ActiveCell.FormulaR1C1 = cittacli
        Applic.Cells(scx, 5).Select()
        Applic.ActiveCell.FormulaR1C1 = "'" & datnasccli
        Applic.Cells(scx, 6).Select()
        Applic.ActiveCell.FormulaR1C1 = CodFisCli
        Applic.Cells(scx, 7).Select()
        Applic.ActiveCell.FormulaR1C1 = telecli
        Applic.Cells(scx, 8).Select()
        Applic.ActiveCell.FormulaR1C1 = Eta
        Applic.Cells(scx, 9).Select()
        ' The cell shows at most the first five characters of z, while the total adds the whole
        ' value; "123456" shows "12345" but adds 123456.
        Applic.ActiveCell.FormulaR1C1 = Mid(z, 1, 5)
        ' tot1 starts as 0 and z is text, so late-bound + converts z to a number instead of
        ' concatenating.
        tot1 = tot1 + z
        ' Column H holds ages; the whole column gets a no-decimal format, redone on every row.
        Applic.Columns("H:H").Select()
        Applic.Selection.NumberFormat = "0"
        Applic.Cells(scx, 10).Select()
        Applic.ActiveCell.FormulaR1C1 = Tagli
        Tota = Tota + Tagli
        scx = scx + 1
        ' Past row 28 the sheet is full: 22 members per sheet, with row 29 kept for totals.
        If scx > 28 Then

            Applic.Range("A29:H29").Select()
            Applic.Selection.VerticalAlignment = AliVert
            Applic.Selection.MergeCells = True
            Applic.Cells(29, 2).Select()
            Applic.Selection.Font.Size = 14
            Applic.Selection.Font.Bold = True
            ' tot1 and Tota are not reset between sheets, so each totals row shows the running sum
            ' up to that sheet.
            Applic.ActiveCell.FormulaR1C1 = " TOTALI - Pagina n° " & foglio
            ' variable di totali 
            cifra = tot1
            'ricopia nella differente variable con format di stampa
            tot = Format(cifra, "##,##0.00")
            Applic.Cells(29, 9).Select()
            Applic.Selection.Font.Size = 14
            Applic.Selection.Font.Bold = True
            Applic.ActiveCell.FormulaR1C1 = tot
            cifra = Tota
            '     ricopia nella differente variaiules 
            ' con format per printer
            var33 = Format(cifra, "##,##0.00")
            Applic.Cells(29, 10).Select()
            Applic.Selection.Font.Size = 14
            Applic.Selection.Font.Bold = True
            Applic.ActiveCell.FormulaR1C1 = var33

            ' If no lines remain after a full sheet, no extra sheet is made and control goes
            ' straight to saving.
            i = i + 1
            If i > NumElementi Then
                Stringa = "FINE"
                GoTo Quii
            End If
            GoTo pari

        Else

            i = i + 1
            If i > NumElementi Then
                Stringa = "FINE"
                GoTo totali
            End If
            GoTo ricomincia

        End If

' Reached when the list ends on a partly filled sheet; writes the same totals row a full sheet
' gets.
totali:
        If scx < 29 Then
            Applic.Range("A29:H29").Select()
            Applic.Selection.VerticalAlignment = AliVert
            Applic.Selection.MergeCells = True
            Applic.Cells(29, 2).Select()
            Applic.Selection.Font.Size = 14
            Applic.Selection.Font.Bold = True

            Applic.ActiveCell.FormulaR1C1 = " TOTALI PAGINA N° " & foglio
            cifra = tot1
            'ricopia nella differente variable cone affmatr 
            '  per la STAMPA

            tot1 = Format(cifra, "##,##0.00")


            Applic.Cells(29, 9).Select()
            Applic.Selection.Font.Size = 14
            Applic.Selection.Font.Bold = True

            Applic.ActiveCell.FormulaR1C1 = tot1

            cifra = Tota
            '     ricopia nella differente variable
            'cone affmatr per la STAMPA
            Tota = Format(cifra, "##,##0.00")
            Applic.Cells(29, 10).Select()
            Applic.Selection.Font.Size = 14
            Applic.Selection.Font.Bold = True

            Applic.ActiveCell.FormulaR1C1 = Tota


        End If
Quii:
        Stringa = "STOP"
  
        GoTo PuoNo

pari:
        ' pagg keeps the number of the sheet just filled, and foglio becomes the new one.
        pagg = foglio
        foglio = foglio + 1

        Applic.Sheets("Foglio" & pagg).Select()
        Applic.Range("A1:j29").Select()
        Applic.Selection.Copy()
        ' The new sheet goes last; the next line expects it to be named "Foglio" plus the new
        ' number.
        Applic.Sheets.Add(After:=Applic.Sheets(Applic.Sheets.Count))

        Applic.Sheets("Foglio" & foglio).Select()
        Wsheet = Wbook.Worksheets("Foglio" & foglio)
        Applic.Range("A1").Select()
        Applic.ActiveSheet.Paste()

        '   nel foglio nuovo inserisce la formattazione richiesta 
        ' quella del foglio N° 1

        Applic.Columns("A:A").ColumnWidth = 8.43
        ' Pasting a range carries neither column widths nor row heights, so the first sheet's
        ' layout is set again here.
        Applic.Columns("B:B").ColumnWidth = 30.29
        Applic.Columns("C:C").ColumnWidth = 26.71
        Applic.Columns("D:D").ColumnWidth = 26.71
        Applic.Columns("E:E").ColumnWidth = 11
        Applic.Columns("F:F").ColumnWidth = 21
        Applic.Columns("G:G").ColumnWidth = 11.29
        Applic.Columns("H:H").ColumnWidth = 10.43
        Applic.Columns("I:I").ColumnWidth = 8.43
        Applic.Columns("j:j").ColumnWidth = 14.43

        Applic.Rows("1:3").Select()
        Applic.Selection.RowHeight = 36
        Applic.Rows("4:4").Select()
        Applic.Selection.RowHeight = 30
        Applic.Rows("5:5").Select()
        Applic.Selection.RowHeight = 8.25
        Applic.Rows("6:6").Select()
        Applic.Selection.RowHeight = 30.75
        Applic.Rows("7:29").Select()
        Applic.Selection.RowHeight = 26.25

        '    Passa a Setare il Prossimo foglio per la stampa

        Applic.ActiveSheet.PageSetup.CenterHeader = "&G"
        Applic.ActiveSheet.PageSetup.Orientation = xlLandscape
        Applic.ActiveSheet.PageSetup.Zoom = 71

        Applic.ActiveSheet.PageSetup.PrintArea = "$A$1:$j$29"
        Applic.ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

        Applic.ActiveSheet.PageSetup.Orientation = xlLandscape

        Applic.ActiveSheet.PageSetup.CenterHorizontally = True
        Applic.Range("A7:j29").Select()
        ' Only member and totals rows are cleared; the title and headers in rows 1 to 6 stay and
        ' are rewritten at again.
        Applic.Selection.ClearContents()

        ' Coming from a full sheet, Stringa is still "", so control returns to again to fill the
        ' new sheet starting at item i.
        If Stringa = "FINE" Then
            scx = 7
            GoTo Quii

        ElseIf Stringa = "" Then
            GoTo again
        End If

' evento is the part of Azione before its first "-", so "Gita-Elenco" gives "Gita"; with no "-"
' Left gets -1, the error is skipped, and evento keeps its earlier value.
PuoNo:

        'Read WORKBOOK ACTIVE per registrare 
        ' il nome del prospetto da starmpare 
        ' ----------------------------------
        evento = Left(Azione, _
        InStr(Azione, "-", CompareMethod.Binary) - 1)

        ' Alerts off so that SaveAs replaces an existing file without asking.
        Applic.DisplayAlerts = False
        ChDir(CartellaElab)

        ChDir(CartellaElab)

        ' Workbook name up to its first dot: "ElencoSoci.xls" gives "ElencoSoci".
        PoSoc = Left(Applic.ActiveWorkbook.Name, _
        InStr(Applic.ActiveWorkbook.Name, _
                     ".", CompareMethod.Binary) - 1)

        ' CartellaElab is joined with no separator, so it has to end with one; the name becomes
        ' "ElencoSoci- Gita" for the example above.
        Applic.ActiveWorkbook.SaveAs(Filename:= _
                        CartellaElab & PoSoc & "-" & " " & _
                        evento)

Print:
        periodo = Split(Azione, "-", , CompareMethod.Binary)

        ' The PDF is named after evento in the same folder, so a later run with the same evento
        ' overwrites it.
        FilePdf = CartellaElab & evento & ".pdf"

        Applic.DisplayAlerts = False

        ' Err is cleared so that only a failure of the export itself is reported.
        Err.Clear()
        Applic.ActiveWorkbook.ExportAsFixedFormat( _
                            Type:=xlTypePDF, _
                            Filename:=FilePdf, _
                            Quality:=xlQualityStandard, _
                            IncludeDocProperties:=True, _
                            IgnorePrintAreas:=False, _
                            OpenAfterPublish:=False)
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Critical)

        risposta = MsgBox(" Se Continui verrà stampato in pagine diverse... " & _
                    Chr(13) & "altrimenti lo puoi stampare dal modulo PDF " & _
                                         Chr(13) & Chr(13) & _
                    "SI per stampare EXCEL --  NO per stampare PDI " & Chr(13) & _
                                  "ANNULLA per chiusere senza stampe ", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, Nothing)

        ' Yes prints each sheet from Foglio1 to the last one, with one PrintOut call per sheet.
        If risposta = MsgBoxResult.Yes Then
            Applic.DisplayAlerts = False
            ChDir(Cartella)

            For xx = 1 To foglio
                Applic.Sheets("Foglio" & xx).Select()
                Applic.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, _
                Collate:=True)
            Next xx
        End If

        ' No exports again, this time opening the PDF after publishing; Cancel skips both branches
        ' and only closes.
        If risposta = MsgBoxResult.No Then

            Applic.ActiveWorkbook.ExportAsFixedFormat( _
                            Type:=xlTypePDF, _
                            Filename:=FilePdf, _
                            Quality:=xlQualityStandard, _
                            IncludeDocProperties:=True, _
                            IgnorePrintAreas:=False, _
                            OpenAfterPublish:=True)

            Applic.Application.Goto(Reference:="pdf")

        End If

5:
        ' Every run that got past opening the template ends here, closing the workbook and
        ' quitting Excel.
        Wsheet = Nothing

        Wbook.Close() ' Close the workbook.

        Applic.Quit() ' Release the Excel object.

    End Sub
End Module
