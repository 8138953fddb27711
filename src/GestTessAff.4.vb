' Manages blocks of affiliation cards for a selected year on a form. Blocks are browsed with a
' scroll bar or picked from a list, card ranges are handed out or returned, and payments are
' written through the posting routines. Most handlers share module-level variables such as
' NumeroFine, CostTessAff, nblo, AnnoR, Azione and blocx. controllaBlocScoll fills these from the
' TessereAffiliazione table, so it must run before the values are copied into the text boxes.
' Pago_Click writes fixed codes into TextBox9 and TextBox15 before CercaNotaM and CercaGruppoM
' read them back.
Imports System.Data.OleDb
Partial Public Class GestTessAff
    Inherits System.Windows.Forms.Form

    Private Sub TextBox21_Validated(sender As Object, e As System.EventArgs) Handles TextBox21.Validated

        ' A return count is only accepted once a block number is present; otherwise the count is
        ' cleared.
        If TextBox21.Text <> "" And TextBox20.Text = "" Then
            risposta = MsgBox("ATTENZIONE IL NUMERO BLOCCO NON INSERITO", MsgBoxStyle.OkOnly, "CONTROLLO NUMERO TESSERE")
            TextBox21.Text = ""
        End If

        ' Nothing is recalculated until a block is loaded in TextBox1.
        If TextBox1.Text = "" Then : Exit Sub
        End If

        numtess = Val(TextBox6.Text)
        Tesrest = Val(TextBox21.Text)
        ' The returned cards are taken from the end of the block: with NumeroFine 150 and 20 cards
        ' returned, NumeroInizio becomes 150 - 19 = 131, so the range is 131 to 150.
        NumeroInizio = Val(NumeroFine) - (Val(Tesrest) - 1)

        TextBox4.Text = NumeroFine
        TextBox3.Text = NumeroInizio
        ' The count is shown negative and subtracted from the running total, and the amount is the
        ' count times the card cost (20 cards at 2.50 gives 50.00).
        TextBox5.Text = Val(Tesrest * (-1))
        TextBox6.Text = Val(numtess) - Val(Tesrest)
        cifra = Tesrest * CostTessAff
        TextBox23.Text = Format(cifra, "##,##0.00")
        Registra.Visible = True
        Pago.Visible = False

    End Sub

    Private Sub TextBox3_Validated(sender As Object, e As EventArgs) Handles TextBox3.Validated

        ' In "PRELIEVO TESSERE " mode the start number is new, so no lookup of an existing card is
        ' done.
        If Label40.Text = "PRELIEVO TESSERE " Then : Exit Sub
        End If

        CercaTesseraAF()

    End Sub

    Private Sub TextBox4_Validated(sender As Object, e As EventArgs) Handles TextBox4.Validated

        ' For a new block the card count is end minus start plus one (101 to 150 gives 50), and it
        ' is added to the running total in TextBox6.
        If Label40.Text = "PRELIEVO TESSERE " Then
            TextBox5.Text = 0
            TextBox5.Text = Val(TextBox4.Text) - Val(TextBox3.Text) + 1
            TextBox6.Text = Val(TextBox6.Text) + Val(TextBox5.Text)
        End If

        If Label40.Text = "RESTITUZIONE TESSERE" Then
            ' A returned range may not go past the last number of the loaded block, held in
            ' NumeroFine by controllaBlocScoll.
            If Val(TextBox4.Text) > Val(NumeroFine) Then
                risposta = MsgBox("ATTENZIONE IL NUMERO TESSERA DIGITATO" & Chr(13) & "E' MAGGIORE DELL'ULTIMO DEL BLOCCO", MsgBoxStyle.OkOnly, "CONTROLLO NUMERO TESSERE")
                TextBox4.Text = ""
                Exit Sub
            End If
            ' The returned range is removed from the block count: 50 cards minus the range 141 to
            ' 150 (10 cards) leaves 40.
            TextBox5.Text = Val(TextBox5.Text) - (Val(TextBox4.Text) - Val(TextBox3.Text) + 1)
            Registra.Visible = True
        End If

    End Sub

    Private Sub USCITA_Click(sender As Object, e As EventArgs) Handles USCITA.Click

        ' Shows the form recorded in provenienza, then only hides this one, so its state stays in
        ' place for the next visit.
        If provenienza = "PAGINAINIZ" Then
            Paginiz.Show()
        End If

        If provenienza = "TESSERAMENTO" Then
            Tesserament.Show()
        End If
        Me.Hide()
    End Sub

    Public Sub CercaNotaM()
        '*********** controllo codice nota movimenti
        NumePre = TextBox9.Text
        ' The "?" placeholder is bound by position to the code typed in TextBox9. If no row
        ' matches, the text boxes keep what they held; if several match, the last one read wins.
        Dim comando3 As New OleDbCommand("SELECT * From noteprest " &
        "Where noteprest.CodicePrest=?")
        comando3.Parameters.AddWithValue("?", NumePre)
        Connessione.Open()
        comando3.Connection = Connessione
        ' The reader is kept in the shared rst variable and is not closed before the connection is
        ' closed.
        rst = comando3.ExecuteReader
        Do While rst.Read
            NumePre = rst("CodicePrest")
            NotaPre = rst("Notaprest")
            VoceCosti = rst("VoceCostoPrest")
            TipoPre = rst("Movimento")
            TextBox9.Text = NumePre
            TextBox10.Text = NotaPre
        Loop
        Connessione.Close()

    End Sub

    Public Sub CercaGruppoM()
        '*********** controllo codice gruppo movimenti
        CodGrupMov = TextBox15.Text
        ' Same pattern as CercaNotaM: the code in TextBox15 is looked up and the description
        ' placed in TextBox16, and the text boxes are left untouched when nothing matches.
        Dim comando3 As New OleDbCommand("SELECT * From GruppoMov " &
        "Where GruppoMov.CodiceGruppo=?")
        comando3.Parameters.AddWithValue("?", CodGrupMov)
        Connessione.Open()
        comando3.Connection = Connessione
        rst = comando3.ExecuteReader
        Do While rst.Read
            CodGrupMov = rst("CodiceGruppo")
            DescGrupMov = rst("DescrizioneGruppo")
            TextBox15.Text = CodGrupMov
            TextBox16.Text = DescGrupMov
        Loop
        Connessione.Close()

    End Sub

    Public Sub RegistraPrimN()
        'scrive primanota
        CodSocMov = "0000"
        Movim = TextBox9.Text
        ImMov = TextBox13.Text
        MotMov = TextBox10.Text
        DaMov = TextBox2.Text
        ' If no payment radio button is checked, docMov keeps whatever value it last held.
        If RadioButton18.Checked = True Then
            docMov = "Contanti"
        End If
        If RadioButton17.Checked = True Then
            docMov = "Assegno"
        End If
        If RadioButton16.Checked = True Then
            docMov = "Bonifico"
        End If
        TipMov = "U"
        NumAss = TextBox12.Text
        ' An empty cheque number is stored as "-".
        If NumAss = "" Then
            NumAss = "-"
        End If
        AnnoGest = TextBox8.Text
        CodGrup = TextBox15.Text
        DescrizDoc = "-"
        NRicevStra = "-"
        OperatoreMov = Paginiz.Label90.Text

        ScriviPrimaNota()

        'scrive contocorrente
        If RadioButton17.Checked = True Or RadioButton16.Checked = True Then

            ' Cheques and bank transfers are also written to the current account, with the amount
            ' sign flipped (25.00 becomes -25.00).
            DaMovCont = TextBox2.Text
            MovimCont = TextBox9.Text
            cifra = TextBox13.Text * (-1)
            ImMovCont = Format(cifra, "##,##0.00")
            NumAssCont = NumAss
            AnnoGestCont = TextBox8.Text

            ScriviContoCorrente()
            CheckBox1.Checked = True
        End If


        ' For a bank transfer with an extra charge in TextBox25, a second pair of entries is
        ' written with the fixed codes "0043" and "001", again negated for the account.
        If RadioButton16.Checked = True And TextBox25.Text <> "" Then
            'scrive primanota
            CodSocMov = "0000"
            Movim = "0043"
            cifra = TextBox25.Text
            ImMov = Format(cifra, "##,##0.00")
            MotMov = "Bonifici"
            DaMov = TextBox2.Text
            docMov = "Bonifico"
            TipMov = "U"
            NumAss = "-"
            CodGrup = "001"
            DescrizDoc = "Ric.Tess."
            NRicevStra = "-"
            OperatoreMov = Paginiz.Label90.Text

            ScriviPrimaNota()
            'scrive contocorrente
            DaMovCont = TextBox2.Text
            MovimCont = "0043"
            cifra = TextBox25.Text * (-1)
            ImMovCont = Format(cifra, "##,##0.00")
            NumAssCont = "-"
            AnnoGestCont = TextBox8.Text

            ScriviContoCorrente()
            CheckBox1.Checked = True

        Else

        End If

    End Sub

    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll

        ' Clearing Azione makes controllaBlocScoll take the block number and year from TextBox7
        ' and TextBox8, not from the list selection.
        Azione = ""

        ' The scroll range is reset on each scroll from the value in TextBox11.
        HScrollBar1.Maximum = Val(TextBox11.Text)
        valscr = HScrollBar1.Value

        If valscr = 0 Then
            inizio = "SI"
            Label40.Text = ""
            TextBox26.Text = "0"
            Registra.Visible = False
        End If

        If valscr > 0 Then
            Registra.Visible = True
            Label40.Text = "MODIFICA TESSERE"
        End If

        ' Direction is worked out by comparing the new position with the previous one, still held
        ' in TextBox7, so this must come before TextBox7 is overwritten.
        If valscr > Val(TextBox7.Text) Then
            mov = "P"
            nmov = nmov + 1

        End If
        If valscr < Val(TextBox7.Text) Then
            mov = "N"
            nmov = nmov - 1
        End If

        TextBox7.Text = valscr

        ' Position 0 clears the form and reloads the year's list instead of showing a block.
        If Val(TextBox7.Text) = 0 Then
            numtess = 0
            PulisciText()
            TextBox7.Visible = True
            CheckBox1.Checked = False
            ListBox1.Items.Clear()
            leggiTessereAffiliazione()
        Else
            ' controllaBlocScoll must run first, because the lines after it copy the shared
            ' variables it fills.
            controllaBlocScoll()

            TextBox22.Text = DataRitiro
            TextBox1.Text = NumeroBlocco
            TextBox3.Text = NumeroInizio
            TextBox4.Text = NumeroFine
            TextBox5.Text = NumeroTessere
            cifra = 0
            '***** visualizza costotessera
            cifra = CostTessAff
            TextBox14.Text = Format(cifra, "##,##0.00")
            '***************************************
            '***** visualizza costocomplessivo
            cifra = 0
            cifra = CostoTotaleTessera
            TextBox17.Text = Format(cifra, "##,##0.00")
            '***************************************

            TextBox18.Text = DatMagCost
            '****** visualizza maggiorazrione
            cifra = 0
            cifra = ImpMag
            TextBox19.Text = Format(cifra, "##,##0.00")
            '***************************************

            NumeroTessere = 0

        End If
    End Sub

    Public Sub controllaBlocScoll()
        ' With Azione "LISTA" the caller has already set nblo and AnnoR from the list item, so the
        ' text boxes are not read.
        If Azione = "LISTA" Then
        Else
            If Val(TextBox7.Text) > 0 Then
                nblo = TextBox7.Text
            End If
            AnnoR = TextBox8.Text
        End If

        ' OleDbConnection.Open throws if the connection is already open, so it is closed first;
        ' closing a closed connection does nothing.
        Connessione.Close()
        Dim comando1 As New OleDbCommand("SELECT * From TessereAffiliazione " &
                                         "Where TessereAffiliazione.Anno_Tessera=?" & " and " &
                                         " TessereAffiliazione.Numero_Blocco=?")
        ' OleDb parameters bind by order, so the year must be added before the block number to
        ' match the placeholders.
        comando1.Parameters.AddWithValue("?", CStr(AnnoR))
        comando1.Parameters.AddWithValue("?", Convert.ToString(nblo))

        Connessione.Open()
        comando1.Connection = Connessione
        rst = comando1.ExecuteReader
        ' blocx becomes "SI" only when a row is found. With no match, all the shared variables
        ' keep their earlier values.
        Do While rst.Read
            DataRitiro = rst("Data_Ritiro")
            NumeroBlocco = rst("Numero_Blocco")
            AnnoTesseramento = rst("Anno_Tessera")
            NumeroTessere = rst("Numero_Tessere")
            NumeroInizio = rst("Numero_Inizio")
            NumeroFine = rst("Numero_Fine")
            CostTessAff = rst("Costo_Tessera")
            CostoTotaleTessera = rst("CostoTot_Tessera")
            DatMagCost = rst("DataMaggCosto")
            ImpMag = rst("ImportoMagg")
            ImpDetr = rst("ImportoDetraz")
            ImpPremio = rst("ImportoPremio")
            blocx = "SI"
        Loop
        ' BlocPrec records the block just searched for, whether or not it was found.
        BlocPrec = nblo

        Connessione.Close()

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        ' provenienza is set to "SCORRE" only while scrivelab runs, then restored, so the form
        ' still knows where to return on exit.
        Dim provenienze As String = provenienza
        provenienza = "SCORRE"
        ' Stepping back is undone below 6, so nb never goes lower than 6 here.
        nb = (nb) - 1
        If nb < 6 Then
            nb = nb + 1

        Else
            scrivelab()
        End If
        provenienza = provenienze

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

        Dim provenienze As String = provenienza
        provenienza = "SCORRE"
        nb = nb + 1
        ' Stepping forward is undone past NumeroBloccoU, the upper bound for nb.
        If nb > Val(NumeroBloccoU) Then
            nb = nb - 1
        Else
            scrivelab()
        End If
        provenienza = provenienze
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

        x = 0
        a = 1
        Label40.Text = "MODIFICA TESSERE"
        MioDato = ListBox1.SelectedItem
        ' List items are "*"-separated: year, block number, start, end and count, read as elem(0)
        ' to elem(4).
        elem = Split(MioDato, "*")
        NumElem = UBound(elem)
        xx = NumElem
        AnnoTesseramento = elem(0)
        Azione = "LISTA"
        ' blocx is reset because controllaBlocScoll only ever sets it to "SI". A leftover "SI"
        ' would wrongly take the first branch.
        blocx = "NO"
        ' The lookup uses the block number with an "R" prefix. If such a row exists, its
        ' Numero_Tessere is added to the end number and the count from the list.
        nblo = "R" & Trim(elem(1))
        AnnoR = elem(0)

        controllaBlocScoll()

        If blocx = "SI" Then
            ' For example, a list count of 50 and end of 150 with a record count of -10 show 40
            ' and 140.
            TextBox5.Text = Val(elem(4)) + Val(NumeroTessere)
            TextBox4.Text = Val(elem(3)) + Val(NumeroTessere)
            TextBox1.Text = nblo
            TextBox3.Text = elem(2)
        Else
            TextBox1.Text = Val(elem(1))
            TextBox3.Text = elem(2)
            TextBox4.Text = elem(3)
            TextBox5.Text = Val(elem(4))
            '****** visualizza costotessera
            controllo_costo_blocco()
            '***************************************
        End If
        Pago.Visible = True
        Button1.Visible = True
        Button2.Visible = False
        Button3.Visible = True
        Button4.Visible = False
        Registra.Visible = True
        LISTABLOC.Visible = False

    End Sub

    Private Sub NUOVO_Click(sender As Object, e As EventArgs) Handles NUOVO.Click

        Registra.Visible = True
        PulisciText()
        TextBox3.Enabled = True
        TextBox4.Enabled = True
        Label40.Text = "PRELIEVO TESSERE "
        ' A new block gets the number after NumeroBloccoU.
        TextBox1.Text = Val(NumeroBloccoU + 1)
        Pago.Visible = False
        LISTABLOC.Visible = False
        Button2.Visible = False
        Label74.Text = "NUOVO"

    End Sub

    ''' <summary>
    ''' Fires on both check and uncheck, so the cheque fields are cleared either way.
    ''' </summary>
    Private Sub RadioButton16_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton16.CheckedChanged
        TextBox12.Text = ""
        TextBox24.Text = ""
        assegno.Visible = False
        CostBonif.Visible = True
    End Sub

    Private Sub RadioButton17_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton17.CheckedChanged
        If RadioButton17.Checked = True Then
            assegno.Visible = True
        Else
            TextBox12.Text = ""
            TextBox24.Text = ""
            assegno.Visible = False
        End If
    End Sub

    Private Sub RadioButton18_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton18.CheckedChanged
        TextBox12.Text = ""
        TextBox24.Text = ""
        assegno.Visible = False
    End Sub

    Private Sub meno_Click(sender As Object, e As EventArgs) Handles meno.Click

        ' The year is moved one step and the move is undone if it leaves the range 2010 to anno +
        ' 1. The list and postings are then reloaded for the year shown.
        TextBox8.Text = Val(TextBox8.Text - 1)
        If Val(TextBox8.Text) < 2010 Then
            TextBox8.Text = Val(TextBox8.Text + 1)
        End If
        ListBox1.Items.Clear()
        inizio = "SI"
        numtess = 0
        leggiTessereAffiliazione()
        leggiprimanota()
    End Sub

    Private Sub Piu_Click(sender As Object, e As EventArgs) Handles Piu.Click

        TextBox8.Text = Val(TextBox8.Text + 1)
        If Val(TextBox8.Text) > Val(anno + 1) Then
            TextBox8.Text = Val(TextBox8.Text - 1)
        End If
        ListBox1.Items.Clear()
        inizio = "SI"
        numtess = 0
        leggiTessereAffiliazione()
        leggiprimanota()

    End Sub

    Private Sub Pago_Click(sender As Object, e As EventArgs) Handles Pago.Click
        ' Only a positive remainder can be paid.
        If Val(Label34.Text) <= 0 Then
            MsgBox("Non c'è niente da pagare !!! ", MsgBoxStyle.Information, "CONTROLLO RESIDUO")
            Exit Sub
        End If

        ' Dot separators are stripped and the value truncated to a whole number, so "1.250"
        ' becomes 1250 before it is formatted again.
        Label34.Text = Int(Label34.Text.Replace(".", ""))
        cifra = Val(Label34.Text)
        TextBox13.Text = Format(cifra, "##,##0.00")
        Label34.Text = Format(cifra, "##,##0.00")
        CheckBox1.Checked = False
        RadioButton16.Checked = False
        RadioButton17.Checked = False
        ' Cash is selected by default, so RegistraPrimN always finds a document type after this.
        RadioButton18.Checked = True
        TextBox2.Text = Now.Date
        ' The codes must be in the text boxes before CercaNotaM and CercaGruppoM, which read their
        ' search key from there.
        TextBox9.Text = "0013"
        CercaNotaM()
        TextBox15.Text = "003"
        CercaGruppoM()
        Pagamenti.Visible = True
        LISTABLOC.Visible = False
        Button2.Visible = False
        TextBox25.Text = ""
        CostBonif.Visible = False
        assegno.Visible = False
        TextBox12.Text = ""
        TextBox24.Text = ""
    End Sub
End Class
