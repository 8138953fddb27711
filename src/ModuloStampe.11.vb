' Prints a receipt for a sports activity, twice on one sheet, using an Excel template. The text is
' staged in five string arrays indexed by worksheet row, and the second copy sits 28 rows below
' the first. The amount, period and activity come from ListaFreg controls. Excel is then driven
' through late-bound COM: it opens the template, places two logos, writes each non-empty entry to
' its column, prints one copy and quits.
Partial Module ModuloStampe

    Public Sub RistRicevSocit()
        Dim xlSheet As Object
        Dim xlBook As Object
        Dim A As Object
        Dim Riga As Object
        Dim r As Object

        ' Each array maps to one sheet column in the write loop. Only rows 2 to 53 are used.
        Dim A1(60) As String
        Dim A2(60) As String
        Dim A3(60) As String
        Dim A4(60) As String
        Dim A5(60) As String

        For Riga = 2 To 53
            A1(Riga) = ""
            A2(Riga) = ""
            A3(Riga) = ""
            A4(Riga) = ""
            A5(Riga) = ""
        Next

        Dim attivita As Object
        Dim importo As Object
        Dim corso As Object

        'HEADER

        importo = My.Forms.ListaFreg.Label39.Text
        ' The two text boxes are joined with " - ", so "X" and "Y" give "X - Y".
        corso = My.Forms.ListaFreg.TextBox1.Text & " - " & My.Forms.ListaFreg.TextBox14.Text
        attivita = My.Forms.ListaFreg.Label51.Text


        A1(2) = NomeCentro
        ' The second copy's header goes to column E through A2, not column B.
        A2(30) = NomeCentro

        A1(4) = Via_Ce
        A2(32) = Via_Ce

        A4(6) = "Email : " & email_Ce
        A4(34) = "Email : " & email_Ce

        'BODY

        A1(9) = "     La società  ________________________________ P.Iva/C.Fisc ____________________________"
        A1(10) = " con sede legale a ______________________________, via _______________________________________ n. ___ "
        A1(11) = "DICHIARA"
        A1(12) = " di aver percepito in data odierna dal " & NomeCentro & " la somma di Euro " & importo & ", per corso "
        A1(13) = " di " & attivita & " (attività sportiva dilettantistica) a titolo di contributo forfettario spettante ad ogni "
        A1(14) = " socio partecipante nel periodo " & corso
        A1(15) = " "
        A1(16) = " "

        A1(37) = "     La società  ________________________________ P.Iva/C.Fisc ____________________________"
        A1(38) = " con sede legale a ______________________________, via _______________________________________ n. ___ "
        A1(39) = "DICHIARA"
        A1(40) = " di aver percepito in data odierna dal " & NomeCentro & " la somma di Euro " & importo & ", per corso "
        A1(41) = " di " & attivita & " (attività sportiva dilettantistica) a titolo di contributo forfettario spettante ad ogni "
        A1(42) = " socio partecipante nel periodo " & corso
        A1(43) = " "
        A1(44) = " "

        'FOOTER
        A1(20) = Citta_Ce & " Li " & My.Forms.ListaFreg.TextBox8.Text
        A1(48) = Citta_Ce & " Li " & My.Forms.ListaFreg.TextBox8.Text
        A5(20) = "     FIRMA "
        A5(48) = "     FIRMA "


        A5(22) = "______________________"
        A5(50) = "______________________"

        DestFile = cartelstamp & "\CompenzoSport.xls"

        ' From here on, a failing statement is skipped and the next one runs, so a missing
        ' template or logo shows no message.
        On Error Resume Next

        A = CreateObject("Excel.Application")
        xlBook = A.Workbooks.Open(DestFile)
        A.Visible = True


        xlSheet = xlBook.Worksheets("Foglio1")

        A.ActiveSheet.Pictures.Insert(cartelloghi & "\logo.jpg")

        ' Each Insert adds a picture, so Count indexes the logo just added.
        A.ActiveSheet.Pictures(A.ActiveSheet.Pictures.Count).Top = (A.Range("b" & 35).Top) - 50


        A.ActiveSheet.Pictures.Insert(cartelloghi & "\logo.jpg")

        A.ActiveSheet.Pictures(A.ActiveSheet.Pictures.Count).Top = (A.Range("b" & 1).Top) - 50

        ' Left, Height and Width are set on the whole Pictures collection, so both logos get the
        ' same values.
        A.ActiveSheet.Pictures.Left = A.Range("b" & 3).Left - 20


        A.ActiveSheet.Pictures.Height = A.Range("b" & 4).Height - 20
        A.ActiveSheet.Pictures.Width = A.Range("b" & 5).Width + 50

        For r = 2 To 53

            If A1(r) <> "" Then

                A.Cells(r, 2).Select
                A.ActiveCell.FormulaR1C1 = A1(r)
            End If

            If A2(r) <> "" Then

                A.Cells(r, 5).Select
                A.ActiveCell.FormulaR1C1 = A2(r)
            End If

            If A3(r) <> "" Then

                A.Cells(r, 6).Select
                A.ActiveCell.FormulaR1C1 = A3(r)
            End If

            If A5(r) <> "" Then

                A.Cells(r, 9).Select
                A.Selection.Font.Size = 14
                A.Selection.Font.Bold = True
                A.ActiveCell.FormulaR1C1 = A5(r)
            End If


            If A4(r) <> "" Then

                A.Cells(r, 8).Select
                A.ActiveCell.FormulaR1C1 = A4(r)
            End If

        Next

        ' With alerts off, Close discards the written text without prompting, so the template
        ' stays unchanged.
        A.DisplayAlerts = False
        ChDir(Cartella)
        A.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)

        A.Workbooks(DestFile).Close()

        A.Quit()

    End Sub


End Module
