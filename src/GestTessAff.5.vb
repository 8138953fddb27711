' Event handlers for a Windows Forms form that checks payment details before recording a balance,
' checks cheque numbers against the cheque archive, normalises date and amount text boxes,
' switches the card list between two views, and counts the card blocks for a year from an OleDb
' table. Most handlers pass values through class-level variables rather than parameters: date text
' goes through datacontrll into controlladata and comes back in datacontrollata, amounts go
' through cifra, and cheque checks set and read Blocc, NumAss and UltimoAssegno. Amount boxes all
' go through LeggiImporto, so comma decimals and period decimals are both read.
Partial Public Class GestTessAff
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents assegno As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CostBonif As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' TotaleRes is zeroed first, so any early exit leaves no amount. The checks run in order: the
    ''' checkbox and a non-positive amount exit silently, then a payment mode is required, then a
    ''' cheque number for RadioButton17 or a transfer cost for RadioButton16. Only after every check
    ''' passes are RegistraPrimN and then leggiprimanota called, and the payment panel is swapped
    ''' for the cost panel.
    ''' </summary>
    Private Sub SalvaSald_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaSald.Click
        TotaleRes = 0
        If CheckBox1.Checked = True Then Exit Sub
        If Val(TextBox13.Text) <= 0 Then Exit Sub
        If RadioButton16.Checked = False And RadioButton17.Checked = False And RadioButton18.Checked = False Then
            MsgBox("Non è stato inserito nessum modo pagamento ", vbCritical + vbOKOnly, "MODO PAGAMENTO")
            Exit Sub
        End If
        If RadioButton17.Checked = True And TextBox12.Text = "" Then
            MsgBox("Non è stato inserito nessun ASSEGNO", vbCritical + vbOKOnly, "CONTROLLO ASSEGNI")
            TextBox12.Focus()
            Exit Sub
        End If
        If RadioButton16.Checked = True And TextBox25.Text = "" Then
            MsgBox("Non è stato inserito nessun importo ", vbCritical + vbOKOnly, "COSTO BONIFICO")
            TextBox25.Focus()
            Exit Sub
        End If
        TotaleRes = TextBox13.Text
        RegistraPrimN()
        leggiprimanota()
        Pagamenti.Visible = False
        CostBonif.Visible = True
        assegno.Visible = False
        Exit Sub
    End Sub

    ''' <summary>
    ''' The check runs only when the cheque payment mode is selected; an empty entry or "-" is
    ''' rejected and focus returns to the box.
    ''' </summary>
    Private Sub TextBox12_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.Validated
        If RadioButton17.Checked = True Then
            NumAss = TextBox12.Text
            If NumAss = "" Or NumAss = "-" Then
                MsgBox("IL NUMERO ASSEGNO E' OBLIGATORIO")
                TextBox12.Focus()
                Exit Sub
            Else
                NumeAss = NumAss         'Assegni
            End If
            ' "TESSERE" makes ControlloArchivioAssegni show the cheque book in TextBox24.
            provenienza = "TESSERE" : ControlloArchivioAssegni() : provenienza = Label36.Text
            ' Blocc is set by ControlloArchivioAssegni: "OK" goes on to controllamovass, and "KO"
            ' stops with a message; any other value falls through both tests.
            If Blocc = "OK" Then
                controllamovass()
            End If
            If Blocc = "KO" Then
                MsgBox("BOCCHETTO ASSEGNI NON INSERITO " & Chr(13) & " CONTROLLA NUMERO ASSEGNO ")
                Exit Sub
            End If
            ' The number is compared as a number: with UltimoAssegno "120" and an entry of "115",
            ' 120 >= 115 holds and confrontaassegno runs.
            If Val(UltimoAssegno) >= NumAss Then
                confrontaassegno()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clearing on click lets a new date be typed without first deleting the old one.
    ''' </summary>
    Private Sub TextBox22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.Click
        TextBox22.Text = ""
    End Sub

    ''' <summary>
    ''' The typed date is handed to controlladata through datacontrll, and the box then shows the
    ''' value it leaves in datacontrollata.
    ''' </summary>
    Private Sub TextBox22_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.Validated
        datacontrll = TextBox22.Text
        controlladata()
        TextBox22.Text = datacontrollata
    End Sub

    Private Sub TextBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Click
        TextBox2.Text = ""
    End Sub

    Private Sub TextBox2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Validated
        datacontrll = TextBox2.Text
        controlladata()
        TextBox2.Text = datacontrollata
    End Sub

    ''' <summary>
    ''' The two radio buttons clear each other by hand. Because clearing one raises its own
    ''' CheckedChanged with Checked False, only the newly checked button relabels and reloads the
    ''' list.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            Label55.Text = "Totali Tessere Restit."
            RadioButton1.Checked = False
            ListBox1.Items.Clear()
            leggiTessereAffiliazione()
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            Label55.Text = "Totali Tessere Prelevate"
            RadioButton2.Checked = False
            ListBox1.Items.Clear()
            leggiTessereAffiliazione()
        End If
    End Sub

    ''' <summary>
    ''' Closes the return panel and shows Button3 again in place of Button4.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Restituz.Visible = False
        Button3.Visible = True
        Button4.Visible = False
        Label40.Text = ""
    End Sub

    ''' <summary>
    ''' An empty or negative cost keeps focus in the box. Otherwise the value is reformatted with
    ''' thousands grouping and two decimals in the current culture, so 1234.5 is shown with a group
    ''' separator and ",50" or ".50".
    ''' </summary>
    Private Sub TextBox25_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox25.Validated
        If TextBox25.Text = "" Or Val(TextBox25.Text) < 0 Then
            MsgBox("il costo non può essere inferiore a ZERO", MsgBoxStyle.Information, "COSTO BONIFICO")
            TextBox25.Focus()
            Exit Sub
        End If
        cifra = LeggiImporto(TextBox25.Text)
        TextBox25.Text = Format(cifra, "##,##0.00")
    End Sub

    Private Sub Istruzione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Istruzione.Click
        MANUALE.Show()
        MANUALE.Top = 0
        MANUALE.InserimTess()
    End Sub

    ''' <summary>
    ''' The picker writes the date straight into the box; controlladata runs only when that box is
    ''' validated.
    ''' </summary>
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        TextBox22.Text = CDate(DateTimePicker2.Text)
    End Sub

    Private Sub DateTimePicker1_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        TextBox2.Text = CDate(DateTimePicker1.Text)
    End Sub

    ''' <summary>
    ''' Clears the counters, the two 15-slot arrays and the display boxes, then reads every block
    ''' row for the year typed in TextBox8. Closing the connection first lets Open succeed even when
    ''' an earlier call left it open.
    ''' </summary>
    Public Sub contatessere()
        Dim Comand0 As OleDb.OleDbCommand
        nx = 0
        NumeroBl = 0
        Connessione.Close()
        ListBox1.Items.Clear()
        TextBox5.Text = 0
        TextBox6.Text = 0
        Label77.Text = ""
        For i = 1 To 15
            nbl(i) = 0
            Blc(i) = 0
        Next i
        AnnoR = TextBox8.Text
        tottess = 0

        ' OleDb matches "?" placeholders by position, so the single parameter fills the year
        ' condition.
        Comand0 = New OleDb.OleDbCommand("SELECT * From TessereAffiliazione Where TessereAffiliazione.Anno_Tessera=?")
        Comand0.Parameters.AddWithValue("?", CStr(AnnoR))
        Connessione.Open()
        Comand0.Connection = Connessione
        rst = Comand0.ExecuteReader
        Do While rst.Read
            DataRitiro = CStr(rst("Data_Ritiro"))
            NumeroBlocco = CStr(rst("Numero_Blocco"))
            NumeroBl = Val(NumeroBlocco)
            ' A block number such as "R7" gives Val 0, so Blocc keeps "7" and the block is given
            ' the next index in read order, 1, 2 and so on. nx counts these blocks for TextBox1
            ' and TextBox11.
            If Mid(NumeroBlocco, 1, 1) = "R" Then
                Lung = Len(NumeroBlocco) - 1
                Blocc = Mid(NumeroBlocco, 2, Lung)
                NumeroBl = nx + 1
                nx = nx + 1
            End If
            AnnoTesseramento = CStr(rst("Anno_Tessera"))
            ' Other blocks are stored at their numeric value, so block "12" puts its card count in
            ' NTB(12).
            NTB(NumeroBl) = rst("Numero_Tessere")

        Loop
        TextBox6.Text = TESS_TO
        TextBox1.Text = nx
        TextBox11.Text = nx
    End Sub

    ''' <summary>
    ''' Anything that does not read as a positive amount becomes 0.00; the TextBox17 and TextBox19
    ''' handlers follow the same rule.
    ''' </summary>
    Private Sub TextBox14_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.Validated
        cifra = 0
        If LeggiImporto(TextBox14.Text) > 0 Then cifra = LeggiImporto(TextBox14.Text)
        TextBox14.Text = Format(cifra, "##,##0.00")
    End Sub

    Private Sub TextBox17_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.Validated
        cifra = 0
        If LeggiImporto(TextBox17.Text) > 0 Then cifra = LeggiImporto(TextBox17.Text)
        TextBox17.Text = Format(cifra, "##,##0.00")
    End Sub

    Private Sub TextBox19_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox19.Validated
        cifra = 0
        If LeggiImporto(TextBox19.Text) > 0 Then cifra = LeggiImporto(TextBox19.Text)
        TextBox19.Text = Format(cifra, "##,##0.00")
    End Sub

    ''' <summary>
    ''' Text with a comma that parses in the current culture goes through CDbl, so "12,50" gives
    ''' 12.5 there. Everything else goes through Val, which reads only a period as the decimal point
    ''' and stops at the first invalid character: "12.50" gives 12.5 and "abc" gives 0.
    ''' </summary>
    Private Function LeggiImporto(ByVal testo As String) As Double
        If InStr(testo, ",") > 0 And IsNumeric(testo) Then Return CDbl(testo)
        Return Val(testo)
    End Function

End Class
