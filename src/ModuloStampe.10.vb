' Fills and prints a two-copy receipt for the money returned or the penalty charged when a
' member's booking is revoked or cancelled. stampa_RicevRevoca first builds all the text in five
' string arrays indexed by worksheet row, one array per target column, filling rows 2 to 23 and
' repeating the same content 28 rows lower at 30 to 51. It reads the amounts SommRestituita,
' PenaleAddebito and SommPagata, Azione, the centre details and fields of the Contr_Soci form, all
' of which must be set before the call. It then opens the Ricevuta.xls template in Excel, places
' the logos, writes every non-empty entry into its cell, exports the workbook to PDF and prints
' one copy.
Partial Module ModuloStampe
    Public Sub stampa_RicevRevoca()
        Dim NC(60) As String
        Dim NVC(60) As String
        Dim NNC(60) As String
        Dim VC(60) As String
        Dim VC2(60) As String
        ' These are declared without a type, so they are Object and every Excel call made through
        ' them is late-bound on the instance returned by CreateObject.
        Dim numero, app, foglio
        Dim i, i1, i4
        'svuoto le celle'
        For i = 2 To 53
            NC(i) = ""
            NVC(i) = ""
            NNC(i) = ""
            VC(i) = ""
            VC2(i) = ""
        Next i
        NC(2) = NomeCentro
        NVC(30) = NomeCentro
        NC(4) = Via_Ce
        NVC(32) = Via_Ce
        NVC(5) = "Email : " & email_Ce
        NVC(33) = "Email : " & email_Ce

        ' With Azione "ANNULLA" the receipt number comes from TextBox45, otherwise from TextBox30,
        ' and the same choice is used again for the PDF name.
        VC(6) = " Ricevuta N° " & IIf(Azione = "ANNULLA", Contr_Soci.TextBox45.Text, Contr_Soci.TextBox30.Text)
        VC(34) = " Ricevuta N° " & IIf(Azione = "ANNULLA", Contr_Soci.TextBox45.Text, Contr_Soci.TextBox30.Text)
        '
        '*******************************************
        '
        NC(9) = "     IO Sottoscritto/a  " & Trim(Contr_Soci.TextBox1.Text) & "  -  tessera n° : " & Contr_Soci.TextBox7.Text & "/" & Contr_Soci.TextBox35.Text
        'lascio la riga in bianco'
        '
        If Val(SommRestituita) > 0 Then
            ' The three Val(SommRestituita) tests are mutually exclusive, so exactly one of them
            ' writes rows 12 and 13, and rows 40 and 41 for the second copy.
            NC(12) = "    Ricevo in data odierna, dal " & NomeCentro & " - la somma di € " & SommRestituita
            If Val(PenaleAddebito) > 0 Then
                NC(13) = " - Come rimborso della quota pagata detratta Penale per REVOCA, per la prenotazione all 'attività :"
            Else
                If Azione = "ANNULLA" Then NC(13) = " - Come rimborso della quota pagata, per ANNULLAMENTO della prenotazione all 'attività :" Else NC(13) = " - Come rimborso della quota pagata, per REVOCA, per la prenotazione all 'attività :"
            End If
        End If
        '
        If Val(SommRestituita) = 0 Then
            ' When nothing is returned, the sentence shows the penalty amount instead of the
            ' refund.
            NC(12) = "    Rimborzo in data odierna, il " & NomeCentro & " - la somma di € " & PenaleAddebito
            If Val(PenaleAddebito) > 0 Then
                NC(13) = " - Come Penale per REVOCA, per la prenotazione all 'attività :"
            Else : NC(13) = " per la prenotazione all 'attività :"
            End If
        End If
        '
        If Val(SommRestituita) < 0 Then
            ' A negative amount means the member owes the difference, and the code assumes the
            ' minus sign is the first character: "-15" has length 3, so Right(...,2) gives "15".
            i1 = Len(SommRestituita)
            Dim DifferenzaDaVersare As String
            DifferenzaDaVersare = Microsoft.VisualBasic.Right(SommRestituita, i1 - 1)
            DifferenzaDaVersare = Format(DifferenzaDaVersare, "##,##0.00")
            NC(12) = "    Rimborzo in data odierna, il " & NomeCentro & " - la somma di € " & DifferenzaDaVersare
            If Val(PenaleAddebito) > 0 Then
                NC(13) = " - Come Penale per REVOCA, per la prenotazione all 'attività :"
            Else : NC(13) = " per la prenotazione all 'attività :"
            End If
        End If
        '
        NC(14) = "         " & Trim(evento)
        '
        NC(16) = "CONTEGGI: "
        NVC(16) = "Somma Pagata       "
        VC(16) = Format(CSng(SommPagata), "##,##0.00")
        NVC(17) = "Penale Addebitata  "
        VC(17) = Format(CSng(PenaleAddebito), "##,##0.00")
        NNC(18) = "                  ______________________"
        ' In a single-line If, both statements after Then are conditional, so neither the label
        ' nor the value is written unless the refund is positive.
        If Val(SommRestituita) > 0 Then NVC(19) = " SOMMA RESTITUITA  " : VC(19) = Format(CSng(SommRestituita), "##,##0.00")
        If Val(SommRestituita) < 0 Then
            ' The minus sign is stripped the same way as above, so the difference is printed as a
            ' positive amount under its own label.
            NVC(19) = " DIFFERENZA DA VERSARE  " : i4 = Len(SommRestituita) : VC(19) = Format(CSng(Microsoft.VisualBasic.Right(SommRestituita, i4 - 1)), "##,##0.00")
        Else
            ' Also runs when the refund is zero, so H19 shows 0,00 even though no label is written in
            ' E19.
            VC(19) = Format(CSng(SommRestituita), "##,##0.00")
        End If
        ' From here the first copy's text is repeated 28 rows lower (9→37, 12→40, 16→44 and so on)
        ' to make the second copy on the same sheet.
        NC(37) = "    IO Sottoscritto/a  " & Trim(Contr_Soci.TextBox1.Text) & "  -  tessera n° : " & Contr_Soci.TextBox7.Text & "/" & Contr_Soci.TextBox35.Text
        If Val(SommRestituita) > 0 Then
            NC(40) = "    Ricevo in data odierna, dal " & NomeCentro & " - la somma di € " & SommRestituita
            If Val(PenaleAddebito) > 0 Then
                NC(41) = " - Come rimborso della quota pagata detratta Penale per REVOCA, per la prenotazione all 'attività :"
            Else
                If Azione = "ANNULLA" Then NC(41) = " - Come rimborso della quota pagata, per ANNULLAMENTO della prenotazione all 'attività :" Else NC(41) = " - Come rimborso della quota pagata, per REVOCA, per la prenotazione all 'attività :"
            End If
        End If
        '
        If Val(SommRestituita) = 0 Then
            NC(40) = "    Rimborzo in data odierna, il " & NomeCentro & " - la somma di € " & PenaleAddebito
            If Val(PenaleAddebito) > 0 Then
                NC(41) = " - Come Penale per REVOCA, per la prenotazione all 'attività :"
            Else : NC(41) = " per la prenotazione all 'attività :"
            End If
        End If
        '
        If Val(SommRestituita) < 0 Then
            i1 = Len(SommRestituita)
            Dim DifferenzaDaVersare As String
            DifferenzaDaVersare = Microsoft.VisualBasic.Right(SommRestituita, i1 - 1)
            DifferenzaDaVersare = Format(DifferenzaDaVersare, "##,##0.00")
            NC(40) = "    Rimborzo in data odierna, il " & NomeCentro & " - la somma di € " & DifferenzaDaVersare
            If Val(PenaleAddebito) > 0 Then
                NC(41) = " - Come Penale per REVOCA, per la prenotazione all 'attività :"
            Else : NC(41) = " per la prenotazione all 'attività :"
            End If
        End If
        NC(42) = "         " & Trim(evento)
        '
        NC(44) = "CONTEGGI: "
        NVC(44) = "Somma Pagata       "
        VC(44) = Format(CSng(SommPagata), "##,##0.00")
        NVC(45) = "Penale Addebitata  "
        VC(45) = Format(CSng(PenaleAddebito), "##,##0.00")
        NNC(46) = "                  ______________________"
        If Val(SommRestituita) > 0 Then NVC(47) = " SOMMA RESTITUITA  " : VC(47) = Format(CSng(SommRestituita), "##,##0.00")
        If Val(SommRestituita) < 0 Then
            NVC(47) = " DIFFERENZA DA VERSARE  " : i4 = Len(SommRestituita) : VC(47) = Format(CSng(Microsoft.VisualBasic.Right(SommRestituita, i4 - 1)), "##,##0.00")
        Else
            VC(47) = Format(CSng(SommRestituita), "##,##0.00")
        End If

        ' TextBox22 supplies the date text printed after the centre's city.
        NC(21) = Citta_Ce & " Li " & Contr_Soci.TextBox22.Text
        NC(49) = Citta_Ce & " Li " & Contr_Soci.TextBox22.Text
        '
        VC2(21) = "     FIRMA SOCIO"
        VC2(49) = "     FIRMA SOCIO"

        VC2(23) = "______________________"
        VC2(51) = "______________________"
        '
        FilePdf = CartellaElab & " Rimborso per Revoca " & Contr_Soci.TextBox1.Text & " - " & IIf(Azione = "ANNULLA", Contr_Soci.TextBox45.Text, Contr_Soci.TextBox30.Text)
        '
        DestFile = cartelstamp & "\" & "Ricevuta" & ".xls"
        ' From this point any failing Excel call is skipped and the next line runs, so the routine
        ' does not raise an error even when the template cannot be opened.
        On Error Resume Next
        'Open Excel.
        app = CreateObject("Excel.Application")
        numero = app.Workbooks.Open(DestFile)
        foglio = numero.Worksheets("foglio1")

        app.Visible = True
        app.ActiveSheet.Pictures.Insert(cartelloghi & "\logo.jpg")
        ' Each inserted logo is the last item in Pictures, so Count selects it; this one sits 50
        ' points above row 35 for the second copy, the next one above row 1.
        app.ActiveSheet.Pictures(app.ActiveSheet.Pictures.Count).Top = app.Range("b" & 35).Top - 50
        app.ActiveSheet.Pictures.Insert(cartelloghi & "\logo.jpg")
        app.ActiveSheet.Pictures(app.ActiveSheet.Pictures.Count).Top = app.Range("b" & 1).Top - 50
        ' Left, Height and Width are set on the whole Pictures collection, so both logos get the
        ' same horizontal position and size.
        app.ActiveSheet.Pictures.Left = app.Range("b" & 3).Left - 20
        app.ActiveSheet.Pictures.Height = app.Range("b" & 4).Height - 20
        app.ActiveSheet.Pictures.Width = app.Range("b" & 5).Width + 50


        '*****
        '        avvio il For/Next'
        app.Rows("26:28").Select()
        ' Rows 26 to 28 and row 53 are shrunk to 4.5 points as narrow spacers around the two
        ' copies.
        app.Selection.RowHeight = 4.5
        app.Rows("53:53").Select()
        app.Selection.RowHeight = 4.5
        For i = 2 To 53

            If NC(i) <> "" Then
                app.Cells(i, 2).Select()
                ' Rows 9 and 37 hold the member line of each copy; any text written in column B at
                ' the listed rows gets size 14 bold.
                If Val(i) = 15 Or Val(i) = 43 Or Val(i) = 20 Or Val(i) = 47 Or Val(i) = 9 Or Val(i) = 37 Then
                    app.Selection.Font.Size = 14
                    app.Selection.Font.Bold = True
                End If
                app.ActiveCell.FormulaR1C1 = NC(i)
            End If
            ' Arrays map to columns: NC to B, NVC to E, NNC to F, VC to H and VC2 to I, where
            ' signature text is also made size 14 bold.
            If NVC(i) <> "" Then
                app.Cells(i, 5).Select()
                app.ActiveCell.FormulaR1C1 = NVC(i)
            End If
            If NNC(i) <> "" Then
                app.Cells(i, 6).Select()
                app.ActiveCell.FormulaR1C1 = NNC(i)
            End If
            If VC2(i) <> "" Then
                app.Cells(i, 9).Select()
                app.Selection.Font.Size = 14
                app.Selection.Font.Bold = True
                app.ActiveCell.FormulaR1C1 = VC2(i)
            End If
            If VC(i) <> "" Then
                app.Cells(i, 8).Select()
                app.ActiveCell.FormulaR1C1 = VC(i)
            End If
        Next i

        ' With alerts off, Excel shows no prompts during the export and the final close.
        app.DisplayAlerts = False
        ChDir(Cartella)
        ' The PDF is written next to FilePdf with a .pdf extension and opened in the default
        ' viewer after publishing.
        app.ActiveWorkbook.ExportAsFixedFormat(
                       Type:=xlTypePDF,
                       FileName:=FilePdf & ".pdf",
                       Quality:=xlQualityStandard,
                       IncludeDocProperties:=True,
                       IgnorePrintAreas:=False,
                       OpenAfterPublish:=True)
        ' Goto moves the selection to the range named "pdf" in the template before printing.
        app.Application.Goto(Reference:="pdf")

        ' Stampo 1 copia 
        app.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        '
        app.Workbooks(DestFile).Close() : app.Quit()
    End Sub
    '
End Module
