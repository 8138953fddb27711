' Builds the day's cash-movement report from the PrimaNota table for the date typed in
' Resocont.TextBox5 and shows it in Resocont.ListBox1. MovGiorno opens either the per-year archive
' or the default connection, depending on LannoA. It then runs two passes: the first formats each
' non-zero movement into a staging line in Riordin.ListBox1 and adds it to the entry or exit
' totals. The second re-reads those staging lines into the final report, between a header and a
' totals footer. The net difference also goes to Resocont.TextBox1 and TextBox14.
Imports System.Data.OleDb

Partial Module Module1
    Public Sub MovGiorno()
        ' Closing first means the Open calls below cannot fail because the connection was left
        ' open by an earlier run.
        Connessione.Close()
        RigA = 1
        Dim Datacor
        Datacor = Resocont.TextBox5.Text
        Resocont.ListBox1.Items.Clear()
        nvt = 0
        nnt = CStr(0)
        nmt = 1
        nv = 1
        nn = 1
        nm = 1
        Dip = 1
        nc = 1
        ve = 1
        vu = 1
        TotaleEntrate = 0
        TotaleUscite = 0
        nv = 1
        nn = 1
        nm = 1
        Dip = 1
        nc = 1
        ve = 1
        vu = 1
        ANNOCORR = Resocont.TextBox2.Text
        Riordin.ListBox1.Items.Clear()
        ' When LannoA is "SI", the year in Resocont.TextBox2 picks the archive file, so a year
        ' value such as 2020 opens ArchivioConteggi2020.mdb through ConnessioneP.
        If LannoA = "SI" Then
            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
            apreconnessioneP()
            ConnessioneP.Open()
        Else
            Connessione.Open()
        End If
        ' OleDb binds the ? placeholder by position, so the single AddWithValue below supplies
        ' DataMov; cash deposit rows ('Vers.Cont.') never reach the report.
        Dim cmd1 As New OleDbCommand("SELECT * From PrimaNota " _
         & "Where PrimaNota.DataMov=?" _
         & " and PrimaNota.DocumentoMov<>'Vers.Cont.'")
        cmd1.Parameters.AddWithValue("?", Trim(Datacor))
        If LannoA = "SI" Then
            cmd1.Connection = ConnessioneP
            rst1 = cmd1.ExecuteReader()
        Else
            cmd1.Connection = Connessione
            rst1 = cmd1.ExecuteReader()
        End If
        Dim Da
        Dim e
        Dim Entr
        Dim u
        Dim d
        Dim ggg
        Dim a
        While rst1.Read()
            e = 0
            u = 0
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
            NRicevStra = rst1("RicevutaStra")
            OperatoreMov = rst1("Operatore")
            Entr = MotMov
            Da = DaMov
            lun = Len(TipMov)
            If Da = Datacor Then
                ' GoTo 2030 jumps to the end of the loop body, so a zero amount is neither
                ' totalled nor listed.
                If ImMov = "0,00" Then GoTo 2030
                ' The last character of TipMov picks the column: "E" goes to entries, "U" to
                ' exits, and any other letter leaves both at zero while still listing the row.
                If Mid(TipMov, lun, 1) = "E" Then
                    e = ImMov
                    TotaleEntrate = TotaleEntrate + ImMov
                End If
                If Mid(TipMov, lun, 1) = "U" Then
                    u = ImMov
                    TotaleUscite = TotaleUscite + ImMov
                End If
                cifra = e
                e = Format(cifra, "##,##0.00")
                cifra = u
                u = Format(cifra, "##,##0.00")

                ' Left-pads the receipt number to three characters, so "7" becomes "007".
                While (Len(NRicevStra) < 3)
                    NRicevStra = "0" & NRicevStra
                End While

                ' Turns a dd/mm/yyyy DataMov into yyyy/mm/dd at the start of the staging line, so
                ' the text order of staging lines matches date order.
                a = Right(DaMov, 4) & "/" & _
                  Mid(DaMov, 4, 2) & "/" & _
                  Left(DaMov, 2)
                ' A movement whose AnnoGest differs from the current year takes this branch before
                ' any Movim code is checked, so TP01 or CS codes from another year get the
                ' receipt-style text.
                If AnnoGest <> ANNOCORR Then
                    Entr = Left(Entr, 35) _
                    & " n. " _
                    & NRicevStra _
                    & "/" & CodGrup _
                    & "/" & CodSocMov _
                    & "/" & Movim
                ElseIf Movim = "TP01" Then
                    Entr = Entr & "  " _
                    & CodSocMov _
                    & "-" & AnnoGest _
                    & " Prenot. "
                ElseIf Movim = "TS01" Then
                    Entr = Entr & "  " _
                    & CodSocMov _
                    & "-" & AnnoGest
                ElseIf Movim = "QS01" Then
                    Entr = Entr & "  " _
                    & CodSocMov _
                    & "-" & AnnoGest
                ElseIf Movim = "RP01" Then
                    Entr = Left(Entr, 35) & "  " _
                    & CodSocMov _
                    & "-" & CodGrup _
                    & "-" & AnnoGest
                ElseIf Movim = "RP02" Then
                    Entr = Left(Entr, 35) _
                    & " n. " _
                    & NRicevStra _
                    & "/" & CodGrup _
                    & "/" & CodSocMov _
                    & "/" & Movim
                ElseIf Movim = "RS03" Then
                    Entr = Left(Entr, 35) & "  " _
                    & CodSocMov _
                    & "-" & AnnoGest
                ElseIf Movim = "RP03" Then
                    Entr = Left(Entr, 35) _
                        & " n. " _
                        & NRicevStra _
                        & "/" & CodGrup _
                        & "/" & CodSocMov _
                        & "/" & Movim
                ElseIf Movim = "RP04" Then
                    Entr = Left(Entr, 35) _
                        & " n. " _
                        & NRicevStra _
                        & "/" & CodGrup _
                        & "/" & CodSocMov _
                        & "/" & Movim
                ElseIf Movim = "DS01" Then
                    Entr = Left(Entr, 35) _
                        & " n. " _
                        & NRicevStra _
                        & "/" & CodGrup _
                        & "/" & CodSocMov _
                        & "/" & Movim
                ElseIf Left(Movim, 2) = "CS" Then
                    Entr = Left(Entr, 30) _
                        & " n. " _
                        & NRicevStra _
                        & "/" & Left(docMov, 3) _
                        & "/" & CodGrup _
                        & "/" & CodSocMov _
                        & "/" & Movim
                ElseIf Movim = "UT01" Then
                    MotivMovi = Entr
                    Entr = Left(Entr, 35) & " - " & DescrizDoc
                Else
                    ' For exits with a document other than "-", d encodes the payment method:
                    ' Contanti 1, Assegno 2, Bonifico 3, Carta Credito 4, Pos 5, anything else 0.
                    d = 0
                    If Mid(TipMov, lun, 1) = "U" And DescrizDoc <> "-" Then
                        If docMov = "Contanti" Then d = 1
                        If docMov = "Bonifico" Then d = 3
                        If docMov = "Assegno" Then d = 2
                        If docMov = "Carta Credito" Then d = 4
                        If docMov = "Pos" Then d = 5
                        ' Example: reason "X", Bonifico, document "123" gives "X  -3-123-F"; a
                        ' document ending in "SC" gets no "-F" suffix.
                        If Right(DescrizDoc, 2) = "SC" Then
                            Entr = Entr & "  " _
                                & "-" & d _
                                & "-" & DescrizDoc
                        Else
                            Entr = Entr & "  " _
                            & "-" & d & "-" & _
                            DescrizDoc
                            Entr = Entr & "-" & "F"
                        End If
                    End If
                End If
                ' The amounts are right-aligned to 10 characters and the description is padded to
                ' 50, so the staging columns line up.
                While (Len(e) < 10)
                    e = " " & e
                End While
                While (Len(u) < 10)
                    u = " " & u
                End While
                While (Len(Entr) < 50)
                    Entr = Entr & " "
                End While
                ' The staging line has the form |date|description|entries | exits | operator. The
                ' second pass splits on "|", so elem(1) is the date, elem(2) the description,
                ' elem(3) the entries, elem(4) the exits and elem(5) the operator.
                w = "|" _
                 & a & "|" _
                 & Entr & "|" _
                 & e & " | " _
                 & u & " | " _
                 & Left(OperatoreMov, 9)
                Riordin.ListBox1.Items.Add(w)
                ' RigA starts at 1 and grows once per staged row, which is why Dip = RigA - 1
                ' below equals the number of staged rows.
                RigA = RigA + 1
            End If
2030:
        End While

        ' Dip now holds the row count for the second pass; RigA is reused as the line counter for
        ' the final report.
        Dip = RigA - 1
        RigA = 1
        w = "                                   MOVIMENTI DEL GIORNO  " & Datacor
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "__________________________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "|   " _
         & "Causale movimento" _
         & "                                       | " _
         & "DATA MOVIM.|" _
         & "   ENTRATE  |" _
         & "   USCITE     |" _
         & " OPERAT    | "
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "------------------------------------------------------------------------------------------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        ' Dip of zero skips the loop, leaving only the header and the totals.
        For k = 1 To Dip
            Entr = ""
            e = 0
            u = 0
            MioDato = Riordin.ListBox1.Items(k - 1)
            elem = Split(MioDato, "|")
            NumElem = UBound(elem)
            a = Trim(elem(1))
            ' Rebuilds dd/mm/yyyy from the staged yyyy/mm/dd: the last two characters give the
            ' day, characters 6 and 7 the month, and the first four the year.
            DaMov = Right(a, 2) _
            & "/" & Mid(a, 6, 2) _
            & "/" & Left(a, 4)
            Entr = elem(2)
            ' The description is widened to 58 characters here, compared with 50 in staging, to
            ' fit the wider report column under the header.
            While (Len(Entr) < 58)
                Entr = Entr & " "
            End While
            e = elem(3)
            While (Len(e) < 10)
                e = " " & e
            End While
            u = elem(4)
            While (Len(u) < 10)
                u = " " & u
            End While
            ggg = elem(5)
            w = "| " _
            & Entr _
             & "| " _
             & DaMov & " | " _
             & e _
             & "| " _
             & u _
             & " | " _
             & Trim(ggg) _
             & " | "

            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
        Next k
        w = "__________________________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        ' The net difference is computed while the totals are still numbers; DFT is padded to 11
        ' characters for the footer label.
        cifra = TotaleEntrate - TotaleUscite
        DFT = Format(cifra, "##,##0.00")
        While (Len(DFT) < 11)
            DFT = " " & DFT
        End While
        Resocont.TextBox1.Text = DFT
        cifra = TotaleEntrate
        ' From here on, TotaleEntrate and TotaleUscite hold formatted strings and are padded like
        ' the row amounts.
        TotaleEntrate = Format(cifra, "##,##0.00")

        cifra = TotaleUscite
        TotaleUscite = Format(cifra, "##,##0.00")

        While (Len(TotaleEntrate) < 10)
            TotaleEntrate = " " & TotaleEntrate
        End While
        While (Len(TotaleUscite) < 10)
            TotaleUscite = " " & TotaleUscite
        End While
        w = "|     TOTALE   ( Diff.Giorno :" & DFT & " )" _
          & "                              | " _
          & TotaleEntrate _
          & " |  " _
          & TotaleUscite _
          & "  | ********* |"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "------------------------------------------------------------------------------------------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        ' Subtracts the now-formatted totals, relying on implicit string-to-number conversion, to
        ' fill TextBox14.
        cifra = TotaleEntrate - TotaleUscite
        Resocont.TextBox14.Text = Format(cifra, "##,##0.00")
        ' RigA ends one above the number of report lines: for 3 staged rows it reaches 11, while
        ' the list holds 10 lines (4 header, 3 rows, 3 footer).
        Resocont.Label3.Text = RigA
        ' The reader is closed before its connection. Connessione is closed in both modes, but
        ' ConnessioneP is closed only in archive mode.
        rst1.Close()
        If LannoA = "SI" Then ConnessioneP.Close()
        Connessione.Close()
    End Sub

End Module
