' Partial form class for a register of payable documents and their due dates, reading and writing
' an OLE DB database through the shared connection Connessione, which each lookup opens and closes
' itself. Validated handlers normalise what the user typed (document number, amounts, codes), then
' call lookup helpers that exchange data only through class-level variables: the caller sets
' CodiceGruppo or nnota first, and the helper leaves its results in fields such as DescGrupMov or
' NotaPre. The variable provenienza records the current mode and chooses branches here and in
' vedi_pdf. The payment option handlers keep Option1, Option3, Option4 and Option5 exclusive and
' switch the assegno and Bonifico panels.
Imports System.Data.OleDb
Partial Public Class Scadenzario
    Inherits System.Windows.Forms.Form

    Private Sub TextBox1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Validated
        ' ange becomes the last two characters of TextBox14; for "2023" that is Mid(s, 3, 2) =
        ' "23". TextBox14 needs at least two characters, because a start position below 1 makes
        ' Mid throw.
        Lung = Len(TextBox14.Text)
        ange = Mid(TextBox14.Text, Lung - 1, 2)

        Lung = Len(TextBox1.Text)
        ' The suffix is added only once: "123.23" (Lung 6, Mid(s, 4, 3) = ".23") is kept, while
        ' "12/A" becomes "12/A.23". The Lung > 2 guard keeps the Mid start position at 1 or more.
        If Lung > 2 AndAlso Mid(TextBox1.Text, Lung - 2, 3) = "." & ange Then
            Docum = TextBox1.Text
        Else
            Docum = TextBox1.Text & "." & ange
            TextBox1.Text = Docum
        End If

        ' In "moddoc" mode no duplicate check is made.
        If provenienza = "moddoc" Then

        Else
            If provenienza = "nuovo" Then

                ' The save control disco appears only once the document number, the supplier combo
                ' and the amount are all filled.
                If TextBox1.Text <> "" And ComboBox1.Text <> "" And TextBox2.Text <> "" Then
                    disco.Visible = True
                End If
            End If

            Dim decisione As Object
            decisione = "NO"

            Dim Comm0 As New OleDbCommand("SELECT * From scadenzario Where scadenzario.NumeroDocumento=?")
            Comm0.Parameters.AddWithValue("?", CStr(Docum))
            Connessione.Open()
            Comm0.Connection = Connessione
            rst1 = Comm0.ExecuteReader

            ' Each matching row overwrites the shared variables and the form fields, so with
            ' several rows the last one read wins.
            While rst1.Read

                Scadenza = rst1.Item("DataScadenza")
                Documento = rst1.Item("NumeroDocumento")
                DataDocumento = rst1.Item("Datafattura")
                NomFornitor = rst1.Item("NomeFornitore")
                importo = rst1.Item("ImportoFattura")
                IFatt = rst1.Item("IvaFatt")
                RFatt = rst1.Item("RifFatt")
                AssegnoPag = rst1.Item("NumeroAssegno")
                Paga = rst1.Item("Pagato")
                ' An unpaid row gets the fixed placeholder "0:00:00" instead of its stored payment
                ' date.
                If Paga = "0" Then
                    DataPagamento = "0:00:00"
                Else
                    DataPagamento = rst1.Item("DataPagamento")
                End If
                Modalita = rst1.Item("ModoPagamento")
                CodiceGruppo = rst1.Item("GruppoSpesa")
                CodiceSpesa = rst1.Item("NotaSpesa")
                AnnoGestSpesa = rst1.Item("AnnoSpesa")


                TextBox20.Text = Scadenza
                TextBox1.Text = Documento
                TextBox9.Text = NomFornitor
                ComboBox1.Visible = False
                TextBox9.Visible = True
                TextBox15.Text = CodiceGruppo
                TextBox3.Text = CodiceSpesa

                TextBox2.Text = importo
                TextBox14.Text = AnnoGestSpesa
                TextBox21.Text = DataDocumento
                decisione = "SI"

                ' FieldCount is the number of columns in the row, not a count of matches.
                TextBox6.Text = rst1.FieldCount
            End While

            Connessione.Close()

            ' decisione turns "SI" only if the reader returned at least one row.
            If decisione = "SI" Then
                risposta = MsgBox("Il numero documento inserito " & vbCr & "E' già presente -- Lo vuoi modificare ? ", MsgBoxStyle.YesNo)

                ' Answering No clears the form instead of switching to edit mode.
                If risposta = MsgBoxResult.No Then

                    provenienza = "NUMERODOC"
                    azzertext()
                Else


                    ' In edit mode the group and note codes loaded from the row are resolved to
                    ' descriptions, and read-only text boxes replace the combos.
                    trova_gruppomov()
                    TextBox16.Text = DescGrupMov
                    ComboBox2.Visible = False
                    TextBox16.Visible = True

                    ' tova_notaspesa reads nnota, so it must be set before the call.
                    nnota = CodiceSpesa
                    tova_notaspesa()

                    TextBox10.Text = NotaPre
                    ComboBox4.Visible = False
                    TextBox10.Visible = True

                    ' Documentom and DataDocumentom keep the number and date as loaded, separate
                    ' from whatever the user later types.
                    Documentom = Documento
                    DataDocumentom = DataDocumento
                    MODDOC.Visible = True

                End If
            End If

        End If
    End Sub

    Private Sub TextBox12_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.Validated

        ' The cheque number is checked only while Option4 is selected.
        If Option4.Checked = True Then
            NumAss = TextBox12.Text

            If NumAss = "" Or NumAss = "-" Then
                MsgBox("IL NUMERO ASSEGNO E' OBLIGATORIO")
                Exit Sub
            End If
            NumeAss = NumAss
            ' Block and account fields are filled from NumBloc and NumCC, which must already hold
            ' values.
            TextBox11.Text = NumBloc
            TextBox13.Text = NumCC
            ' confrontaassegno runs only when the entered number does not exceed UltimoAssegno,
            ' for example last 120 and entered 118.
            If Val(UltimoAssegno) >= NumAss Then
                confrontaassegno()
            End If

        End If

    End Sub

    Private Sub TextBox19_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox19.Validated
        cifra = TextBox19.Text
        ' The "##,##0.00" pattern adds group separators and exactly two decimals, using the
        ' current culture's symbols.
        TextBox19.Text = Format(cifra, "##,##0.00")
    End Sub

    Private Sub TextBox2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Validated
        cifra = "0"
        Dim IP As Object
        If Len(TextBox2.Text) > 6 Then
            Lung = Len(TextBox2.Text)

            ' For input longer than six characters, a "." or "," seventh from the end is treated
            ' as a thousands separator and dropped: "1.234,56" gives imp1 "1" and imp2 "234,56",
            ' so "1234,56". "1234,56" has a digit there and comes out unchanged.
            If Mid(TextBox2.Text, Lung - 6, 1) = "." Or Mid(TextBox2.Text, Lung - 6, 1) = "," Then
                imp1 = Mid(TextBox2.Text, 1, Lung - 7)
            Else
                imp1 = Mid(TextBox2.Text, 1, Lung - 6)
            End If
            imp2 = Mid(TextBox2.Text, Lung - 5, 6)
            TextBox2.Text = imp1 & imp2
            IP = Lung

        Else
            ' Short input takes a dot as the decimal mark: "12.5" becomes "12,5" before
            ' formatting.
            TextBox2.Text = Replace(TextBox2.Text, ".", ",")
            cifra = TextBox2.Text
            TextBox2.Text = Format(cifra, "##,##0.00")

        End If
        ' For a new document the save control follows whether both the number and the amount are
        ' present, and the amount is formatted again.
        If provenienza = "nuovo" Then

            If TextBox1.Text <> "" And TextBox2.Text <> "" Then
                disco.Visible = True
            End If

            If TextBox1.Text = "" Or TextBox2.Text = "" Then
                disco.Visible = False
            End If
            Dim ii As String

            ii = TextBox2.Text
            cifra = ii
            TextBox2.Text = Format(cifra, "##,##0.00")
        End If
        ' A dot in fourth position marks a thousands separator, so all dots are removed:
        ' "123.456,00" becomes "123456,00".
        If Mid(TextBox2.Text, 4, 1) = "." Then
            TextBox2.Text = Replace(TextBox2.Text, ".", "")
        End If
        ' When the integer part has more than five digits, the characters from position Lung-3
        ' onward are divided by 100 and formatted again.
        Dim i1 As String = Int(TextBox2.Text).ToString()
        If Len(i1) > 5 Then
            Lung = Len(TextBox2.Text)
            TextBox2.Text = Mid(TextBox2.Text, Lung - 3) / 100
            Dim ii As String

            ii = TextBox2.Text
            cifra = ii
            TextBox2.Text = Format(cifra, "##,##0.00")

        End If

        ' Spunta is enabled after every amount validation, whatever the mode.
        Spunta.Enabled = True

    End Sub

    Sub vedi_pdf()
        Dim fullpath As Object = Nothing
        Dim La As Object

        If provenienza = "SCADENZARIO" Then
            ' In SCADENZARIO mode the PDF name is the document number with "/" and "." turned into
            ' "-": "12/A.23" opens Cartelpdf & "12-A-23.pdf".
            La = Trim(TextBox1.Text)
            La = Replace(La, "/", "-")
            La = Replace(La, ".", "-")
            fullpath = Cartelpdf & La & ".pdf"
        End If
        ' If provenienza is neither value, fullpath stays Nothing and the shell reports no such file.
        If provenienza = "DOCUMENTI" Then
            fullpath = Paginiz.TextBox8.Text
        End If


        ' ShellExecute opens the file with whatever program the system has registered for it.
        CreateObject("Shell.Application").ShellExecute(fullpath)
    End Sub

    Private Sub schermo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles schermo.Click
        ' The year and the row counter are set before inizializza runs and the list form is shown;
        ' this form is only hidden, so its state remains.
        provenienza = "scadenzario"
        pulisci()
        VisuScadenzario.TextBox6.Text = TextBox14.Text
        ANNOCORR = VisuScadenzario.TextBox6.Text
        Rigal2 = 0
        VisuScadenzario.inizializza()

        VisuScadenzario.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Reads CodiceGruppo and writes CodGrupMov and DescGrupMov. With no matching row, both keep
    ''' their previous values.
    ''' </summary>
    Sub trova_gruppomov()
        Dim Comm0 As New OleDbCommand("SELECT * From GruppoMov Where GruppoMov.CodiceGruppo=?")
        Comm0.Parameters.AddWithValue("?", CodiceGruppo)

        Connessione.Open()
        Comm0.Connection = Connessione
        rst = Comm0.ExecuteReader

        While rst.Read
            CodGrupMov = rst.Item("CodiceGruppo")
            DescGrupMov = rst.Item("DescrizioneGruppo")

        End While

        Connessione.Close()

    End Sub

    ''' <summary>
    ''' Reads the trimmed nnota and fills NumePre, NotaPre, VoceCosti and TipoPre from the last
    ''' matching row. With no match, they keep their earlier values.
    ''' </summary>
    Sub tova_notaspesa()
        Dim Comm0 As New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
        Comm0.Parameters.AddWithValue("?", Trim(nnota))

        Connessione.Open()
        Comm0.Connection = Connessione
        rst = Comm0.ExecuteReader

        While rst.Read
            NumePre = rst.Item("CodicePrest")
            NotaPre = rst.Item("Notaprest")
            VoceCosti = rst.Item("VoceCostoPrest")
            TipoPre = rst.Item("Movimento")
        End While

        Connessione.Close()

    End Sub

    ''' <summary>
    ''' Looks the supplier up by the trimmed NomFornitor and shows its code in TextBox18. With no
    ''' match, the box is left as it was.
    ''' </summary>
    Sub trovafornitore()
        Dim Comm0 As New OleDbCommand("SELECT * From Fornitori Where Fornitori.NomeFornitore=?")
        Comm0.Parameters.AddWithValue("?", Trim(NomFornitor))

        Connessione.Open()
        Comm0.Connection = Connessione
        rst = Comm0.ExecuteReader

        While rst.Read
            NomFornitor = rst.Item("NomeFornitore")
            CodFornitore = rst.Item("CodiceFornitore")
            TextBox18.Text = CodFornitore
        End While

        Connessione.Close()

    End Sub
    ''' <summary>
    ''' TextBox8 gets the 1-based position of the first row whose number equals TextBox1, in the
    ''' order the reader returns rows, or 0 if none matches. A match on the third row read gives 3.
    ''' </summary>
    Sub contarecordestratto()
        Dim Comm0 As New OleDbCommand("SELECT * From scadenzario")
        Dim x As Integer = 0
        rz = 0

        Connessione.Open()
        Comm0.Connection = Connessione
        rst = Comm0.ExecuteReader

        While rst.Read
            Documento = rst.Item("NumeroDocumento")
            rz = rz + 1

            If Documento = TextBox1.Text Then
                x = rz
                Exit While
            End If
        End While
        TextBox8.Text = x
        Connessione.Close()

    End Sub
    ''' <summary>
    ''' Locks the identifying fields and date pickers, including the total in TextBox2.
    ''' </summary>
    Sub disabilita()
        TextBox1.Enabled = False
        TextBox21.Enabled = False
        TextBox20.Enabled = False
        TextBox2.Enabled = False
        TextBox15.Enabled = False
        TextBox3.Enabled = False
        ComboBox1.Enabled = False
        ComboBox2.Enabled = False
        ComboBox4.Enabled = False
        DateTimePicker1.Enabled = False
        DateTimePicker2.Enabled = False
    End Sub
    ''' <summary>
    ''' TextBox2 is not unlocked here. Instead TextBox23 and TextBox25 are shown, and their handlers
    ''' write the total into TextBox2.
    ''' </summary>
    Sub abilita()
        TextBox1.Enabled = True
        TextBox21.Enabled = True
        TextBox20.Enabled = True
        TextBox15.Enabled = True
        TextBox3.Enabled = True
        ComboBox1.Enabled = True
        ComboBox2.Enabled = True
        ComboBox4.Enabled = True
        DateTimePicker1.Enabled = True
        DateTimePicker2.Enabled = True
        TextBox23.Visible = True
        TextBox25.Visible = True

    End Sub

    Private Sub TextBox3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Validated
        nnota = TextBox3.Text
        ' The lookup runs only for a code of exactly four characters; anything else leaves the
        ' description fields untouched.
        If Len(nnota) <> 4 Then
            Exit Sub
        End If

        tova_notaspesa()
        ' The typed code is replaced by the stored one, and the record's Movimento value is passed
        ' as CodCas to TrovaVoceRendCassa, whose CodCas and DesCas are then shown.
        TextBox3.Text = NumePre
        TextBox10.Text = NotaPre
        TextBox10.Visible = True
        ComboBox4.Visible = False
        CodCas = TipoPre
        TrovaVoceRendCassa()
        TextBox26.Text = CodCas
        TextBox27.Text = DesCas
    End Sub

    Private Sub TextBox15_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.Validated
        CodiceGruppo = TextBox15.Text
        ' Only a three-character group code triggers the lookup.
        If Len(CodiceGruppo) <> 3 Then
            Exit Sub
        End If

        trova_gruppomov()
        TextBox15.Text = CodGrupMov
        TextBox16.Text = DescGrupMov
        TextBox16.Visible = True
        ComboBox2.Visible = False
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
        ' GroupBox1 shows only for group code "074", and never while Azione is "CERCA".
        If Azione = "CERCA" Then
            GroupBox1.Visible = False
        ElseIf TextBox15.Text = "074" Then
            GroupBox1.Visible = True
        Else
            GroupBox1.Visible = False
        End If

    End Sub

    Private Sub Option5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option5.Click

        ' The options are made exclusive by hand: choosing this one clears the others, hides the
        ' cheque panel and resets the amount in TextBox19 to a formatted zero.
        If Option5.Checked = True Then
            Option4.Checked = False
            Option3.Checked = False
            Option1.Checked = False
            assegno.Visible = False
            cifra = "0"
            TextBox19.Text = Format(cifra, "##,##0.00")
            Bonifico.Visible = True
        End If

    End Sub

    Private Sub Option4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option4.Click

        If Option4.Checked = True Then
            ' Choosing the cheque option clears the cheque number in TextBox12 and TextBox24, so
            ' it must be entered again.
            TextBox12.Text = ""
            TextBox24.Text = ""

            If Option4.Checked = True Then
                assegno.Visible = True
                Bonifico.Visible = False
            End If

            If Option4.Checked = False Then
                assegno.Visible = False
            End If
            TextBox19.Text = 0
            Bonifico.Visible = False
            Option1.Checked = False
            Option5.Checked = False
            Option3.Checked = False

        End If
    End Sub

    Private Sub Option3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option3.Click
        ' Clears the other options and hides both payment panels.
        If Option3.Checked = True Then
            Option4.Checked = False
            assegno.Visible = False
            Option5.Checked = False
            TextBox19.Text = 0
            Bonifico.Visible = False
            Option1.Checked = False
        End If
    End Sub

    Private Sub Option1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1.Click
        ' Same reset as Option3, with Option1 kept as the selection.
        If Option1.Checked = True Then
            Option4.Checked = False
            Option3.Checked = False
            Option5.Checked = False
            assegno.Visible = False
            TextBox19.Text = 0
            Bonifico.Visible = False

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' provenienza is set to the value vedi_pdf also tests. This form stays disabled while
        ' InsNote is open.
        provenienza = "SCADENZARIO"
        Me.Enabled = False

        InsNote.inizia()
        InsNote.Show()


    End Sub

    Private Sub TextBox25_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox25.Validated
        Lung = Len(TextBox25.Text)
        ' Up to six characters a dot is read as the decimal mark; beyond that, dots are treated as
        ' thousands separators and removed: "1.234,50" becomes "1234,50".
        If Lung <= 6 Then
            TextBox25.Text = Replace(TextBox25.Text, ".", ",")
        End If

        If Lung > 6 Then
            TextBox25.Text = Replace(TextBox25.Text, ".", "")
        End If

        ' The total in TextBox2 is TextBox25 plus TextBox23, taking TextBox23 as 0 unless it is
        ' positive: 100 and 22 give 122,00.
        If Val(TextBox25.Text) > 0 Then
            Dim cc1, cc2 As Double
            cc1 = TextBox25.Text
            If Val(TextBox23.Text) > 0 Then
                cc2 = TextBox23.Text
            Else
                cc2 = 0
            End If
            cifra = cc1 + cc2
            TextBox2.Text = Format(cifra, "##,##0.00")

            cifra = TextBox25.Text
            TextBox25.Text = Format(cifra, "##,##0.00")

        End If

    End Sub

    Private Sub TextBox23_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23.Validated
        ' A dot becomes the decimal comma only when no comma is present, so "1.234,50" keeps its
        ' dot.
        If InStr(TextBox23.Text, ",") = 0 Then TextBox23.Text = Replace(TextBox23.Text, ".", ",")
        If Val(TextBox23.Text) > 0 Then

            Dim ii As String
            Dim cc1, cc2 As Double

            ii = TextBox23.Text
            cifra = ii
            ' IFatt holds the formatted value, which is written back to TextBox23 only after the
            ' sum is done.
            IFatt = Format(cifra, "##,##0.00")
            ' Both boxes are converted directly; an empty taxable amount counts as 0.
            cc1 = "0" & TextBox25.Text
            cc2 = TextBox23.Text
            ' Same sum as the TextBox25 handler, so the total is correct whichever of the two
            ' boxes is validated last.
            cifra = cc1 + cc2
            TextBox2.Text = Format(cifra, "##,##0.00")
            TextBox23.Text = IFatt
        End If
    End Sub


    Private Sub ListBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.Click

        Label17.Text = ""
        MioDato = ""
        MioDato = ListBox3.SelectedItem
        ' The first three characters of the chosen item start the code shown in Label17 and
        ' TextBox28, for example "ABC".
        mes = Mid(MioDato, 1, 3)
        Label17.Text = mes
        TextBox28.Text = mes
    End Sub

    Private Sub ListBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.Click


        MioDato = ""
        ' A ListBox4 choice counts only after a ListBox3 choice. Each further click appends again:
        ' "ABC/1", then "ABC/1/2".
        If Label17.Text = "" Then
            Exit Sub
        End If
        MioDato = ListBox4.SelectedItem
        Attiv_X = Mid(MioDato, 1, 1)
        Label17.Text = Label17.Text & "/" & Attiv_X
        TextBox28.Text = TextBox28.Text & "/" & Attiv_X
    End Sub

    Private Sub TextBox25_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox25.TextChanged

    End Sub
End Class
