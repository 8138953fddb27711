' Looks up, edits, saves, deletes and pays entries in the OleDb table scadenzario, each holding a
' document number, date, due date, supplier, amount, VAT and payment state. TrovaMotivoSpesa reads
' a row by the number in TextBox1 into class-level fields and boxes. MODDOC_Click switches the
' form to edit mode by setting provenienza, and disco_Click then validates the boxes and either
' inserts or updates depending on that value. Cestino_Click deletes by the number and date kept
' from the search. All methods share the one Connessione, closing it before each Open, and pass
' values to the lookup routines through shared fields.
Imports System.Data.OleDb
Imports System.Net.NetworkInformation
Imports System.Data.Sql.SqlDataSourceEnumerator
Imports System.Math

Imports System.Security.Cryptography



Partial Public Class Scadenzario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the entry whose NumeroDocumento equals TextBox1 into the shared fields and boxes.
    ''' Unless the guard after the loop stops it, it then rewrites the boxes with the normalised
    ''' amount and dates and fills the group, note and cash descriptions. When several rows share
    ''' the number, each pass overwrites the fields, so the last row read is the one shown.
    ''' </summary>
    Public Sub TrovaMotivoSpesa()
        ' Closing first lets Open succeed even when an earlier method left the shared connection
        ' open.
        Connessione.Close()

        On Error GoTo fineTrovaDoc
        ' Docum stays "KO" unless the loop reads at least one row; the branch after the loop
        ' relies on it.
        Docum = "KO"
        Connessione.Open()

' The handler label sits right after Open, so an error while opening continues straight to the
' query.
fineTrovaDoc:
        Dim comm As New OleDbCommand("SELECT * From scadenzario Where scadenzario.NumeroDocumento=?")
        ' OleDb binds ? placeholders by position, so the parameter name is ignored.
        comm.Parameters.AddWithValue("@NumeroDocumento", TextBox1.Text)
        comm.Connection = Connessione
        rst1 = comm.ExecuteReader()
        While (rst1.Read())


            Scadenza = rst1("DataScadenza")
            TextBox20.Text = Scadenza
            Documento = rst1("NumeroDocumento")
            ' Documentom and DataDocumentom keep the number and date as read, and Cestino_Click
            ' deletes by them.
            Documentom = rst1("NumeroDocumento")
            DataDocumento = rst1("Datafattura")
            DataDocumentom = rst1("Datafattura")
            TextBox21.Text = DataDocumento
            NomFornitor = rst1("NomeFornitore")

            TextBox9.Text = NomFornitor
            ComboBox1.Visible = False
            TextBox9.Visible = True
            importo = rst1("ImportoFattura")
            TextBox2.Text = importo

            IFatt = rst1("IvaFatt")
            ' A "-" or empty VAT (the entry leaves it empty when none is typed) means none; it becomes
            ' "0" so the subtraction below works, e.g. 1220 - 220 gives 1000 shown as 1.000,00.
            If IFatt = "-" Or IFatt = "" Then
                IFatt = "0"
            End If
            TextBox23.Text = IFatt
            RFatt = rst1("RifFatt")
            cifra = importo - IFatt
            TextBox25.Text = Format(cifra, "##,##0.00")
            TextBox28.Text = RFatt

            AssegnoPag = rst1("NumeroAssegno")
            Paga = rst1("Pagato")
            ' An unpaid row gets the "0:00:00" placeholder instead of its stored payment date, the
            ' same value disco_Click writes for unpaid entries.
            If Paga = "0" Then
                DataPagamento = "0:00:00"
            Else
                DataPagamento = rst1("DataPagamento")
            End If
            Modalita = rst1("ModoPagamento")


            CodiceGruppo = rst1("GruppoSpesa")
            TextBox15.Text = CodiceGruppo
            ' The group 074 box is shown only outside a plain search; disco_Click also demands a
            ' reference in TextBox28 for that group.
            If TextBox15.Text = "074" And Azione <> "CERCA" Then
                GroupBox1.Visible = True
            Else
                GroupBox1.Visible = False

            End If

            CodiceSpesa = rst1("NotaSpesa")
            TextBox13.Text = CodiceSpesa
            AnnoGestSpesa = rst1("AnnoSpesa")
            CdSp = CodiceSpesa
            Docum = "OK"
        End While

        Connessione.Close()
        Call contarecordestratto()
        If Docum = "KO" Then
            MsgBox("NON CI SONO DOCUMENTI CON QUESTO NUMERO")
            Cerca.Visible = True
            scorre.Visible = False
            ComboBox1.Text = ""
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox6.Text = ""
            Exit Sub
        Else
            ' And binds tighter than Or, so this exits in two cases: TextBox17 exceeds 1 and the
            ' code differs from TextBox3, or the code matches TextBox3 but the supplier differs
            ' from TextBox10. Those two boxes still hold what was shown before this search, since
            ' the loop does not write them.
            If Val(TextBox17.Text) > 1 And CodiceSpesa <> TextBox3.Text Or CodiceSpesa = TextBox3.Text And NomFornitor <> TextBox10.Text Then Exit Sub
            TextBox20.Text = Scadenza
            DateTimePicker1.Value = TextBox20.Text
            TextBox1.Text = Documento
            TextBox9.Text = NomFornitor
            trovafornitore()
            TextBox9.Visible = True
            ComboBox1.Visible = False
            TextBox15.Text = CodiceGruppo
            TextBox3.Text = CodiceSpesa
            TextBox2.Text = importo
            ' Drops a separator that sits just before the last six characters. For "1.234,56" the
            ' length is 8 and character 2 is ".", so "1" and "234,56" join into "1234,56". For
            ' "1234,56" character 1 is a digit and the halves rejoin unchanged. Only one separator
            ' is removed, and amounts of six characters or fewer are left as they are.
            If Len(TextBox2.Text) > 6 Then
                Lung = Len(TextBox2.Text)

                If Mid(TextBox2.Text, Lung - 6, 1) = "." Or Mid(TextBox2.Text, Lung - 6, 1) = "," Then
                    imp1 = Mid(TextBox2.Text, 1, Lung - 7)
                Else
                    imp1 = Mid(TextBox2.Text, 1, Lung - 6)
                End If

                imp2 = Mid(TextBox2.Text, Lung - 5, 6)
                TextBox2.Text = imp1 & imp2
                Lung = Len(TextBox2.Text)

            End If
            cifra = TextBox2.Text
            TextBox2.Text = Format(cifra, "##,##0.00")
            TextBox14.Text = AnnoGestSpesa
            TextBox21.Text = DataDocumento
            DateTimePicker2.Value = TextBox21.Text
        End If
1:
        ' The lookups below pass values through shared fields: CodiceGruppo goes in and
        ' DescGrupMov is read; nnota goes in and TipoPre and NotaPre are read; CodCas goes in and
        ' CodCas and DesCas are read.
        CodiceGruppo = Trim(TextBox15.Text)
        Call trova_gruppomov()
        TextBox16.Text = DescGrupMov


        ComboBox2.Visible = False
        TextBox16.Visible = True
        nnota = Trim(CodiceSpesa)

        Call tova_notaspesa()

        CodCas = TipoPre
        Call TrovaVoceRendCassa()
        TextBox26.Text = CodCas

        TextBox27.Text = DesCas
        TextBox10.Text = NotaPre
        ComboBox4.Visible = False
        TextBox10.Visible = True

        Connessione.Close()
        Cerca.Visible = False
    End Sub
    Public Sub pulisci()
        ' The box is set first and the picker from it, so if the value changes, the picker's
        ' ValueChanged handler writes the same date back into the box.
        TextBox21.Text = d.Date ' attenzione con il testo separare l'input con il Time
        DateTimePicker2.Value = TextBox21.Text
        TextBox20.Text = d.Date ' attenzione con il testo separare l'input con il Time
        DateTimePicker1.Value = TextBox20.Text
        TextBox1.Text = ""

        TextBox2.Text = ""

        TextBox3.Text = ""

        TextBox8.Text = ""

        TextBox9.Text = ""

        TextBox10.Text = ""

        TextBox15.Text = ""

        TextBox16.Text = ""

        TextBox26.Text = ""

        TextBox27.Text = ""

        TextBox28.Text = ""
        Label17.Text = ""
        ListBox2.Visible = False
    End Sub


    ''' <summary>
    ''' Each picker mirrors its value into its box; disco_Click reads the dates back from the boxes,
    ''' not from the pickers.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        TextBox20.Text = DateTimePicker1.Value
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        TextBox21.Text = DateTimePicker2.Value
    End Sub

    Private Sub DateTimePicker3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged
        ' pagato is a separate field from Paga. The chosen date lands in TextBox22, which
        ' disco_Click stores as DataPagamento when CheckBox1 is ticked.
        pagato = "1"
        TextBox22.Text = CDate(DateTimePicker3.Text)
    End Sub

    Private Sub Cestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cestino.Click
        If TextBox1.Text = "" Then
            MsgBox("NESSUN DOCUMENTO SELEZIONATO")
            Exit Sub
        End If
        ' The prompt names Documentom, the key the delete uses, rather than the text in TextBox1.
        risposta = MsgBox("CANCELLO IL DOCUMENTO " & Documentom & " ?", vbYesNo)
        If risposta = MsgBoxResult.No Then Exit Sub
        ' The row is keyed as in ModificaScadensario, by the number and date read by the search.
        Connessione.Close()
        Dim cmd As New OleDbCommand("DELETE FROM scadenzario WHERE scadenzario.NumeroDocumento=? And scadenzario.Datafattura=?")
        ' Both values are turned into strings by concatenation and bound in the order of the ?
        ' marks.
        cmd.Parameters.AddWithValue("?", "" & Documentom)
        cmd.Parameters.AddWithValue("?", "" & DataDocumentom)
        Connessione.Open()
        cmd.Connection = Connessione
        cmd.ExecuteNonQuery()
        Connessione.Close()
        ' Reusing the stop handler returns the form to its idle layout after the delete.
        StopPag_Click(sender, e)
    End Sub


    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click


        ' The payment-date controls are visible only while the box is ticked.
        If CheckBox1.Checked = True Then
            TextBox22.Visible = True
            DateTimePicker3.Visible = True
            Label15.Visible = True

        Else
            TextBox22.Visible = False
            DateTimePicker3.Visible = False
            Label15.Visible = False
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        MioDato = ComboBox1.SelectedItem
        TextBox9.Text = UCase(MioDato)
        ComboBox1.Visible = False
        TextBox9.Visible = True

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        ' Items are "description - code": the text before the first dash becomes the description
        ' and the text after it becomes the code, so "DESC - 12" gives 12 and DESC. An item
        ' without a dash makes elem(1) out of range.
        MioDato = ComboBox2.SelectedItem
        elem = Split(MioDato, "-")
        NumElem = UBound(elem)
        TextBox15.Text = Trim(elem(1))
        TextBox16.Text = Trim(elem(0))


        ComboBox2.Visible = False
        TextBox16.Visible = True

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' The note code is the last four characters of the item, so "VOCE 0123" gives 0123. Items
        ' shorter than four characters make Mid fail on a start below 1.
        MioDato = ComboBox4.SelectedItem
        Lung = Len(MioDato)
        nnota = Mid(MioDato, Lung - 3, 4)
        Call tova_notaspesa()
        CodCas = TipoPre
        Call TrovaVoceRendCassa()
        TextBox26.Text = CodCas
        TextBox27.Text = DesCas
        TextBox10.Text = NotaPre
        TextBox3.Text = NumePre
        ComboBox4.Visible = False
        TextBox10.Visible = True

    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        ' Val turns a blank or non-numeric year into 0 before stepping.
        TextBox14.Text = Val(TextBox14.Text) - 1

    End Sub

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        TextBox14.Text = Val(TextBox14.Text) + 1

    End Sub

    Private Sub Command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command7.Click
        ' The previous provenienza is kept in provenienzaVecchia, and this form is disabled while
        ' the supplier form is shown.
        provenienzaVecchia = provenienza
        provenienza = "SCADENSARIO"
        Me.Enabled = False
        Fornitori.Show()
    End Sub

    Private Sub disco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disco.Click
        risposta = ""
        ' Thousands dots are stripped first, so "1.234,56" is validated and saved as "1234,56".
        TextBox2.Text = Replace(TextBox2.Text, ".", "")
        ' The due date is converted before any check, so an unparsable TextBox20 throws before any
        ' of the messages below appear.
        Scadenza = CDate(TextBox20.Text)
        ' Each check shows one message and stops at the first missing value; the document number
        ' needs at least four characters.
        If Len(TextBox1.Text) < 4 Then
            risposta = ""
            risposta = MsgBox("NON E' STATO INSERITO IL NUMERO DOCUMENTO " & Chr(13) & " E' OBLIGATORIO INSERIRLO ", vbOKOnly, "CONTROLLO N° DOCUMENTO")
            Exit Sub
        End If
        If TextBox9.Text = "" Then
            risposta = ""
            risposta = MsgBox("NON E' STATO INSERITO IL FORNITORE " & Chr(13) & " E' OBLIGATORIO INSERIRLO ", vbOKOnly, "CONTROLLO FORNITORE")
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            risposta = ""
            risposta = MsgBox("NON E' STATO INSERITO NESSUN IMPORTO" & Chr(13) & " E' OBLIGATORIO INSERIRLO ", vbOKOnly, "CONTROLLO IMPORTO FATTURA")
            Exit Sub
        End If
        If Len(TextBox2.Text) > 6 Then
            Lung = Len(TextBox2.Text)

        End If


        If TextBox15.Text = "" Then
            risposta = ""
            risposta = MsgBox("CODICE CONTO IMPUTAZIONE ASSENTE" & Chr(13) & " CONTROLLA DESCRIZIONE  ", vbOKOnly, "CONTROLLO DESCRIZIONE CONTO IMP.")
            Exit Sub
        End If
        If TextBox3.Text = "" Then
            risposta = ""
            risposta = MsgBox("CODICE MOVIMENTO ASSENTE" & Chr(13) & " CONTROLLA DESCRIZIONE  ", vbOKOnly, "CONTROLLO DESCRIZIONE MOVIMENTO")
            Exit Sub
        End If


        If TextBox15.Text = "074" And TextBox28.Text = "" Then
            risposta = ""
            risposta = MsgBox("CODICE RIFERIMENTO ATTIVITA' E' ASSENTE" & Chr(13) & " CONTROLLA ATTIVITA'  ", vbOKOnly, "CONTROLLO INSERIMENTO ATTIVITA'")
            Exit Sub
        End If

        importo = TextBox2.Text
        IFatt = TextBox23.Text
        RFatt = TextBox28.Text
        Documento = TextBox1.Text
        DataDocumento = CDate(TextBox21.Text)
        NomFornitore = TextBox9.Text
        CodiceGruppo = TextBox15.Text
        CodiceSpesa = TextBox3.Text
        AnnoGestSpesa = TextBox14.Text

        ' provenienza picks the write: "nuovo" inserts an unpaid entry and "moddoc" (set by
        ' MODDOC_Click) updates one. Any other value saves nothing, but the form is still cleared
        ' below.
        If provenienza = "nuovo" Then
            AssegnoPag = "-"
            Paga = "0"
            DataPagamento = "0:00:00"
            Modalita = "-"
            Call ScriviScadensario()
        End If
        If provenienza = "moddoc" Then
            If CheckBox1.Checked = True Then
                Paga = "1"
                AssegnoPag = TextBox12.Text
                DataPagamento = TextBox22.Text
                ' If none of the three options is ticked, Modalita keeps whatever value it held
                ' before.
                If Option3.Checked = True Then Modalita = "1"
                If Option4.Checked = True Then Modalita = "2"
                If Option5.Checked = True Then Modalita = "3"
            Else
                AssegnoPag = "-"
                Paga = "0"
                DataPagamento = "0:00:00"
                Modalita = "-"
            End If

            Documentom = Documento
            Call ModificaScadensario()
        End If


        ' After saving, every input is cleared and the buttons return to their idle layout before
        ' contafatture runs.
        Call inizia()
        TextBox20.Text = d.Date ' attenzione con il testo separare l'input con il Time
        TextBox21.Text = d.Date ' attenzione con il testo separare l'input con il Time

        TextBox1.Text = ""

        TextBox2.Text = ""

        TextBox3.Text = ""

        TextBox8.Text = ""

        TextBox9.Text = ""

        TextBox10.Text = ""

        TextBox12.Text = ""

        TextBox15.Text = ""

        TextBox23.Text = ""
        TextBox25.Text = ""
        TextBox26.Text = ""
        TextBox27.Text = ""
        TextBox28.Text = ""
        TextBox16.Text = ""


        ComboBox2.Text = ""

        ComboBox4.Text = ""

        ComboBox1.Text = ""

        TextBox28.Text = ""

        Label17.Text = ""
        ModiFR.Visible = False
        ModiGM.Visible = False
        ModiDS.Visible = False
        Spunta.Visible = True
        schermo.Visible = True
        Ferma.Visible = True
        Porta.Visible = True
        scrivi.Visible = True
        Call contafatture()

    End Sub

    Private Sub Ferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ferma.Click

        ' Leaves edit or insert mode; provenienza "STOP" means a later disco_Click writes nothing.
        DatiPag.Visible = False
        Porta.Visible = True
        Spunta.Visible = True
        schermo.Visible = True
        Ferma.Visible = False


        scrivi.Visible = True
        Cerca.Visible = True
        TextBox1.Text = ""
        TextBox2.Text = ""
        ComboBox1.Text = ""
        Cerca.Visible = False
        ModiFR.Visible = False
        ModiGM.Visible = False
        ModiDS.Visible = False
        provenienza = "STOP"
        azzertext()
    End Sub

    Private Sub Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modifica.Click
        MODDOC_Click(sender, e)
    End Sub

    Private Sub Command72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command72.Click
        MANUALE.Show()
        MANUALE.Top = 0
        MANUALE.Istr_Contabilità()
    End Sub

    Private Sub SalvaPag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaPag.Click

        ' A value of 0 in TextBox17 (Val of a blank also gives 0) pays one entry, and any positive
        ' value pays several. A negative value calls neither, but the boxes are still reset.
        If Val(TextBox17.Text) = 0 Then Call PagaSingola()
        If Val(TextBox17.Text) > 0 Then Call PagaDiverse()

        Call azzertext()

    End Sub

    Private Sub StopPag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopPag.Click

        ' Returns the form to browse mode: inputs are disabled, the dates are reset, TextBox6 goes
        ' back to 0 and TextBox19 to "0,00".
        Call inizia()
        Porta.Visible = True
        DatiPag.Visible = False
        scrivi.Visible = True
        schermo.Visible = True
        MODDOC.Visible = True
        TextBox1.Enabled = False
        TextBox2.Enabled = False
        ComboBox1.Enabled = False
        Cerca.Visible = False
        scorre.Visible = False
        Bonifico.Visible = False
        CheckBox1.Checked = False
        TextBox20.Text = d.Date ' attenzione con il testo separare l'input con il Time
        TextBox21.Text = d.Date ' attenzione con il testo separare l'input con il Time
        TextBox22.Text = d.Date ' attenzione con il testo separare l'input con il Time
        ComboBox2.Text = ""

        TextBox3.Text = ""


        TextBox1.Text = ""

        TextBox2.Text = ""

        ComboBox1.Text = ""

        TextBox6.Text = 0

        TextBox19.Text = "0,00"

    End Sub

    Private Sub indietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles indietro.Click
        ' Walks back from the position before TextBox6 toward 0. Documento, TextBox1 and Paga do
        ' not change inside the loop, so the test either stops on the first pass or never does.
        ' With TextBox6 at 5, provenienza "moddoc", a matching number and Paga "1", TextBox6
        ' becomes 4; otherwise the loop runs down to 0 and the form returns to search.
        NSC = TextBox5.Text
        ini = Val(TextBox6.Text) - 1
        For i As Object = ini To 0 Step -1


            ' i is an Object, so this is a late-bound comparison in which "0" matches the numeric
            ' zero; with TextBox6 at 1, the loop lands here at once.
            If i = "0" Then
                scorre.Visible = False
                Cerca.Visible = True
                TextBox6.Text = i

                ComboBox1.Text = ""
                TextBox2.Text = ""
                TextBox1.Text = ""
                TextBox21.Text = d.Date ' attenzione con il testo separare l'input con il Time
                TextBox20.Text = d.Date ' attenzione con il testo separare l'input con il Time
                TextBox22.Text = d.Date ' attenzione con il testo separare l'input con il Time
                Exit Sub
            End If

            ' NSC comes from TextBox5; the forward button reappears once the position is below it.
            If i < NSC Then avanti.Visible = True

            If provenienza = "insepag" Then
                If Documento = TextBox1.Text And Paga = "0" Then
                    TextBox6.Text = i
                    Exit For
                End If
            End If
            If provenienza = "moddoc" Then
                If Documento = TextBox1.Text And Paga = "1" Then
                    TextBox6.Text = i
                    Exit For
                End If
            End If

            TextBox6.Text = i
        Next i
        Cerca.Visible = False
    End Sub

    Private Sub MODDOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MODDOC.Click
        ' "moddoc" makes disco_Click update rather than insert, and makes indietro_Click look for
        ' paid entries.
        provenienza = "moddoc"
        DatiPag.Visible = False
        LabPag.Visible = False
        cancella.Visible = False
        Cestino.Visible = False
        salva.Visible = False
        SalvaPag.Visible = False
        Label7.Visible = False
        StopPag.Visible = False
        Ferma.Visible = True
        scrivi.Visible = False
        schermo.Visible = False
        Porta.Visible = False
        Spunta.Visible = False
        disco.Visible = True
        Cerca.Visible = True

        TextBox1.Enabled = True
        TextBox2.Enabled = True
        ComboBox1.Enabled = True
        Cerca.Visible = True
        disco.Visible = True

        ModiFR.Visible = True
        ModiGM.Visible = True
        ModiDS.Visible = True
        FattInsol.Visible = False
        DatiPag.Visible = True
        Modifica.Visible = False
        TextBox22.Visible = True
        DateTimePicker1.Enabled = True
        DateTimePicker2.Enabled = True
    End Sub


End Class
