Partial Module ModuloStampe


    Public Sub StampaTesseraAff()
        Call AzzeraVariabili()
        Dim regcomcli = ""
        Dim telecli = ""
        Dim provcli = ""
        Dim Dominio = ""
        Dim DirNet = ""
        nnt = ""
        CodSoc = Tesserament.TextBox7.Text

        nomecli = Tesserament.TextBox1.Text

        telecli = Tesserament.TextBox8.Text
        NumTessAff = Tesserament.TextBox15.Text

        ConnessioneS.Close()
        rigab(9) = NomeCentro
        rigab(6) = CodSoc
        rigaa(5) = CodSoc
        rigaa(7) = NumTessAff
        ' Repeated spaces are ignored when splitting, so they do not change the count. The
        ' first word goes to cgcli and the rest to nmcli: "Rossi Mario" gives UBound 1, "Rossi
        ' Mario Luca" gives 2. With one word nmcli is blank; with no words both are blank.
        Dim arrdnom = Trim(nomecli).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim numparole = UBound(arrdnom)

        If numparole >= 0 Then
            cgcli = arrdnom(0)
            nmcli = String.Join(" ", arrdnom, 1, numparole)
        Else
            cgcli = ""
            nmcli = ""
        End If


        'DA QUI IN AVANTI SERVE PER I DATI DELLA TESSERA DI AFFILIAZIONE
        Dim rac2 = cgcli
        Dim rac1 = nmcli
        rigaa(2) = rac1
        rigab(1) = rac1
        rigaa(3) = rac2
        rigab(2) = rac2

        rigab(4) = (telecli)

        rigaa(12) = Citta_Ce
        rigaa(14) = (telecli)
2:      'PER DATI
        ConnessioneS.Close()
        DestFile = cartelstamp + "\tesseraANC.xls"


        '============================================================================
        'uso foglio tesseraANC.xls DI CARTELLA STAMPA
        '============================================================================
        On Error Resume Next
        Dim objExcel, objExxcelBook, objExcelSheet
        objExcel = CreateObject("Excel.Application")
        objExxcelBook = objExcel.Workbooks.Open(DestFile)
        If objExxcelBook Is Nothing Then
            MsgBox("Impossibile aprire il modello della tessera: " & DestFile)
            objExcel.Quit()
            Tesserament.Label34.Visible = (False)
            Exit Sub
        End If
        objExcel.Visible = True                                     'rende visibile il foglio Excel in apertura
        objExcelSheet = objExxcelBook.Worksheets("Foglio1")       'Seleziona il foglio 1 (Questo nome può essere cambiato e deve essere lo stesso nel tuo foglio excel)
        ' rigaa(n) mostly goes to row n, column 2, and rigab(n) to row n, column 9. Exceptions:
        ' rigab(1) is also written to (1,7) and (2,2), and rigaa(14) is also written to (4,7).
        objExcel.Cells(1, 7).Select()                           'seleziona la singola cella (il primo numero è la riga, il secondo la colonna)
        objExcel.ActiveCell.FormulaR1C1 = rigab(1)         'Questa sarà la cella selezionata con il comando precedente
        objExcel.Cells(2, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigab(1)
        objExcel.Cells(3, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(3)
        objExcel.Cells(2, 9).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigab(2)
        objExcel.Cells(5, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(5)

        objExcel.Cells(4, 9).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigab(4)
        objExcel.Cells(7, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(7)

        objExcel.Cells(6, 9).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigab(6)

        objExcel.Cells(9, 9).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigab(9)


        objExcel.Cells(12, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(12)
        objExcel.Cells(14, 2).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(14)
        objExcel.Cells(4, 7).Select()
        objExcel.ActiveCell.FormulaR1C1 = rigaa(14)

        ' This stops Excel prompts when the workbook is closed after printing.
        objExcel.DisplayAlerts = False

        ChDir(Cartella)
        objExcel.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
        'Chiude l'applicazione
        objExcel.Workbooks(DestFile).Close()
        objExcel.Quit()




        Tesserament.Label34.Visible = (False)
    End Sub



    Public Sub TrovaSocioXnome()
        ' Closing first lets Open succeed even if a previous caller left the connection open.
        ConnessioneS.Close()
        Dim CMD As New System.Data.OleDb.OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
        CMD.Parameters.AddWithValue("?", Trim(nomesoc))
        ConnessioneS.Open()
        CMD.Connection = ConnessioneS
        rst = CMD.ExecuteReader
        ' If several members share the name, the last row read wins. If none match, the shared
        ' fields keep their previous values.
        While rst.Read
            nomecli = rst("NomeSocio")
            viacli = rst("ViaSocio")
            capcli = rst("CapSocio")
            cittacli = rst("CittaSocio")
            datnasccli = rst("DataNascita")
            CodFisCli = rst("CodFisSocio")
            numcli = rst("Codicesocio") 'Numero Tessera
            telecli = rst("TelefonoSocio")
            datrinnovo = rst("DataRinnovo")
        End While
        ConnessioneS.Close()
    End Sub


    Public Sub trovaSocioXnumero()
        ConnessioneS.Close()
        Dim CMD As New System.Data.OleDb.OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
        CMD.Parameters.AddWithValue("?", Trim(nnt))
        ConnessioneS.Open()
        CMD.Connection = ConnessioneS
        rst1 = CMD.ExecuteReader
        ' If no card number matches, the shared fields keep their previous values.
        While rst1.Read
            nomecli = rst1("NomeSocio")
            viacli = rst1("ViaSocio")
            capcli = rst1("CapSocio")
            cittacli = rst1("CittaSocio")
            datnasccli = rst1("DataNascita")
            CodFisCli = rst1("CodFisSocio")
            numcli = rst1("Codicesocio") 'Numero Tessera
            telecli = rst1("TelefonoSocio")
            datrinnovo = rst1("DataRinnovo")
        End While
        ConnessioneS.Close()
    End Sub
End Module
