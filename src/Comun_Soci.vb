Imports System.Data.OleDb
Public Class Comun_Soci

    Public Sub PulisciText()
        For Each t As TextBox In New TextBox() {TextBox1, TextBox4, TextBox5, TextBox9, TextBox10, TextBox11, TextBox15, TextBox16}
            t.Text = ""
        Next
        CheckBox2.Checked = False
    End Sub

    ''' <summary>
    ''' Next protocol number of the year, "NNN-YY", as Protocollo.leggiProtocollo builds it.
    ''' </summary>
    Public Sub leggiprotoc()
        ' NP counts the year's Protocolli rows by reading them all. With 7 rows, TextBox15 reads
        ' "007-" followed by the year's last two digits, which Mid takes from the four-digit year.
        Dim NP As Integer = 0
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From Protocolli Where Protocolli.AnnoProt=?")
        ' The year is passed as text.
        cmd.Parameters.AddWithValue("?", CStr(Now.Year))
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        While rst.Read()
            NP = NP + 1
        End While
        Connessione.Close()
        TextBox15.Text = Format(NP, "000") & "-" & Mid(Now.Year, 3, 2)
        TextBox9.Text = Now.Year
        TextBox16.Text = Now.Date
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ListBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ' The single-member chooser is shown only for "SINGOLO SOCIO", and it is cleared on every
        ' change of choice.
        ComboBox2.Visible = ComboBox1.Text = "SINGOLO SOCIO"
        If ComboBox1.Text = "SOCI DELLA RICERCA" Then
            For Each w In Paginiz.ListBox3.Items
                ' Each search item is split on "-" and its first two parts are kept: "A12 - NAME"
                ' becomes "A12*NAME". An item without "-" has no elem(1) and fails.
                elem = Split(w, "-")
                ListBox1.Items.Add(Trim(elem(0)) & "*" & Trim(elem(1)))
            Next
        Else
            ConnessioneS.Close()
            Dim cmd As New OleDbCommand("SELECT * From Soci")
            ConnessioneS.Open()
            cmd.Connection = ConnessioneS
            rst = cmd.ExecuteReader
            Do While rst.Read
                ' "SINGOLO SOCIO" fills ComboBox2 for picking one member at a time; any other
                ' choice puts every Soci row straight into ListBox1.
                If ComboBox1.Text = "SINGOLO SOCIO" Then ComboBox2.Items.Add(rst("CodiceSocio") & "*" & rst("NomeSocio")) Else ListBox1.Items.Add(rst("CodiceSocio") & "*" & rst("NomeSocio"))
            Loop
            ConnessioneS.Close()
        End If
        ' TextBox11 shows how many recipients are listed.
        TextBox11.Text = ListBox1.Items.Count
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.SelectedIndex < 0 Then Exit Sub
        ' Each pick is appended, so a member chosen twice is listed twice.
        ListBox1.Items.Add(ComboBox2.SelectedItem)
        TextBox11.Text = ListBox1.Items.Count
    End Sub

    Private Sub modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modifica.Click
        ' Loads the saved text of this subject for editing.
        If TextBox10.Text <> "" AndAlso IO.File.Exists(CartelCom & TextBox10.Text & ".txt") Then
            TextBox1.Text = IO.File.ReadAllText(CartelCom & TextBox10.Text & ".txt")
            modifica.Text = "MODIFICA"
        End If
    End Sub

    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        ' CheckedChanged also fires on unticking; the protocol is read only on ticking.
        If RadioButton9.Checked Then leggiprotoc()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox10.Text = "" Then Exit Sub
        ' The text is saved under the subject's name before printing and overwrites any earlier
        ' file of that subject.
        IO.File.WriteAllText(CartelCom & TextBox10.Text & ".txt", TextBox1.Text)
        stampa_comunicazioni()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        provenienza = "COMUNICAZIONI"
        Stampa_ListaSoci()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Paginiz.Show()
        Me.Hide()
    End Sub

End Class
