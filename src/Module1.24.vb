' Builds a yearly summary of movements for the year typed in TrasfPrimNota.TextBox1 by walking
' three nested readers: each category in VoceMov, each noteprest row of that category, and each
' PrimaNota row with that code and year. Each row is classed as income or expense by the last
' letter of TipoMov. It is then added to per-category totals, to overall totals and to per-means
' subtotals chosen by DocumentoMov. Text boxes on TrasfPrimNota show raw sums while reading and
' are rewritten with formatted figures once the connection closes. Results also leave through the
' shared TotaleEntrate and TotaleUscite and the per-category arrays.
Partial Module Module1


    ''' <summary>
    ''' Opens Connessione itself, so the connection must be closed on entry; it is closed again only
    ''' after all three readers have been read to the end.
    ''' </summary>
    Public Sub ResocontiAnno()

        Dim TotaleEntratacat(30, 1000) 'Totale int per categ e mese
        Dim TotaleUscitacat(30, 1000) 'Totale usc per categ e mese
        Dim AllVcont As Object = 0

        Dim Nv, NumeroCont, nPrest, np, iii, uuuss, Costo, Allap As Object
        Dim AllAd, AllVB, NumeroConto, ContaTemp, ContaTemppaga As Object
        Dim mm, x, h, t, s, n, mv As Object
        Dim AllCont, AllBanc, VecchiacliContab As Object
        Dim K, M As Object
        ' tapai holds income subtotals by means (1 cash, 2 bank transfer, 3 cash deposit); Allvu
        ' holds expense subtotals (1 cash, 2 transfer or credit card, 3 cheque); allv holds the
        ' net of categories 1 to 5.
        Dim tapai(20) As Object
        Dim Allvu(20) As Object
        Dim allv(20) As Object

        ' Both list forms are emptied and hidden before the summary is rebuilt.
        ANNOPRE.ListBox1.Items.Clear()
        ANNOPRE.Visible = False
        AnnoQue.ListBox1.Items.Clear()
        AnnoQue.Visible = False
        'Azzeramento totali

        Nv = 1
        NumeroCont = 0
        nPrest = 0
        np = 0
        iii = 0
        uuuss = 0
        Costo = 0
        Allap = 0
        AllAd = 0
        AllVB = 0
        NumeroConto = 0
        ContaTemp = 0
        ContaTemppaga = 0
        mm = 1
        x = 1
        h = 1
        t = 1
        s = 1
        n = 1
        mv = 1

        TotaleEntrate = 0
        TotaleUscite = 0

        Dim AllVbonif As Object
        Dim AllVass As Object
        Dim AllVcce As Object


        ' Only indices 1 to 20 are reset here; DifferenzaP is also reset for each category as it
        ' is read.
        For K = 1 To 20 'Azzeramento totali
            DifferenzaP(K) = 0 'Azzeramento totali al mese
            ImPentr(K) = 0 'Azzeramento totali al mese
            ImpUscit(K) = 0 'Azzeramento totali al mese
            allv(K) = 0
            tapai(K) = 0
            Allvu(K) = 0
        Next

        For K = 1 To 100
            For M = 1 To 1000
                UsciTot(K, M) = 0 'Totale registrazione usc per categ e mese
                EntrTot(K, M) = 0 'Totale registrazione int per categ e mese
            Next
        Next

        ' The year is read as text once and parsed with Val for each PrimaNota query, so for
        ' example "12abc" becomes "12" and an empty box becomes "0".
        VecchiacliContab = TrasfPrimNota.TextBox1.Text


        AllCont = 0
        AllBanc = 0
        Dim sql As String

        sql = "SELECT * From VoceMov"
        Dim cmd1 As New OleDb.OleDbCommand(sql)
        Connessione.Open()
        cmd1.Connection = Connessione
        rst = cmd1.ExecuteReader


        Do While rst.Read
            ' NumeroCont is the 1-based index of the current category and keys voci, TotaleEn,
            ' TotaleUs, DifferenzaP and nnv; nPrest and np restart at 1 for each category.
            NumeroCont = NumeroCont + 1
            nPrest = 1
            np = 1
            Voce = rst.Item("VoceCostoMov")
            voci(NumeroCont) = Voce
            TotaleEn(NumeroCont) = 0
            TotaleUs(NumeroCont) = 0
            DifferenzaP(NumeroCont) = 0
            nnv(NumeroCont) = 0
            EntrTot(NumeroCont, nPrest) = 0
            UsciTot(NumeroCont, nPrest) = 0

            Dim sRSET1 As String
            sRSET1 = "SELECT * From noteprest Where noteprest.VoceCostoPrest=?"
            Dim cmd11 As New OleDb.OleDbCommand(sRSET1)
            ' The category name is trimmed before matching, so padding in VoceMov does not stop
            ' the match.
            cmd11.Parameters.AddWithValue("@VoceCostoPrest", Trim(Voce))
            cmd11.Connection = Connessione
            rst1 = cmd11.ExecuteReader


            Do While rst1.Read
                nPrest = nPrest + 1
                ' np restarts at 1 for each code, so the first PrimaNota row of a code uses slot 2
                ' of ImPentr and ImpUscit.
                np = 1
                NumePre = rst1.Item("CodicePrest")
                NotaPre = rst1.Item("Notaprest")
                VoceCosti = rst1.Item("VoceCostoPrest")
                TipoPre = rst1.Item("Movimento")


                Dim Mov As Object
                Mov = NumePre


                Dim sRSET2 As String
                sRSET2 = "SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione=?"
                Dim cmd112 As New OleDb.OleDbCommand(sRSET2)
                cmd112.Parameters.AddWithValue("@Movimento", Trim(Mov))
                cmd112.Parameters.AddWithValue("@AnnoGestione", CStr(Val(VecchiacliContab)))
                cmd112.Connection = Connessione
                rst2 = cmd112.ExecuteReader


                Do While rst2.Read

                    np = np + 1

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
                    lun = Len(TipMov)
                    ImPentr(np) = 0
                    ImpUscit(np) = 0
                    ' Empty or non-numeric amounts become "0" and add nothing to any total.
                    If Not IsNumeric(ImMov) Then ImMov = "0"

                    ' The last character of TipoMov decides the side: "E" is income and "U" is
                    ' expense; any other ending adds to no total but still refreshes the boxes
                    ' below.
                    If Mid(TipMov, lun, 1) = "E" Then
                        ImPentr(np) = ImMov
                        ' DifferenzaP is built from the amount with every "." removed, while
                        ' TotaleEn and the overall totals add ImMov as read.
                        ImPentr(np) = Replace(ImPentr(np), ".", "")
                        DifferenzaP(NumeroCont) = DifferenzaP(NumeroCont) + ImPentr(np)
                        'categ.monto ora in totale
                        TotaleEn(NumeroCont) = TotaleEn(NumeroCont) + ImMov
                        AllCont = AllCont + ImMov
                        ' Cash income feeds iii and tapai(1); transfers and cash deposits both
                        ' feed Costo but stay apart in tapai(2) and tapai(3); other documents
                        ' count only in the category and overall totals.
                        If docMov = "Contanti" Then
                            iii = iii + ImMov
                            tapai(1) = tapai(1) + ImMov
                        ElseIf docMov = "Bonifico" Then
                            Costo = Costo + ImMov
                            tapai(2) = tapai(2) + ImMov
                        ElseIf docMov = "Vers.Cont." Then
                            Costo = Costo + ImMov
                            tapai(3) = tapai(3) + ImMov
                        Else
                        End If
                    ElseIf Mid(TipMov, lun, 1) = "U" Then
                        ImpUscit(np) = ImMov
                        ImpUscit(np) = Replace(ImpUscit(np), ".", "")
                        DifferenzaP(NumeroCont) = DifferenzaP(NumeroCont) - ImpUscit(np)
                        TotaleUs(NumeroCont) = TotaleUs(NumeroCont) + ImMov
                        AllBanc = AllBanc + ImMov
                        If docMov = "Contanti" Then
                            uuuss = uuuss + ImMov
                            Allvu(1) = Allvu(1) + ImMov
                        ElseIf docMov = "Bonifico" Then
                            Allap = Allap + ImMov
                            Allvu(2) = Allvu(2) + ImMov
                        ElseIf docMov = "Assegno" Then
                            Allap = Allap + ImMov
                            Allvu(3) = Allvu(3) + ImMov
                        ElseIf docMov = "Carta Credito" Then
                            Allap = Allap + ImMov
                            Allvu(2) = Allvu(2) + ImMov
                        Else
                        End If
                    Else
                    End If


                    ' The boxes are rewritten with unformatted running sums after every row; the
                    ' formatted values written after the loops replace them.
                    TrasfPrimNota.TextBox2.Text = iii
                    TrasfPrimNota.TextBox3.Text = uuuss
                    TrasfPrimNota.TextBox4.Text = Costo
                    TrasfPrimNota.TextBox5.Text = Allap

                    ' ContaTemp is all income in cash, transfer or deposit, ContaTemppaga is all
                    ' expense in cash, transfer, cheque or card, and AllVcce is their difference;
                    ' for example, iii 100, Costo 250, uuuss 40 and Allap 60 give 350, 100 and
                    ' 250.
                    ContaTemp = iii + Costo
                    ContaTemppaga = uuuss + Allap
                    AllVcce = ContaTemp - ContaTemppaga
                    TrasfPrimNota.TextBox6.Text = ContaTemp
                    TrasfPrimNota.TextBox7.Text = ContaTemppaga


                    TrasfPrimNota.TextBox11.Text = tapai(1)
                    TrasfPrimNota.TextBox12.Text = tapai(2)
                    TrasfPrimNota.TextBox13.Text = tapai(3)
                    TrasfPrimNota.TextBox14.Text = Allvu(1)
                    TrasfPrimNota.TextBox15.Text = Allvu(2)
                    TrasfPrimNota.TextBox16.Text = Allvu(3)
                    TrasfPrimNota.TextBox17.Text = AllVcce
                Loop

            Loop
            ' Only the first five categories have boxes; their totals and nets are rewritten after
            ' each category is read, so earlier categories already show final values while later
            ' ones are still zero or partial.
            TrasfPrimNota.TextBox18.Text = TotaleEn(1)
            TrasfPrimNota.TextBox19.Text = TotaleUs(1)
            allv(1) = TotaleEn(1) - TotaleUs(1)
            TrasfPrimNota.TextBox28.Text = allv(1)

            TrasfPrimNota.TextBox20.Text = TotaleEn(2)
            TrasfPrimNota.TextBox21.Text = TotaleUs(2)
            allv(2) = TotaleEn(2) - TotaleUs(2)
            TrasfPrimNota.TextBox29.Text = allv(2)

            TrasfPrimNota.TextBox22.Text = TotaleEn(3)
            TrasfPrimNota.TextBox23.Text = TotaleUs(3)
            allv(3) = TotaleEn(3) - TotaleUs(3)
            TrasfPrimNota.TextBox30.Text = allv(3)

            TrasfPrimNota.TextBox24.Text = TotaleEn(4)
            TrasfPrimNota.TextBox25.Text = TotaleUs(4)
            allv(4) = TotaleEn(4) - TotaleUs(4)
            TrasfPrimNota.TextBox31.Text = allv(4)

            TrasfPrimNota.TextBox26.Text = TotaleEn(5)
            TrasfPrimNota.TextBox27.Text = TotaleUs(5)
            allv(5) = TotaleEn(5) - TotaleUs(5)
            TrasfPrimNota.TextBox32.Text = allv(5)

        Loop
        ' Closed here only after every reader on it has run to the end.
        Connessione.Close()

        cifra = iii
        ' The "##,##0.00" pattern groups thousands and keeps two decimals; for example, 1234.5
        ' shows as 1,234.50 under a culture with comma grouping and a point decimal.
        TrasfPrimNota.TextBox2.Text = Format(cifra, "##,##0.00")
        cifra = uuuss
        TrasfPrimNota.TextBox3.Text = Format(cifra, "##,##0.00")
        cifra = Costo
        TrasfPrimNota.TextBox4.Text = Format(cifra, "##,##0.00")
        cifra = Allap
        TrasfPrimNota.TextBox5.Text = Format(cifra, "##,##0.00")
        cifra = ContaTemp
        TrasfPrimNota.TextBox6.Text = Format(cifra, "##,##0.00")
        cifra = ContaTemppaga
        TrasfPrimNota.TextBox7.Text = Format(cifra, "##,##0.00")

        cifra = tapai(1)
        TrasfPrimNota.TextBox11.Text = Format(cifra, "##,##0.00")
        cifra = tapai(2)
        TrasfPrimNota.TextBox12.Text = Format(cifra, "##,##0.00")
        cifra = tapai(3)
        TrasfPrimNota.TextBox13.Text = Format(cifra, "##,##0.00")
        cifra = Allvu(1)
        TrasfPrimNota.TextBox14.Text = Format(cifra, "##,##0.00")
        cifra = Allvu(2)
        TrasfPrimNota.TextBox15.Text = Format(cifra, "##,##0.00")
        cifra = Allvu(3)
        TrasfPrimNota.TextBox16.Text = Format(cifra, "##,##0.00")
        cifra = AllVcce
        TrasfPrimNota.TextBox17.Text = Format(cifra, "##,##0.00")
        cifra = TotaleEn(1)
        TrasfPrimNota.TextBox18.Text = Format(cifra, "##,##0.00")
        cifra = TotaleUs(1)
        TrasfPrimNota.TextBox19.Text = Format(cifra, "##,##0.00")
        cifra = allv(1)
        TrasfPrimNota.TextBox28.Text = Format(cifra, "##,##0.00")
        cifra = TotaleEn(2)
        TrasfPrimNota.TextBox20.Text = Format(cifra, "##,##0.00")
        cifra = TotaleUs(2)
        TrasfPrimNota.TextBox21.Text = Format(cifra, "##,##0.00")
        cifra = allv(2)
        TrasfPrimNota.TextBox29.Text = Format(cifra, "##,##0.00")
        cifra = TotaleEn(3)
        TrasfPrimNota.TextBox22.Text = Format(cifra, "##,##0.00")
        cifra = TotaleUs(3)
        TrasfPrimNota.TextBox23.Text = Format(cifra, "##,##0.00")
        cifra = allv(3)
        TrasfPrimNota.TextBox30.Text = Format(cifra, "##,##0.00")
        cifra = TotaleEn(4)
        TrasfPrimNota.TextBox24.Text = Format(cifra, "##,##0.00")
        cifra = TotaleUs(4)
        TrasfPrimNota.TextBox25.Text = Format(cifra, "##,##0.00")
        cifra = allv(4)
        TrasfPrimNota.TextBox31.Text = Format(cifra, "##,##0.00")
        cifra = TotaleEn(5)
        TrasfPrimNota.TextBox26.Text = Format(cifra, "##,##0.00")
        cifra = TotaleUs(5)
        TrasfPrimNota.TextBox27.Text = Format(cifra, "##,##0.00")
        cifra = allv(5)
        TrasfPrimNota.TextBox32.Text = Format(cifra, "##,##0.00")

        ' The shared totals receive the numbers before AllCont and AllBanc are turned into text.
        TotaleEntrate = AllCont
        TotaleUscite = AllBanc
        cifra = AllCont
        AllCont = Format(cifra, "##,##0.00")
        cifra = AllBanc
        AllBanc = Format(cifra, "##,##0.00")

        ' Pads the formatted totals on the left to at least ten characters, so "1,234.50" (8
        ' characters) gets two spaces; longer strings are left as they are.
        Do While Len(AllCont) < 10
            AllCont = " " & AllCont
        Loop
        Do While Len(AllBanc) < 10
            AllBanc = " " & AllBanc
        Loop

        ' Command2 is disabled once the summary has been built.
        TrasfPrimNota.Command2.Enabled = False

    End Sub

End Module
