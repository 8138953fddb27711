' Fills the SchedaSocio form either from the InsNomi entry form or from an item picked in
' ElencoTessere.ListBox2; the shared provenienza value chooses the source. The list path splits
' the picked text on "-" and reads the member's soci row by its code. The form path copies
' InsNomi's text boxes into the labels and then jumps ahead. Both paths meet at label 22, list the
' member's tessere rows in ListBox1 and PrimaNota movements in ListBox2, and load photos named
' after nome and nome2 from CartelFoto. Results also land in shared module fields such as nome,
' nome2, NumSoc, nrt, nmt and etacli.
Imports System.Math
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.DirectoryServices
Imports System.Net.Mail
Imports System.Drawing.Drawing2D
Imports System.Security.Permissions
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Net.NetworkInformation


Partial Module Module1

    Public Sub RiempiScheda()
        ' Under On Error Resume Next a failing statement is skipped and the next line runs, so the
        ' form keeps whatever steps succeeded.
        On Error Resume Next
        ' Only provenienza "ELENCOTESS" takes the list path; any other value takes the form path,
        ' which ends in GoTo 22 and so never runs the soci query.
        If provenienza = "ELENCOTESS" Then
            ConnessioneS.Open()
        Else
            ' With an empty name nothing is filled and the form is not shown.
            If InsNomi.TextBox1.Text = "" Then
                Exit Sub
            End If

            SchedaSocio.Label2.Text = InsNomi.TextBox1.Text
            nome = SchedaSocio.Label2.Text

            ' A name whose first character is "A" gets " Nata il " and any other gets " Nato il ";
            ' the list path applies the same rule.
            If Mid(InsNomi.TextBox1.Text, 1, 1) = "A" Then
                SchedaSocio.Label3.Text = " Nata il "
            Else
                SchedaSocio.Label3.Text = " Nato il "
            End If
            SchedaSocio.Label4.Text = InsNomi.TextBox13.Text & " -"
            SchedaSocio.Label5.Text = " a   " & InsNomi.TextBox15.Text
            SchedaSocio.Label6.Text = " ( " & InsNomi.TextBox16.Text & " ) "
            SchedaSocio.Label7.Text = InsNomi.TextBox7.Text
            SchedaSocio.Label8.Text = InsNomi.TextBox11.Text
            SchedaSocio.Label9.Text = InsNomi.TextBox10.Text
            SchedaSocio.Label10.Text = InsNomi.TextBox14.Text
            SchedaSocio.Label14.Text = InsNomi.TextBox2.Text
            SchedaSocio.Label15.Text = InsNomi.TextBox3.Text
            SchedaSocio.Label16.Text = InsNomi.TextBox6.Text
            ' NumSoc takes TextBox6 here, but TextBox10 replaces it before the tessere query.
            NumSoc = InsNomi.TextBox6.Text
            SchedaSocio.Label17.Text = InsNomi.TextBox4.Text
            SchedaSocio.Label19.Text = InsNomi.TextBox5.Text
            If InsNomi.RadioButton1.Checked = True Then
                SchedaSocio.Label30.Text = "pensionato/a"
            Else
                SchedaSocio.Label30.Text = "lavoratore"
            End If
            If InsNomi.RadioButton1.Checked = True Then
                SchedaSocio.Label31.Text = " Ex " & InsNomi.TextBox28.Text
            Else
                SchedaSocio.Label31.Text = InsNomi.TextBox28.Text
            End If
            SchedaSocio.Label21.Text = InsNomi.TextBox29.Text
            SchedaSocio.Label24.Text = InsNomi.TextBox19.Text
            SchedaSocio.Label25.Text = InsNomi.TextBox18.Text
            ' GoTo 22 targets the line label 22 before the tessere listing, not a line number.
            GoTo 22
        End If

        ConnessioneS.Close()
        ' Index 1 of the split item is the name, 2 the member code and 5 TesseraAff, so "x - Name
        ' - 123 - a - b - 9" gives nomsoc "Name", NumSoc "123" and TesseraAff "9".
        MioDato = ElencoTessere.ListBox2.SelectedItem
        elem = Split(MioDato, "-")
        NumElem = UBound(elem, 1) ' da 5, di solito
        nomsoc = Trim(elem(1))
        NumSoc = Trim(elem(2))
        TesseraAff = Trim(elem(5))

        'gestione dati socio 
        Dim Command As New OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
        ' The OleDb ? placeholder is matched by position, so the parameter name is only a label.
        Command.Parameters.AddWithValue("@Codicesocio", NumSoc)
        ConnessioneS.Open()
        Command.Connection = ConnessioneS
        rst = Command.ExecuteReader
        Dim a As Date
        ' If several rows share the code, each overwrites the labels and the last one read stays.
        Do While rst.Read
            SchedaSocio.Label2.Text = rst("NomeSocio")
            nome = rst("NomeSocio")
            If Mid(Trim(SchedaSocio.Label2.Text), 1, 1) = "A" Then
                SchedaSocio.Label3.Text = " Nata il "
            Else
                SchedaSocio.Label3.Text = " Nato il "
            End If

            SchedaSocio.Label14.Text = rst("ViaSocio")
            SchedaSocio.Label15.Text = rst("CapSocio")
            SchedaSocio.Label17.Text = rst("CittaSocio")

            SchedaSocio.Label19.Text = rst("TelefonoSocio")
            SchedaSocio.Label16.Text = rst("ProvinciaSocio")
            SchedaSocio.Label7.Text = rst("CodFisSocio")
            SchedaSocio.Label9.Text = rst("Codicesocio")
            SchedaSocio.Label8.Text = rst("EmailSocio")
            SchedaSocio.Label10.Text = rst("DataRinnovo")
            SchedaSocio.Label4.Text = rst("DataNascita")
            SchedaSocio.Label5.Text = " a   " & rst("CittaNascita")
            SchedaSocio.Label6.Text = " ( " & rst("ProvinciaNascita") & " ) "
            Pensione = rst("Piscina")
            Lavoro = rst("Palestra")
            Note = rst("Ballo")
            SchedaSocio.Label25.Text = rst("NomeCompagno")
            nome2 = SchedaSocio.Label25.Text
            SchedaSocio.Label24.Text = rst("SituazioneAnag")
            ' controllacf is called with cof holding Label7's text (the CodFisSocio column) and
            ' with xcf emptied first.
            cof = SchedaSocio.Label7.Text
            xcf = ""
            controllacf()

            datnasccli = SchedaSocio.Label4.Text
            ' The age is computed only when the birth date is neither empty nor "_"; etaAnni gets
            ' the parsed date and today's date without its time.
            If datnasccli <> "" And datnasccli <> "_" Then
                Dim tip As Integer = 0
                Dim dac As Date = Date.Parse(datnasccli)
                a = Now
                etacli = etaAnni(dac, Date.Parse(a.Date))
            End If

            If Len(nome) > 1 Then
                foto = "NO"
                ' Dir returns an empty string for a missing file, so PictureBox1 keeps its image
                ' and foto stays "NO"; a name of one character or less skips the check.
                If Dir(CartelFoto & Trim(nome) & ".bmp") <> "" Then
                    ' Backslashes in the path become the platform's directory separator before
                    ' loading.
                    SchedaSocio.PictureBox1.Image = Image.FromFile(Replace(CartelFoto & Trim(nome) & ".bmp", "\", IO.Path.DirectorySeparatorChar))
                    foto = "SI"
                End If

            End If
12:
            If Len(nome2) > 1 Then
                foto1 = "NO"
                If Dir(CartelFoto & Trim(nome2) & ".bmp") <> "" Then
                    SchedaSocio.PictureBox2.Image = Image.FromFile(Replace(CartelFoto & Trim(nome2) & ".bmp", "\", IO.Path.DirectorySeparatorChar))
                    foto1 = "SI"
                Else
                    ' The partner picture falls back to the IconaBaseV resource when no file
                    ' exists; the member picture has no such fallback.
                    SchedaSocio.PictureBox2.Image = My.Resources.IconaBaseV
                End If
            End If
        Loop
        ConnessioneS.Close()

22:
        ' Both paths continue here at label 22.
        ConnessioneS.Close()
        SchedaSocio.ListBox1.Items.Clear()
        ' nrt counts the card rows and is shown in TextBox1 at the end.
        nrt = 0
        tessaff = ""
        ' The form path lists cards and entries by InsNomi.TextBox10; the list path keeps the
        ' code read from the list item.
        If provenienza <> "ELENCOTESS" Then NumSoc = InsNomi.TextBox10.Text

        Dim Command1 As New OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=?")
        Command1.Parameters.AddWithValue("@CodiceTesSocio", Trim(NumSoc))
        ConnessioneS.Open()
        Command1.Connection = ConnessioneS
        rst2 = Command1.ExecuteReader
        Do While rst2.Read
            CodSoc = rst2("CodiceTesSocio")
            annotessera = rst2("AnnoTessera")
            DataRinn = rst2("DataRinnovoTes")
            NumTessAff = rst2("TesseraAff")

            ' Each card line reads "AnnoTessera * DataRinnovoTes * TesseraAff".
            w = annotessera & " * " & DataRinn & " * " & NumTessAff
            SchedaSocio.ListBox1.Items.Add(w)
            nrt = nrt + 1

        Loop
        ConnessioneS.Close()
        ' PrimaNota is read on Connessione, not ConnessioneS, so that connection is closed before
        ' it is opened.
        Connessione.Close()

        'qui gestione movimenti!!!!
        'aggiunto 18-11-2014
        SchedaSocio.ListBox2.Items.Clear()
        nmt = 0
        ' nmt counts movement rows; ANNOCORR takes the year of dd.
        ANNOCORR = Year(dd)

        Dim Command2 As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.CodiceSocioMov=?")
        Command2.Parameters.AddWithValue("@CodiceSocioMov", Trim(NumSoc))
        Connessione.Open()
        Command2.Connection = Connessione
        rst = Command2.ExecuteReader
        Do While rst.Read
            nmt = nmt + 1
            CodSocMov = rst("CodiceSocioMov")
            Movim = rst("Movimento")
            ImMov = rst("ImportoMov")
            MotMov = rst("MotivoMov")
            DaMov = rst("DataMov")
            docMov = rst("DocumentoMov")
            TipMov = rst("TipoMov")
            NumAss = rst("NumeroAssegno")
            AnnoGest = rst("AnnoGestione")
            CodGrup = rst("CodiceGruppo")
            DescrizDoc = rst("Documento")
            MotivoMov = MotMov
            ' MotivoMov is forced to exactly 40 characters so the columns line up: a 55-character
            ' reason is cut to its first 40, and a 12-character one gets 28 trailing spaces.
            If Len(MotMov) > 40 Then MotivoMov = Left(MotMov, 40)
            Do While Len(MotivoMov) < 40
                MotivoMov = MotivoMov & " "
            Loop
            ' Each movement line reads "AnnoGestione * DataMov * reason * TipoMov * DocumentoMov *
            ' ImportoMov".
            w = AnnoGest & " * " & DaMov & " * " & MotivoMov & " * " & TipMov & " * " & docMov & " * " & ImMov
            SchedaSocio.ListBox2.Items.Add(w)
        Loop
        SchedaSocio.TextBox1.Text = nrt

32:     On Error GoTo 44
        ' From label 32, On Error GoTo 44 replaces Resume Next: if a photo cannot be loaded,
        ' control jumps to label 44, so a failed member photo also skips the partner photo. The
        ' names are read back from the labels, so either path supplies them.
        nome = SchedaSocio.Label2.Text
        nome2 = SchedaSocio.Label25.Text
        SchedaSocio.PictureBox1.Image = Image.FromFile(Replace(CartelFoto & Trim(nome) & ".bmp", "\", IO.Path.DirectorySeparatorChar))
        ' Val gives the leading numeric value of the partner name, or 0 when it starts with no
        ' digit.
        Na = Val(nome2)
        SchedaSocio.PictureBox2.Image = Image.FromFile(Replace(CartelFoto & Trim(nome2) & ".bmp", "\", IO.Path.DirectorySeparatorChar))

44:     If Azione = "SOCI" Then
            ' Only when Azione is "SOCI" is InsNomi hidden; otherwise it stays open behind the
            ' card.
            InsNomi.Hide()
        End If

        SchedaSocio.Show()

    End Sub

End Module
