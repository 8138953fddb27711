' Handles the payment side of a supplier-invoice due-date form. Button handlers switch the form
' between browsing, new-document and payment-entry modes by toggling controls and setting the
' shared provenienza flag. PagaSingola and PagaDiverse validate the payment choices and map the
' selected option to a mode code. They then pass values through module-level variables to the
' journal (scrivi_primanota), the invoice payment record and, for non-cash modes, the bank account
' as a negative amount. pagabonifico adds a separate journal entry for a transfer fee, and after
' posting inizia plus a block of resets return the form to browsing.
Imports System.Drawing.Printing
Imports System.Data.OleDb

Imports System.Drawing.Text
Imports System.Object
Partial Public Class Scadenzario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the code and description boxes so a new value is picked from ComboBox4, which starts
    ''' out showing the NotaPre value.
    ''' </summary>
    Private Sub ModiDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModiDS.Click
        TextBox3.Text = ""
        TextBox10.Text = ""
        ComboBox4.Text = NotaPre
        ComboBox4.Visible = True
        ComboBox4.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears the supplier name and shows the supplier combo so another supplier can be picked.
    ''' </summary>
    Private Sub ModiFR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModiFR.Click
        TextBox9.Text = ""
        ComboBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Clears group code and description and reopens ComboBox2 preset to DescGrupMov.
    ''' </summary>
    Private Sub ModiGM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModiGM.Click
        TextBox15.Text = ""
        TextBox16.Text = ""
        ComboBox2.Text = DescGrupMov
        ComboBox2.Visible = True
        ComboBox2.Enabled = True
    End Sub

    Private Sub Pdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pdf.Click
        scrivi.Visible = False
        provenienza = "SCADENZARIO"
        vedi_pdf()
    End Sub

    ''' <summary>
    ''' Switches to the Paginiz form; this form is only hidden, so its state stays loaded.
    ''' </summary>
    Private Sub Porta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Porta.Click
        Paginiz.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Pays several invoices at once: one journal entry and one bank movement for the total, then
    ''' one payment record and one list entry per invoice in ListBox2.
    ''' </summary>
    Public Sub PagaDiverse()
        Dim rispo
        Dim mod1
        Dim elen
        mod1 = ""
        Dim x
        rispo = TextBox1.Text
        If rispo = "" Then
            MsgBox("NESSUN DOCUMENTO SELEZIONATO")
            Exit Sub
        End If

        If CheckBox1.Checked = False Then
            MsgBox("NESSUN PAGAMENTO INSERITO")
            Exit Sub
        End If
        ' Option order maps to mode codes: Option3 gives 1 (cash), Option4 gives 2 (cheque),
        ' Option5 gives 3 (transfer), Option1 gives 4 (card); mod1 becomes the journal document
        ' type.
        modalpag = ""
        If Option3.Checked = True Then
            modalpag = "1"
            mod1 = "Contanti"
        End If
        If Option4.Checked = True Then
            modalpag = "2"
            mod1 = "Assegno"
        End If
        If Option5.Checked = True Then
            modalpag = "3"
            mod1 = "Bonifico"
        End If
        If Option1.Checked = True Then
            modalpag = "4"
            mod1 = "Carta Credito"
        End If

        If modalpag = "" Then
            MsgBox("NESSUNA MODALITA' DI PAGAMENTO INSERITO")
            Exit Sub
        End If
        If modalpag = "2" And TextBox12.Text = "" Then
            MsgBox("NUMERO ASSEGNO NON INSERITO")
            Exit Sub
        End If
        ' The fee is checked as the literal text "0,00", so a fee typed as "0" or left empty
        ' passes; PagaSingola asks instead of refusing.
        If modalpag = "3" And TextBox19.Text = "0,00" Then
            MsgBox("INSERIRE COSTO BONIFICO")
            Exit Sub
        End If

        ' Journal values are taken before the loop, so they describe the whole amount in TextBox2,
        ' with a description joining TextBox18 and the first selected document number.
        ninser = TextBox8.Text
        CodSocMov = "0000"
        Movim = TextBox3.Text
        ImMov = TextBox2.Text
        MotMov = TextBox10.Text
        DaMov = TextBox22.Text
        docMov = mod1
        TipMov = TextBox26.Text
        NumAss = TextBox12.Text
        If NumAss = "" Then
            NumAss = "-"
        End If
        AnnoGest = TextBox14.Text
        CodGrup = TextBox15.Text
        DescrizDoc = TextBox18.Text & "-" & TextBox1.Text
        NRicevStra = "-"
        Azione = "FATTURE"
        scrivi_primanota()
        ' Card, cheque and transfer also move the bank account; cash only reaches the journal.
        If Option1.Checked = True Or Option4.Checked = True Or Option5.Checked = True Then
            DaMovCont = TextBox22.Text
            MovimCont = TextBox3.Text
            NumAssCont = TextBox12.Text
            If NumAssCont = "" Then
                NumAssCont = "-"
            End If
            AnnoGestCont = TextBox14.Text
            ' Thousands dots are stripped before the text is used as a number and negated, e.g.
            ' "1.234,56" becomes "1234,56", then -1234,56, shown again as "-1.234,56" under a
            ' comma-decimal culture.
            ImMovCont = Replace(TextBox2.Text, ".", "")
            ImMovCont = ImMovCont * -1
            cifra = ImMovCont
            ImMovCont = Format(cifra, "##,##0.00")
            ScriviContoCorrente()
        End If
        ' Both branches take nf from Rigal2; when TextBox17 is not positive, nf keeps whatever
        ' value it already had.
        If Val(TextBox17.Text) > 0 And Val(Rigal2) > 0 Then
            nf = Val(Rigal2)
        ElseIf Val(TextBox17.Text) > 0 And Val(Rigal2) = 0 Then
            nf = Val(Rigal2)
        End If
        For x = 1 To nf

            ' Each list item is split on "*" and its trimmed first field is the document number;
            ' the fields read below are read only after cercadocumento runs for that number.
            MioDato = ListBox2.Items(x - 1)
            elem = Split(MioDato, "*")
            NumElem = UBound(elem)
            TextBox1.Text = Trim(elem(0))
            cercadocumento()
            ninser = TextBox8.Text

            If modalpag = "2" Then 'ASSEGNO
                AssegnoPag = TextBox12.Text
            Else
                AssegnoPag = "-"
                ' For non-cheque payments the cheque group's caption becomes "-".
                assegno.Text = AssegnoPag
            End If

            Paga = "1"
            DataPagamento = TextBox22.Text
            Modalita = modalpag
            Scadenza = TextBox20.Text
            Documento = TextBox1.Text
            DataDocumento = TextBox21.Text
            DataDocumento = DataDocumentom
            NomFornitor = TextBox9.Text
            CodiceGruppo = TextBox15.Text
            CodiceSpesa = TextBox3.Text
            AnnoGestSpesa = TextBox14.Text

            InserisciPagamentoFatture()

            ' These values feed ScriviElencoFattureDiverse: payment date, document number, due
            ' date, supplier code and mode code.
            DPF = TextBox22.Text
            NFP = TextBox1.Text
            DFT = TextBox20.Text
            CDF = CodFornitore
            MPF = modalpag
            ScriviElencoFattureDiverse()

        Next

        ' The transfer fee is posted once, after all invoices, as its own journal entry.
        If modalpag = "3" And TextBox19.Text <> "0,00" Then
            pagabonifico()
        End If
        ' Resets controls to browsing mode and puts today's date back into the three date boxes.
        inizia()
        ListBox2.Items.Clear()
        ListBox2.Visible = False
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
        TextBox20.Text = d.Date
        TextBox21.Text = d.Date
        TextBox22.Text = d.Date
        ComboBox2.Text = ""
        TextBox3.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        ComboBox1.Text = ""
        TextBox6.Text = 0
        TextBox19.Text = "0,00"
    End Sub

    ''' <summary>
    ''' Pays the single document in TextBox1, posting the payment record before its journal entry.
    ''' </summary>
    Public Sub PagaSingola()
        Dim rispo
        Dim mod1
        mod1 = ""
        Dim elen
        rispo = TextBox1.Text
        If rispo = "" Then
            MsgBox("NESSUN DOCUMENTO SELEZIONATO")
            Exit Sub
        End If

        If CheckBox1.Checked = False Then
            MsgBox("NESSUN PAGAMENTO INSERITO")
            Exit Sub
        End If
        modalpag = ""
        ' Payment record and journal entry are written only when the form was opened through
        ' Spunta (provenienza "insepag").
        If provenienza = "insepag" Then
            If Option3.Checked = True Then
                modalpag = "1"
                mod1 = "Contanti"
            End If
            If Option4.Checked = True Then
                modalpag = "2"
                mod1 = "Assegno"
            End If
            If Option5.Checked = True Then
                modalpag = "3"
                mod1 = "Bonifico"
            End If
            If Option1.Checked = True Then
                modalpag = "4"
                mod1 = "Carta Credito"
            End If
            If modalpag = "" Then
                MsgBox("NESSUNA MODALITA' DI PAGAMENTO INSERITO")
                Exit Sub
            End If

            If modalpag = "2" And TextBox12.Text = "" Then
                MsgBox("NUMERO ASSEGNO NON INSERITO")
                Exit Sub
            End If

            If modalpag = "3" And TextBox19.Text = "0,00" Then
                ' Yes aborts so a fee can be entered; No goes on and posts no fee.
                risposta = MsgBox("INSERIRE COSTO BONIFICO ? SI o NO", vbYesNo)
                If risposta = MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            ninser = TextBox8.Text
            If modalpag = "2" Then 'ASSEGNO
                AssegnoPag = TextBox12.Text
            Else
                AssegnoPag = "-"
                assegno.Text = AssegnoPag
            End If

            Paga = "1"
            DataPagamento = TextBox22.Text
            Modalita = modalpag
            Scadenza = TextBox20.Text
            Documento = TextBox1.Text
            DataDocumento = TextBox21.Text
            NomFornitor = TextBox9.Text
            importo = TextBox2.Text
            ' Normalizes the amount text before it is posted. Longer than 6 characters drops
            ' thousands dots ("1.234,56" becomes "1234,56"). Up to 6 characters turns a dot into
            ' a comma ("12.50" becomes "12,50", "123.45" becomes "123,45").
            If Len(importo) > 6 Then
                importo = Replace(importo, ".", "")
            End If
            If Len(importo) <= 6 Then
                importo = Replace(importo, ".", ",")
            End If
            CodiceGruppo = TextBox15.Text
            ' Unlike PagaDiverse, the spending code carries the movement type after a slash, e.g.
            ' code "0012" with type "U" gives "0012/U".
            CodiceSpesa = TextBox3.Text & "/" & TextBox26.Text
            AnnoGestSpesa = TextBox14.Text

            InserisciPagamentoFatture()


            CodSocMov = "0000"
            Movim = TextBox3.Text
            ImMov = importo
            MotMov = TextBox10.Text
            DaMov = TextBox22.Text
            docMov = mod1
            TipMov = TextBox26.Text
            NumAss = AssegnoPag
            AnnoGest = TextBox14.Text
            CodGrup = TextBox15.Text
            DescrizDoc = TextBox1.Text
            ' Only group "074" takes a receipt number from TextBox28; every other group records
            ' "-".
            If CodiceGruppo = "074" Then
                NRicevStra = TextBox28.Text
            Else
                NRicevStra = "-"
            End If
            OperatoreMov = Paginiz.Label90.Text
            Azione = "FATTURE"

            scrivi_primanota()

        End If
        ' This block sits outside the "insepag" test and uses importo and AssegnoPag set inside
        ' it.
        If Option1.Checked = True Or Option4.Checked = True Or Option5.Checked = True Then
            DaMovCont = TextBox22.Text
            MovimCont = TextBox3.Text
            ImMovCont = TextBox2.Text
            NumAssCont = AssegnoPag
            AnnoGestCont = TextBox14.Text
            ImMovCont = importo
            ' The normalized amount is negated and reformatted with thousands separators, so the
            ' bank movement goes out as a debit.
            ImMovCont = ImMovCont * -1
            cifra = ImMovCont
            ImMovCont = Format(cifra, "##,##0.00")
            ScriviContoCorrente()
        End If
        ' With a fee still "0,00" after the user answered No above, no fee entry is written.
        If modalpag = "3" And TextBox19.Text <> "0,00" Then
            pagabonifico()
        End If

        scorre.Visible = False
        Cerca.Visible = True
        inizia()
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
        TextBox20.Text = d.Date
        TextBox21.Text = d.Date
        TextBox22.Text = d.Date
        ComboBox2.Text = ""
        TextBox3.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        ComboBox1.Text = ""
        TextBox6.Text = 0
        TextBox19.Text = "0,00"
    End Sub

    ''' <summary>
    ''' Posts a transfer fee from TextBox19 as journal movement "0043" in group "001", and as a bank
    ''' debit when cheque or transfer is checked.
    ''' </summary>
    Public Sub pagabonifico()

        CodSocMov = "0000"
        Movim = "0043"
        ' Same normalization as importo in PagaSingola, written into TextBox2, so TextBox2 holds
        ' the fee, not the invoice amount, after this call.
        If Len(TextBox19.Text) > 6 Then
            TextBox2.Text = Replace(TextBox19.Text, ".", "")
        End If
        If Len(TextBox19.Text) <= 6 Then
            TextBox2.Text = Replace(TextBox19.Text, ".", ",")
        End If
        ImMov = TextBox2.Text
        MotMov = "Bonifici"
        DaMov = TextBox22.Text
        docMov = "Bonifico"
        TipMov = TextBox26.Text
        NumAss = "-"
        AnnoGest = TextBox14.Text
        ' When the management year in TextBox14 is earlier than the year of the payment date, the
        ' movement code becomes "A043".
        If AnnoGest < Year(DaMov) Then
            Movim = "A043"
        End If
        CodGrup = "001"
        DescrizDoc = TextBox1.Text
        NRicevStra = "-"
        OperatoreMov = Paginiz.Label90.Text
        Azione = "FATTURE"
        scrivi_primanota()
        If Option4.Checked = True Or Option5.Checked = True Then
            DaMovCont = TextBox22.Text
            MovimCont = Movim
            ImMovCont = ImMov
            NumAssCont = "-"
            AnnoGestCont = TextBox14.Text
            ImMovCont = ImMovCont * -1
            cifra = ImMovCont
            ImMovCont = Format(cifra, "##,##0.00")
            ScriviContoCorrente()
        End If
    End Sub


    ''' <summary>
    ''' Walks the first Val(TextBox17) items of ListBox2, splitting on "-"; each pass overwrites
    ''' TextBox1, so it ends with the first field of the last item read.
    ''' </summary>
    Public Sub trovafatt()
        nf = Val(TextBox17.Text)
        For X = 1 To nf

            MioDato = ListBox2.Items(X - 1)
            elem = Split(MioDato, "-")
            NumElem = UBound(elem)
            TextBox1.Text = elem(0)
        Next
    End Sub

    ''' <summary>
    ''' Puts the form into new-document mode: clears and enables inputs, swaps description text
    ''' boxes for their combos and hides navigation buttons.
    ''' </summary>
    Private Sub scrivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scrivi.Click
        provenienza = "nuovo"
        azzertext()
        abilita()
        ' The next insertion number is one past TextBox5, e.g. "41" gives 42.
        TextBox8.Text = Val(TextBox5.Text) + 1
        Spunta.Visible = False
        schermo.Visible = False
        Ferma.Visible = True
        disco.Visible = True
        Porta.Visible = False
        MODDOC.Visible = False
        Cerca.Visible = False
        TextBox1.Enabled = True
        ComboBox1.Enabled = True
        ComboBox1.Visible = True
        TextBox9.Visible = False
        ComboBox2.Enabled = True
        ComboBox2.Visible = True
        TextBox16.Visible = False
        ComboBox4.Enabled = True
        ComboBox4.Visible = True
        TextBox10.Visible = False
        FattInsol.Visible = False
        carica_combo_fornitori()
    End Sub

    ''' <summary>
    ''' Puts the form into payment-entry mode with cash preselected; PagaSingola checks the
    ''' "insepag" flag set here before posting.
    ''' </summary>
    Private Sub Spunta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spunta.Click
        provenienza = "insepag"
        Option3.Checked = True
        DatiPag.Visible = True
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        ComboBox4.Visible = False

        LabPag.Visible = True
        Modifica.Visible = True
        cancella.Visible = True
        Cestino.Visible = True
        salva.Visible = True
        SalvaPag.Visible = True
        Label7.Visible = True
        StopPag.Visible = True

        scrivi.Visible = False
        schermo.Visible = False
        Porta.Visible = False
        MODDOC.Visible = False
        Cerca.Visible = True
        TextBox1.Enabled = True
        ComboBox1.Enabled = True
        Cerca.Visible = True
        disco.Visible = False
        FattInsol.Visible = False
        TextBox23.Visible = False
        TextBox25.Visible = False
    End Sub
End Class
