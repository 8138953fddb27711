' Totals cash-book entries and bank movements up to a cutoff date onto the PrimNot form. It also
' fills the month-name table and lists bank movements with their notes on the ResocontBanc form.
' Both reports read OleDb readers on the shared Connessione and copy each row into module-level
' variables. Rows that are filtered out jump to a label just before Loop. Amounts are summed after
' their dots are stripped, relying on late-bound string-to-number conversion. Each report calls
' rst1.Close before reopening it, so rst1 must already hold a reader when it is called.
Imports System.Data.OleDb
Partial Module Module1

    ''' <summary>
    ''' Reads the cutoff date from TextBox8 and the year from TextBox14, sums incoming (E) and
    ''' outgoing (U) entries into dare and avere, then subtracts the bank total. Example: E rows of
    ''' 1000 and 500, a U row of 400 and bank movements of 300 give dare 1500, avere 400, 1100 in
    ''' TextBox39 and 800 in TextBox6.
    ''' </summary>
    Public Sub ConteggiPrimaN()
        PrimNot.ListBox2.Items.Clear()
        RigA = 0
        Dim cmd As OleDbCommand
        Dim cmd1 As OleDbCommand
        Dim nota
        Dim dare
        Dim op
        Dim tota As Object = 0
        Dim totd As Object = 0
        dare = 0
        Dim cliente
        Dim tot
        Dim avere As Object = 0
        cliente = 0
        nota = ""
        annog = PrimNot.TextBox14.Text
        PrimNot.ListBox3.Items.Clear()
        Connessione.Close()
        datacontr1 = PrimNot.TextBox8.Text
        cmd = New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.DocumentoMov<>'Vers.Cont.'")

        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()

        Do While (rst.Read())
            CodSocMov = ""
            Movim = ""
            ImMov = ""
            MotMov = ""
            DaMov = ""
            docMov = ""
            TipMov = ""
            NumAss = ""
            AnnoGest = ""
            CodGrup = ""
            DescrizDoc = ""
            op = ""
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
            If Left(Movim, 3) = "RGP" Then
                cliente = cliente + ImMov
            End If
            ' For year 2022, rows of management year 2021 whose movement date falls in another
            ' calendar year are left out.
            If annog = "2022" Then
                If AnnoGest = "2021" And Year(DaMov) <> AnnoGest Then GoTo sk
            End If
            ' Rows dated after the cutoff are left out of both totals and the list.
            If CDate(DaMov) > CDate(datacontr1) Then
                GoTo sk
            End If
            op = ImMov
            If Trim(op) = "" Then op = "0"
            ' Dots are stripped, so an amount such as 1.234,50 becomes 1234,50 before the
            ' late-bound addition below.
            op = Replace(op, ".", "")

            lun = Len(TipMov)

            ' Only the last character of TipoMov chooses the side; any other ending adds nothing,
            ' but the row is still listed.
            If Mid(TipMov, lun, 1) = "E" Then dare = dare + op
            If Mid(TipMov, lun, 1) = "U" Then avere = avere + op

            w = Movim & "*" & DaMov & "*" & MotMov & "*" & ImMov & "*" & TipMov
            PrimNot.ListBox3.Items.Add(w)
sk:
        Loop
        ' tot becomes a formatted string here. TextBox39 keeps this balance before bank movements,
        ' while TextBox6 is overwritten later.
        cifra = dare - avere
        tot = Format(cifra, "##,##0.00")
        cifra = dare
        PrimNot.TextBox7.Text = Format(cifra, "##,##0.00")
        PrimNot.TextBox17.Text = Format(cifra, "##,##0.00")

        cifra = avere
        PrimNot.TextBox11.Text = Format(cifra, "##,##0.00")
        PrimNot.TextBox18.Text = Format(cifra, "##,##0.00")

        PrimNot.TextBox6.Text = tot
        PrimNot.TextBox39.Text = tot
        Cassa = 0

        op = 0
        ' Closes the reader left by an earlier query, so rst1 must not be Nothing here.
        rst1.Close()
        AnnoC = AnnoC
        cmd1 = New OleDbCommand("SELECT * From ContoCorrente")
        cmd1.Connection = Connessione
        rst1 = cmd1.ExecuteReader()

        Do While (rst1.Read())
            DaMovCont = rst1("DataMovContoC")
            MovimCont = rst1("MovimentoConto")
            ImMovCont = rst1("ImpoertMovContoC")
            NumAssCont = rst1("Assegno")
            AnnoGestCont = rst1("AnnoGestioneCont")
            ' Bank movements use the same cutoff but no year filter.
            If CDate(DaMovCont) > CDate(datacontr1) Then GoTo sck
            op = ImMovCont

            op = Replace(op, ".", "")

            Cassa = Cassa + op
            PrimNot.TextBox5.Text = Cassa
            CODICE = MovimCont
sck:
        Loop
        rst.Close()
        Connessione.Close()

        ' The subtraction converts the formatted tot string back to a number, and tot is then
        ' re-read from TextBox6 as text.
        tot = tot - Cassa
        cifra = tot
        PrimNot.TextBox6.Text = Format(cifra, "##,##0.00")
        tot = PrimNot.TextBox6.Text

        cifra = "0"
        cifra = Cassa

        PrimNot.TextBox5.Text = Format(cifra, "##,##0.00")

    End Sub

    ''' <summary>
    ''' Indexes 0 and 13 hold the previous and next year, so indexes 1 to 12 match month numbers.
    ''' </summary>
    Public Sub caricamesi()
        nmese(0) = "Anno Prec."
        nmese(1) = "Gennaio"
        nmese(2) = "Febbraio"
        nmese(3) = "Marzo"
        nmese(4) = "Aprile"
        nmese(5) = "Maggio"
        nmese(6) = "Giugno"
        nmese(7) = "Luglio"
        nmese(8) = "Agosto"
        nmese(9) = "Settembre"
        nmese(10) = "Ottobre"
        nmese(11) = "Novembre"
        nmese(12) = "Dicembre"
        nmese(13) = "Anno Succ."
    End Sub
    ''' <summary>
    ''' Collects bank movements in a date range into hidden ListBox2, keeping only those whose
    ''' MovimentoConto equals CodiceRicerca when that is set. It then rewrites them as padded lines
    ''' in ListBox1.
    ''' </summary>
    Public Sub movimentibanca()
        Connessione.Close()
        Dim appoggio As String = ""
        Dim cmd As OleDbCommand
        Dim nota As String = ""
        Dim d
        Dim datafin
        Dim datainiz
        Dim cmd1 As OleDbCommand
        Dim ua As Integer
        ' The RENDICONTOp caller gets the whole AnnoGest year; any other caller uses the form's
        ' start and end boxes.
        If provenienza = "RENDICONTOp" Then
            datainiz = "01/01/" & AnnoGest
            datafin = "31/12/" & AnnoGest
        Else
            datainiz = ResocontBanc.TextBox2.Text
            datafin = ResocontBanc.TextBox3.Text
        End If
        Cassa = 0
        importo = 0
        nn = 0
        ANNOCORR = ResocontBanc.TextBox1.Text
        ResocontBanc.ListBox2.Items.Clear()

        ' The query bounds only the start date; the end date and the code filter are checked
        ' inside the loop.
        cmd = New OleDbCommand("SELECT * From ContoCorrente Where ContoCorrente.DataMovContoC>=?")
        cmd.Parameters.AddWithValue("?", datainiz)
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        Do While (rst.Read())
            DaMovCont = rst("DataMovContoC")
            MovimCont = rst("MovimentoConto")
            ImMovCont = rst("ImpoertMovContoC")
            NumAssCont = rst("Assegno")
            AnnoGestCont = rst("AnnoGestioneCont")
            If CodiceRicerca <> "" Then
                If CodiceRicerca <> MovimCont Then
                    GoTo sck
                End If
            End If
            d = DaMovCont
            If CDate(d) < CDate(datainiz) Or CDate(d) > CDate(datafin) Then GoTo sck
            importo = ImMovCont
            importo = Replace(importo, ".", "")
            Cassa = Cassa + importo
            CODICE = MovimCont


            ' rst1 is closed and reopened for each bank row, so it must hold a reader before the
            ' first row.
            rst1.Close()
            nota = ""
            NumePre = CODICE

            cmd1 = New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
            cmd1.Parameters.AddWithValue("?", Trim(CODICE))
            cmd1.Connection = Connessione
            rst1 = cmd1.ExecuteReader()
            Do While (rst1.Read())
                NumePre = rst1("CodicePrest")
                NotaPre = rst1("Notaprest")
                VoceCosti = rst1("VoceCostoPrest")
                TipoPre = rst1("Movimento")
                ' A matching note is padded to 50 characters and the amount right-aligned to 10.
                ' With no match, nota stays empty and NumePre keeps the movement code.
                If NumePre = CODICE Then
                    nota = NotaPre
                    While Len(nota) < 50
                        nota = nota & " "
                    End While
                    While Len(ImMovCont) < 10
                        ImMovCont = " " & ImMovCont
                    End While
                End If
            Loop
            Dm = DaMovCont

            anna = Dm.Year

            mm = Dm.Month
            gg = Dm.Day
            ' Month and day are zero-padded to build a yyyyMMdd key; for example, 5 March 2023
            ' gives 20230305.
            If Len(mm) < 2 Then mm = "0" & mm
            If Len(gg) < 2 Then gg = "0" & gg

            appoggio = anna & mm & gg
            If CodiceRicerca <> "" Then
                w = appoggio & "*" & nota & "*" & ImMovCont & "*" & AnnoGestCont & "*" & NumePre
            Else
                w = appoggio & "*" & nota & "*" & ImMovCont & "*" & AnnoGestCont & "*" & NumePre
            End If

            ResocontBanc.ListBox2.Items.Add(w)
            nn = nn + 1
            ResocontBanc.Label7.Text = nn
sck:
        Loop
        Connessione.Close()
        ResocontBanc.ListBox1.Items.Clear()
        ' This second pass relies on nn equalling the number of items added to ListBox2.
        For j = 1 To nn
            MioDato = ResocontBanc.ListBox2.Items(j - 1)
            elem = Split(MioDato, "*")
            NumElem = UBound(elem)
            appoggio = elem(0)
            nota = elem(1)
            ImMovCont = elem(2)
            AnnoGestCont = elem(3)
            ' A note containing an asterisk shifts the split fields. With exactly five fields the
            ' code comes from the last one; otherwise the previous row's MovimCont is kept.
            If NumElem = 4 Then MovimCont = elem(4)
            Lung = Len(appoggio)

            ' The key is turned back into dd/MM/yyyy, so 20230305 becomes 05/03/2023.
            appoggio = Mid(appoggio, Lung - 1, 2) & "/" & Mid(appoggio, 5, 2) & "/" & Mid(appoggio, 1, 4)
            appoggio = Format(CDate(appoggio), "dd/MM/yyy")

            ' Padding to 40 only changes empty notes, since matched notes are already at least 50
            ' long.
            While Len(nota) < 40
                nota = nota & " "
            End While
            While Len(ImMovCont) < 10
                ImMovCont = " " & ImMovCont
            End While
            w = appoggio & " * " & nota & " * " & ImMovCont & " * " & AnnoGestCont & " * " & MovimCont
            ResocontBanc.ListBox1.Items.Add(w)
        Next j
        ResocontBanc.ListBox2.Visible = False
    End Sub

End Module
