' Builds a quarterly income and expense report in ListBox1 for the year typed in TextBox2. Three
' reader loops nest through GoTo labels on the shared Connessione: voci from VoceMov (or a single
' voce when Label7 reads "VOCE"), then their noteprest records, then the matching PrimaNota
' movements. Each movement is summed per voce and per note. The results are then printed as padded
' columns with voce totals and a grand total. Counters and arrays live outside the method, so they
' are reset first because values from an earlier run would otherwise carry into this report.
Imports System.Data.OleDb

Partial Public Class Resocont
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level k serves as the inner counter when note rows are printed.
    ''' </summary>
    Dim k

    Public Sub ResocontoTrim()
        Dim Vo, Vf, x
        Dim Ni(1000)
        Dim rst6
        ' Vo and Vf hold the quarter's first and last month as text and are compared through Val.
        ' x first holds the quarter label, then is reused for each movement's month.
        If RadioButton8.Checked Then Vo = "01" : Vf = "03" : x = " 1° "
        If RadioButton9.Checked Then Vo = "04" : Vf = "06" : x = " 2° "
        If RadioButton10.Checked Then Vo = "07" : Vf = "09" : x = " 3° "
        If RadioButton11.Checked Then Vo = "10" : Vf = "12" : x = " 4° "
        Totale = 0
        ANNOPRE.ListBox1.Items.Clear()
        ANNOPRE.Visible = False
        AnnoQue.ListBox1.Items.Clear()
        AnnoQue.Visible = False

        OGGETTORES = "RESOCONTO " & x & " TRIMESTRE ANNO "
        RigA = 1
        nvt = 0 : nnt = 0 : nmt = 0
        nv = 1 : nn = 1 : nm = 1 : Dip = 1 : nc = 1 : ve = 1 : vu = 1
        TotaleEntrate = 0 : TotaleUscite = 0
        ' Clears per-voce amounts for indexes 1–20 and the voce-by-note grid up to 100 by 1000.
        For P = 1 To 20
            DifferenzaP(P) = 0
            ImPentr(P) = 0 : ImpUscit(P) = 0
        Next P
        For P = 1 To 100
            For a = 1 To 1000
                UsciTot(P, a) = 0 : EntrTot(P, a) = 0
            Next a
        Next P

        nvt = 0 : nnt = 0 : nmt = 0 : Dip = 1 : nc = 1 : ve = 1 : vu = 1 : B = 0
        ANNOCORR = TextBox2.Text

        ' Single-voce mode takes the voce from vocex and its index from TextBox9, then jumps into
        ' the note loop and skips the VoceMov reader.
        If Label7.Text = "VOCE" Then
            Voce = vocex
            nvt = Val(TextBox9.Text)
            nnt = 0 : nmt = 0
            GoTo 1111
        End If

        Dim rs1 As New System.Data.OleDb.OleDbCommand("SELECT * From VoceMov")
        Connessione.Open()
        rs1.Connection = Connessione
        rst1 = rs1.ExecuteReader
' Head of the outer loop. Each VoceMov row gets the next index nvt, and its note and movement
' counters restart at zero.
rst1:

        If Not rst1.Read Then GoTo 2222
        nvt = nvt + 1
        nnt = 0 : nmt = 0
        nnv(nvt) = 0
        Voce = rst1("VoceCostoMov")
        nnv(nvt) = nnv(nvt)

1111:
        ' Ni keeps each voce name by index so the printing pass can list it.
        Ni(nvt) = Voce
        TotaleEn(nvt) = 0 : TotaleUs(nvt) = 0

        Dim rs2 As New System.Data.OleDb.OleDbCommand("SELECT * From noteprest Where noteprest.VoceCostoPrest=?")
        rs2.Parameters.AddWithValue("@VoceCostoPrest", Trim(Voce))
        rs2.Connection = Connessione
        rst2 = rs2.ExecuteReader
' Head of the middle loop. Each note gets index nnt under the current voce, and its text is kept
' in NotePre for the report.
rst2:

        If Not rst2.Read Then GoTo 6666
        nnt = nnt + 1
        nmt = 0
        NumePre = rst2("CodicePrest")
        NotaPre = rst2("Notaprest")
        VoceCosti = rst2("VoceCostoPrest")
        TipoPre = rst2("Movimento")
        NotePre(nvt, nnt) = NotaPre
        EntrTot(nvt, nnt) = 0
        UsciTot(nvt, nnt) = 0
        CODICE = NumePre
        codiceprest(nvt, nnt) = NotaPre

        ' Movements are matched on the note's CodicePrest and the chosen year. Rows whose
        ' DocumentoMov is 'Vers.Cont.' are excluded.
        Dim rs6 As New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione=? and PrimaNota.DocumentoMov<>'Vers.Cont.'")
        rs6.Parameters.AddWithValue("@Movimento", Trim(CODICE))
        rs6.Parameters.AddWithValue("@AnnoGestione", Trim(ANNOCORR))
        rs6.Connection = Connessione
        rst6 = rs6.ExecuteReader
rst6:

        If rst6.Read = False Then GoTo 3333
        nmt = nmt + 1
        CodSocMov = rst6("CodiceSocioMov")
        Movim = rst6("Movimento")
        ImMov = rst6("ImportoMov")
        MotMov = rst6("MotivoMov")
        DaMov = rst6("DataMov")
        docMov = rst6("DocumentoMov")
        TipMov = rst6("TipoMov")
        NumAss = rst6("NumeroAssegno")
        AnnoGest = rst6("AnnoGestione")
        CodGrup = rst6("CodiceGruppo")
        DescrizDoc = rst6("Documento")
        movimento(nmt) = TipMov
        ' A movement dated in the year before ANNOCORR is treated as month 1. With ANNOCORR 2024,
        ' a date in November 2023 gives x = 1, so it counts only for the first quarter (01–03).
        annorif = Year(DaMov)
        If annorif = 2014 Then a = a
        x = Month(DaMov)
        If annorif = ANNOCORR - 1 Then x = 1
        If Val(x) >= Val(Vo) And Val(x) <= Val(Vf) Then
        Else
            GoTo 4444
        End If

        ' A movement code already stored for this voce skips the count in nnv, but its amount is
        ' still added below.
        For P = 1 To nmt
            If CdMovimento(nvt, P) = Movim Then GoTo 4444555
        Next P
        CdMovimento(nvt, nmt) = Movim
        If Val(ImMov) > 0 Then nnv(nvt) = nnv(nvt) + 1
4444555:
        ' An amount that is no number is replaced by "0" so the sums below add a number.
        If Not IsNumeric(ImMov) Then ImMov = "0"
        ' The last character of TipMov picks the side. "E" adds to the income totals, "U" adds to
        ' the expense totals and lowers the net Totale, and any other character is ignored.
        lun = Len(TipMov)
        If Mid(TipMov, lun, 1) = "E" Then ImPentr(nvt) = ImMov : TotaleEn(nvt) = TotaleEn(nvt) + ImMov : EntrTot(nvt, nnt) = EntrTot(nvt, nnt) + ImMov : Totale = Totale + ImMov
        If Mid(TipMov, lun, 1) = "U" Then ImpUscit(nvt) = ImMov : TotaleUs(nvt) = TotaleUs(nvt) + ImMov : UsciTot(nvt, nnt) = UsciTot(nvt, nnt) + ImMov : Totale = Totale - ImMov
4444:

        GoTo rst6

3333:
        ' B counts notes across every voce, so it bounds the k loop for each voce in the printing
        ' pass.
        B = B + 1
        GoTo rst2

6666:
        ' In single-voce mode the method stops after the first voce's notes.
        If Label7.Text = "VOCE" Then GoTo 7777
        GoTo rst1

2222:
        Connessione.Close()

7777:
        a = 1
        If Label7.Text = "VOCE" Then a = Val(TextBox9.Text)
        ' In single-voce mode, a equals the index from TextBox9, so only that voce is printed.
        For j = a To nvt
            ListBox1.Items.Add(Ni(j)) : RigA = RigA + 1

            For k = 1 To B
                ' Notes with no income and no expense are left out, including the empty slots
                ' reached because B spans all voci.
                If Val(EntrTot(j, k)) = 0 And Val(UsciTot(j, k)) = 0 Then
                Else
                    cifra = EntrTot(j, k)
                    ' Amounts are formatted with the current culture's separators and
                    ' right-aligned to 10 characters. For example, 1234.5 becomes "1,234.50" (8
                    ' characters) plus two leading spaces. Note text is padded to 50 characters so
                    ' the columns line up.
                    EntrTot(j, k) = Format(cifra, "##,##0.00")
                    cifra = UsciTot(j, k)
                    UsciTot(j, k) = Format(cifra, "##,##0.00")
                    Do While Len(EntrTot(j, k)) < 10
                        EntrTot(j, k) = " " & EntrTot(j, k)
                    Loop
                    Do While Len(UsciTot(j, k)) < 10
                        UsciTot(j, k) = " " & UsciTot(j, k)
                    Loop
                    Do While Len(NotePre(j, k)) < 50
                        NotePre(j, k) = NotePre(j, k) & " "
                    Loop
                    w = "          " & NotePre(j, k) & " * " & EntrTot(j, k) & " * " & UsciTot(j, k)
                    ListBox1.Items.Add(w) : RigA = RigA + 1
                End If
            Next k

            cifra = TotaleEn(j)
            TotaleEn(j) = Format(cifra, "##,##0.00")
            cifra = TotaleUs(j)
            TotaleUs(j) = Format(cifra, "##,##0.00")
            Do While Len(TotaleEn(j)) < 10
                TotaleEn(j) = " " & TotaleEn(j)
            Loop
            Do While Len(TotaleUs(j)) < 10
                TotaleUs(j) = " " & TotaleUs(j)
            Loop
            w = "                                                        ---------------------------------"
            ListBox1.Items.Add(w) : RigA = RigA + 1
            w = "              TOTALE                                         * " & TotaleEn(j) & " * " & TotaleUs(j)
            ListBox1.Items.Add(w) : RigA = RigA + 1

            ' A total that is no number is replaced by "0" before it is added to the grand total.
            If Not IsNumeric(TotaleEn(j)) Then TotaleEn(j) = "0"
            TotaleEntrate = TotaleEntrate + TotaleEn(j)
            If Not IsNumeric(TotaleUs(j)) Then TotaleUs(j) = "0"
            TotaleUscite = TotaleUscite + TotaleUs(j)
        Next j

        ' Azione, not Label7, decides whether the grand total is skipped.
        If Azione = "VOCE" Then
            GoTo 5555
        End If

        cifra = TotaleEntrate
        TotaleEntrate = Format(cifra, "##,##0.00")
        cifra = TotaleUscite
        TotaleUscite = Format(cifra, "##,##0.00")
        Do While Len(TotaleEntrate) < 10
            TotaleEntrate = " " & TotaleEntrate
        Loop
        Do While Len(TotaleUscite) < 10
            TotaleUscite = " " & TotaleUscite
        Loop
        w = "                                                        ---------------------------------"
        ListBox1.Items.Add(w) : RigA = RigA + 1
        w = "              TOTALE   GENERALE                              * " & TotaleEntrate & " * " & TotaleUscite
        ListBox1.Items.Add(w) : RigA = RigA + 1

5555:

        ' RigA started at 1, so Label3 shows one more than the lines added. TextBox4 holds the
        ' note count of the last voce processed.
        Label3.Text = RigA
        TextBox3.Text = nvt
        TextBox4.Text = nnt

    End Sub

End Class
