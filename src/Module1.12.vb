' Builds a monthly income report: it reads PrimaNota rows of type 'E' for the year in
' Resocont.TextBox2, keeps those whose DataMov month equals the first two characters of
' Resocont.TextBox6, and sums ImportoMov per distinct Movimento code. When Resocont.RadioButton2
' is checked, each sum becomes one pipe-delimited line in Riordin.ListBox1. Those lines are then
' re-read, split and reformatted into Resocont.ListBox1 between a header and a total row. State
' passes through ModuloVariabili fields, and RigA counts the written lines. The year's archive
' database replaces the main connection when LannoA is "SI".
Partial Module Module1
    Sub MovimentiMeseX()

        Dim RexMen(15) As Object

        Dim cifrentr(500) As Object
        Dim CODFORENTR(500) As Object
        Dim nc As Object
        Dim mm As Object
        Dim data1 As Object

        Dim A As Object

        Dim conSaldo As Integer

        Dim comdue As OleDb.OleDbCommand

        Dim MotMov As Object
        Dim MotivoMov As Object
        Dim ImpMov As Object
        Dim UscMov As Object
        Dim OperMov As Object

        ModuloVariabili.RigA = 1

        mm = Resocont.TextBox6.Text
        ' Only the first two characters are the month, and they are compared through Val, so "03"
        ' and "3/" both give 3.
        Dim due As Object = Left(mm, 2)

        Resocont.ListBox1.Items.Clear()
        ModuloVariabili.nvt = 0

        ModuloVariabili.nnt = 0


        ModuloVariabili.nmt = 1
        ModuloVariabili.nv = 0
        ' nn is always one past the last filled code slot, so the groups occupy slots 1 to nn-1
        ' and slot 0 stays unused.
        ModuloVariabili.nn = 1
        ModuloVariabili.Dip = 1
        ModuloVariabili.nc = 1
        ModuloVariabili.ve = 1
        ModuloVariabili.vu = 1
        nc = 1

        'Totale generale 17/9/2014
        ModuloVariabili.TotaleEntrate = 0
        ModuloVariabili.TotaleUscite = 0

        'Svuoto il vettore per le cause movimento usate
        For conSaldo = 1 To 500
            CODFORENTR(conSaldo) = ""
            cifrentr(conSaldo) = ""
            ModuloVariabili.EntrMov(conSaldo) = 0
        Next


        ModuloVariabili.ANNOCORR = Resocont.TextBox2.Text
        ' A is the previous year as text, used only in the year check below.
        A = (ModuloVariabili.ANNOCORR - 1).ToString
        ' Closing first keeps the Open in the main branch from failing on a connection that is
        ' already open.
        ModuloVariabili.Connessione.Close()

        'svuotare Riordin
        Riordin.ListBox1.Items.Clear()

        If ModuloVariabili.LannoA = "SI" Then
            ModuloVariabili.Archivio = "ArchivioConteggi" & ModuloVariabili.ANNOCORR & ".mdb"
            apreconnessioneP()
            ModuloVariabili.ConnessioneP.Open()
        Else
            ModuloVariabili.Connessione.Open()
        End If

        ' OleDb binds parameters by position, so the single "?" receives the year; cash deposit
        ' rows ('Vers.Cont.') are excluded in the query.
        comdue = New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione=?" & " and primanota.TipoMov='E' and PrimaNota.DocumentoMov<>'Vers.Cont.'")
        comdue.Parameters.AddWithValue("?", Trim(ModuloVariabili.ANNOCORR))


        If ModuloVariabili.LannoA = "SI" Then
            comdue.Connection = ModuloVariabili.ConnessioneP
            ModuloVariabili.rst1 = comdue.ExecuteReader
        Else
            comdue.Connection = ModuloVariabili.Connessione
            ModuloVariabili.rst1 = comdue.ExecuteReader
        End If

        While ModuloVariabili.rst1.Read

            ModuloVariabili.CodSocMov = ModuloVariabili.rst1("CodiceSocioMov")
            ModuloVariabili.Movim = ModuloVariabili.rst1("Movimento")

            ' Codes starting with RGP are dropped before any other field is read; both labels at
            ' the loop end act as "continue".
            If Left(ModuloVariabili.Movim, 3) = "RGP" Then GoTo SaltaGP

            ModuloVariabili.ImMov = ModuloVariabili.rst1("ImportoMov")
            MotMov = ModuloVariabili.rst1("MotivoMov")
            ModuloVariabili.DaMov = ModuloVariabili.rst1("DataMov")

            Dim Mese1 As Object
            Dim Anno3 As Object


            ' DataMov is read as dd/mm/yyyy: "15/03/2020" gives month "03" here and year "2020"
            ' below.
            Mese1 = Mid(ModuloVariabili.DaMov, 4, 2)


            If Val(Mese1) <> Val(due) Then GoTo faiProssimo1

            ModuloVariabili.docMov = ModuloVariabili.rst1("DocumentoMov")
            ModuloVariabili.TipMov = ModuloVariabili.rst1("TipoMov")
            ModuloVariabili.NumAss = ModuloVariabili.rst1("NumeroAssegno")
            ModuloVariabili.AnnoGest = ModuloVariabili.rst1("AnnoGestione")

            ModuloVariabili.CodGrup = ModuloVariabili.rst1("CodiceGruppo")
            ModuloVariabili.DescrizDoc = ModuloVariabili.rst1("Documento")
            ModuloVariabili.NRicevStra = ModuloVariabili.rst1("RicevutaStra")
            ModuloVariabili.OperatoreMov = ModuloVariabili.rst1("Operatore")
            ModuloVariabili.lun = Len(ModuloVariabili.TipMov)

            While Len(ModuloVariabili.NRicevStra) < 3
                ModuloVariabili.NRicevStra = "0" & ModuloVariabili.NRicevStra
            End While

            MotivoMov = MotMov
            ' The check that follows passes only when this year equals ANNOCORR; its month test
            ' repeats the one above.
            Anno3 = Right(ModuloVariabili.DaMov, 4)

            ' Controllo Date 17/9/2014
            If Val(Mese1) = Val(due) And (Anno3 = ModuloVariabili.ANNOCORR Or (Anno3 = ModuloVariabili.ANNOCORR And ModuloVariabili.AnnoGest = A)) Then

                '17/9/2014        
                For nc = 1 To ModuloVariabili.nn
                    ' A linear search over the known codes; on a match nc is that code's slot.
                    If CODFORENTR(nc) = ModuloVariabili.Movim Then
                        GoTo VoceTrovata
                    End If
                Next


                ' With no match the For leaves nc at nn+1, so this gives nc = nn, the first free
                ' slot. Example: codes in slots 1 and 2, nn = 3, so the loop ends at 4 and the new
                ' code goes to slot 3, then nn becomes 4.
                nc = nc - 1

                CODFORENTR(nc) = ModuloVariabili.Movim

                cifrentr(nc) = MotMov

                'Aggiornamento della nuova voce nel caso di Entrate NV2018
                ModuloVariabili.nn = ModuloVariabili.nn + 1

' Here nc is either the found slot or the new one, and the amount is added both to that code's sum
' and to the grand total.
VoceTrovata:
                'Totale generale 17/9/2014
                ModuloVariabili.EntrMov(nc) = ModuloVariabili.EntrMov(nc) + ModuloVariabili.ImMov
                ModuloVariabili.TotaleEntrate = ModuloVariabili.TotaleEntrate + ModuloVariabili.ImMov
                ' data1 is rebuilt as yyyy/mm/dd for each summed row, so only the last row's date
                ' survives and every report line below shows it.
                data1 = Right(ModuloVariabili.DaMov, 4) & "/" & Mid(ModuloVariabili.DaMov, 4, 2) & "/" & Left(ModuloVariabili.DaMov, 2)

            End If

faiProssimo1:
SaltaGP:
        End While

        ' With RadioButton2 unchecked Riordin stays empty, Dip becomes 0 and only the header and
        ' total lines are written.
        If Resocont.RadioButton2.Checked Then

            For nc = 1 To ModuloVariabili.nn - 1

                While Len(ModuloVariabili.EntrMov(nc)) < 10
                    ModuloVariabili.EntrMov(nc) = " " & ModuloVariabili.EntrMov(nc)

                End While

                ' Pads the description to 50 characters so each line has fixed-width columns.
                While Len(cifrentr(nc)) < 50
                    cifrentr(nc) = cifrentr(nc) & " "

                End While
                ModuloVariabili.cifra = ModuloVariabili.EntrMov(nc)

                ' "##,##0.00" gives thousands grouping and two decimals using the current
                ' culture's separators, e.g. 1234.5 becomes 1,234.50 under an English culture.
                ModuloVariabili.EntrMov(nc) = Format(ModuloVariabili.cifra, "##,##0.00")

                ' The layout splits on "|" into elem(1) date, elem(2) description, elem(3) amount,
                ' elem(4) blank exits and elem(5) operator, which the loop below relies on; the
                ' operator is the value left by the last row read.
                ModuloVariabili.w = "|" & data1 & "|" & cifrentr(nc) & "|" & ModuloVariabili.EntrMov(nc) & " | " & " " & " | " & Mid(ModuloVariabili.OperatoreMov, 1, 9) & " | "

                Riordin.ListBox1.Items.Add(ModuloVariabili.w)
                ModuloVariabili.RigA = ModuloVariabili.RigA + 1

            Next

        End If

        ' RigA began at 1 and rose once per added line, so Dip is the number of lines in
        ' Riordin.ListBox1.
        ModuloVariabili.Dip = ModuloVariabili.RigA - 1
        ModuloVariabili.RigA = 1

        ' Riordino prima di scrivere 11/2/2020

        If Resocont.RadioButton7.Checked = True Then
            ModuloVariabili.w = "                             FATTURE PAGATE NEL MESE  " & mm
            Resocont.ListBox1.Items.Add(ModuloVariabili.w)
            ModuloVariabili.RigA = ModuloVariabili.RigA + 1
        Else
            ModuloVariabili.w = "                                   RESOCONTO MENSILE  " & mm
            Resocont.ListBox1.Items.Add(ModuloVariabili.w)
            ModuloVariabili.RigA = ModuloVariabili.RigA + 1
        End If

        ModuloVariabili.w = "________________________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(ModuloVariabili.w)
        ModuloVariabili.RigA = ModuloVariabili.RigA + 1

        ModuloVariabili.w = "|   Causale movimento                                       | DATA MOVIM.|   ENTRATE  |   USCITE    | OPERAT.   |"
        Resocont.ListBox1.Items.Add(ModuloVariabili.w)
        ModuloVariabili.RigA = ModuloVariabili.RigA + 1


        ModuloVariabili.w = "----------------------------------------------------------------------------------------------------------------"
        Resocont.ListBox1.Items.Add(ModuloVariabili.w)
        ModuloVariabili.RigA = ModuloVariabili.RigA + 1

        ModuloVariabili.k = 0
        ' Each Riordin line is read back by zero-based index k-1 and rewritten in display order
        ' and widths.
        For ModuloVariabili.k = 1 To ModuloVariabili.Dip

            MotivoMov = ""
            ImpMov = 0
            UscMov = 0

            ModuloVariabili.MioDato = Riordin.ListBox1.Items(ModuloVariabili.k - 1)
            ModuloVariabili.elem = Split(ModuloVariabili.MioDato, "|")
            ModuloVariabili.NumElem = UBound(ModuloVariabili.elem)

            data1 = Trim(ModuloVariabili.elem(1))
            ' Turns yyyy/mm/dd back into dd/mm/yyyy: "2020/03/15" gives "15/03/2020".
            ModuloVariabili.DaMov = Right(data1, 2) & "/" & Mid(data1, 6, 2) & "/" & Left(data1, 4)

            MotivoMov = ModuloVariabili.elem(2)
            ' 58 characters keeps the date column aligned under the "DATA MOVIM." heading.
            While (Len(MotivoMov) < 58)
                MotivoMov = MotivoMov & " "
            End While

            ImpMov = ModuloVariabili.elem(3)

            While Len(ImpMov) < 10
                ImpMov = " " & ImpMov
            End While

            UscMov = ModuloVariabili.elem(4)

            While Len(UscMov) < 10
                UscMov = " " & UscMov
            End While

            OperMov = ModuloVariabili.elem(5)

            ModuloVariabili.w = "| " & MotivoMov & "| " & ModuloVariabili.DaMov & " | " & ImpMov & "| " & UscMov & "| " & Trim(OperMov) & " |"

            Resocont.ListBox1.Items.Add(ModuloVariabili.w)
            ModuloVariabili.RigA = ModuloVariabili.RigA + 1


        Next

        ModuloVariabili.w = "________________________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(ModuloVariabili.w)
        ModuloVariabili.RigA = ModuloVariabili.RigA + 1

        ' Controlli per Saldo finale
        ModuloVariabili.cifra = ModuloVariabili.TotaleEntrate : ModuloVariabili.TotaleEntrate = Format(ModuloVariabili.cifra, "##,##0.00")
        ModuloVariabili.cifra = ModuloVariabili.TotaleUscite : ModuloVariabili.TotaleUscite = Format(ModuloVariabili.cifra, "##,##0.00")



        ' Left-padding to 10 right-aligns the totals under the amount columns.
        While Len(ModuloVariabili.TotaleEntrate) < 10
            ModuloVariabili.TotaleEntrate = " " & ModuloVariabili.TotaleEntrate

        End While

        While Len(ModuloVariabili.TotaleUscite) < 10
            ModuloVariabili.TotaleUscite = " " & ModuloVariabili.TotaleUscite

        End While

        ModuloVariabili.w = "|     TOTALE                                                             | " & ModuloVariabili.TotaleEntrate & " |  " & ModuloVariabili.TotaleUscite & " | ********* |"

        Resocont.ListBox1.Items.Add(ModuloVariabili.w)
        ModuloVariabili.RigA = ModuloVariabili.RigA + 1


        ModuloVariabili.w = "----------------------------------------------------------------------------------------------------------------"
        Resocont.ListBox1.Items.Add(ModuloVariabili.w)
        ' After this line RigA is one more than the count of lines written to Resocont.ListBox1,
        ' and that value goes to Label3.
        ModuloVariabili.RigA = ModuloVariabili.RigA + 1

        ' Assegno la Riga passiva 
        Resocont.Label3.Text = ModuloVariabili.RigA

        ' se ha visibile 6/9/2018
        If ModuloVariabili.LannoA = "SI" Then ModuloVariabili.ConnessioneP.Close()
        ' The main connection is closed in both branches; in the archive branch it was closed
        ' above and never reopened.
        ModuloVariabili.Connessione.Close()

    End Sub

End Module
