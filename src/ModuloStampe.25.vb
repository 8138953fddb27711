' Prints one letter for each member listed on the Comun_Soci form. For each list entry it checks
' whether the letter was already sent, then reads the member's card and address from the database.
' It fills a fixed Excel template with the address block, the subject and body text read from a
' text file, then exports the letter to PDF and prints it. Data moves through module-level
' variables: ControlloInvio reports through lett, and RegistraComunicazione and sciviprotocollo
' take the fields set just before they are called. The loop ends after Ns entries, when CheckBox2
' is ticked, or after the first printed letter when provenienza is STAMPAPRO.
Imports System.Data.OleDb

Partial Module ModuloStampe

    Sub stampa_comunicazioni()
        Dim ListaSoci, py As String
        Dim j() As String
        Dim comm, comm1 As OleDbCommand
        Dim xlTypePDF, xlQualityStandard As Object
        Dim stxt As String = ""
        Dim i, u, x, pp, mm As Integer
        Dim righe(65), righedati(65) As String
        ' The time is read once, so every letter in one run carries the same date in row 47 and in
        ' the saved records.
        d = Now
        dd = d.Date
        ' Ns is how many list entries to process. u counts from 1 while ListBox1 is indexed from
        ' 0, hence Items(u - 1).
        Ns = Val(Comun_Soci.TextBox11.Text)
        If Ns = 0 Then
            risposta = MsgBox("ELENCO NOMINATIVI E' VUOTO", , "CONTROLLO NOMINATIVI")
            Return
        End If
        u = 1
        Do
            ' This is checked at the top of each pass, so ticking the box stops the run before the
            ' next letter but not during the current one.
            If Comun_Soci.CheckBox2.Checked = True Then
                Return
            End If
            pp = 26

            py = "KO"
            mm = d.Month
            Azione = "COMUNICAZIONI"

            ' Clears rows 1 to 45 so a shorter address from the previous letter does not carry
            ' over. Rows 47 to 49 are rewritten below for every letter.
            For i = 1 To 45
                righe(i) = ""
                righedati(i) = ""
            Next i
            ListaSoci = Comun_Soci.ListBox1.Items(u - 1)
            ' An entry like "123*NAME" splits into code 123 and name NAME. With no asterisk only
            ' the name is set, and nnt keeps its earlier value.
            j = Split(ListaSoci, "*")
            x = UBound(j)
            If x > 0 Then
                nome = Trim(j(1))
                nnt = Trim(j(0))
            Else
                nome = Trim(j(0))
            End If
            lett = "NO"
            ' lett is reset before the check so a SI left by the previous entry cannot skip this
            ' one. ControlloInvio sets it to SI when the letter counts as already printed.
            ControlloInvio()
            If lett = "SI" Then
                risposta = MsgBox("La Comunicazione richiesta è già stata stampata", , "CONTROLLO COMUNICAZIONI INVIATE")
            Else

                ConnessioneS.Close()
                comm = New OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and tessere.AnnoTessera=?")
                comm.Parameters.AddWithValue("@CodiceTesSocio", Trim(nnt))
                comm.Parameters.AddWithValue("@AnnoTessera", Trim(anno))
                ConnessioneS.Open()
                comm.Connection = ConnessioneS
                rst = comm.ExecuteReader
                ' Reads the card for code nnt and year anno into CodSoc and annotessera.
                Do While rst.Read
                    CodSoc = rst.Item("CodiceTesSocio")
                    annotessera = rst.Item("AnnoTessera")
                    py = "OK"
                Loop
1:
                comm1 = New OleDbCommand("SELECT * From soci Where soci.CodiceSocio=?")
                comm1.Parameters.AddWithValue("@CodiceSocio", Trim(nnt))
                comm1.Connection = ConnessioneS
                rst1 = comm1.ExecuteReader
                ' Builds the address block for column B rows 15 to 18 and the protocol line for
                ' row 14. With no matching member these rows stay empty from the clearing above.
                Do While rst1.Read
                    numcli = rst1.Item("CodiceSocio")
                    nomecli = rst1.Item("NomeSocio")
                    viacli = rst1.Item("ViaSocio")
                    capcli = rst1.Item("CapSocio")
                    cittacli = rst1.Item("CittaSocio")
                    provcli = rst1.Item("ProvinciaSocio")
                    CodFisCli = rst1.Item("CodFisSocio")
                    Dim DatN As Object = rst1.Item("DataNascita")
                    righedati(15) = nomecli
                    righedati(16) = "VIA " & viacli
                    righedati(17) = capcli & " - " & cittacli
                    righedati(18) = "( " & provcli & " )"
                    righe(14) = "Prot. " & Comun_Soci.TextBox15.Text
                Loop
2:
                ConnessioneS.Close()

                righe(23) = "OGGETTO: " & Comun_Soci.TextBox10.Text
                ' The subject text also names the body file and the PDF. Subject X reads CartelCom
                ' & "X.txt" and produces X-membername.Pdf.
                NomeFile = CartelCom & Comun_Soci.TextBox10.Text & ".txt"
                FilePdf = Comun_Soci.TextBox10.Text & "-" & nomecli & ".Pdf"
                Dim stream As New System.IO.StreamReader(CartelCom & Comun_Soci.TextBox10.Text & ".txt")
                Dim s As String = ""
                ' Body text starts at row 27, so a 5-line text fills rows 27 to 31. Only rows up
                ' to 46 reach the sheet, so reading stops after 20 lines.
                pp = pp + 1
                a = 0
                Dim m, ap As Integer
                m = 0
                ap = 0
                Do
                    s = stream.ReadLine()
                    If Not s Is Nothing Then
                        righe(pp) = s
                        pp = pp + 1
                    End If
                Loop Until s Is Nothing Or pp > 46

                stream.Close()
                a = pp + 8
                righe(47) = Citta_Ce & "  li " & d.Date
                m = a + 3
                righedati(48) = " IL PRESIDENTE "
                ap = m + 1
                righedati(49) = responsabile_Ce
                DestFile = cartelstamp & "\Lettera_Comunicazioni.xls"
                ' From here on any runtime error is skipped and execution continues with the next
                ' statement, so an Excel failure does not stop the loop.
                On Error Resume Next
                Dim xlApp As Object = CreateObject("Excel.Application")
                Dim wbkAtto As Object = xlApp.Workbooks.Open(DestFile)
                xlApp.Visible = True
                Dim wks1 As Object = wbkAtto.Worksheets("Foglio1")
                LogStamp = cartelloghi & "\LogoStampa.jpg"
                ' &G places the header picture set below. Fitting to one page wide and one page
                ' tall keeps each letter on a single sheet.
                With xlApp.ActiveSheet.PageSetup()
                    .CenterHeader = "&G"
                    .CenterHorizontally = True
                    .Orientation = stxt
                    .Zoom = False
                    .FitToPagesWide = 1
                    .FitToPagesTall = 1
                End With

                With xlApp.ActiveSheet.PageSetup.CenterHeaderPicture
                    .FileName = LogStamp
                End With
                For I = 15 To 18
                    xlApp.Cells(I, 2).Select()
                    xlApp.ActiveCell.FormulaR1C1 = righedati(I)
                Next
                xlApp.Cells(14, 1).Select()
                xlApp.ActiveCell.FormulaR1C1 = righe(14)
                xlApp.Cells(23, 1).Select()
                xlApp.ActiveCell.FormulaR1C1 = righe(23)
                ' Rows 24 to 26 stay blank because the body text starts at row 27.
                For I = 24 To 46
                    xlApp.Cells(I, 1).Select()
                    xlApp.ActiveCell.FormulaR1C1 = righe(I)
                Next I
                xlApp.Cells(47, 1).Select()
                xlApp.ActiveCell.FormulaR1C1 = righe(47)
                xlApp.Cells(48, 2).Select()
                xlApp.ActiveCell.FormulaR1C1 = righedati(48)
                xlApp.Cells(49, 2).Select()
                xlApp.ActiveCell.FormulaR1C1 = righedati(49)
                logoinfer = cartelloghi & "\affigliaz.jpg"
                With xlApp.ActiveSheet.PageSetup
                    .LeftFooter = "&G"
                    .CenterHorizontally = True
                    .Orientation = stxt
                    .Zoom = False
                    .FitToPagesWide = 1
                    .FitToPagesTall = 1
                End With

                With xlApp.ActiveSheet.PageSetup.LeftFooterPicture
                    .FileName = logoinfer
                End With

                xlApp.DisplayAlerts = False
                ChDir(cartella)
                xlApp.DisplayAlerts = False

                ChDir(CartellaElab)
                ' Saves a PDF copy in CartellaElab before the paper printout.
                xlApp.ActiveWorkbook.ExportAsFixedFormat(Type:=xlTypePDF, FileName:=CartellaElab & FilePdf, Quality:=xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas:=False, OpenAfterPublish:=False)

                xlApp.Application.Goto(Reference:="pdf")

                xlApp.ActiveWindow.SelectedSheets.PrintOut(Copies:=1, Collate:=True)
                Paginiz.Stampa.Visible = False
                xlApp.Workbooks(DestFile).Close()

                ' Each pass creates its own Excel instance, and this closes it.
                xlApp.Quit()
                ' When called from STAMPAPRO, only the first processed letter is printed and
                ' nothing is recorded or protocolled.
                If provenienza = "STAMPAPRO" Then
                    Return
                End If
                ' These fields are the input RegistraComunicazione reads to record the letter.
                NumSoc = Trim(nnt)
                AnnoCompl = anno
                DataStamp = d.Date
                SocioCom = numcli
                OggettoCom = Comun_Soci.TextBox10.Text
                DataCom = d.Date
                ' Only the first 30 characters of the text are recorded.
                TestoCom = Left(Comun_Soci.TextBox1.Text, 30)
                RegistraComunicazione()
                If Comun_Soci.RadioButton9.Checked = True Then
                    x = Len(Comun_Soci.TextBox15.Text)
                    ' The protocol number drops the last two characters of TextBox15, for example
                    ' "0045/24" becomes "0045/".
                    NProt = Left(Comun_Soci.TextBox15.Text, x - 2)
                    AProt = Comun_Soci.TextBox9.Text
                    SProt = "U"
                    DProt = Comun_Soci.TextBox16.Text
                    OProt = Comun_Soci.TextBox10.Text
                    DeProt = nomecli
                    MIProt = "POSTA SEMPLICE"
                    sciviprotocollo()
                End If
            End If
            u = u + 1
            ' After the last entry, u equals Ns + 1 and the run ends.
            If Val(u) > Val(Ns) Then
                Return
            End If
            ' When protocol registration is on, leggiprotoc runs before the next letter is built.
            If Comun_Soci.RadioButton9.Checked = True Then
                Comun_Soci.leggiprotoc()
            End If
        Loop
    End Sub
End Module
