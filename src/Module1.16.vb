' Builds the yearly cash and bank summary, broken down by group, that is shown in the Resocont
' list box. ResocGruppiLineare zeroes the module-level totals and reads each PrimaNota movement of
' the year, either from that year's archive database or from the main one. It adds each amount to
' one of six columns, both in an overall total and in the row indexed by its numeric group code.
' It then walks the group slots in code order, looks up each used group's description and prints a
' fixed-width row for it. Overall totals and the cash, bank and total residuals follow.
Imports System.Data.OleDb

Partial Module Module1

    Public Sub ResocGruppiLineare()
        Dim Ec As Object = Nothing
        Dim UC, IU, Tot, TotResidui
        Dim rstGr As Object
        Dim cmd As OleDbCommand
        Dim cmdP, cmdC, cmdGr As OleDbCommand

        ' Group rows are indexed by the numeric group code, from 0 to 1000. Columns 1 to 3 hold
        ' entries and 4 to 6 hold exits, which is why UsciteG is indexed up to 6.
        Dim EntrateG(1000), UsciteG(100), TMES(1000), TAXES(1000), CodGr(1000) As Object

        ' Connessione is closed first because OleDbConnection.Open raises an error on a connection
        ' that is already open, and it is reopened further down.
        Connessione.Close()

        Resocont.ListBox1.Items.Clear()
        ANNOPRE.ListBox1.Items.Clear()
        ANNOPRE.Visible = False


        AnnoQue.ListBox1.Items.Clear()
        AnnoQue.Visible = False

        ' RigA counts rows added to the list box, starting at 1.
        RigA = 1
        nvt = 0
        nnt = 0
        nmt = 0
        UC = 0
        IU = 0
        Tot = 0

        nv = 1
        nn = 1
        nm = 1
        Dip = 1
        nc = 1
        ve = 1
        vu = 1
        TotaleEntrate = 0
        TotaleUscite = 0

        For ig As Integer = 1 To 100
            EntrateG(ig) = 0
            UsciteG(ig) = 0
            DifferenzaP(ig) = 0
            ImPentr(ig) = 0
            ImpUscit(ig) = 0
        Next ig


        ' Both grids are fully reset because the printing pass below overwrites their cells with
        ' formatted text, which a later call must not add to.
        For iv As Integer = 0 To 1000
            For im As Integer = 1 To 1000
                UsciTot(iv, im) = 0
                EntrTot(iv, im) = 0
            Next im
        Next

        ContoMese(nvt) = 0
        TMES(nvt) = 0
        TAXES(nvt) = 0
        ANNOCORR = Resocont.TextBox2.Text
        If LannoA = "SI" Then
            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
            apreconnessioneP()
        End If

        cmd = New OleDbCommand("SELECT * From GruppoMov")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        While rst.Read
            CodGrupMov = rst("CodiceGruppo")
            DescGrupMov = rst("DescrizioneGruppo")
            ' This loop only counts the groups.
            nnt = nnt + 1
        End While

        ' Both branches run the same query and differ only in the connection used.
        If LannoA = "SI" Then
            cmdP = New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione=?")
            ' Val then CStr normalises the year text: "12abc" becomes "12", and empty text becomes
            ' "0".
            cmdP.Parameters.AddWithValue("?", CStr(Val(ANNOCORR)))
            ConnessioneP.Open()
            cmdP.Connection = ConnessioneP
            rst1 = cmdP.ExecuteReader
        Else
            cmdP = New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione=?")
            cmdP.Parameters.AddWithValue("?", CStr(Val(ANNOCORR)))
            cmdP.Connection = Connessione
            rst1 = cmdP.ExecuteReader
        End If

        ' Each movement of the year adds its amount to one overall column and to the same column
        ' of its group's row.
        While rst1.Read
            nmt = nmt + 1
            CodSocMov = rst1("CodiceSocioMov")
            Movim = rst1("Movimento")
            ImMov = rst1("ImportoMov")
            MotMov = rst1("MotivoMov")
            DaMov = rst1("DataMov")
            docMov = rst1("DocumentoMov")
            TipMov = rst1("TipoMov")
            NumAss = rst1("NumeroAssegno")
            AnnoGest = rst1("AnnoGestione")
            CodGrup = rst1("CodiceGruppo")
            DescrizDoc = rst1("Documento")
            ' The numeric group code is used directly as the array index. The listing loop later
            ' reads indices 1 to the upper bound of CodGr.
            nvt = Val(CodGrup)
            CodGr(nvt) = CodGrup
            lun = Len(TipMov)
            ' Values that are no number, such as empty ones, become "0" so they can be added.
            If Not IsNumeric(ImMov) Then ImMov = "0"
            ' The last character of TipMov selects entry or exit. TipMov must not be empty, since
            ' Mid needs a start of at least 1. Movements with other endings or other document
            ' types are counted in nmt but add to no column.
            If Mid(TipMov, lun, 1) = "E" Then
                If docMov = "Contanti" Then
                    EntrateG(1) = EntrateG(1) + ImMov
                    EntrTot(nvt, 1) = EntrTot(nvt, 1) + ImMov

                ElseIf docMov = "Bonifico" Then
                    EntrateG(2) = EntrateG(2) + ImMov
                    EntrTot(nvt, 2) = EntrTot(nvt, 2) + ImMov

                ElseIf docMov = "Vers.Cont." Then
                    EntrateG(3) = EntrateG(3) + ImMov
                    EntrTot(nvt, 3) = EntrTot(nvt, 3) + ImMov
                ElseIf docMov = "Ritiro CC" Then
                    ' ContoCorrente is always read through Connessione, even when the movements
                    ' come from the archive.
                    cmdC = New OleDbCommand("SELECT * From ContoCorrente Where ContoCorrente.DataMovContoC=? and ContoCorrente.MovimentoConto=?")
                    cmdC.Parameters.AddWithValue("?", DaMov)
                    cmdC.Parameters.AddWithValue("?", Movim)
                    cmdC.Connection = Connessione
                    Ec = 0
                    rst2 = cmdC.ExecuteReader
                    While rst2.Read
                        DaMovCont = rst2("DataMovContoC")
                        MovimCont = rst2("MovimentoConto")
                        ImMovCont = rst2("ImpoertMovContoC")
                        NumAssCont = rst2("Assegno")
                        AnnoGestCont = rst2("AnnoGestioneCont")
                        Ec = ImMovCont
                    End While
                    rst2.Close()
                    ' A bank withdrawal goes in the deposit column with the amount of the last
                    ' matching ContoCorrente row, which is negative: it raises the cash and lowers
                    ' the bank, in the overall total as in the group's.
                    EntrateG(3) = EntrateG(3) + Ec
                    EntrTot(nvt, 3) = EntrTot(nvt, 3) + Ec
                End If

            ElseIf Mid(TipMov, lun, 1) = "U" Then
                If docMov = "Contanti" Then
                    UsciteG(4) = UsciteG(4) + ImMov
                    UsciTot(nvt, 4) = UsciTot(nvt, 4) + ImMov

                ElseIf docMov = "Bonifico" Then

                    UsciteG(5) = UsciteG(5) + ImMov
                    UsciTot(nvt, 5) = UsciTot(nvt, 5) + ImMov

                ElseIf docMov = "Assegno" Then
                    UsciteG(6) = UsciteG(6) + ImMov
                    UsciTot(nvt, 6) = UsciTot(nvt, 6) + ImMov
                End If
            End If
            ' These are recomputed after every movement, so after the loop they hold the totals
            ' over all movements. Example: cash in 100, deposits 30, cash out 20 gives UC = 50.
            ' Transfers in 200 plus deposits 30, minus transfers out 50 and cheques 10, gives IU =
            ' 170, so Tot = 220.
            UC = (EntrateG(1) - EntrateG(3)) - UsciteG(4)
            IU = (EntrateG(2) + EntrateG(3)) - (UsciteG(5) + UsciteG(6))
            Tot = UC + IU
            B = B + 1
        End While

        Resocont.ListBox1.Items.Clear()
        w = "                                   RESOCONTO PER ATTIVITA' " & ANNOCORR
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "______________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "|   DESCRIZIONE  |               ENTRATE             |               USCITE              | RESIDUO    |"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "|      GRUPPO    |  CONTANTI |  BONIFICI | VERSAMENT |  CONTANTI |  BONIFICI | ASSEGNI   | CONTANTI   |"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "______________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        j = 1
        TotResidui = 0

LW:                'Prelevo x Gruppi Soci
        DescGrupMov = ""

        ' Slots that no movement set remain Nothing, which compares equal to "" and is skipped.
        ' Only groups with at least one movement get a row.
        CODICE = CodGr(j)
        If CODICE <> "" Then

            cmdGr = New OleDbCommand("SELECT * From GruppoMov Where GruppoMov.CodiceGruppo=?")
            cmdGr.Parameters.AddWithValue("?", CODICE)
            cmdGr.Connection = Connessione
            rstGr = cmdGr.ExecuteReader
            ' If the code has no GruppoMov row, the description stays blank and is padded to
            ' spaces.
            While rstGr.Read
                CodGrupMov = rstGr("CodiceGruppo")
                DescGrupMov = rstGr("DescrizioneGruppo")
            End While

            ' ContoMese(j) is the group's cash residual, using the same formula as UC. TMES(j) is
            ' the group's bank residual; it is computed but not printed.
            ContoMese(j) = (EntrTot(j, 1) - EntrTot(j, 3)) - UsciTot(j, 4)
            TMES(j) = (EntrTot(j, 2) + EntrTot(j, 3)) - (UsciTot(j, 5) + UsciTot(j, 6))

            cifra = ContoMese(j)
            ' Padded on the left to 10 characters to fit the RESIDUO column.
            TAXES(j) = Format(cifra, "##,##0.00")
            While Len(TAXES(j)) < 10
                TAXES(j) = " " & TAXES(j)
            End While

            'immagino USCTOT sia la 4 la 5 e la 6
            k = 1
' Formats all six columns of both grids in place, turning the cells into text. Only entry columns
' 1 to 3 and exit columns 4 to 6 are printed. Example: 1234.5 formats to 8 characters and gets one
' leading space to reach 9.
ECO:
            cifra = EntrTot(j, k)
            EntrTot(j, k) = Format(cifra, "##,##0.00")
            cifra = UsciTot(j, k)
            UsciTot(j, k) = Format(cifra, "##,##0.00")
            While Len(EntrTot(j, k)) < 9
                EntrTot(j, k) = " " & EntrTot(j, k)
            End While
            While Len(UsciTot(j, k)) < 9
                UsciTot(j, k) = " " & UsciTot(j, k)
            End While
            ' Truncating and padding to 15 is repeated on each pass but gives the same result
            ' every time.
            DescGrupMov = Left(DescGrupMov, 15)
            While Len(DescGrupMov) < 15
                DescGrupMov = DescGrupMov + " "
            End While
            k = k + 1
            If k <= 6 Then GoTo ECO

            w = "|" & DescGrupMov & " | " & EntrTot(j, 1) & " | " & EntrTot(j, 2) & " | " & EntrTot(j, 3) & " | " & UsciTot(j, 4) & " | " & UsciTot(j, 5) & " | " & UsciTot(j, 6) & " | " & TAXES(j) & " |"
            ' TotResidui adds up the formatted cash residual text of each group, which late
            ' binding turns back into a number.
            TotResidui = TotResidui + TAXES(j)
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
            w = "-------------------------------------------------------------------------------------------------------"
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
        End If
        j = j + 1
        If j <= UBound(CodGr) Then GoTo LW

        ' The overall entry and exit totals are formatted the same way for the TOTALI row.
        j = 1
        While j <= 3
            cifra = EntrateG(j)
            EntrateG(j) = Format(cifra, "##,##0.00")
            While Len(EntrateG(j)) < 9
                EntrateG(j) = " " & EntrateG(j)
            End While
            j = j + 1
        End While

        j = 4
        While j <= 6
            cifra = UsciteG(j)
            UsciteG(j) = Format(cifra, "##,##0.00")
            While Len(UsciteG(j)) < 9
                UsciteG(j) = " " & UsciteG(j)
            End While
            j = j + 1
        End While

        cifra = TotResidui
        TotResidui = Format(cifra, "##,##0.00")
        While Len(TotResidui) < 9
            TotResidui = " " & TotResidui
        End While
        w = "|    TOTALI      | " & EntrateG(1) & " | " & EntrateG(2) & " | " & EntrateG(3) & " | " & UsciteG(4) & " | " & UsciteG(5) & " | " & UsciteG(6) & " |  " & TotResidui & " |"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        ' The formatted sum of the group cash residuals is also shown in TextBox14.
        Resocont.TextBox14.Text = TotResidui
        w = "_______________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        ' UC, IU and Tot become padded text of 10 characters for the closing block.
        cifra = UC
        UC = Format(cifra, "##,##0.00")                 'Formattamon a due zeri decimali
        cifra = IU
        IU = Format(cifra, "##,##0.00")                 'Formattamon a due zeri decimali
        cifra = Tot
        Tot = Format(cifra, "##,##0.00")                'Formattamon a due zeri decimali

        While Len(UC) < 10
            UC = " " & UC
        End While
        While Len(IU) < 10
            IU = " " & IU
        End While
        While Len(Tot) < 10
            Tot = " " & Tot
        End While
        ' For a year before d.Year, the cash is labelled as at the end of that year. Otherwise it
        ' is labelled with dd.
        If Val(ANNOCORR) < d.Year Then
            w = "| LIGUIDITA'      | " & UC & " |  - in data  - 31/12/" & ANNOCORR
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
        Else
            w = "| LIGUIDITA'      | " & UC & " |  - ad oggi " & dd
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
        End If

        w = "| CONTO CORRENTE  | " & IU & " | "
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "| TOTALE-RESIDUO  | " & Tot & " | "
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "_______________________________|"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1


        ' Label3 shows RigA, which is one more than the rows added because it starts at 1.
        ' TextBox3 shows nvt, the group code of the last movement read (0 if there were none), and
        ' TextBox4 shows the group count.
        Resocont.Label3.Text = RigA
        Resocont.TextBox3.Text = nvt
        Resocont.TextBox4.Text = nnt

        ' The archive connection is open only in archive mode, so it is closed only then.
        If LannoA = "SI" Then ConnessioneP.Close()
        Connessione.Close()

    End Sub
End Module
