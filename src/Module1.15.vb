Imports System.Data.OleDb
Partial Module Module1

    ''' <summary>
    ''' Fills ListBox1 with item headers, commitment lines and per-item totals, then shows the
    ''' balance in TextBox1 and the line count in Label3.
    ''' </summary>
    Public Sub ResocontoDocum()
        Dim cfr As Decimal
        Resocont.ListBox1.Items.Clear()
        ' RigA is raised after every ListBox add, so Label3 shows the printed lines plus one.
        RigA = 1
        nvt = InsNote.TextBox6.Text
        nnt = InsNote.TextBox3.Text
        nmt = PrimNot.TextBox1.Text
        nv = 1       'nv rif PrimNot
        nn = 1      'nn rif PrimNot
        nm = 1      'nm rif PrimNot
        Dip = 1
        nc = 1
        ve = 1
        vu = 1
        TotaleEntrate = 0
        TotaleUscite = 0
        VoceRicerca = vocex
        nv = 1      'nv rif PrimNot
        nn = 1      'nn rif PrimNot
        nm = 1      'nm rif PrimNot
        Dip = 1
        nc = 1
        ve = 1
        vu = 1
        ANNOCORR = Resocont.TextBox2.Text
INIZ:
        If docMov = Azione Then
            TotaleEn(nv) = 0
            TotaleUs(nv) = 0
            EntrTot(nnt, nmt) = 0
            UsciTot(nnt, nmt) = 0
            CODICE = NumePre
            Do
                annorif = AnnoGest

                ' A movement counts only if its code matches and its year equals the year in
                ' TextBox2, compared numerically through Val.
                If Movim = CODICE And Val(annorif) = Val(ANNOCORR) Then   'cerco in Movim il codice seguente
                    lun = Len(TipMov)
                    ' A non-numeric amount becomes "0" so the sums below always add a number.
                    If Not IsNumeric(ImMov) Then ImMov = "0"
                    ' The last character of TipMov decides the side: "E" income, "U" expense,
                    ' anything else is skipped.
                    If Mid(TipMov, lun, 1) = "E" Then
                        ImPentr(nv) = ImMov
                        EntrTot(nnt, nmt) += ImMov
                    End If
                    If Mid(TipMov, lun, 1) = "U" Then
                        ImpUscit(nv) = ImMov
                        UsciTot(nnt, nmt) += ImMov
                    End If

                End If

                nm = nm + 1

            Loop While nm <= Val(nmt)  'nm rif Ped - nmt rif PrimNot
        End If
        nn = nn + 1   'nn rif PrimNot

        ' nm restarts from 1 on every jump back to INIZ, and nn too when nv advances.
        If nn <= Val(nnt) Then nm = 1 : GoTo INIZ 'in questo caso torna al do psto INIZ o va alla voce nella riga successiva

        nv = nv + 1 : If nv <= Val(nvt) Then nm = 1 : nn = 1 : GoTo INIZ 'va al v successivo perchè qst è fin e del do

        For j = 1 To nvt
            nv = j
            TotaleEn(nv) = 0
            TotaleUs(nv) = 0

            If Not Trim(Voce) = Trim(vocex) Then GoTo prose  'se la voce letta non è uguale alla vocex va nel prossimo giro

            Resocont.ListBox1.Items.Add(vocex)
            RigA = RigA + 1
            For k = 1 To nnt

                If Trim(VoceCosti) = Trim(vocex) Then
                    If Val(EntrTot(nnt, nmt)) = 0 And Val(UsciTot(nnt, nmt)) = 0 Then GoTo prosk  'se manca l'impegno nè entr nè uscite
                    'CREAZIONE TOTALE PER VOCE
                    TotaleEn(nv) += EntrTot(nnt, nmt)
                    TotaleUs(nv) += UsciTot(nnt, nmt)
                    'FORMATTAZIONEcol totale impegni
                    cifra = EntrTot(nnt, nmt)
                    EntrTot(nnt, nmt) = Format(cifra, "##,##0.00")
                    cifra = UsciTot(nnt, nmt)
                    UsciTot(nnt, nmt) = Format(cifra, "##,##0.00")
                    'ALLINEAMENTi dei byt tota impegno
                    Do While Len(EntrTot(nnt, nmt)) < 10
                        EntrTot(nnt, nmt) = " " & EntrTot(nnt, nmt)
                    Loop
                    Do While Len(UsciTot(nnt, nmt)) < 10
                        UsciTot(nnt, nmt) = " " & UsciTot(nnt, nmt)
                    Loop
                    ' The note is right-padded to 50 characters so the "*" separators line up.
                    Do While Len(NotaPre) < 50
                        NotaPre = NotaPre & " "
                    Loop
                    w = "          " & NotaPre & " * " & EntrTot(nnt, nmt) & " * " & UsciTot(nnt, nmt)
                    Resocont.ListBox1.Items.Add(w)
                    RigA = RigA + 1
                    ' The totals are one cell for all the notes, so they are listed once.
                    Exit For
                End If
prosk:
            Next k

            'FORMATTAZIONEcol totale voce
            cifra = TotaleEn(nv)
            TotaleEn(nv) = Format(cifra, "##,##0.00")
            cifra = TotaleUs(nv)
            TotaleUs(nv) = Format(cifra, "##,##0.00")
            Do While Len(TotaleEn(nv)) < 10
                TotaleEn(nv) = " " & TotaleEn(nv)
            Loop
            Do While Len(TotaleUs(nv)) < 10
                TotaleUs(nv) = " " & TotaleUs(nv)
            Loop

            ''TOTALE PER VOCE
            w = "                                                        ---------------------------------"
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
            w = "              TOTALE                                         * " & TotaleEn(nv) & " * " & TotaleUs(nv)
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
            If Not IsNumeric(TotaleEn(nv)) Then TotaleEn(nv) = "0"
            TotaleEntrate += TotaleEn(nv)
            If Not IsNumeric(TotaleUs(nv)) Then TotaleUs(nv) = "0"
            TotaleUscite += TotaleUs(nv)
prose:
        Next j
        ' Balance is income minus expense, e.g. 1500 - 400 gives "1,100.00".
        cfr = TotaleEntrate - TotaleUscite
        Resocont.TextBox1.Text = Format(cfr, "##,##0.00")
        Resocont.Label3.Text = RigA
    End Sub

End Module
