' Builds a monthly cash report from the PrimaNota table, reading either the archive database for
' the chosen year or the main connection. A first pass over the reader does two things: it keeps a
' running balance of every movement dated before the selected month, and it stages each movement
' of that month as a pipe-delimited line in Riordin.ListBox1. A second pass splits those staged
' lines and rewrites them into Resocont.ListBox1 between a heading and a totals row. The sub then
' calls conteggi_CC and conteggi_CCP and adds the month's net to the resulting Cassa. It shares
' module-level state with other code, such as TotaleEntrate, TotaleUscite, RigA, Dip, w and cifra.
Imports System.Data.OleDb
Imports System.DirectoryServices
Imports System.Drawing.Printing

Partial Module Module1
    Sub MovimentiMese()

        Resocont.ListBox1.Items.Clear()
        nvt = 0
        nnt = 0
        nmt = 1
        nv = 1
        nn = 1
        Dip = 1
        nc = 1
        ve = 1
        vu = 1
        ' The totals are module-level, so they must be reset here or a previous run's amounts
        ' would carry over.
        TotaleEntrate = 0
        TotaleUscite = 0

        nv = 1
        nn = 1
        nm = 1
        Dip = 1
        nc = 1
        ve = 1
        vu = 1

        Dim fine_1 As Object
        Dim fine_2 As Object
        Dim LTotaleEntrate As Double = 0
        Dim fin_1 As Object
        Dim fin_2 As Object
        Dim mese As String
        Dim mese_1 As Object
        Dim dare As Object
        Dim avere As Object
        Dim importo As Object
        Dim operatore As Object
        Dim descriz As Object
        RigA = 1

        mese = Resocont.TextBox6.Text
        ' Takes the first two characters of TextBox6, for example "05", which are later compared
        ' with characters 4-5 of DataMov, so movement dates are read as dd/mm/yyyy.
        mese_1 = Mid(mese, 1, 2)

        ANNOCORR = Resocont.TextBox2.Text
        ' One less than the year typed in TextBox2, kept as text, used to tag movements whose
        ' management year is the previous one.
        Dim annop_1 As Object = ((ANNOCORR) - 1).ToString
        Riordin.ListBox1.Items.Clear()
        Connessione.Close()

        ' Archivio must be set before apreconnessioneP runs, because the archive file name is
        ' built from the chosen year.
        If LannoA = "SI" Then
            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
            apreconnessioneP()
            ConnessioneP.Open()
        Else
            Connessione.Open()
        End If


        'ANNO PRECEDENTE
        ' creazione di  un resultset (canale aperto con DB), comando SQL e stampa dei risultati
        Dim cmd As OleDbCommand = _
        New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.DocumentoMov<>'Vers.Cont.'")
        If LannoA = "SI" Then
            cmd.Connection = ConnessioneP 'rappresenta la connessione attiva 
            rst1 = cmd.ExecuteReader
        Else
            cmd.Connection = Connessione
            rst1 = cmd.ExecuteReader
        End If


        ' il metodo Read del DataReader legge una riga del record set 
        While rst1.Read

            dare = 0
            avere = 0
            CodSocMov = rst1("CodiceSocioMov")
            Movim = rst1("Movimento")

            ' Movements whose code starts with RGP are ignored entirely: they affect neither the
            ' prior balance nor the listing.
            If Left(Movim, 3) = "RGP" Then
            Else

                importo = rst1("ImportoMov")
                descriz = rst1("MotivoMov")
                DaMov = rst1("DataMov")
                docMov = rst1("DocumentoMov")
                TipMov = rst1("TipoMov")
                NumAss = rst1("NumeroAssegno")
                AnnoGest = rst1("AnnoGestione")
                CodGrup = rst1("CodiceGruppo")
                DescrizDoc = rst1("Documento")
                NRicevStra = rst1("RicevutaStra")
                OperatoreMov = rst1("Operatore")
                ' First day of the selected month. Every earlier movement, whatever its year,
                ' feeds LTotaleEntrate, so this is the balance carried into the month: an E of 100
                ' and a U of 30 before it give 70.
                datcontr = ("01/" & mese_1 & "/" & ANNOCORR)
                ' Only the last character of TipMov decides the kind, E for an entry or U for an
                ' exit.
                lun = Len(TipMov)

                If CDate(DaMov) < CDate(datcontr) Then
                    If Mid(TipMov, lun, 1) = "E" Then LTotaleEntrate = LTotaleEntrate + importo
                    If Mid(TipMov, lun, 1) = "U" Then LTotaleEntrate = LTotaleEntrate - importo
                End If
                ' Left-pads the receipt number to three digits, so "7" becomes "007".
                Do While Len(NRicevStra) < 3
                    NRicevStra = "0" & NRicevStra
                Loop

                descriz = descriz

                fine_1 = Mid(DaMov, 4, 2)
                fine_2 = Right(DaMov, 4)
                ' A row is listed only when both its month and its year equal the selection.
                If fine_1 = mese_1 And (fine_2 = ANNOCORR Or (fine_2 = ANNOCORR And AnnoGest = annop_1)) Then
                    ' For member and receipt movement codes, the member code and management year
                    ' are appended; CS and DS01 rows are cut to 35 characters and given a receipt
                    ' reference.
                    If Movim = "TS01" Or Movim = "TP01" Then
                        descriz = descriz & "  " & CodSocMov & "-" & AnnoGest
                    ElseIf Movim = "QS01" Then
                        descriz = descriz & "  " & CodSocMov & "-" & AnnoGest
                    ElseIf Movim = "RP01" Then
                        descriz = descriz & "  " & CodSocMov & "-" & CodGrup & "-" & AnnoGest
                    ElseIf Movim = "RS03" Then
                        descriz = descriz & "  " & CodSocMov & "-" & AnnoGest
                    ElseIf Left(Movim, 2) = "CS" Then
                        descriz = Left(descriz, 35) & " n. " & NRicevStra & "/" & CodGrup & "/" & CodSocMov & "/" & Movim
                    ElseIf Movim = "DS01" Then
                        descriz = Left(descriz, 35) & " n. " & NRicevStra & "/" & CodGrup & "/" & CodSocMov & "/" & Movim
                    Else
                        ' For exits that carry a document, the document text is appended, and a
                        ' trailing "F" marks it when its last two characters match the management
                        ' year or the previous year, or when it ends in DIVERSE; RadioButton7
                        ' filters on that marker.
                        If AnnoGest = annop_1 Then descriz = descriz & "  " & annop_1
                        If Mid(TipMov, lun, 1) = "U" And DescrizDoc <> "-" Then
                            fin_1 = Right(DescrizDoc, 2)
                            fin_2 = Right(AnnoGest, 2)
                            fine_2 = Right(annop_1, 2)
                            Dim DescSub As String = Right(DescrizDoc, 7)
                            descriz = descriz & "  -" & DescrizDoc
                            If fin_1 = fin_2 Or fin_1 = fine_2 Or DescSub = "DIVERSE" Then
                                descriz = descriz & "F"
                            End If
                        End If
                    End If

                    ' Non-numeric or zero amounts are neither listed nor totalled.
                    If Not IsNumeric(importo) OrElse CSng(importo) = 0 Then Continue While
                    ' RadioButton1 keeps both kinds, RadioButton2 only entries, RadioButton3 only
                    ' exits, and RadioButton7 only exits marked "F". If none is checked, the row
                    ' is listed with zero in both columns and nothing is totalled.
                    If Resocont.RadioButton1.Checked Then
                        If Mid(TipMov, lun, 1) = "E" Then
                            dare = importo
                            TotaleEntrate = TotaleEntrate + importo
                        End If
                        If Mid(TipMov, lun, 1) = "U" Then
                            avere = importo
                            TotaleUscite = TotaleUscite + importo
                        End If
                    End If
                    If Resocont.RadioButton2.Checked Then
                        If Mid(TipMov, lun, 1) = "E" Then
                            dare = importo
                            TotaleEntrate = TotaleEntrate + importo
                        End If
                        If Mid(TipMov, lun, 1) = "U" Then Continue While
                    End If
                    If Resocont.RadioButton3.Checked Then
                        If Mid(TipMov, lun, 1) = "E" Then Continue While
                        If (Mid(TipMov, lun, 1) = "U") Then
                            avere = importo
                            TotaleUscite = TotaleUscite + importo
                        End If
                    End If
                    If Resocont.RadioButton7.Checked Then
                        If Mid(TipMov, lun, 1) = "E" Then Continue While
                        If Mid(TipMov, lun, 1) = "U" And Not Right(descriz, 1) = "F" Then Continue While
                        If Mid(TipMov, lun, 1) = "U" Then
                            avere = importo
                            TotaleUscite = TotaleUscite + importo
                        End If
                    End If
                    cifra = dare
                    dare = Format(cifra, "##,##0.00")
                    cifra = avere
                    avere = Format(cifra, "##,##0.00")
                    ' The date is staged as yyyy/mm/dd, so the text order of the staged lines
                    ' matches date order.
                    fine_2 = Right(DaMov, 4) & "/" & Mid(DaMov, 4, 2) & "/" & Left(DaMov, 2)
                    Do While Len(dare) < 10
                        dare = " " & dare
                    Loop
                    Do While Len(avere) < 10
                        avere = " " & avere
                    Loop
                    Do While Len(descriz) < 50
                        descriz = descriz & " "
                    Loop
                    ' Field layout after Split on "|": elem(1) date, elem(2) description, elem(3)
                    ' entries, elem(4) exits, elem(5) operator cut to 9 characters.
                    w = "|" & fine_2 & "|" & descriz & "|" & dare & " | " & avere & " | " & Left(OperatoreMov, 9) & " | "
                    Riordin.ListBox1.Items.Add(w)
                    RigA = RigA + 1
                End If
            End If
        End While
        rst1.Close()
        If LannoA = "SI" Then ConnessioneP.Close()


        ' The carried-in balance from earlier movements goes to TextBox12.
        cifra = LTotaleEntrate
        Resocont.TextBox12.Text = Format(cifra, "##,##0.00")

        ' RigA started at 1 and rose once per staged line, so subtracting one gives the number of
        ' staged lines.
        Dip = RigA - 1 'Incrementato di Uno nell'estrazione riscrivo il numero esatto
        RigA = 1
        If Resocont.RadioButton7.Checked Then
            w = "                             FATTURE PAGATE NEL MESE  " & mese
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
        Else
            w = "                                   RESOCONTO MENSILE  " & mese
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
        End If

        w = "________________________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "|   Causale movimento                                       | DATA MOVIM.|   ENTRATE  |   USCITE    | OPERAT.   |"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "----------------------------------------------------------------------------------------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        For k = 1 To Dip
            descriz = ""
            dare = 0
            avere = 0

            MioDato = Riordin.ListBox1.Items(k - 1)
            elem = Split(MioDato, "|", , CompareMethod.Binary)

            NumElem = UBound(elem)

            DaMov = Trim(elem(1))
            ' Turns the staged yyyy/mm/dd back into dd/mm/yyyy: the last two characters are the
            ' day, characters 6-7 the month, and the first four the year.
            DaMov = Right(DaMov, 2) & "/" & Mid(DaMov, 6, 2) & "/" & Left(DaMov, 4)

            descriz = elem(2)
            ' Pads the description to 58 characters so the columns line up with the header text
            ' above.
            Do While Len(descriz) < 58
                descriz = descriz & " "
            Loop
            dare = elem(3)
            Do While Len(dare) < 10
                dare = " " & dare
            Loop
            avere = elem(4)
            Do While Len(avere) < 10
                avere = " " & avere
            Loop
            operatore = elem(5)

            w = "| " & descriz & "| " & DaMov & " | " & dare & "| " & avere & "| " & Trim(operatore) & " | "
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
        Next
        w = "________________________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        cifra = TotaleEntrate
        ' From here the totals hold formatted, right-padded text for the totals row.
        TotaleEntrate = Format(cifra, "##,##0.00")
        cifra = TotaleUscite
        TotaleUscite = Format(cifra, "##,##0.00")

        Do While Len(TotaleEntrate) < 10
            TotaleEntrate = " " & TotaleEntrate
        Loop

        Do While Len(TotaleUscite) < 10
            TotaleUscite = " " & TotaleUscite
        Loop

        w = "|     TOTALE                                                             | " & TotaleEntrate & " |  " & _
            TotaleUscite & " | ********* |"

        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        w = "----------------------------------------------------------------------------------------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        ' RigA now counts every line written to the report list, headings and totals included.
        Resocont.Label3.Text = RigA

        ' The month's net of entries minus exits, shown in both TextBox13 and TextBox14.
        cifra = TotaleEntrate - TotaleUscite
        Resocont.TextBox13.Text = Format(cifra, "##,##0.00")

        Resocont.TextBox14.Text = Format(cifra, "##,##0.00")


        conteggi_CC()
        ' The value of Cassa left by conteggi_CC is kept in SommaPrec before conteggi_CCP runs.
        SommaPrec = Cassa

        ' The month and provenienza are assigned before calling conteggi_CCP so they are already
        ' set when it runs.
        ModuloVariabili.mese = mese_1
        provenienza = "SingoloMes" : conteggi_CCP()

        ' The closing cash is Cassa as left by conteggi_CCP plus the month's net; with Cassa 500,
        ' entries 200 and exits 50 it is 650.
        cifra = Cassa + (TotaleEntrate - TotaleUscite)
        Resocont.TextBox1.Text = Format(cifra, "##,##0.00")
    End Sub
End Module
