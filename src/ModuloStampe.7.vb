' Builds a receipt for a paid membership card and prints it through Excel automation. Text is
' first staged in string arrays indexed by sheet row. Two identical copies are filled, at rows
' 2–24 and 30–51, from either the InsNomi or the Tesserament form, chosen by provenienza.
' Ricevuta.xls is then opened from the print folder, the logo is placed twice, every non-empty
' staged value is written to its cell, the selected sheets are printed once and Excel quits.
' Centre details (NomeCentro, Via_Ce, cap_Ce, Citta_Ce, email_Ce, responsabile_Ce) and the folder
' paths come from module-level state.
Partial Module ModuloStampe

    Public Sub Stm_Ricevuta_Tessera()

        Dim riga
        Dim xlsheet
        Dim xlbooks
        Dim i

        Dim ggg
        Dim oggi
        Dim allineamento


        Dim colonnaB(60) As String
        Dim colonnaE(60) As String
        Dim colonnaF(60) As String
        Dim colonnaH(60) As String
        Dim colonnaI(60) As String


        Dim totale
        Dim Schiera
        Dim Riferimento
        Dim oExcel


        ' Rows 2–53 are cleared so unused slots compare equal to "" and are skipped by the write
        ' loop. Row 54 is read but never set, and VB compares an unset string as equal to "", so
        ' it is skipped too.
        For i = 2 To 53

            colonnaB(i) = ""
            colonnaE(i) = ""
            colonnaF(i) = ""
            colonnaH(i) = ""
            colonnaI(i) = ""

        Next
        Schiera = 0
        Riferimento = 0

        totale = 0

        ' Every line of the first copy has a twin exactly 28 rows lower (2→30, 4→32, 9→37, 20→48),
        ' so a change to one copy must be repeated in the other.
        colonnaF(2) = NomeCentro
        colonnaF(30) = NomeCentro

        colonnaE(4) = Via_Ce
        colonnaE(32) = Via_Ce

        colonnaE(5) = cap_Ce & " " & Citta_Ce

        colonnaE(33) = cap_Ce & " " & Citta_Ce

        colonnaB(6) = "Email : " & email_Ce


        colonnaB(34) = "Email : " & email_Ce

        ' Both branches fill the same rows and differ only in the source form's controls. CSng on
        ' a non-numeric amount raises an exception here, because the error handler is only set
        ' further down.
        If provenienza = "INSERIMENTO" Then

            colonnaB(9) = "IO SOTTOSCRITTO " & Trim(responsabile_Ce) _
                & ", IN QUALITA' DI PRESIDENTE/MEMBRO DEL COMITATO "
            colonnaB(10) = "DI GESTIONE DEL " & NomeCentro & "; "
            ' The "" inside the literal emits one double-quote character before the euro sign.
            ' Format "##,##0.00" follows the current culture, so 1234.5 prints as 1.234,50 or
            ' 1,234.50.
            colonnaB(11) = "RICEVO IN DATA ODIERNA LA SOMMA DI "" €  " & Format(CSng(InsNomi.TextBox17.Text), "##,##0.00")
            colonnaB(12) = " DAL SOCIO : " & InsNomi.TextBox1.Text & " -  Tessera n° " & InsNomi.TextBox22.Text & "/" & InsNomi.TextBox23.Text

            colonnaB(13) = "TALE RICEVUTA VIENE EMESSA PER Il PAGAMENTO DELLA TESSERA :"

            colonnaB(15) = "Riferito all'anno: " & InsNomi.TextBox23.Text

            colonnaB(18) = " Quota relativa al Centro "
            colonnaH(18) = " € " & Format(CSng(InsNomi.Label23.Text), "##,##0.00")

            colonnaB(19) = "Quota per Affiliazione e Assicurazione "
            colonnaH(19) = " € " & Format(CSng(InsNomi.Label31.Text), "##,##0.00")

            colonnaB(20) = "Somma pagata "
            colonnaH(20) = " € " & Format(CSng(InsNomi.TextBox17.Text), "##,##0.00")


            colonnaB(21) = "In lettere : " & InsNomi.Label47.Text


            colonnaB(37) = "IO SOTTOSCRITTO " & Trim(responsabile_Ce) _
                & ", IN QUALITA' DI PRESIDENTE/MEMBRO DEL COMITATO "
            colonnaB(38) = "DI GESTIONE DEL " & NomeCentro & ";"
            colonnaB(39) = "RICEVO IN DATA ODIERNA LA SOMMA DI "" €  " & Format(CSng(InsNomi.TextBox17.Text), "##,##0.00")
            colonnaB(40) = " DAL SOCIO : " & InsNomi.TextBox1.Text & " -  Tessera n° " & InsNomi.TextBox22.Text & "/" & InsNomi.TextBox23.Text

            colonnaB(41) = "TALE RICEVUTA VIENE EMESSA PER Il PAGAMENTO DELLA TESSERA :"

            colonnaB(43) = "Riferito all'anno: " & InsNomi.TextBox23.Text

            colonnaB(46) = " Quota relativa al Centro "
            colonnaH(46) = " € " & Format(CSng(InsNomi.Label23.Text), "##,##0.00")

            colonnaB(47) = "Quota per Affiliazione e Assicurazione "
            colonnaH(47) = " € " & Format(CSng(InsNomi.Label31.Text), "##,##0.00")

            colonnaB(48) = "Somma pagata "
            colonnaH(48) = " € " & Format(CSng(InsNomi.TextBox17.Text), "##,##0.00")


            colonnaB(49) = "In lettere : " & InsNomi.Label47.Text


            ' CDate parses the form's date with the current culture, and this date becomes the one
            ' shown in the place-and-date line.
            ggg = CDate(InsNomi.TextBox14.Text)
        Else
            colonnaB(9) = "IO SOTTOSCRITTO " & Trim(responsabile_Ce) _
                                           & ", IN QUALITA' DI PRESIDENTE/MEMBRO DEL COMITATO "
            colonnaB(10) = "DI GESTIONE DEL " & NomeCentro & "; "
            colonnaB(11) = "RICEVO IN DATA ODIERNA LA SOMMA DI "" €  " & Format(CSng(Tesserament.TextBox11.Text), "##,##0.00")
            colonnaB(12) = " DAL SOCIO : " & Tesserament.TextBox1.Text & " -  Tessera n° " & Tesserament.TextBox15.Text & "/" & Tesserament.TextBox9.Text

            colonnaB(13) = "TALE RICEVUTA VIENE EMESSA PER Il PAGAMENTO DELLA TESSERA :"

            colonnaB(15) = "Riferito all'anno: " & Tesserament.TextBox9.Text

            colonnaB(18) = " Quota relativa al Centro "
            colonnaH(18) = " € " & Format(CSng(Tesserament.Label11.Text), "##,##0.00")

            colonnaB(19) = "Quota per Affiliazione e Assicurazione "
            colonnaH(19) = " € " & Format(CSng(Tesserament.Label21.Text), "##,##0.00")

            colonnaB(20) = "Somma pagata "
            colonnaH(20) = " € " & Format(CSng(Tesserament.TextBox11.Text), "##,##0.00")


            colonnaB(21) = " In lettere : " & Tesserament.Label32.Text


            colonnaB(37) = "IO SOTTOSCRITTO " & Trim(responsabile_Ce) _
                                          & ", IN QUALITA' DI PRESIDENTE/MEMBRO DEL COMITATO "
            colonnaB(38) = "DI GESTIONE DEL " & NomeCentro & ";"
            colonnaB(39) = "RICEVO IN DATA ODIERNA LA SOMMA DI "" €  " & Format(CSng(Tesserament.TextBox11.Text), "##,##0.00")
            colonnaB(40) = " DAL SOCIO : " & Tesserament.TextBox1.Text & " -  Tessera n° " & Tesserament.TextBox15.Text & "/" & Tesserament.TextBox9.Text

            colonnaB(41) = "TALE RICEVUTA VIENE EMESSA PER Il PAGAMENTO DELLA TESSERA :"

            colonnaB(43) = "Riferito all'anno: " & Tesserament.TextBox9.Text

            colonnaB(46) = " Quota relativa al Centro "
            colonnaH(46) = " € " & Format(CSng(Tesserament.Label11.Text), "##,##0.00")

            colonnaB(47) = "Quota per Affiliazione e Assicurazione "
            colonnaH(47) = " € " & Format(CSng(Tesserament.Label21.Text), "##,##0.00")

            colonnaB(48) = "Somma pagata "
            colonnaH(48) = " € " & Format(CSng(Tesserament.TextBox11.Text), "##,##0.00")


            colonnaB(49) = " In lettere : " & Tesserament.Label32.Text


            ggg = CDate(Tesserament.TextBox8.Text)
        End If

        oggi = d.Date

        colonnaB(23) = Citta_Ce & " Li " & ggg


        colonnaB(50) = Citta_Ce & " Li " & ggg

        colonnaI(23) = "IL PRESIDENTE"

        colonnaI(50) = "IL PRESIDENTE"


        colonnaI(24) = Trim(responsabile_Ce)


        colonnaI(51) = Trim(responsabile_Ce)


        DestFile = cartelstamp & "\Ricevuta.xls"

        ' From here on a failed Excel call is skipped and the next line runs, so a missing
        ' logo raises no error.
        On Error Resume Next

        ' Excel is late-bound, so all members below are resolved at run time. Err keeps the last
        ' error raised in these lines, so a failure to start Excel, open the template or find
        ' Foglio1 is shown by the check below and the routine exits.
        oExcel = CreateObject("Excel.Application")

        xlbooks = oExcel.Workbooks.Open(DestFile)
        oExcel.Visible = True

        xlsheet = xlbooks.Worksheets("Foglio1")
        If Err.Number <> 0 Then
            MsgBox(Err.Description)
            oExcel.Quit()
            Exit Sub
        End If

        ' Every write below goes through Select and ActiveCell on the active sheet, not through
        ' xlsheet.
        With oExcel

            ' The logo is inserted twice, once per copy; the Top line after each insert moves the
            ' selected picture, and the size lines act on the sheet's Pictures collection.
            .ActiveSheet.Pictures.Insert(cartelloghi & "\" & "logo.jpg").Select

            ' The first logo is moved to 50 points above row 35, the top of the second copy, and
            ' the second logo to above row 1. The next three lines then set position and size for
            ' all pictures together: the width becomes column B's width + 49 and the height
            ' becomes row 3's height − 20.
            .Selection.Top = .Range("b" & 35).Top - 50

            .ActiveSheet.Pictures.Insert(cartelloghi & "\" & "logo.jpg").Select

            .Selection.Top = .Range("b" & 1).Top - 50

            .ActiveSheet.Pictures.Left = .Range("b" & 3).Left - 20
            .ActiveSheet.Pictures.Height = .Range("b" & 3).Height - 20
            .ActiveSheet.Pictures.Width = .Range("b" & 3).Width + 49

            ' Only cells with staged text are written, so the template's own content elsewhere on
            ' the sheet is kept.
            For Riga = 2 To 54

                If colonnaB(Riga) <> "" Then


                    ' The amount rows get size 14, non-bold, before their text is written; other
                    ' rows keep the template's formatting.
                    If Riga = 11 Or Riga = 18 Or Riga = 19 Or Riga = 20 Or Riga = 39 _
                        Or Riga = 46 Or Riga = 47 Or Riga = 48 Then

                        .Cells(Riga, 2).Select
                        .Selection.Font.Size = 14
                        .Selection.Font.Bold = False
                    End If

                    .Cells(Riga, 2).Select

                    ' Assigning through FormulaR1C1 stores these strings as cell constants.
                    .ActiveCell.FormulaR1C1 = colonnaB(Riga)
                End If


                If colonnaE(Riga) <> "" Then

                    .Cells(Riga, 5).Select
                    .ActiveCell.FormulaR1C1 = colonnaE(Riga)
                End If

                If colonnaF(Riga) <> "" Then

                    .Cells(Riga, 6).Select
                    .ActiveCell.FormulaR1C1 = colonnaF(Riga)
                End If
                If colonnaI(Riga) <> "" Then

                    .Cells(Riga, 9).Select
                    .ActiveCell.FormulaR1C1 = colonnaI(Riga)
                End If

                ' Column H holds only the euro amounts of rows 18–20 and 46–48, so each of them
                ' passes the inner check and is restyled.
                If colonnaH(Riga) <> "" Then
                    If Riga = 18 Or Riga = 19 Or Riga = 20 Or Riga = 46 Or Riga = 47 Or Riga = 48 Then

                        .Cells(Riga, 8).Select
                        .Selection.Font.Size = 14
                        .Selection.Font.Bold = False
                        .Selection.HorizontalAlignment = allineamento
                    End If
                    .Cells(Riga, 8).Select
                    .ActiveCell.FormulaR1C1 = colonnaH(Riga)

                End If
            Next
        End With

        ' Alerts are turned off so Excel's prompts do not interrupt the print and close that
        ' follow.
        oExcel.DisplayAlerts = False

        ChDir(Cartella)

        ' Prints the sheets selected in Excel's active window, one collated copy, on the default
        ' printer.
        oExcel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        xlbooks.Close()

        ' Quit ends the Excel instance started above.
        oExcel.Quit()

    End Sub

End Module
