' Reads cash-book (PrimaNota) records through the shared OleDb connection Connessione and shared
' module fields. leggi_primanota scans the previous management year and leaves the last row's
' values in the shared movement fields. VerificaCodiceCassa totals entries and exits for one cash
' code typed on the Resocont form and shows the result there. Both close Connessione before
' opening it again, so each starts from a closed connection before running its own reader.
Imports System.Data.OleDb
Partial Module Module1


    Sub leggi_primanota()
        'anno precedente
        Connessione.Close()
        ' Val(AnnoR - 1) gives the previous year, e.g. AnnoR 2024 yields 2023, which is
        ' concatenated as text and matched against AnnoGestione.
        Dim comando2 As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione='" & (Val(AnnoR - 1)) & "'")
        Connessione.Open()
        comando2.Connection = Connessione
        rst2 = comando2.ExecuteReader()
        ' Each row overwrites the same shared fields, so after the loop they hold the last row
        ' read. nmt adds one per row on top of whatever value it already had.
        Do While rst2.Read

            nmt = nmt + 1
            CodSocMov = rst2("CodiceSocioMov")
            Movim = rst2("Movimento")
            ImMov = rst2("ImportoMov")
            MotMov = rst2("MotivoMov")
            DaMov = rst2("DataMov")
            docMov = rst2("DocumentoMov")
            TipMov = rst2("TipoMov")
            NumAss = rst2("NumeroAssegno")
            AnnoGest = rst2("AnnoGestione")
            CodGrup = rst2("CodiceGruppo")
            DescrizDoc = rst2("Documento")
        Loop
        ' Compares the last row's year with AnnoR; when no row was read, AnnoGest keeps whatever
        ' value it held before this call.
        If AnnoGest <> AnnoR Then
            risposta = MsgBox(" Ultima registrazione risulta anno precedente ")
        End If

    End Sub
    Sub VerificaCodiceCassa()
        CodCas = Resocont.TextBox18.Text

        Dim lett As String
        Dim scel As String
        Dim elem As Integer = 0
        Dim colonn As Integer = 0

        Connessione.Close()
        'ANNO CORRENTE 
        ANNOCORR = Resocont.TextBox2.Text

        ' Resets all five groups by eleven columns of current and P-suffixed totals, plus the
        ' grand totals, before anything is summed.
        Resocont.ListBox1.Items.Clear()
        RigA = 1
        For contatore As Integer = 1 To 5
            For colona As Integer = 1 To 11
                UsciCas(contatore, colona) = 0
                EntrCas(contatore, colona) = 0
                UsciCasP(contatore, colona) = 0
                EntrCasP(contatore, colona) = 0
            Next
            TotE(contatore) = 0

            TotU(contatore) = 0
            TotEP(contatore) = 0
            TotUP(contatore) = 0
            TotUGest = 0
            TotUGestp = 0
            totdisavanzo = 0
            totdisavanzop = 0
        Next


        ' The first letter A–E picks group row 1–5. A third character "." selects column 11,
        ' otherwise the second character is the column. For example, "B3E" gives elem 2, colonn 3,
        ' and "C1.x" gives elem 3, colonn 11.
        If Mid(CodCas, 1, 1) = "A" Then elem = 1
        If Mid(CodCas, 1, 1) = "B" Then elem = 2
        If Mid(CodCas, 1, 1) = "C" Then elem = 3
        If Mid(CodCas, 1, 1) = "D" Then elem = 4
        If Mid(CodCas, 1, 1) = "E" Then elem = 5
        If Mid(CodCas, 3, 1) = "." Then
            colonn = 11
        Else
            colonn = Mid(CodCas, 2, 1)
        End If

        EntrCasP(elem, colonn) = 0
        UsciCasP(elem, colonn) = 0
        UsciCas(elem, colonn) = 0
        EntrCas(elem, colonn) = 0
        TotU(elem) = 0
        TotE(elem) = 0
        Dim comando As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione=? and PrimaNota.TipoMov=?")
        comando.Parameters.AddWithValue("AnnoGestione", Trim(ANNOCORR))
        comando.Parameters.AddWithValue("TipoMov", CodCas)
        Connessione.Open()
        comando.Connection = Connessione
        rst1 = comando.ExecuteReader()
        ' The query requires TipoMov to equal CodCas, so every row shares one suffix and all
        ' amounts land in either the entry or the exit bucket of the same cell.
        Do While rst1.Read

            entrat = 0
            uscit = 0
            Movim = ""
            ImMov = ""
            TipMov = ""
            AnnoGest = ""
            MotMov = ""
            DaMov = ""
            Movim = rst1("Movimento")
            ImMov = rst1("ImportoMov")
            TipMov = rst1("TipoMov")
            AnnoGest = rst1("AnnoGestione")
            MotMov = rst1("MotivoMov")
            DaMov = rst1("DataMov")
            w = Movim & " - " & ImMov & " - " & TipMov & " - " & MotMov & " - " & DaMov
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
            w = ""
            ' lun is the length of the trimmed code, so Mid reads its last character; an E or U
            ' there decides entry versus exit.
            lun = Len(Trim(TipMov))

            If Mid(TipMov, lun, 1) = "E" Then
                EntrCas(elem, colonn) = EntrCas(elem, colonn) + ImMov
                TotE(elem) = TotE(elem) + ImMov
            End If

            If Mid(TipMov, lun, 1) = "U" Then
                If TipMov = "B1U" Then
                    a = ImMov & "- " & UsciCas(elem, colonn)
                End If

                UsciCas(elem, colonn) = UsciCas(elem, colonn) + ImMov
                TotU(elem) = TotU(elem) + ImMov
            End If

        Loop

        ' Formats both totals with thousands grouping and two decimals, e.g. 1234.5 becomes
        ' 1,234.50 under a culture using comma grouping.
        cifra = UsciCas(elem, colonn)
        lett = Format(cifra, "##,##0.00")
        cifra = EntrCas(elem, colonn)
        scel = Format(cifra, "##,##0.00")

        w = "-------------------------------------------------------"
        Resocont.ListBox1.Items.Add(w)
        ' The choice uses the TipMov and lun left by the last row read. It shows either the exits
        ' or the entries total in TextBox19, with the code in Label14.
        If Mid(TipMov, lun, 1) = "U" Then
            w = " USCITE codice " & CodCas & " = " & UsciCas(elem, colonn)
            Resocont.TextBox19.Text = lett
            Resocont.Label14.Text = CodCas
        End If

        If Mid(TipMov, lun, 1) = "E" Then
            w = " ENTRATE codice " & CodCas & " = " & EntrCas(elem, colonn)
            Resocont.TextBox19.Text = scel
            Resocont.Label14.Text = CodCas
        End If

        Resocont.ListBox1.Items.Add(w)

        Connessione.Close()

    End Sub
End Module
