' Builds a two-part bank report as text lines in ResocontBanc.ListBox1. It first sums last year's
' amounts into one carry-forward line, then sums the year typed in ResocontBanc.TextBox1 per note
' and month into EntrTot and UsciTot. It then prints each non-empty month row, a TOTALE line per
' note and a TOTALE GENERALE line that adds the carry-forward to all note totals. The sub shares
' the module-level arrays and totals with the rest of Module1 and overwrites them, ending with
' formatted strings in place of numbers.
Partial Module Module1

    ''' <summary>
    ''' Each pass walks every (note, month, day) position, with the bounds read from the InsNote and
    ''' PrimNot text boxes.
    ''' </summary>
    Sub resoconto_banca()
        Dim indicemese, indicegiorno, annoprecedente, riporto, indicenote1, indicenote2, indicenote3 As Object
        Dim indicepreced As Object
        Dim anno, precedente, iImportoCont, iMeseCont, iGiornoCont, iNoteCont1, iNoteCont2, iNoteCont3 As Object
        ' Val of an empty box gives 0, but the Do loops below still run their body once, so note
        ' 1, month 1 and day 1 are always visited in each pass.
        iNoteCont1 = Val(InsNote.TextBox6.Text)
        iMeseCont = Val(InsNote.TextBox3.Text)
        iGiornoCont = Val(PrimNot.TextBox3.Text)
        indicenote1 = 1
        indicemese = 1
        indicegiorno = 1
        indicepreced = 1
        indicenote2 = 1
        iNoteCont2 = 1
        iNoteCont3 = 1
        TotaleEntrate = 0
        TotaleUscite = 0
        riporto = 0
        annoprecedente = 0
        precedente = 0
        ' The text is converted for the subtraction, so the first pass matches movements of the
        ' year before the one typed.
        anno = ResocontBanc.TextBox1.Text - 1
        Do
            ' Zeroing a cell happens only when VoceCosti equals Voce, so only then does that
            ' cell's sum start fresh.
            If VoceCosti = Voce Then
                TotaleEn(indicenote1) = 0
                TotaleUs(indicenote1) = 0
                EntrTot(indicenote1, indicemese) = 0
                UsciTot(indicenote1, indicemese) = 0
                Do
                    ' Positive amounts go to the entry column and to riporto. Negative amounts are
                    ' flipped to their magnitude and go to the exit column and to annoprecedente.
                    ' Zero amounts are ignored.
                    If (MovimCont = NumePre) And (Val(AnnoGestCont) = Val(anno)) Then
                        iImportoCont = 0
                        iImportoCont = ImMovCont
                        If Val(iImportoCont) > 0 Then
                            EntrTot(indicenote1, indicemese) = EntrTot(indicenote1, indicemese) + ImMovCont
                            riporto = riporto + ImMovCont
                        End If
                        If Val(iImportoCont) < 0 Then
                            UsciTot(indicenote1, indicemese) = UsciTot(indicenote1, indicemese) + ImMovCont * -1
                            annoprecedente = annoprecedente + ImMovCont * -1
                        End If
                    End If
                    ' Do...Loop While tests after the body, so the day loop runs at least once
                    ' even when iGiornoCont is 0.
                    indicegiorno = indicegiorno + 1
                Loop While indicegiorno <= Val(iGiornoCont)
            End If
            indicemese = indicemese + 1
            ' Months roll over into the next note. The pass ends once the note index passes
            ' iNoteCont1, so it visits iNoteCont1 × iMeseCont cells.
            If indicemese <= Val(iMeseCont) Then
                indicegiorno = 1
            Else
                indicenote1 = indicenote1 + 1
                If indicenote1 > Val(iNoteCont1) Then
                    Exit Do
                End If
                indicegiorno = 1
                indicemese = 1
            End If
        Loop

        ResocontBanc.ListBox1.Items.Clear()
        Dim stampa As Object
        stampa = "                           RESOCONTO BANCA "
        ResocontBanc.ListBox1.Items.Add(stampa)
        stampa = "                                                             *   ENTRATE  *    USCITE   "
        ResocontBanc.ListBox1.Items.Add(stampa)
        stampa = "----------------------------------------------------------------------------------------------------"
        ResocontBanc.ListBox1.Items.Add(stampa)
        ' The grand totals are seeded with last year's sums before those variables become strings,
        ' so TOTALE GENERALE includes the carry-forward.
        TotaleEntrate = riporto
        TotaleUscite = annoprecedente
        DisavanzTot = riporto - annoprecedente
        precedente = riporto - annoprecedente
        cifra = riporto
        ' After Format the variables hold text. For example, 1234.5 becomes "1,234.50" with the
        ' current culture's separators, and the loop below left-pads it to 10 characters, "
        ' 1,234.50", so the columns line up.
        riporto = Format(cifra, "##,##0.00")
        cifra = annoprecedente
        annoprecedente = Format(cifra, "##,##0.00")
        cifra = precedente
        precedente = Format(cifra, "##,##0.00")
        Do While Len(riporto) < 10
            riporto = " " & riporto
        Loop
        Do While Len(annoprecedente) < 10
            annoprecedente = " " & annoprecedente
        Loop
        Do While Len(precedente) < 10
            precedente = " " & precedente
        Loop

        stampa = "              RIPORTO ANNO PRECEDENTE                        * " & riporto & " * " & annoprecedente & " * " & precedente
        ResocontBanc.ListBox1.Items.Add(stampa)
        stampa = "****************************************************************************************************"
        ResocontBanc.ListBox1.Items.Add(stampa)
        ' The indexes are reset because the first pass left them past their bounds.
        indicenote1 = 1
        indicemese = 1
        indicegiorno = 1
        indicepreced = 1
        indicenote2 = 1
        iNoteCont2 = 1
        iNoteCont3 = 1
        anno = ResocontBanc.TextBox1.Text
        Do
            If VoceCosti = Voce Then
                TotaleEn(indicenote1) = 0
                TotaleUs(indicenote1) = 0
                ' Disavanz is zeroed here because the print loop sets it only for months with a
                ' non-zero cell, so a note with no movements still prints 0.00.
                Disavanz(indicenote1) = 0
                ' Re-zeroing drops the last-year sums the first pass left in the same cells, so
                ' each cell holds only the chosen year.
                EntrTot(indicenote1, indicemese) = 0
                UsciTot(indicenote1, indicemese) = 0
                Do
                    If (MovimCont = NumePre) And (Val(AnnoGestCont) = Val(anno)) Then
                        iImportoCont = 0
                        iImportoCont = ImMovCont
                        If Val(iImportoCont) > 0 Then
                            EntrTot(indicenote1, indicemese) = EntrTot(indicenote1, indicemese) + ImMovCont
                        End If
                        If Val(iImportoCont) < 0 Then
                            UsciTot(indicenote1, indicemese) = UsciTot(indicenote1, indicemese) + ImMovCont * -1
                        End If
                    End If
                    indicegiorno = indicegiorno + 1
                Loop While indicegiorno <= Val(iGiornoCont)
            End If
            indicemese = indicemese + 1
            If indicemese <= Val(iMeseCont) Then
                indicegiorno = 1
            Else
                indicenote1 = indicenote1 + 1
                If indicenote1 > Val(iNoteCont1) Then
                    Exit Do
                End If
                indicegiorno = 1
                indicemese = 1
            End If
        Loop

        Dim democont, democont2 As Object
        For democont = 1 To iNoteCont1
            indicenote1 = democont
            ResocontBanc.ListBox1.Items.Add(Voce)
            For democont2 = 1 To iMeseCont
                indicemese = democont2
                ' The printed comparison trims both values, while the summing passes compare them
                ' untrimmed.
                If Trim(VoceCosti) = Trim(Voce) Then
                    ' A month with neither entries nor exits prints no row and adds nothing to the
                    ' note totals.
                    If Val(EntrTot(indicenote1, indicemese)) = 0 And Val(UsciTot(indicenote1, indicemese)) = 0 Then
                        Continue For
                    End If
                    ' The running totals are updated before the cell is overwritten with its
                    ' formatted text, so they add numbers, not strings.
                    TotaleEn(indicenote1) = TotaleEn(indicenote1) + EntrTot(indicenote1, indicemese)
                    TotaleUs(indicenote1) = TotaleUs(indicenote1) + UsciTot(indicenote1, indicemese)
                    Disavanz(indicenote1) = TotaleEn(indicenote1) - TotaleUs(indicenote1)
                    cifra = EntrTot(indicenote1, indicemese)
                    EntrTot(indicenote1, indicemese) = Format(cifra, "##,##0.00")
                    cifra = UsciTot(indicenote1, indicemese)
                    UsciTot(indicenote1, indicemese) = Format(cifra, "##,##0.00")
                    Do While Len(EntrTot(indicenote1, indicemese)) < 10
                        EntrTot(indicenote1, indicemese) = " " & EntrTot(indicenote1, indicemese)
                    Loop

                    Do While Len(UsciTot(indicenote1, indicemese)) < 10
                        UsciTot(indicenote1, indicemese) = " " & UsciTot(indicenote1, indicemese)
                    Loop

                    ' NotaPre is right-padded to 50 characters so the " * " separators fall in the
                    ' same column as in the header lines.
                    Do While Len(NotaPre) < 50
                        NotaPre = NotaPre & " "
                    Loop

                    stampa = "          " & NotaPre & " * " & EntrTot(indicenote1, indicemese) & " * " & UsciTot(indicenote1, indicemese)
                    ResocontBanc.ListBox1.Items.Add(stampa)
                End If
            Next
            ' The totals are formatted and padded after the month loop, so the TOTALE line uses
            ' the sums of all printed months.
            cifra = TotaleEn(indicenote1)
            TotaleEn(indicenote1) = Format(cifra, "##,##0.00")
            cifra = TotaleUs(indicenote1)
            TotaleUs(indicenote1) = Format(cifra, "##,##0.00")
            cifra = Disavanz(indicenote1)
            Disavanz(indicenote1) = Format(cifra, "##,##0.00")

            Do While Len(TotaleEn(indicenote1)) < 10
                TotaleEn(indicenote1) = " " & TotaleEn(indicenote1)
            Loop

            Do While Len(TotaleUs(indicenote1)) < 10
                TotaleUs(indicenote1) = " " & TotaleUs(indicenote1)
            Loop

            Do While Len(Disavanz(indicenote1)) < 10
                Disavanz(indicenote1) = " " & Disavanz(indicenote1)
            Loop

            stampa = "                                                        ---------------------------------"
            ResocontBanc.ListBox1.Items.Add(stampa)

            stampa = "              TOTALE                                         * " & TotaleEn(indicenote1) & " * " & TotaleUs(indicenote1) & " * " & Disavanz(indicenote1)
            ResocontBanc.ListBox1.Items.Add(stampa)
            ' A padded zero total is replaced with "0" before it is added, so the late-bound
            ' addition into TotaleEntrate gets a plain number text.
            If Val(TotaleEn(indicenote1)) = 0 Then
                TotaleEn(indicenote1) = "0"
            End If
            TotaleEntrate = TotaleEntrate + TotaleEn(indicenote1)
            If Val(TotaleUs(indicenote1)) = 0 Then
                TotaleUs(indicenote1) = "0"
            End If
            TotaleUscite = TotaleUscite + TotaleUs(indicenote1)
            ' DisavanzTot is recomputed after each note, so after the loop it is all entries minus
            ' all exits, including the carry-forward.
            DisavanzTot = TotaleEntrate - TotaleUscite
        Next
        ' Formatting and padding here follow the same pattern as the per-note totals, giving
        ' 10-character columns.
        cifra = TotaleEntrate
        TotaleEntrate = Format(cifra, "##,##0.00")
        cifra = TotaleUscite
        TotaleUscite = Format(cifra, "##,##0.00")
        cifra = DisavanzTot
        DisavanzTot = Format(cifra, "##,##0.00")

        Do While Len(TotaleEntrate) < 10
            TotaleEntrate = " " & TotaleEntrate
        Loop

        Do While Len(TotaleUscite) < 10
            TotaleUscite = " " & TotaleUscite
        Loop

        Do While Len(DisavanzTot) < 10
            DisavanzTot = " " & DisavanzTot
        Loop

        stampa = "                                                        ================================="
        ResocontBanc.ListBox1.Items.Add(stampa)

        ' This last line closes the report. Its third column is the overall difference between
        ' entries and exits.
        stampa = "              TOTALE   GENERALE                              * " & TotaleEntrate & " * " & TotaleUscite & " * " & DisavanzTot
        ResocontBanc.ListBox1.Items.Add(stampa)

    End Sub


End Module
