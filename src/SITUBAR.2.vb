' Builds a cash summary for group "019" in the year typed in TextBox2 and the month in Label5,
' reading PrimaNota and showing year, month and half-month income and outgoings in text boxes.
' ControlloRimborsi then disables the radio buttons for periods already recorded in Rimborsi,
' ControlloInsoluto lists unpaid invoices, and CalcolaProvv takes a percentage of income between
' dataini and datafin. CambiaAnno runs pulisci, ControlloMovimenti, ControlloRimborsi and
' ControlloInsoluto in that order, so buttons are re-enabled before they are disabled again. Every
' query uses the shared reader rst1 and opens a shared connection, so each routine must leave its
' connection closed for the next.
Imports System.Data.OleDb
Partial Public Class SITUBAR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Untyped fields shared by the routines; MeseR and QuindR hold the month and kind parts of the
    ''' Rimborsi period being checked.
    ''' </summary>
    Dim MeseR
    Dim MeseCorr
    Dim CodiceE
    Dim CodiceU
    Dim CODICEG
    Dim ResMese
    Dim ResAnno
    ''' <summary>
    ''' "V" reads the per-year archive through ConnessioneP, "A" the current database through
    ''' Connessione.
    ''' </summary>
    Dim ArchDaLeg
    Dim AnnoMovi
    Dim MeseMovi
    Dim GiornoMovi
    Dim QuindR

    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Resets all totals, runs one query for the group and year, and sorts each movement into year,
    ''' month and half-month income or outgoing totals, which are then formatted into the text
    ''' boxes.
    ''' </summary>
    Public Sub ControlloMovimenti()
        Dim tot, datac, CodiceMeseM, totrimb
        Dim rmovi As OleDb.OleDbCommand
        tot = 0
        datac = "15/11/2015"
        TextBox4.Text = nmese(Val(Label5.Text))
        MeseCorr = Label5.Text
        ANNOCORR = TextBox2.Text
        CodiceE = "I001"
        CodiceU = "0024"
        CODICEG = "019"
        TotaleEntrateA = 0
        TotaleUsciteA = 0
        TotaleEntrateM = 0
        TotaleUsciteM = 0
        TotaleEntrateQ1 = 0
        TotaleUsciteQ1 = 0
        TotaleEntrateQ2 = 0
        TotaleUsciteQ2 = 0
        TotResQ1 = 0
        TotResQ2 = 0
        ResMese = 0
        ResAnno = 0
        totrimb = 0
        ' Closed first because Open fails on a connection that is already open.
        Connessione.Close()
        ' LannoA is "SI" only when CambiaAnno found a separate archive file for the chosen year;
        ' then that file is opened instead.
        If LannoA = "SI" Then
            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
            apreconnessioneP()
            ArchDaLeg = "V"
        Else
            ArchDaLeg = "A"
        End If
        rmovi = New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.CodiceGruppo=? and PrimaNota.AnnoGestione=?")
        rmovi.Parameters.AddWithValue("?", Trim(CODICEG))
        rmovi.Parameters.AddWithValue("?", Trim(ANNOCORR))
        If ArchDaLeg = "V" Then
            ConnessioneP.Open()
            rmovi.Connection = ConnessioneP
            rst1 = rmovi.ExecuteReader
        End If
        If ArchDaLeg = "A" Then
            Connessione.Open()
            rmovi.Connection = Connessione
            rst1 = rmovi.ExecuteReader
        End If
        Do While rst1.Read()
            CodSocMov = rst1.Item("CodiceSocioMov")
            Movim = rst1.Item("Movimento")
            ImMov = rst1.Item("ImportoMov")
            MotMov = rst1.Item("MotivoMov")
            DaMov = rst1.Item("DataMov")
            docMov = rst1.Item("DocumentoMov")
            TipMov = rst1.Item("TipoMov")
            NumAss = rst1.Item("NumeroAssegno")
            AnnoGest = rst1.Item("AnnoGestione")
            CodGrup = rst1.Item("CodiceGruppo")
            DescrizDoc = rst1.Item("Documento")
            ' The last character of TipMov decides the side: "E" is income, "U" is outgoing, any
            ' other ending is counted nowhere. For "XE", lun is 2 and Mid returns "E". An empty
            ' type gives a start of 0, which Mid rejects.
            lun = Len(TipMov)
            If CDate(DaMov) > CDate(datac) And Mid(TipMov, lun, 1) = "E" Then
                tot = tot + ImMov
            End If
            If CDate(DaMov) > CDate(datac) And Mid(TipMov, lun, 1) = "U" Then
                totrimb = totrimb + ImMov
            End If
            If Val(AnnoGest) = Val(ANNOCORR) Then
                ' Non-numeric amounts count as zero; the late-bound addition converts "0" back to
                ' a number.
                If Not IsNumeric(ImMov) Then ImMov = "0"
                If Mid(TipMov, lun, 1) = "E" Then TotaleEntrateA = TotaleEntrateA + ImMov
                If Mid(TipMov, lun, 1) = "U" Then TotaleUsciteA = TotaleUsciteA + ImMov
            End If
            Dm = DaMov
            AnnoMovi = Dm.Year
            MeseMovi = Dm.Month
            GiornoMovi = Dm.Day
            ' Only the month number is compared, not the calendar year, so a movement of the same
            ' management year dated in the same month of another year is counted here too.
            If Val(MeseMovi) = Val(MeseCorr) Then
                If Not IsNumeric(ImMov) Then ImMov = "0"
                If Mid(TipMov, lun, 1) = "E" Then TotaleEntrateM = TotaleEntrateM + ImMov
                If Mid(TipMov, lun, 1) = "U" Then TotaleUsciteM = TotaleUsciteM + ImMov
                ' Days 1 to 15 go to the first half, 16 to 31 to the second, so each movement of
                ' the month lands in exactly one half.
                If Val(GiornoMovi) > 0 And Val(GiornoMovi) < 16 Then
                    If Not IsNumeric(ImMov) Then ImMov = "0"
                    If Mid(TipMov, lun, 1) = "E" Then TotaleEntrateQ1 = TotaleEntrateQ1 + ImMov
                    If Mid(TipMov, lun, 1) = "U" Then TotaleUsciteQ1 = TotaleUsciteQ1 + ImMov
                End If
                If Val(GiornoMovi) > 15 And Val(GiornoMovi) <= 31 Then
                    If Not IsNumeric(ImMov) Then ImMov = "0"
                    If Mid(TipMov, lun, 1) = "E" Then TotaleEntrateQ2 = TotaleEntrateQ2 + ImMov
                    If Mid(TipMov, lun, 1) = "U" Then TotaleUsciteQ2 = TotaleUsciteQ2 + ImMov
                End If
            End If
        Loop
        ' Both connections are closed so the routines that follow can open them again.
        Connessione.Close()
        If ArchDaLeg = "V" Then ConnessioneP.Close()
        ' Result is income minus outgoings, e.g. 1200 in and 450 out gives 750.
        ResAnno = TotaleEntrateA - TotaleUsciteA
        ' Amounts are converted to Single and shown with grouping and two decimals, e.g. 1234.5 as
        ' "1,234.50" where the culture groups with commas.
        cifra = CSng(TotaleEntrateA)
        TextBox1.Text = Format(cifra, "##,##0.00")
        cifra = CSng(TotaleUsciteA)
        TextBox3.Text = Format(cifra, "##,##0.00")
        cifra = CSng(ResAnno)
        TextBox21.Text = Format(ResAnno, "##,##0.00")
        ResMese = TotaleEntrateM - TotaleUsciteM
        cifra = CSng(TotaleEntrateM)
        TextBox5.Text = Format(cifra, "##,##0.00")
        cifra = CSng(TotaleUsciteM)
        TextBox6.Text = Format(cifra, "##,##0.00")
        cifra = CSng(ResMese)
        TextBox20.Text = Format(cifra, "##,##0.00")
        TotResQ1 = TotaleEntrateQ1 - TotaleUsciteQ1
        cifra = CSng(TotaleEntrateQ1)
        TextBox7.Text = Format(cifra, "##,##0.00")
        cifra = CSng(TotaleUsciteQ1)
        TextBox9.Text = Format(cifra, "##,##0.00")
        cifra = CSng(TotResQ1)
        TextBox18.Text = Format(cifra, "##,##0.00")
        TotResQ2 = TotaleEntrateQ2 - TotaleUsciteQ2
        cifra = CSng(TotaleEntrateQ2)
        TextBox8.Text = Format(cifra, "##,##0.00")
        cifra = CSng(TotaleUsciteQ2)
        TextBox10.Text = Format(cifra, "##,##0.00")
        cifra = CSng(TotResQ2)
        TextBox19.Text = Format(cifra, "##,##0.00")
        CodiceMeseM = Label5.Text
        ' A half-month can be chosen only if it had income; ControlloRimborsi may still disable it
        ' afterwards.
        If TotaleEntrateQ1 > 0 Then
            RadioButton1.Enabled = True
        Else
            RadioButton1.Enabled = False
        End If
        If TotaleEntrateQ2 > 0 Then
            RadioButton2.Enabled = True
        Else
            RadioButton2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Clears the computed fields, the day list and the dates that CalcolaProvv reads, and
    ''' re-enables and unchecks all five radio buttons.
    ''' </summary>
    Sub pulisci()
        TextBox11.Text = 0
        TextBox13.Text = 0
        TextBox14.Text = 0
        Label11.Text = ""
        Label2.Text = ""
        ListBox1.Items.Clear()
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        Label20.Text = ""
        datafin = ""
        dataini = ""
        CheckBox1.Visible = False
        DateTimePicker2.Visible = False
        TextBox30.Visible = False
        SalvaRim.Visible = False
        RadioButton1.Enabled = True
        RadioButton2.Enabled = True
        RadioButton3.Enabled = True
        RadioButton4.Enabled = True
        RadioButton5.Enabled = True

        RadioButton3.Checked = False
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton5.Checked = False
        RadioButton4.Checked = False

    End Sub
    ''' <summary>
    ''' Reads every reimbursement of the year and disables the radio buttons for periods it already
    ''' covers; the period text is split at "-" into kind and month, and the month is compared with
    ''' the name in TextBox4.
    ''' </summary>
    Public Sub ControlloRimborsi()
        Dim rmovi As OleDb.OleDbCommand
        rmovi = New OleDb.OleDbCommand("SELECT * From Rimborsi Where Rimborsi.annorimborso=?")
        rmovi.Parameters.AddWithValue("?", Trim(TextBox2.Text))
        ' Opened without a prior Close, so the previous routine must already have closed
        ' Connessione.
        Connessione.Open()
        rmovi.Connection = Connessione
        rst1 = rmovi.ExecuteReader
        Do While rst1.Read()
            AnnoRimb = rst1.Item("annorimborso")
            GiornoRimb = rst1.Item("giornorimborso")
            InportoRimb = rst1.Item("inportorimborso")
            InportoNRimb = rst1.Item("inportononrimborso")
            PeriodoRimb = rst1.Item("periodorimborso")
            PeriodoNRimb = rst1.Item("periodononrimborso")
            SocioRimb = rst1.Item("sociorimborso")
            MioDato = PeriodoRimb
            elem = Split(MioDato, "-")
            NumElem = UBound(elem)
            ' A period without "-" stops the whole check at this row, so later rows are not
            ' examined. Every Exit Do in this loop still reaches the Close at the end.
            If NumElem <= 0 Then
                Exit Do
            End If
            ' Only the first two parts of the period are used.
            QuindR = Trim(elem(0))
            MeseR = Trim(elem(1))
            ' An annual record disables all five choices and warns the user; a monthly one
            ' disables them silently. Both stop the loop at once, and the monthly case does not
            ' compare its month.
            If QuindR = "Annuale" Then
                MsgBox("ATTENZIONE L'anno scelto e già stato rimborsato")
                RadioButton4.Enabled = False
                RadioButton5.Enabled = False
                RadioButton2.Enabled = False
                RadioButton3.Enabled = False
                RadioButton1.Enabled = False
                Exit Do
            End If
            If QuindR = "Mensile" Then
                RadioButton4.Enabled = False
                RadioButton5.Enabled = False
                RadioButton2.Enabled = False
                RadioButton3.Enabled = False
                RadioButton1.Enabled = False
                Exit Do
            End If
            ' Any other record for the shown year disables button 4.
            If AnnoRimb = TextBox2.Text Then
                RadioButton4.Enabled = False
            End If
            If MeseR = TextBox4.Text And AnnoRimb = TextBox2.Text Then
                RadioButton5.Enabled = False
                RadioButton4.Enabled = False
            End If
            ' A first-half record for the shown month leaves button 2 available, while a
            ' second-half record disables all five.
            If QuindR = "Prima Quindicina" And AnnoRimb = TextBox2.Text And MeseR = TextBox4.Text Then
                RadioButton1.Enabled = False
                RadioButton4.Enabled = False
                RadioButton5.Enabled = False
            End If
            If QuindR = "Seconda Quindicina" And AnnoRimb = TextBox2.Text And MeseR = TextBox4.Text Then
                RadioButton4.Enabled = False
                RadioButton5.Enabled = False
                RadioButton2.Enabled = False
                RadioButton3.Enabled = False
                RadioButton1.Enabled = False
            End If
        Loop
        Connessione.Close()
    End Sub

    Sub Carica_ComboSoci()
        CaricaComboSoci()
    End Sub

    ''''FATTURE DA PAGARE (Pagato="0"): ELENCO IN ListBox3, TOTALE DEL MESE IN TextBox22 E DELL'ANNO IN TextBox23
    Sub ControlloInsoluto()
        Dim totm As Double = 0, tota As Double = 0
        ListBox3.Items.Clear()
        Connessione.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From scadenzario Where scadenzario.Pagato=?")
        cmd.Parameters.AddWithValue("?", "0")
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        Do While rst1.Read
            ' Dm keeps the due date as a date for the year and month tests below.
            Dm = rst1("DataScadenza")
            ' The supplier name is padded or cut to exactly 30 characters so the list entries line
            ' up.
            ListBox3.Items.Add(rst1("DataScadenza") & " * " & Mid(rst1("NomeFornitore") & Space(30), 1, 30) & " * " & rst1("NumeroDocumento") & " * " & rst1("ImportoFattura"))
            ' The year total includes the month total.
            If Dm.Year = Val(TextBox2.Text) Then tota = tota + rst1("ImportoFattura")
            If Dm.Year = Val(TextBox2.Text) And Dm.Month = Val(Label5.Text) Then totm = totm + rst1("ImportoFattura")
        Loop
        Connessione.Close()
        TextBox22.Text = Format(totm, "##,##0.00")
        TextBox23.Text = Format(tota, "##,##0.00")
    End Sub

    ''''SPETTANZE DEL PERIODO dataini-datafin: INCASSO BAR (GRUPPO 019, "E"), NON DOVUTO DEI GIORNI DA DECURTARE, CONTRIBUTO AL TextBox12 %
    Sub CalcolaProvv()
        Dim incasso As Double = 0, nondovuto As Double = 0
        ' A positive PercServBar overwrites TextBox12; otherwise the value already typed is kept
        ' and Label28 is shown.
        If Val(PercServBar) > 0 Then TextBox12.Text = PercServBar
        Label28.Visible = (Val(PercServBar) = 0)
        Connessione.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.CodiceGruppo=? and PrimaNota.AnnoGestione=?")
        cmd.Parameters.AddWithValue("?", "019")
        cmd.Parameters.AddWithValue("?", Trim(TextBox2.Text))
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        Do While rst1.Read
            TipMov = rst1("TipoMov")
            DaMov = rst1("DataMov")
            ImMov = rst1("ImportoMov")
            ' dataini and datafin must hold valid dates here; pulisci leaves them empty, and CDate
            ' cannot convert an empty string.
            If Mid(TipMov, Len(TipMov), 1) = "E" And CDate(DaMov) >= CDate(dataini) And CDate(DaMov) <= CDate(datafin) Then
                incasso = incasso + ImMov
                ' ListBox1 entries must be dd/MM/yyyy text for a day to match and count as not
                ' due.
                If ListBox1.Items.Contains(Format(CDate(DaMov), "dd/MM/yyyy")) Then nondovuto = nondovuto + ImMov
            End If
        Loop
        Connessione.Close()
        TextBox11.Text = Format(incasso, "##,##0.00")
        TextBox14.Text = Format(nondovuto, "##,##0.00")
        ' Income 1000, not due 200 and 10 in TextBox12 give (1000 - 200) * 10 / 100 = 80.
        TextBox13.Text = Format((incasso - nondovuto) * Val(TextBox12.Text) / 100, "##,##0.00")
    End Sub

    ''''RICALCOLA PER L'ANNO (E IL MESE) IN TextBox2 / Label5, COME Inizio SENZA L'AZZERAMENTO
    Sub CambiaAnno()
        TextBox4.Text = nmese(Val(Label5.Text))
        GroupBox4.Text = "Situazione mese " & TextBox4.Text
        LannoA = "NO"
        ' When the chosen year differs from d.Year, the per-year archive is used only if
        ' controllofile leaves messag_ as "OK".
        If Val(TextBox2.Text) <> d.Year Then
            Archivio = "ArchivioConteggi" & TextBox2.Text & ".mdb"
            controllofile()
            If messag_ = "OK" Then LannoA = "SI"
        End If
        ' pulisci runs first because the two checks that follow only ever disable radio buttons,
        ' never re-enable them.
        pulisci()
        ControlloMovimenti()
        ControlloRimborsi()
        ControlloInsoluto()
    End Sub
End Class
