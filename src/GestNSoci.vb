Imports System.Data.OleDb
Public Class GestNSoci

    ''' <summary>
    ''' Reloads the non-member list and clears the fields. It proposes the row count plus one as the
    ''' new number (12 rows give 13), and "nuovo" makes the save insert.
    ''' </summary>
    Public Sub inizia()
        ' Azione is shared with other screens, which is why it is set again before each call to
        ' controllacf and cercacitta.
        Azione = "NONSOCI"
        ListBox1.Items.Clear()
        nnc = 0
        ConnessioneS.Close()
        Dim cmd As New OleDbCommand("SELECT * From NonSoci")
        ConnessioneS.Open()
        cmd.Connection = ConnessioneS
        rst1 = cmd.ExecuteReader
        Do While rst1.Read
            ListBox1.Items.Add(rst1("NumeroNSocio") & " - " & rst1("NomeNSocio"))
            nnc = nnc + 1
        Loop
        ConnessioneS.Close()
        For Each t As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox32, TextBox33}
            t.Text = ""
        Next
        TextBox8.Text = nnc + 1
        provenienza = "nuovo"
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        ' Items read "number - name"; the part before the first " - " is the key, so "7 - NAME"
        ' gives "7".
        NumeroNCli = Trim(Split(ListBox1.SelectedItem, " - ")(0))
        ConnessioneS.Close()
        Dim cmd As New OleDbCommand("SELECT * From NonSoci Where NonSoci.NumeroNSocio=?")
        cmd.Parameters.AddWithValue("?", NumeroNCli)
        ConnessioneS.Open()
        cmd.Connection = ConnessioneS
        rst1 = cmd.ExecuteReader
        Do While rst1.Read
            TextBox8.Text = rst1("NumeroNSocio") : TextBox1.Text = rst1("NomeNSocio")
            TextBox2.Text = rst1("ViaNSocio") : TextBox3.Text = rst1("CapNSocio")
            ' City and province are shown joined by " - ". Button1 splits them back, and
            ' TextBox4_Validated skips the lookup once " - " is present.
            TextBox4.Text = rst1("CittaNSocio") & " - " & rst1("ProvinciaNSocio")
            TextBox7.Text = rst1("TelefonoNSocio") : TextBox6.Text = rst1("CodFisNSocio")
            TextBox5.Text = rst1("DataNascitaNS")
        Loop
        ConnessioneS.Close()
        ' "modifica" makes Button1 update the row instead of inserting one, and it enables the
        ' delete of Button2.
        provenienza = "modifica"
    End Sub

    Private Sub TextBox6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Validated
        If TextBox6.Text = "" Then Exit Sub
        TextBox6.Text = UCase(TextBox6.Text)
        Azione = "NONSOCI"
        ' controllacf works on the shared cof and xcf, so both are set before the call.
        CodfisNCli = TextBox6.Text : cof = CodfisNCli : xcf = ""
        controllacf()
    End Sub

    Private Sub TextBox3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Validated
        ' The lookup by postal code runs only while the city is empty, so a city already typed is
        ' kept.
        If TextBox3.Text = "" Or TextBox4.Text <> "" Then Exit Sub
        Azione = "NONSOCI" : capcity = TextBox3.Text
        cercacitta()
    End Sub

    Private Sub TextBox4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Validated
        If TextBox4.Text = "" Or InStr(TextBox4.Text, " - ") > 0 Then Exit Sub
        Azione = "NONSOCI" : city = TextBox4.Text
        cercacitta()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then Exit Sub
        ' Appending " - " guarantees that cp(1) exists: "ROMA" gives "ROMA" and an empty province,
        ' while "ROMA - RM" gives "ROMA" and "RM".
        Dim cp = Split(TextBox4.Text & " - ", " - ")
        NomeNCli = UCase(TextBox1.Text) : ViaNCli = TextBox2.Text : CapNCli = TextBox3.Text
        CittaNCli = Trim(cp(0)) : ProvNCli = Trim(cp(1)) : TeleNCli = TextBox7.Text
        CodfisNCli = TextBox6.Text : DatNascNCli = TextBox5.Text : NumeroNCli = TextBox8.Text
        ' After saving, inizia reloads the list and returns the form to new-entry mode.
        If provenienza = "modifica" Then ModificaNonSoci() Else ScriviNonSocio()
        inizia()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Deleting needs a row picked from the list first.
        If provenienza <> "modifica" Then Exit Sub
        ' cancellaNonSocio receives the row through the shared nome, that is, by name and not by
        ' number.
        nome = TextBox1.Text
        cancellaNonSocio()
        inizia()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Drops any edits and returns to new-entry mode.
        inizia()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub

End Class
