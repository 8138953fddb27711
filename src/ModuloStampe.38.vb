' Builds the printable member list for the current activity in an Excel workbook through
' late-bound automation, then saves it, exports it to PDF and optionally prints it. Rows come from
' ListBox1 on the ListaFreg form, each split on "|", and each name is looked up in the soci table
' through ConnessioneS to fill in address, birth date, tax code and phone. Pages are sheets named
' Foglio1, Foglio2 and so on: each holds 22 member rows plus a totals row, and when one fills up
' it is copied to the next sheet, cleared below the headers and filled again. After the last
' member, a seven-line summary of amounts read from the form's labels is written, on a fresh sheet
' if the last page has no room, and sheets after the last page are deleted before saving.
Partial Module ModuloStampe


    ''' <summary>
    ''' Relies on module-level state set before the call: Colon, Credito, Azione, cartelstamp,
    ''' cartelloghi, CartellaElab, Cartella, ConnessioneS and a filled ListaFreg form. Azione
    ''' supplies both the sheet title and, through its text before the first hyphen, the names of
    ''' the output files.
    ''' </summary>
    Public Sub Stampa_elenco_attivita()

        Dim segnaSi3, eta, segnaSi2, segnaSi1, foglioStampa, allineaVerticale, allineaCentro, orientamento, foglioDaEliminare As Object
        Dim segnaSi As String
        Dim campo2, importoCentro, contributo, contributoSoci, totaleGenerale, indice, importoResiduo, campi As Object
        Dim creditoDebito As Object = 0
        totaleGenerale = 0
        importoResiduo = 0
        Dim elemento, stato, nomeSocio, primoDaEliminare, ultimoCampo As Object
        ' Number of list items to print. Val returns 0 for non-numeric text, so an empty or
        ' unreadable label ends the row loop on its first pass and only the totals and the summary
        ' are written.
        Dim numeroRighe As Integer = CInt(Val(My.Forms.ListaFreg.Label2.Text))
        Dim partenza, nomeLibro, pagina, totaleContributoF, totaleContributo, totaleContributoSoci, totaleContributoSociF, quotaDaVersare, residuoDaVersare, quotaVersata, residuoFormattato As Object
        ' The summary amounts come from labels whose number is Colon plus a fixed offset: with
        ' Colon at 3 these are label12, label21, label31, label56 and label65. They are read once
        ' here and formatted only when the summary is written.
        Dim importoVersato As Object = My.Forms.ListaFreg.Controls("label" & Colon + 9).Text
        importoCentro = My.Forms.ListaFreg.Controls("label" & Colon + 18).Text
        quotaDaVersare = My.Forms.ListaFreg.Controls("label" & Colon + 28).Text
        quotaVersata = My.Forms.ListaFreg.Controls("label" & Colon + 53).Text
        residuoDaVersare = My.Forms.ListaFreg.Controls("label" & Colon + 62).Text
        ' Shown as the credit/debit line of the summary and combined with the residual amount
        ' there.
        creditoDebito = Credito
        totaleContributo = 0
        totaleContributoSoci = 0
        ' indice is the 1-based position in ListBox1 and is not reset between pages, so each new
        ' page resumes at the next unprinted item.
        partenza = 1
        indice = partenza
        stato = ""
        DestFile = cartelstamp & "\ElencoSoci.xls"
        ' From here on, every runtime error is skipped and execution continues with the next
        ' statement. The sheet lookup at CopiaFoglio depends on this to detect a missing sheet.
        On Error Resume Next
        Dim foglioExcel, libroExcel, rigaExcel As Object
        Dim xlApp As Object = CreateObject("Excel.Application")
        ' Opens the template. The workbook is later saved under a different name, so the template
        ' file keeps its original contents.
        libroExcel = xlApp.Workbooks.Open(DestFile)
        Dim partiAzione() As String
        Dim cmd As Data.OleDb.OleDbCommand
        xlApp.Visible = True
        pagina = 1
        ' Sheets are addressed as Foglio plus the page number, and pagina tracks the sheet being
        ' filled.
        foglioExcel = libroExcel.Worksheets("Foglio" & pagina)
' Re-entered for each new page. Headers are rewritten on the active sheet, which CopiaFoglio has
' just selected.
NuovaPagina:
        ' Row 6 holds the column headers and member data starts at row 7.
        rigaExcel = 6
        With xlApp
            LogStamp = cartelloghi & "\LogoStampa.jpg"
            With .ActiveSheet.PageSetup
                .CenterHeader = "&G"
                .CenterHorizontally = True
                .Orientation = orientamento
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1
            End With
            ' The header picture comes from LogoStampa.jpg. The "&G" code set in CenterHeader is
            ' what makes Excel show it.
            .ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
            .Range("B4:I4").Select()
            .Selection.HorizontalAlignment = allineaCentro
            .Selection.VerticalAlignment = allineaVerticale
            .Selection.Font.Name = "Calibri"
            .Selection.Font.Size = 18
            ' Azione goes into B4, the active cell of the selection, before B4:I4 is merged, so
            ' the text ends up in the merged title.
            .ActiveCell.FormulaR1C1 = Azione
            .Selection.Merge()
            .Cells(rigaExcel, 1).Select()
            .ActiveCell.FormulaR1C1 = "N° LIBRO SOCI"
            .Cells(rigaExcel, 2).Select()
            .ActiveCell.FormulaR1C1 = "COGNOME E NOME"
            .Cells(rigaExcel, 3).Select()
            .ActiveCell.FormulaR1C1 = "VIA DI RESIDENZA"
            .Cells(rigaExcel, 4).Select()
            .ActiveCell.FormulaR1C1 = "COMUNE DI RESIDENZA"
            .Cells(rigaExcel, 5).Select()
            .ActiveCell.FormulaR1C1 = "DATA DI NASCITA"
            .Cells(rigaExcel, 6).Select()
            .ActiveCell.FormulaR1C1 = "C.F."
            .Cells(rigaExcel, 7).Select()
            .ActiveCell.FormulaR1C1 = "TELEFONO"
            .Cells(rigaExcel, 8).Select()
            .ActiveCell.FormulaR1C1 = "ETA"
            .Cells(rigaExcel, 9).Select()
            .ActiveCell.FormulaR1C1 = "CONTRIBUTO"
            .Cells(rigaExcel, 10).Select()
            .ActiveCell.FormulaR1C1 = "CONTRIBUTO SOCI"
            rigaExcel = 7
            ' Each pass prints one list item on the current row. The loop ends either when the
            ' list runs out (stato becomes FINE) or through the GoTo when the page is full.
            Do
                If indice > numeroRighe Then
                    stato = "FINE"
                    Exit Do
                End If
                elemento = ""
                ' ListBox items are zero-based while indice starts at 1.
                elemento = My.Forms.ListaFreg.ListBox1.Items(indice - 1)
                ' Field 0 is the member name and field 1 the contribution. The member contribution
                ' is read from the field at index Val(Colon), so each item needs at least
                ' Val(Colon) + 1 fields.
                campi = Split(elemento, "|")
                ultimoCampo = UBound(campi)
                nomeSocio = campi(0)
                contributo = campi(1)
                campo2 = campi(2)
                contributoSoci = campi(Val(Colon))
1:
                ' Closing first keeps Open from failing if the connection was left open by earlier
                ' code or an earlier row.
                ConnessioneS.Close()
                ' OleDb binds ? placeholders by position, so the parameter name below is only a
                ' label. The trimmed list name must match NomeSocio exactly.
                cmd = New Data.OleDb.OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
                cmd.Parameters.AddWithValue("@NomeSocio", Trim(nomeSocio))
                ConnessioneS.Open()
                cmd.Connection = ConnessioneS
                rst = cmd.ExecuteReader
                ' If several rows share the name, the last one wins. If none match, only the list
                ' name is printed and the other fields are left empty.
                nomecli = Trim(nomeSocio)
                viacli = Nothing
                capcli = Nothing
                cittacli = Nothing
                datnasccli = ""
                CodFisCli = Nothing
                numcli = Nothing
                telecli = Nothing
                Do While rst.Read
                    nomecli = rst("NomeSocio")
                    viacli = rst("ViaSocio")
                    capcli = rst("CapSocio")
                    cittacli = rst("CittaSocio")
                    datnasccli = rst("DataNascita")
                    CodFisCli = rst("CodFisSocio")
                    numcli = rst("Codicesocio")
                    telecli = rst("TelefonoSocio")
                Loop
                ' Closed after each lookup, so the same connection is reopened for every row.
                ConnessioneS.Close()
                ' With an empty birth date, eta keeps the previous member's value.
                If datnasccli <> "" Then
                    ' If DateTime.Parse cannot read the text it raises an error, which is skipped,
                    ' so eta also keeps the previous member's value in that case.
                    eta = etaAnni(DateTime.Parse(datnasccli), DateTime.Parse(CStr(d.Date)))
                End If
                .Cells(rigaExcel, 1).Select()
                ' The leading apostrophe stores the member number as text, so Excel keeps leading
                ' zeros instead of converting it to a number. The birth date in column 5 is stored
                ' the same way to prevent date conversion.
                .ActiveCell.FormulaR1C1 = "'" & numcli
                .Cells(rigaExcel, 2).Select()
                .ActiveCell.FormulaR1C1 = nomecli
                .Cells(rigaExcel, 3).Select()
                .ActiveCell.FormulaR1C1 = viacli
                .Cells(rigaExcel, 4).Select()
                .ActiveCell.FormulaR1C1 = cittacli
                .Cells(rigaExcel, 5).Select()
                .ActiveCell.FormulaR1C1 = "'" & datnasccli
                .Cells(rigaExcel, 6).Select()
                .ActiveCell.FormulaR1C1 = CodFisCli
                .Cells(rigaExcel, 7).Select()
                .ActiveCell.FormulaR1C1 = telecli
                .Cells(rigaExcel, 8).Select()
                .ActiveCell.FormulaR1C1 = eta
                If Trim(segnaSi1) = "SI" Or Trim(segnaSi2) = "SI" Or Trim(segnaSi3) = "SI" Then
                    segnaSi = "SI"
                Else
                    segnaSi = " "
                End If
                ' A blank member-contribution field zeroes this row's contribution, so it prints
                ' as 0 and adds nothing to the contribution total.
                If Trim(contributoSoci) = "" Then
                    contributo = 0
                End If
                .Cells(rigaExcel, 9).Select()
                .ActiveCell.FormulaR1C1 = contributo
                ' Totals are never reset between pages, so each page's totals row shows the
                ' running sum of every row printed so far. For example, 10 on page 1 and 5 on page
                ' 2 give totals of 10 and then 15.
                totaleContributo = totaleContributo + contributo
                ' Column H holds the age, and format "0" shows it as a whole number. The format is
                ' reapplied on every row.
                .Columns("H:H").Select()
                .Selection.NumberFormat = "0"
                .Cells(rigaExcel, 10).Select()
                .ActiveCell.FormulaR1C1 = contributoSoci
                totaleContributoSoci = totaleContributoSoci + contributoSoci
                rigaExcel = rigaExcel + 1
                ' A page holds rows 7 to 28, which is 22 members. After row 28 is written, totals
                ' go in row 29 and the next sheet is prepared. With 50 items, pages 1 and 2 take
                ' items 1 to 44 and page 3 takes items 45 to 50.
                If rigaExcel > 28 Then
                    .Range("A29:H29").Select()
                    .Selection.VerticalAlignment = allineaCentro
                    .Selection.MergeCells = True
                    .Cells(29, 2).Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = " TOTALI - Pagina n° " & pagina
                    cifra = totaleContributo
                    ' The formatted text goes into a separate variable, so totaleContributo stays
                    ' numeric and keeps accumulating on the next page.
                    totaleContributoF = Format(cifra, "##,##0.00")
                    .Cells(29, 9).Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = totaleContributoF
                    cifra = totaleContributoSoci
                    totaleContributoSociF = Format(cifra, "##,##0.00")
                    .Cells(29, 10).Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = totaleContributoSociF
                    ' Advanced here because the GoTo skips the increment at the end of the loop
                    ' body.
                    indice = indice + 1
                    GoTo CopiaFoglio
                End If
                indice = indice + 1
            Loop
            ' Totals row for the last page. Here the formatted text overwrites the totals
            ' themselves, which is possible because no rows are added after this point.
            If rigaExcel < 29 Then
                .Range("A29:H29").Select()
                .Selection.VerticalAlignment = allineaCentro
                .Selection.MergeCells = True
                .Cells(29, 2).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = " TOTALI PAGINA N° " & pagina
                cifra = totaleContributo
                totaleContributo = Format(cifra, "##,##0.00")
                .Cells(29, 9).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = totaleContributo
                cifra = totaleContributoSoci
                totaleContributoSoci = Format(cifra, "##,##0.00")
                .Cells(29, 10).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = totaleContributoSoci
            End If
Riepilogo:
            ' The summary needs rows 20 to 26 free. When the last member row is 19 or lower it
            ' goes on this sheet; otherwise a new sheet is made first and this block is re-entered
            ' with rigaExcel at 7.
            If rigaExcel < 21 Then
                .Range("f20:H20").Select()
                .Selection.VerticalAlignment = allineaCentro
                .Selection.MergeCells = True
                .Cells(20, 6).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = " IMPORTO VERSATO DAI SOCI "
                ' Each summary amount is replaced by its formatted text with two decimals and
                ' thousands grouping. For example, 1234.5 becomes 1,234.50 under an English-style
                ' locale.
                cifra = importoVersato
                importoVersato = Format(cifra, "##,##0.00")
                .Cells(20, 10).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = importoVersato

                .Range("f21:H21").Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .Selection.VerticalAlignment = allineaCentro
                .Selection.MergeCells = True
                .Cells(21, 6).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = " IMPORTO A CARICO DEL CENTRO "
                cifra = importoCentro
                importoCentro = Format(cifra, "##,##0.00")
                .Cells(21, 10).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = importoCentro

                .Range("f22:H22").Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .Selection.VerticalAlignment = allineaCentro
                .Selection.MergeCells = True
                .Cells(22, 6).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = " QUOTA DA VERSARE "
                cifra = quotaDaVersare
                quotaDaVersare = Format(cifra, "##,##0.00")
                .Cells(22, 10).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = quotaDaVersare

                .Range("f23:H23").Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .Selection.VerticalAlignment = allineaCentro
                .Selection.MergeCells = True
                .Cells(23, 6).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = " QUOTA VERSATA "
                cifra = quotaVersata
                quotaVersata = Format(cifra, "##,##0.00")
                .Cells(23, 10).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = quotaVersata

                .Range("f24:H24").Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .Selection.VerticalAlignment = allineaCentro
                .Selection.MergeCells = True
                .Cells(24, 6).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = " RESIDUO DA VERSARE "
                ' Converted with CSng before formatting. The unconverted label text is still what
                ' the residual step below uses.
                residuoFormattato = CSng(residuoDaVersare)
                residuoFormattato = Format(residuoFormattato, "##,##0.00")
                .Cells(24, 10).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = residuoFormattato

                .Range("f25:H25").Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .Selection.VerticalAlignment = allineaCentro
                .Selection.MergeCells = True
                .Cells(25, 6).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = " IMPORTO A CREDITO/DEBITO "
                ' Computed before creditoDebito is replaced by its formatted text on the next
                ' lines. Done afterwards, it would work on a string.
                importoResiduo = residuoDaVersare + creditoDebito
                cifra = creditoDebito
                creditoDebito = Format(cifra, "##,##0.00")
                .Cells(25, 10).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = creditoDebito

                .Range("f26:H26").Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .Selection.VerticalAlignment = allineaCentro
                .Selection.MergeCells = True
                .Cells(26, 6).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = " IMPORTO RESIDUO "
                cifra = importoResiduo
                importoResiduo = Format(cifra, "##,##0.00")
                .Cells(26, 10).Select()
                .Selection.Font.Size = 14
                .Selection.Font.Bold = True
                .ActiveCell.FormulaR1C1 = importoResiduo
                ' STOP tells Chiusura to delete the sheets after the last page, and the jump skips
                ' CopiaFoglio.
                stato = "STOP"
                GoTo Chiusura
            End If
' Reached either from a full page (stato empty) or when the summary lacks room (stato FINE). It
' prepares the next sheet by copying the current one.
CopiaFoglio:
            pagg = pagina
            pagina = pagina + 1
            .Sheets("Foglio" & pagg).Select()
            .Range("A1:j29").Select()
            .Selection.Copy()
            ' Cleared first so that, when the lookup below fails and its error is skipped, the
            ' variable is Nothing rather than the previous sheet. That Nothing is what causes a
            ' sheet to be added.
            foglioExcel = Nothing
            foglioExcel = libroExcel.Worksheets("Foglio" & pagina)
            If foglioExcel Is Nothing Then
                .Sheets.Add(After:=.Sheets(.Sheets.Count))
            End If
            .Sheets("Foglio" & pagina).Select()
            foglioExcel = libroExcel.Worksheets("Foglio" & pagina)
            .Range("A1").Select()
            .ActiveSheet.Paste()
            ' Pasting a range does not carry column widths or row heights, so the layout is set
            ' again on the new sheet.
            .Columns("A:A").ColumnWidth = 8.43
            .Columns("B:B").ColumnWidth = 30.29
            .Columns("C:C").ColumnWidth = 26.71
            .Columns("D:D").ColumnWidth = 26.71
            .Columns("E:E").ColumnWidth = 11
            .Columns("F:F").ColumnWidth = 21
            .Columns("G:G").ColumnWidth = 11.29
            .Columns("H:H").ColumnWidth = 10.43
            .Columns("I:I").ColumnWidth = 8.43
            .Columns("j:j").ColumnWidth = 14.43
            .Rows("1:3").Select()
            .Selection.RowHeight = 36
            .Rows("4:4").Select()
            .Selection.RowHeight = 30
            .Rows("5:5").Select()
            .Selection.RowHeight = 8.25
            .Rows("6:6").Select()
            .Selection.RowHeight = 30.75
            .Rows("7:29").Select()
            .Selection.RowHeight = 26.25
            .ActiveSheet.PageSetup.CenterHeader = "&G"
            .ActiveSheet.PageSetup.Orientation = xlLandscape
            .ActiveSheet.PageSetup.Zoom = 71
            .ActiveSheet.PageSetup.PrintArea = "$A$1:$j$29"
            .ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp
            .ActiveSheet.PageSetup.Orientation = xlLandscape
            .ActiveSheet.CenterHorizontally = True
            ' Keeps the title and column headers in rows 1 to 6 and empties the data, totals and
            ' summary area.
            .Range("A7:j29").Select()
            .Selection.ClearContents()
            ' FINE means the list is done and only the summary is left. It is written on this
            ' fresh sheet starting from rigaExcel 7, which passes the room test.
            If stato = "FINE" Then
                rigaExcel = 7
                GoTo Riepilogo
            End If
            ' An empty state means members remain, and the row loop continues on this sheet from
            ' indice.
            If stato = "" Then
                GoTo NuovaPagina
            End If
Chiusura:
            If stato = "STOP" Then
                ' Sheets after the last used page are deleted up to Foglio54. Names that do not
                ' exist raise errors, which are skipped, and DisplayAlerts off stops Excel asking
                ' for confirmation.
                primoDaEliminare = pagina + 1
                For foglioDaEliminare = primoDaEliminare To 54
                    xlApp.DisplayAlerts = False
                    .Sheets("Foglio" & foglioDaEliminare).Select()
                    .ActiveWindow.SelectedSheets.Delete()
                Next
            End If
            ' evento is the text of Azione before its first hyphen, so "ABC-XYZ" gives "ABC".
            ' Without a hyphen, Left receives -1 and the error is skipped, which leaves evento
            ' unchanged.
            evento = Left(Azione, InStr(Azione, "-") - 1)
            xlApp.DisplayAlerts = False
            ChDir(CartellaElab)
            ChDir(CartellaElab)
            ' Takes the workbook name up to its first dot, so ElencoSoci.xls gives ElencoSoci and
            ' the copy is saved as ElencoSoci-ABC.
            nomeLibro = Left(xlApp.ActiveWorkbook.Name, InStr(xlApp.ActiveWorkbook.Name, ".") - 1)
            ' CartellaElab is joined directly to the file name, so it has to end with a path
            ' separator for the file to land inside that folder.
            xlApp.ActiveWorkbook.SaveAs(FileName:=CartellaElab & nomeLibro & "-" & evento)
            partiAzione = Split(Azione, "-")
            FilePdf = CartellaElab & evento & ".pdf"
            xlApp.DisplayAlerts = False
            ' The PDF is always written, whatever the answer below, and it is not opened at this
            ' point.
            xlApp.ActiveWorkbook.ExportAsFixedFormat(Type:=xlTypePDF, FileName:=FilePdf, Quality:=xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas:=False, OpenAfterPublish:=False)
            ' Cancel prints nothing and only closes Excel.
            risposta = MsgBox(" Se Continui verrà stampato in pagine diverse... " & vbCr & " altrimenti lo puoi stampare dal modulo PDF " & vbCr & vbCr & " SI per stampare EXCEL --  NO per stampare PDI " & vbCr & " ANNULLA per chiusere senza stampe ", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Information)
            ' Yes prints each sheet from Foglio1 to the last page one at a time, one copy each.
            If risposta = MsgBoxResult.Yes Then
                xlApp.DisplayAlerts = False
                ChDir(Cartella)
                For foglioStampa = 1 To pagina
                    .Sheets("Foglio" & foglioStampa).Select()
                    xlApp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
                Next
            End If
            If risposta = MsgBoxResult.No Then
                ' No writes the same PDF again, this time opening it after publishing.
                xlApp.ActiveWorkbook.ExportAsFixedFormat(Type:=xlTypePDF, FileName:=FilePdf, Quality:=xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas:=False, OpenAfterPublish:=True)
                xlApp.Application.Goto(Reference:="pdf")
            End If
        End With
        ' Closes the workbook and ends the Excel process started at the top, whatever answer was
        ' given.
        xlApp.Workbooks(DestFile).Close()
        xlApp.Quit()

    End Sub
End Module
