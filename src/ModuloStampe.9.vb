Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic
Imports Microsoft
Imports System
Imports System.IO.File
Imports System.Math
Imports System.Convert
Imports system.IO.StringReader
Imports System.Data.OleDb
Imports System.Data
Imports System.Net.Mail


Partial Module ModuloStampe

    ''' <summary>
    ''' Builds a two-copy receipt from the screen named by provenienza and writes it into the
    ''' Ricevuta.xls template. It then exports the sheet to PDF and prints it. Both copies are on
    ''' one sheet, so one printout gives both.
    ''' </summary>
    Public Sub Stampa_RicRimb()
        ' The index of each of these five arrays is a worksheet row number. Only rows 2 to 53 are
        ' used. Rows 2 to 22 hold the first copy of the receipt and rows 30 to 49 hold the second.
        ' Most second-copy rows sit 28 below their first-copy row (9→37, 12→40, 15→43). The date
        ' and underline rows sit 27 below (20→47, 22→49).
        Dim ElencoDescrizioni(0 To 60) As String
        Dim ElencoValori(0 To 60) As String
        Dim ElencoDescrizioni2(0 To 60) As String
        Dim ElencoValori2(0 To 60) As String
        Dim ElencoValori3(0 To 60) As String
        Dim obXSheet, obXbook, obapp As Object
        ' The loop counters are late-bound Objects, so arithmetic on them and array indexing with
        ' them are resolved at run time.
        Dim i, nn As Object
        'Imposta le colonne che interessano
        For i = 2 To 53
            ' Setting the used rows to empty strings lets the write loop skip every row a branch
            ' below does not fill, because of its <> "" tests.
            ElencoDescrizioni(i) = ""
            ElencoValori(i) = ""
            ElencoDescrizioni2(i) = ""
            ElencoValori2(i) = ""
            ElencoValori3(i) = ""
        Next
        'Riempie l'array con i dati da scrivere nel documento
        'Prima copia del contrassegno
        ElencoValori(2) = NomeCentro
        ' Column E gets the centre name for both copies: row 2 for the first copy and row 30 for
        ' the second.
        ElencoValori(30) = NomeCentro
        ElencoDescrizioni(4) = Via_Ce
        ElencoValori(32) = Via_Ce
        ElencoDescrizioni(6) = "Email : " + email_Ce
        ElencoDescrizioni(34) = "Email : " + email_Ce
        ElencoDescrizioni2(6) = "URL : " + IndirURL
        ElencoDescrizioni2(34) = "URL : " + IndirURL
        If provenienza = "RIMBORSO" Then
            ' The full output path is made from CartellaElab, a label, the text of two fields and
            ' a ".pdf" suffix added at export time. Characters in those fields become part of the
            ' file name.
            FilePdf = CartellaElab + " Ricevuta di rimborso  - " + Contr_Soci.TextBox1.Text + " - " + Contr_Soci.TextBox30.Text
            ' For example, 50 minus 20 gives 30, which the format turns into "30.00". Group and
            ' decimal separators follow the current culture.
            Dim Versato, Rimborsato As Double
            ' If a field does not parse, TryParse leaves that value at 0. Empty text therefore
            ' counts as nothing paid or refunded.
            Double.TryParse(Contr_Soci.TextBox20.Text, Versato)
            Double.TryParse(Contr_Soci.TextBox13.Text, Rimborsato)
            ResidVers = Versato - Rimborsato
            ResidVers = Format(ResidVers, "##,##0.00")
            ElencoDescrizioni(9) = "     Io Sottoscritto/a  " + Trim(Contr_Soci.TextBox1.Text) + "  -  tessera n° : " + Contr_Soci.TextBox35.Text
            ElencoDescrizioni(12) = "    Ricevo in data odierna, dal " + NomeCentro + " - la somma di € " + Contr_Soci.TextBox13.Text
            ElencoDescrizioni(13) = " come - " + Contr_Soci.TextBox10.Text
            ' Row 14 (and row 42) shows cifra with two decimals, followed by Label37 text.
            ' ResidVers does not appear on the sheet.
            ElencoDescrizioni(14) = "Con la presente si aggiorna ad € " & Format(cifra, "##,##0.00") & " l'importo versato... " & Contr_Soci.Label37.Text
            ElencoDescrizioni(15) = " Per l'attivita' " + Contr_Soci.TextBox16.Text + "   "
            ElencoDescrizioni(37) = "     Io Sottoscritto/a  " + Trim(Contr_Soci.TextBox1.Text) + "  -  tessera n° : " + Contr_Soci.TextBox35.Text
            ElencoDescrizioni(40) = "    Ricevo in data odierna, dal " + NomeCentro + " - la somma di € " + Contr_Soci.TextBox13.Text
            ElencoDescrizioni(41) = " come - " + Contr_Soci.TextBox10.Text
            ElencoDescrizioni(42) = "Con la presente si aggiorna ad € " & Format(cifra, "##,##0.00") & " l'importo versato... " & Contr_Soci.Label37.Text
            ElencoDescrizioni(43) = " Per l'attivita' " + Contr_Soci.TextBox16.Text + "   "

            ' The place and date line for the signature area goes in row 20 and row 47.
            ElencoDescrizioni(20) = Citta_Ce + " Li.  " + Contr_Soci.TextBox8.Text
            ElencoDescrizioni(47) = Citta_Ce + " Li.  " + Contr_Soci.TextBox8.Text

        ElseIf provenienza = "BARSTRA" Then
            ' This branch fills no row 14 or row 42, so those cells keep whatever the template
            ' holds.
            FilePdf = CartellaElab + " Ricevuta bar straord. - " + PrimNot.ComboBox3.Text + " - " + PrimNot.Label19.Text
            ElencoDescrizioni(9) = "     Io Sottoscritto/a  " + Trim(PrimNot.ComboBox3.Text) + "  -  tessera n° : " + PrimNot.TextBox20.Text
            ElencoDescrizioni(12) = "    Ricevo in data odierna, dal " + NomeCentro + " - la somma di € " + PrimNot.TextBox13.Text
            ElencoDescrizioni(13) = " - Come Rimborso Socio servizio bar  - nel periodo :"
            ElencoDescrizioni(15) = "          " + PrimNot.Label19.Text + "   "
            ElencoDescrizioni(37) = "    Io Sottoscritto/a  " + Trim(PrimNot.ComboBox3.Text) + "  -  tessera n° : " + PrimNot.TextBox20.Text
            ElencoDescrizioni(40) = "    Ricevo in data odierna, dal " + NomeCentro + " - la somma di € " + PrimNot.TextBox13.Text
            ElencoDescrizioni(41) = " - Come Rimborso Socio servizio bar  - nel periodo :"
            ElencoDescrizioni(43) = "          " + PrimNot.Label19.Text + "   "
            ElencoDescrizioni(20) = Citta_Ce + " Li.  " + PrimNot.TextBox8.Text
            ElencoDescrizioni(47) = Citta_Ce + " Li.  " + PrimNot.TextBox8.Text
        ElseIf provenienza = "BAR" Then
            ' For BAR, the name, card number, amount, period and date all come from the SITUBAR
            ' screen.
            FilePdf = CartellaElab + " Ricevuta per compenzo Bar - " + SITUBAR.TextBox16.Text + " - " + SITUBAR.Label11.Text
            ElencoDescrizioni(9) = "     Io Sottoscritto/a  " + Trim(SITUBAR.TextBox16.Text) + "  -  tessera n° : " + SITUBAR.TextBox15.Text
            ElencoDescrizioni(12) = "    Ricevo in data odierna, dal " + NomeCentro + " - la somma di € " + SITUBAR.TextBox13.Text
            ElencoDescrizioni(13) = " - Come Rimborso Socio servizio bar  - nel periodo :"
            ElencoDescrizioni(15) = "         " + SITUBAR.Label11.Text + "   "
            ElencoDescrizioni(37) = "    Io Sottoscritto/a  " + Trim(SITUBAR.TextBox16.Text) + "  -  tessera n° : " + SITUBAR.TextBox15.Text
            ElencoDescrizioni(40) = "    Ricevo in data odierna, dal " + NomeCentro + " - la somma di € " + SITUBAR.TextBox13.Text
            ElencoDescrizioni(41) = " - Come Rimborso Socio servizio bar  - nel periodo :"
            ElencoDescrizioni(43) = "         " + SITUBAR.Label11.Text + "   "

            ElencoDescrizioni(20) = Citta_Ce + " Li.  " + SITUBAR.Label20.Text
            ElencoDescrizioni(47) = Citta_Ce + " Li.  " + SITUBAR.Label20.Text
        ElseIf provenienza = "ATTIVITA" Then
            ' Here the file name has no fixed label and no separating space after CartellaElab.
            FilePdf = CartellaElab + Frequenze.TextBox16.Text + " - " + Frequenze.TextBox1.Text
            ElencoDescrizioni(9) = "     Io Sottoscritto/a  " + Trim(Frequenze.TextBox1.Text) + "  -  tessera n° : " + Frequenze.TextBox7.Text + "/" + Frequenze.TextBox14.Text
            ElencoDescrizioni(12) = "    Ricevo in data odierna, dal " + NomeCentro + " - la somma di € " + Frequenze.TextBox11.Text
            ElencoDescrizioni(13) = " come - " + Frequenze.TextBox16.Text
            ' A single space is not "", so the write loop still writes it and replaces any
            ' template text in B14 (and in B42 below).
            ElencoDescrizioni(14) = " "
            ' Attivita, MeseAtt and AnnoAtt are module-level values that must be set before this
            ' call.
            ElencoDescrizioni(15) = " Per l'attivita' " + Attivita + " mese  " + MeseAtt + " - " + AnnoAtt
            ElencoDescrizioni(37) = "     Io Sottoscritto/a  " + Trim(Frequenze.TextBox1.Text) + "  -  tessera n° : " + Frequenze.TextBox7.Text + "/" + Frequenze.TextBox14.Text
            ElencoDescrizioni(40) = "    Ricevo in data odierna, dal " + NomeCentro + " - la somma di € " + Frequenze.TextBox11.Text
            ElencoDescrizioni(41) = "    come - " + Frequenze.TextBox16.Text
            ElencoDescrizioni(42) = " "
            ElencoDescrizioni(43) = " Per l'attivita' " + Attivita + " mese  " + MeseAtt + " - " + AnnoAtt

            ElencoDescrizioni(20) = Citta_Ce + " Li.  " + Frequenze.TextBox19.Text
            ElencoDescrizioni(47) = Citta_Ce + " Li.  " + Frequenze.TextBox19.Text
        Else
            ' Any other provenienza value, including an empty one, falls here and reads the
            ' PrimNot screen, as BARSTRA does.
            FilePdf = CartellaElab + " Ricevuta - " + PrimNot.ComboBox3.Text + " - " + PrimNot.Label19.Text
            ElencoDescrizioni(9) = "     Io Sottoscritto/a  " + Trim(PrimNot.ComboBox3.Text) + "  -  tessera n° : " + PrimNot.TextBox20.Text
            ElencoDescrizioni(12) = "    Ricevo in data odierna, dal " + NomeCentro + " - la somma di € " + PrimNot.TextBox13.Text
            ElencoDescrizioni(13) = " - Come  " + PrimNot.TextBox10.Text + " - emessa per partecipare all 'attività :"
            ElencoDescrizioni(15) = "         " + PrimNot.TextBox16.Text + "   per l'anno : " + PrimNot.TextBox14.Text
            ElencoDescrizioni(37) = "    Io Sottoscritto/a  " + Trim(PrimNot.ComboBox3.Text) + "  -  tessera n° : " + PrimNot.TextBox20.Text
            ElencoDescrizioni(40) = "    Ricevo in data odierna, dal " + NomeCentro + " - la somma di € " + PrimNot.TextBox13.Text
            ElencoDescrizioni(41) = " - Come  " + PrimNot.TextBox10.Text + " - emessa per partecipare all 'attività :"
            ElencoDescrizioni(43) = "         " + PrimNot.TextBox16.Text + "   per l'anno : " + PrimNot.TextBox14.Text

            ElencoDescrizioni(20) = Citta_Ce + " Li.  " + PrimNot.TextBox8.Text
            ElencoDescrizioni(47) = Citta_Ce + " Li.  " + PrimNot.TextBox8.Text
        End If
1:
        ElencoValori3(20) = "     FIRMA SOCIO"
        ElencoValori3(47) = "     FIRMA SOCIO"
        ElencoValori2(22) = "__________________________________"
        ElencoValori2(49) = "__________________________________"

        ' The template is opened directly from this path.
        DestFile = cartelstamp + "\Ricevuta.xls"
        ' From here on, a failing Excel call is skipped and the next line still runs, so errors do
        ' not stop the procedure.
        On Error Resume Next
        ' Excel is driven late-bound through COM. If Excel cannot be created, obapp stays Nothing
        ' and every later call fails and is skipped, so no receipt is produced and no error is
        ' raised.
        obapp = CreateObject("Excel.Application")
        obXbook = obapp.Workbooks.Open(DestFile)
        ' Excel is shown, so the user sees the sheet fill up while the cells are written.
        obapp.Visible = True
        ' obXSheet is not used afterwards. All writes go through obapp.Cells and ActiveSheet, so
        ' they land on whichever sheet is active when the workbook opens.
        obXSheet = obXbook.Worksheets("Foglio1")
        ' inserisce logo e timbro
        Dim logo As Object = obapp.ActiveSheet.Pictures.Insert(cartelloghi + "\logo.jpg")
        ' Two copies of the logo are inserted, one placed 50 points above row 35 (second copy) and
        ' one above row 1 (first copy). These three steps need the file logo.jpg in cartelloghi.
        logo.Top = (obapp.Range("b" & 35).Top - 50)
        logo = obapp.ActiveSheet.Pictures.Insert(cartelloghi + "\logo.jpg")
        logo.Top = (obapp.Range("b" & 1).Top - 50)
        ' Left, Height and Width are set on the whole Pictures collection, so both logos get the
        ' same horizontal position and size. Any other picture on the sheet gets them too. The
        ' size comes from row 4's height less 20 points and column B's width plus 50 points.
        obapp.ActiveSheet.Pictures.Left = (obapp.Range("b" & 3).Left - 20)
        obapp.ActiveSheet.Pictures.Height = (obapp.Range("b" & 4).Height - 20)
        obapp.ActiveSheet.Pictures.Width = (obapp.Range("b" & 5).Width + 50)
        ' Column map: ElencoDescrizioni goes to B, ElencoValori to E, ElencoDescrizioni2 to F,
        ' ElencoValori2 to H, ElencoValori3 to I. Empty entries are not written.
        For nn = 2 To 53 'stampa i dati contenuti nelle variabili elencodescrizioni ed elncovalori scritti sotto
            ' Column B holds the main receipt wording.
            If ElencoDescrizioni(nn) <> "" Then
                ' The cell must be selected first, because the font settings below act on
                ' Selection and the text is written to ActiveCell.
                obapp.Cells(nn, 2).Select()

                ' inserisce l'intestazione del centro se nn=15
                If (Val(nn) = 15) Or (Val(nn) = 43) Or (Val(nn) = 20) Or (Val(nn) = 47) Or (Val(nn) = 9) Or (Val(nn) = 37) Then
                    ' Rows 9/37 (name and card), 15/43 (activity or period) and 20/47 (place and
                    ' date) are written in 14-point bold. This formatting applies only when the
                    ' row's text is not empty.
                    obapp.Selection.Font.Size = 14
                    obapp.Selection.Font.Bold = True
                End If

                ' Text written through FormulaR1C1 is read by Excel as a formula if it starts with
                ' "=". The texts built above start with spaces or letters and stay plain values.
                obapp.ActiveCell.FormulaR1C1 = ElencoDescrizioni(nn)
            End If
            If ElencoValori(nn) <> "" Then
                obapp.Cells(nn, 5).Select()
                obapp.ActiveCell.FormulaR1C1 = ElencoValori(nn)
            End If
            ' Column F holds only the URL line, in rows 6 and 34.
            If ElencoDescrizioni2(nn) <> "" Then
                obapp.Cells(nn, 6).Select()
                obapp.ActiveCell.FormulaR1C1 = ElencoDescrizioni2(nn)
            End If
            ' The signature caption gets the same 14-point bold formatting as the highlighted B
            ' rows.
            If ElencoValori3(nn) <> "" Then
                obapp.Cells(nn, 9).Select()
                obapp.Selection.Font.Size = 14
                obapp.Selection.Font.Bold = True
                obapp.ActiveCell.FormulaR1C1 = ElencoValori3(nn)
            End If

            If ElencoValori2(nn) <> "" Then
                obapp.Cells(nn, 8).Select()
                obapp.ActiveCell.FormulaR1C1 = ElencoValori2(nn)
            End If
        Next
        ' This turns off Excel dialogs so the export, close and quit steps do not wait on a
        ' prompt.
        obapp.DisplayAlerts = False
        ' This sets the process's current directory to Cartella before the export and print steps.
        ChDir(Cartella)
        ' Salva e chiude il documento
        obapp.ActiveWorkbook.ExportAsFixedFormat(Type:=xlTypePDF, FileName:=FilePdf + ".pdf", Quality:=xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas:=False, OpenAfterPublish:=True)
        ' If the workbook has no name "pdf", this Goto fails and error resumption skips it.
        obapp.Application.Goto(Reference:="pdf") 'cioè excel utilizza il pdf come reference e gli dico OK
        ' This prints one copy of the selected sheets, which already hold both receipt copies.
        obapp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True) 'stampa
        ' With alerts off and no SaveChanges argument, closing does not prompt. The filled-in
        ' template is not saved back over Ricevuta.xls, so each run starts from the blank
        ' template.
        obapp.Workbooks(DestFile).Close()
        ' Quit ends the Excel instance started above. The workbook, sheet and logo variables are
        ' left to be released when they go out of scope.
        obapp.Quit()

    End Sub

End Module
