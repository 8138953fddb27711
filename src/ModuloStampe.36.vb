' Stampa_elenco_mese prints a member list from a form as pages of an Excel sheet. It first loads
' parallel arrays indexed from 1: iv, ilv and cv per entry, plus IVD for sheet columns 3 to 11. It
' fills them from one IscrittiAttiv list box chosen by Ritorno, or from ListaFreg.ListBox1 when
' provenienza is not "ATTIVITA". It then opens ElencoSoci.xls and writes a title in B4 and column
' headers in row 6, whose layout depends on the checked IscrittiAttiv radio button. Rows 7 to 28
' are filled page by page, with each full page printed and cleared; the last page is printed at
' label 4, sometimes with a settlement summary, and Excel then quits.
Partial Module ModuloStampe
    ''' <summary>
    ''' Besides its locals, it reads provenienza, Ritorno, solopag, cartelstamp, cartelloghi and
    ''' Cartella, and assigns Colon, at, DestFile, Azione, LogStamp and the cli fields, which keep
    ''' their last values after it returns.
    ''' </summary>
    Public Sub Stampa_elenco_mese()
        Dim tag, estr As Object
        Dim indr As Integer
        Dim I As Object
        Dim ncentro, nCallpha, nCsinistra, nverticale, nCdestra As Object
        ' totcol holds running totals for sheet columns 3 to 10. It is reset only when a header
        ' layout is written, so the totals keep adding up from one page to the next.
        Dim OBJ(15), OBJ1(15), OBJ2(15), OBJ5(15), OBJ4(15), totcol(15) As Object
        ' Entries are stored from index 1 upward, so at most 100 entries fit; IVD adds a second
        ' index that matches the sheet column, from 3 to 11.
        Dim iv(100) As Object
        Dim ilv(100) As Object
        Dim cv(100) As Object
        Dim IVD(100, 12) As Object
        Dim importo, valore, DEBITO, riga, corre, stringa, CREDITO, dato, tag4, pagina As Object
        Dim Riga_Socio, totale, PALESTRA, MontanteDareTotale, MontanteTot, ImportoTot, PISCINA As Object
        Dim BALLO, residuo, GINNASTICA, quotaresidua As Object
        Dim oifoglio, libro, Colind, oexcel As Object
        Dim Comando As OleDb.OleDbCommand

        ' CREDITO stays 0 throughout and is used only in the last two summary rows.
        CREDITO = 0
        DEBITO = 0
        corre = 0
        ' Colon is not local, so it must be reset to 4 here before the label lookup loop counts it
        ' up to 11.
        Colon = 4
        ' riga is the 1-based array index; the matching list box item is riga - 1.
        riga = 1
        MontanteDareTotale = 0
        MontanteTot = 0
        If provenienza = "ATTIVITA" Then
            If Ritorno = "ATTIVITA1" Then
                tag = " PISCINA "
                at = 1
                ' The count is taken from the two characters at positions 9 and 10 of the label
                ' text, so it can be at most 99; shorter or non-numeric text gives 0.
                indr = Val(Mid(IscrittiAttiv.Label4.Text, 9, 2))
                ' The test comes after the body, so the first item is read even when the count is
                ' 0.
                Do
11:
                    dato = IscrittiAttiv.ListBox1.Items(riga - 1)
                    ' Each item is split on "-". For "A - B - SI", iv gets "A", ilv gets "B", and
                    ' the third part marks that a contribution is added.
                    stringa = Split(dato, "-")
                    tag4 = UBound(stringa)
                    iv(riga) = Trim(stringa(0))
                    ilv(riga) = Trim(stringa(1))
                    ' tag4 is the highest index after the split, so tag4 > 1 means there is a
                    ' third part to test.
                    If tag4 > 1 Then
                        If Trim(stringa(2)) = "SI" Then
                            ' cv(riga) starts empty, so after one addition it equals ContrCent(1)
                            ' for this activity.
                            valore = ContrCent(at)
                            cv(riga) = cv(riga) + valore
                        End If
                    End If
                    riga = riga + 1
                Loop While riga <= indr
            End If
            If Ritorno = "ATTIVITA2" Then
                tag = " PALESTRA "
                ' This is the same parse as above, using ListBox2, the count in Label5, and
                ' ContrCent(2).
                at = 2
                indr = Val(Mid(IscrittiAttiv.Label5.Text, 9, 2))
                Do
12:
                    dato = IscrittiAttiv.ListBox2.Items(riga - 1)
                    stringa = Split(dato, "-")
                    tag4 = UBound(stringa)
                    iv(riga) = Trim(stringa(0))
                    ilv(riga) = Trim(stringa(1))
                    If tag4 > 1 Then
                        If Trim(stringa(2)) = "SI" Then
                            valore = ContrCent(at)
                            cv(riga) = cv(riga) + valore
                        End If
                    End If
                    riga = riga + 1
                Loop While riga <= indr
            End If
            If Ritorno = "ATTIVITA3" Then
                ' ATTIVITA3 to ATTIVITA5 add ContrAttiv instead of an indexed ContrCent, and they
                ' leave at unchanged.
                tag = " BALLO "
                indr = Val(Mid(IscrittiAttiv.Label6.Text, 9, 2))
                Do
13:
                    dato = IscrittiAttiv.ListBox3.Items(riga - 1)
                    stringa = Split(dato, "-")
                    tag4 = UBound(stringa)
                    iv(riga) = Trim(stringa(0))
                    ilv(riga) = Trim(stringa(1))
                    If tag4 > 1 Then
                        If Trim(stringa(2)) = "SI" Then
                            valore = ContrAttiv
                            cv(riga) = cv(riga) + valore
                        End If
                    End If
                    riga = riga + 1
                Loop While riga <= indr
            End If
            If Ritorno = "ATTIVITA4" Then
                tag = " GINNASTICA "
                indr = Val(Mid(IscrittiAttiv.Label8.Text, 9, 2))
                Do
14:
                    dato = IscrittiAttiv.ListBox4.Items(riga - 1)
                    stringa = Split(dato, "-")
                    tag4 = UBound(stringa)
                    iv(riga) = Trim(stringa(0))
                    ilv(riga) = Trim(stringa(1))
                    If tag4 > 1 Then
                        If Trim(stringa(2)) = "SI" Then
                            valore = ContrAttiv
                            cv(riga) = cv(riga) + valore
                        End If
                    End If
                    riga = riga + 1
                Loop While riga <= indr
            End If
            If Ritorno = "ATTIVITA5" Then
                tag = " BALLI GRUPPO "
                ' ATTIVITA5 reads its count from Label10 and its items from ListBox5. Because it
                ' is missing from the list at the end of the page loop, it can later reach the
                ' settlement summary.
                indr = Val(Mid(IscrittiAttiv.Label10.Text, 9, 2))
                Do
                    dato = IscrittiAttiv.ListBox5.Items(riga - 1)
                    stringa = Split(dato, "-")
                    tag4 = UBound(stringa)
                    iv(riga) = Trim(stringa(0))
                    ilv(riga) = Trim(stringa(1))
                    If tag4 > 1 Then
                        If Trim(stringa(2)) = "SI" Then
                            valore = ContrAttiv
                            cv(riga) = cv(riga) + valore
                        End If
                    End If
                    riga = riga + 1
                Loop While riga <= indr
            End If

        Else
            ' Here the count is the whole label text passed through Val, so there is no two-digit
            ' limit; only the array bounds limit it.
            indr = Val(ListaFreg.Label2.Text)
            Do
1:
                dato = ListaFreg.ListBox1.Items(riga - 1)
                ' Fields are separated by "|". Field 0 is the name, field 1 is the contribution
                ' converted with CDbl, and fields 3 to 11 go to IVD; field 2 is not read.
                stringa = Split(dato, "|")
                tag4 = UBound(stringa)
                iv(riga) = Trim(stringa(0))
                cv(riga) = CDbl(stringa(1))
                ' Each entry needs at least 12 fields, and no error handler is active yet, so an
                ' error here goes to the caller.
                For I = 3 To 11
                    IVD(riga, I) = stringa(I)
                Next
                riga = riga + 1
            Loop While riga <= indr

            If solopag = "SI" Then
            End If

            Do
2:
                ' Because + binds tighter than &, the name is built from the sum. Colon = 4 gives
                ' label13, label22, label32, label57 and label66, and Colon = 11 gives label20,
                ' label29, label39, label64 and label73, the same labels the summary reads
                ' directly.
                OBJ(Colon) = ListaFreg.Controls("label" & Colon + 9)
                OBJ1(Colon) = ListaFreg.Controls("label" & Colon + 18)
                OBJ2(Colon) = ListaFreg.Controls("label" & Colon + 28)
                OBJ5(Colon) = ListaFreg.Controls("label" & Colon + 53)
                OBJ4(Colon) = ListaFreg.Controls("label" & Colon + 62)
                Colon = Colon + 1
            Loop While Colon <= 11
        End If

3:
        ' The template workbook is opened from the print folder and is never saved under a new
        ' name.
        DestFile = cartelstamp & "\ElencoSoci.xls"
        ' From here on, each runtime error is skipped and execution goes on with the next
        ' statement. So a failed Excel call leaves the sheet unchanged instead of stopping the
        ' routine.
        On Error Resume Next
        ' Excel is driven by late binding, so the member names below are checked only at run time.
        oexcel = CreateObject("Excel.Application")
        libro = oexcel.Workbooks.Open(DestFile)
        oexcel.Visible = True
        oifoglio = libro.Worksheets("Foglio1")
        pagina = 1
        ' Colind is used as a sheet row number; row 6 holds the column headers.
        Colind = 6

        ' The ListaFreg caption becomes the first part of the page title.
        Azione = ListaFreg.Text
        With oexcel
            LogStamp = cartelloghi & "\LogoStampa.jpg"

            With .ActiveSheet.PageSetup
                ' "&G" places a picture in the centre header; the picture file is set a few lines
                ' below through CenterHeaderPicture.
                .CenterHeader = "&G"
                .CenterHorizontally = True
                .Orientation = nverticale
                ' Zoom must be off for FitToPagesWide and FitToPagesTall to apply, so each printed
                ' page is scaled to one sheet of paper.
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 1
            End With

            .ActiveSheet.PageSetup.CenterHeaderPicture.FileName = LogStamp

            If IscrittiAttiv.RadioButton1.Checked = True Then
                ' Selecting B4:I4 makes B4 the active cell. The title goes into B4, and Merge
                ' keeps that value across the range.
                .Range("B4:I4").Select()
                .Selection.HorizontalAlignment = nCallpha
                .Selection.VerticalAlignment = ncentro
                .Selection.Font.Name = "Calibri"
                .Selection.Font.Size = 18
                ' For ATTIVITA1 on the first page, the title is the caption, " PISCINA ", a run of
                ' spaces and "Pagina 1".
                .ActiveCell.FormulaR1C1 = Azione & tag & "                  Pagina " & pagina
                .Selection.Merge()

                .Cells(Colind, 1).Select()
                .ActiveCell.FormulaR1C1 = "NOMINATIVO"
                .Cells(Colind, 2).Select()
                .ActiveCell.FormulaR1C1 = "CONTRIBUTO"
                .Cells(Colind, 3).Select()
                .ActiveCell.FormulaR1C1 = "OTTOBRE"
                .Cells(Colind, 4).Select()
                .ActiveCell.FormulaR1C1 = "NOVEMBRE"
                .Cells(Colind, 5).Select()
                .ActiveCell.FormulaR1C1 = "DICEMBRE"
                .Cells(Colind, 6).Select()
                .ActiveCell.FormulaR1C1 = "GENNAIO"
                .Cells(Colind, 7).Select()
                .ActiveCell.FormulaR1C1 = "FEBBRAIO"
                .Cells(Colind, 8).Select()
                .ActiveCell.FormulaR1C1 = "MARZO"
                .Cells(Colind, 9).Select()
                .ActiveCell.FormulaR1C1 = "APRILE"
                .Cells(Colind, 10).Select()
                .ActiveCell.FormulaR1C1 = "MAGGIO"
                .Columns("A:A").Select()
                .Selection.ColumnWidth = 31.0
                .Columns("B:J").Select()
                .Selection.VerticalAlignment = nCallpha
                .Selection.HorizontalAlignment = nCallpha
                .Selection.ColumnWidth = 18.0
                .Range("K9").Select()
                .ActiveWindow.ScrollColumn = 1

                ' Data starts in row 7. riga goes back to 1 because the load loop left it at the
                ' count plus one.
                Colind = 7
                riga = 1
                For I = 3 To 10
                    totcol(I) = 0
                Next I
            End If

            ' This is the same title and layout, but with weekday headers in columns 3 to 8.
            If IscrittiAttiv.RadioButton2.Checked = True Then
                .Range("B4:I4").Select()
                .Selection.HorizontalAlignment = nCallpha
                .Selection.VerticalAlignment = ncentro
                .Selection.Font.Name = "Calibri"
                .Selection.Font.Size = 18
                .ActiveCell.FormulaR1C1 = Azione & tag & "                  Pagina " & pagina
                .Selection.Merge()

                .Cells(Colind, 1).Select()
                .ActiveCell.FormulaR1C1 = "NOMINATIVO"
                .Cells(Colind, 2).Select()
                .ActiveCell.FormulaR1C1 = "CONTRIBUTO"
                .Cells(Colind, 3).Select()
                .ActiveCell.FormulaR1C1 = "LUNEDI"
                .Cells(Colind, 4).Select()
                .ActiveCell.FormulaR1C1 = "MARTEDI"
                .Cells(Colind, 5).Select()
                .ActiveCell.FormulaR1C1 = "MERCOLEDI"
                .Cells(Colind, 6).Select()
                .ActiveCell.FormulaR1C1 = "GIOVEDI"
                .Cells(Colind, 7).Select()
                .ActiveCell.FormulaR1C1 = "VENERDI"
                .Cells(Colind, 8).Select()
                .ActiveCell.FormulaR1C1 = "SABATO"
                .Cells(Colind, 9).Select()
                .Columns("A:A").Select()
                .Selection.ColumnWidth = 31.0
                .Columns("B:J").Select()
                .Selection.VerticalAlignment = nCallpha
                .Selection.HorizontalAlignment = nCallpha
                .Selection.ColumnWidth = 18.0
                .Range("K9").Select()
                .ActiveWindow.ScrollColumn = 1

                Colind = 7
                riga = 1
                For I = 3 To 10
                    totcol(I) = 0
                Next I
            End If

            ' This register layout fills columns 1 to 5 from the soci table instead of the arrays.
            If IscrittiAttiv.RadioButton3.Checked = True Then
                .Range("B4:I4").Select()
                .Selection.HorizontalAlignment = nCallpha
                .Selection.VerticalAlignment = ncentro
                .Selection.Font.Name = "Calibri"
                .Selection.Font.Size = 18
                .ActiveCell.FormulaR1C1 = Azione & tag & "                  Pagina " & pagina
                .Selection.Merge()

                .Cells(Colind, 1).Select()
                .ActiveCell.FormulaR1C1 = "N° REG. SOCI"
                .Cells(Colind, 2).Select()
                .ActiveCell.FormulaR1C1 = "COGNOME E NOME"
                .Cells(Colind, 3).Select()
                .ActiveCell.FormulaR1C1 = "VIA DI RESIDENZA"
                .Cells(Colind, 4).Select()
                .ActiveCell.FormulaR1C1 = "COMUNE DI RESIDENZA"
                .Cells(Colind, 5).Select()
                .ActiveCell.FormulaR1C1 = "TELEFONO"
                .Columns("A:A").Select()
                .Selection.ColumnWidth = 31.0
                .Columns("B:J").Select()
                .Selection.VerticalAlignment = nCallpha
                .Selection.HorizontalAlignment = nCallpha
                .Selection.ColumnWidth = 18.0
                .Range("K9").Select()
                .ActiveWindow.ScrollColumn = 1

                Colind = 7
                riga = 1
                For I = 3 To 10
                    totcol(I) = 0
                Next I
            End If

            ' Each pass of the outer loop fills and prints one page.
            Do
                Do
                    If IscrittiAttiv.RadioButton3.Checked = True Then
                        ' Closing first means the Open below also works when the connection was
                        ' left open by an earlier pass.
                        ConnessioneS.Close()
                        Comando = New OleDb.OleDbCommand("SELECT * From soci Where soci.CodiceSocio=?")
                        ' OleDb parameters are matched by position, so the "?" name only has to be
                        ' present; the value is the code taken from ilv.
                        Comando.Parameters.AddWithValue("?", Trim(ilv(riga)))
                        ConnessioneS.Open()
                        '**** attribuisce la connessione al db
                        Comando.Connection = ConnessioneS
                        Riga_Socio = Comando.ExecuteReader()
                        '************ ciclo read riga per riga
                        Do While Riga_Socio.Read()
                            numcli = Riga_Socio("CodiceSocio")
                            nomecli = Riga_Socio("NomeSocio")
                            viacli = Riga_Socio("ViaSocio")
                            capcli = Riga_Socio("CapSocio")
                            cittacli = Riga_Socio("CittaSocio")
                            telecli = Riga_Socio("TelefonoSocio")
                            ' Only one zero is added, so "12" becomes "012" and "123" becomes
                            ' "0123".
                            If Len(numcli) < 4 Then numcli = "0" & numcli

                            .Cells(Colind, 1).Select()
                            ' The leading apostrophe makes Excel keep the value as text, so
                            ' leading zeros and phone digits are not turned into numbers.
                            .ActiveCell.FormulaR1C1 = "'" & numcli
                            .Cells(Colind, 2).Select()
                            .ActiveCell.FormulaR1C1 = nomecli
                            .Cells(Colind, 3).Select()
                            .ActiveCell.FormulaR1C1 = viacli
                            .Cells(Colind, 4).Select()
                            .ActiveCell.FormulaR1C1 = cittacli
                            .Cells(Colind, 5).Select()
                            .ActiveCell.FormulaR1C1 = "'" & telecli
                            ' These widths replace the 31 and 18 set with the header and are
                            ' applied again for every member written.
                            .Columns("A:A").ColumnWidth = 8.43
                            .Columns("B:B").ColumnWidth = 30.29
                            .Columns("C:C").ColumnWidth = 26.71
                            .Columns("D:D").ColumnWidth = 26.71
                            .Columns("E:E").ColumnWidth = 11.29
                            .Columns("F:F").ColumnWidth = 11
                            .Columns("G:G").ColumnWidth = 11
                            .Columns("H:H").ColumnWidth = 11
                            .Columns("I:I").ColumnWidth = 11
                            .Columns("j:j").ColumnWidth = 11
                            ' The jump leaves the reader loop after the first matching row and
                            ' skips the Close below. The connection is closed again at the start
                            ' of the next pass instead.
                            GoTo avanti
                        Loop
                        ' When no member matches, the code falls through and writes the array row
                        ' below, even in the register layout.
                        ConnessioneS.Close()
                    End If

                    .Cells(Colind, 1).Select()
                    .ActiveCell.FormulaR1C1 = iv(riga)
                    .Selection.HorizontalAlignment = nCsinistra
                    .Selection.VerticalAlignment = nCallpha
                    .Cells(Colind, 2).Select()
                    importo = cv(riga)
                    ' An empty or non-numeric contribution is shown as 0 rather than left blank.
                    If Val(importo) = 0 Then
                        importo = 0
                    End If
                    importo = Format(importo, "##,##0.00")
                    .ActiveCell.FormulaR1C1 = importo

                    ' The formatted text is read back with CDbl under the same regional settings.
                    ' For example, 1234.5 is written as "1,234.50" and added as 1234.5.
                    MontanteDareTotale = MontanteDareTotale + CDbl(importo)

                    For I = 3 To 10
                        .Cells(Colind, I).Select()
                        .HorizontalAlignment = nCallpha
                        .VerticalAlignment = nCallpha
                        valore = IVD(riga, I)
                        ' Zero values become a blank cell. Positive values are formatted with two
                        ' decimals, and negative values are written as stored.
                        If Val(valore) = 0 Then valore = " "
                        If Val(valore) > 0 Then
                            valore = Format(valore, "##,##0.00")
                        End If
                        .ActiveCell.FormulaR1C1 = valore
                        MontanteTot = Val(MontanteTot) + Val(valore)
                        ' The column total adds the raw IVD value, not the formatted text written
                        ' to the cell.
                        totcol(I) = totcol(I) + IVD(riga, I)
                    Next
avanti:
                    ' Both paths meet here: the register row and the array row each use up one
                    ' sheet row and one entry.
                    Colind = Colind + 1
                    riga = riga + 1
                    ' The end test comes before the page-full test, so a list that ends exactly on
                    ' row 28 finishes with "FINE" and no empty page is printed.
                    If riga > indr Then
                        estr = "FINE"
                        Exit Do
                    End If
                    ' Rows 7 to 28 give 22 entries per page; row 29 is kept for totals.
                    If Colind > 28 Then Exit Do
                Loop While riga <= indr

                If IscrittiAttiv.RadioButton3.Checked = True Then
                Else
                    ' Row 29 shows totals from the first entry up to the current page, because
                    ' MontanteDareTotale and totcol are not reset between pages.
                    .Cells(29, 1).Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = " TOTALI "
                    totale = MontanteDareTotale
                    totale = Format(totale, "##,##0.00")
                    .Cells(29, 2).Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = totale

                    For I = 3 To 10
                        ImportoTot = totcol(I)
                        ImportoTot = Format(ImportoTot, "##,##0.00")
                        .Cells(29, I).Select()
                        .Selection.Font.Size = 14
                        .Selection.Font.Bold = True
                        .ActiveCell.FormulaR1C1 = ImportoTot
                    Next
                End If

                ' After the inner loop, riga is the next unprinted entry; adding 1 lets the test
                ' below pass only while entries remain. With 30 entries, page 1 leaves riga at 23,
                ' which becomes 24, and 24 is not more than 31.
                riga = riga + 1
                If riga <= indr + 1 Then
                    oexcel.DisplayAlerts = False
                    ChDir(Cartella)
                    ' Only intermediate pages are printed here; the last page is printed at label
                    ' 4.
                    oexcel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
                    .Range("A7:j29").Select()
                    ' Clearing A7:J29 removes data and totals but keeps the header row 6 and the
                    ' title row.
                    .Selection.ClearContents()

                    pagina = pagina + 1
                    Colind = 7
                    ' This undoes the extra increment, so the next page starts with the entry that
                    ' did not fit.
                    riga = riga - 1
                    .Range("B4:I4").Select()
                    .Selection.HorizontalAlignment = nCallpha
                    .Selection.VerticalAlignment = ncentro
                    .Selection.Font.Name = "Calibri"
                    .Selection.Font.Size = 18
                    .ActiveCell.FormulaR1C1 = Azione & tag & "                  Pagina " & pagina
                    .Selection.Merge()
                    If estr = "" Then
                        ' estr is still unset while entries remain, so the outer loop goes on to
                        ' the next page.
                        Continue Do
                    ElseIf estr = "FINE" Then
                        Exit Do
                    End If
                End If
                ' For ATTIVITA1 to ATTIVITA4, the settlement summary is skipped and the last page
                ' is printed straight away.
                If Ritorno = "ATTIVITA1" Or Ritorno = "ATTIVITA2" Or Ritorno = "ATTIVITA3" Or Ritorno = "ATTIVITA4" Then GoTo 4
                Exit Do
            Loop

            If IscrittiAttiv.RadioButton3.Checked = True Then
            Else
                ' The settlement summary goes in F20:J26 of the last page and is written only
                ' when the members end above row 20 (Colind below 21); otherwise the last page
                ' prints without it.
                If Colind < 21 Then
                    .Range("f20:H20").Select()
                    .Selection.VerticalAlignment = nCallpha
                    .Selection.MergeCells = True
                    .Cells(20, 6).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = " IMPORTO VERSATO DAI SOCI "
                    ' The summary values come from ListaFreg labels, and each label's text is
                    ' formatted with two decimals before it is written in column J.
                    PISCINA = ListaFreg.Label20.Text
                    PISCINA = Format(PISCINA, "##,##0.00")
                    .Cells(20, 10).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = PISCINA

                    .Range("f21:H21").Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .Selection.VerticalAlignment = nCallpha
                    .Selection.MergeCells = True
                    .Cells(21, 6).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = " IMPORTO A CARICO DEL CENTRO "
                    PALESTRA = ListaFreg.Label29.Text
                    PALESTRA = Format(PALESTRA, "##,##0.00")
                    .Cells(21, 10).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = PALESTRA

                    .Range("f22:H22").Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .Selection.VerticalAlignment = nCallpha
                    .Selection.MergeCells = True
                    .Cells(22, 6).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = " QUOTA DA VERSARE "
                    BALLO = ListaFreg.Label39.Text
                    BALLO = Format(BALLO, "##,##0.00")
                    .Cells(22, 10).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = BALLO

                    .Range("f23:H23").Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .Selection.VerticalAlignment = nCallpha
                    .Selection.MergeCells = True
                    .Cells(23, 6).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = " QUOTA VERSATA "
                    GINNASTICA = ListaFreg.Label64.Text
                    GINNASTICA = Format(GINNASTICA, "##,##0.00")
                    .Cells(23, 10).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = GINNASTICA

                    .Range("f24:H24").Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .Selection.VerticalAlignment = nCallpha
                    .Selection.MergeCells = True
                    .Cells(24, 6).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = " RESIDUO DA VERSARE "
                    ' The residue is written as the raw label text, while quotaresidua keeps a
                    ' formatted copy that is not written.
                    residuo = ListaFreg.Label73.Text
                    quotaresidua = residuo
                    quotaresidua = Format(quotaresidua, "##,##0.00")
                    .Cells(24, 10).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = residuo

                    .Range("f25:H25").Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .Selection.VerticalAlignment = nCallpha
                    .Selection.MergeCells = True
                    .Cells(25, 6).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = " IMPORTO A CREDITO/DEBITO "
                    ' The sum is taken before CREDITO becomes text. The label string is converted
                    ' to a number and 0 is added, so a residue of "150" gives 150 and later
                    ' "150.00".
                    corre = residuo + CREDITO
                    CREDITO = Format(CREDITO, "##,##0.00")
                    .Cells(25, 10).Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = CREDITO

                    .Range("f26:H26").Select()
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .Selection.VerticalAlignment = nCallpha
                    .Selection.MergeCells = True
                    .Cells(26, 6).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = " IMPORTO RESIDUO "
                    corre = Format(corre, "##,##0.00")
                    .Cells(26, 10).Select()
                    .Selection.HorizontalAlignment = nCdestra
                    .Selection.Font.Size = 14
                    .Selection.Font.Bold = True
                    .ActiveCell.FormulaR1C1 = corre
                    estr = "STOP"
                End If
            End If

4:
            ' Turning alerts off keeps Excel from stopping with prompts while the final page
            ' prints and the workbook closes.
            oexcel.DisplayAlerts = False
            ChDir(Cartella)
            oexcel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        End With

        ' The workbook is closed and the Excel instance started above is shut down, so no Excel
        ' process stays open after printing.
        oexcel.Workbooks(DestFile).Close()
        oexcel.Quit()
    End Sub
End Module
