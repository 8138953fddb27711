Imports System.Data.OleDb

Public Class VisuScadenzario

    ''' <summary>
    ''' Lists the invoices of year TextBox6 as "due date*number*invoice date*amount*paid*payment
    ''' date*supplier", the fields the two list prints read.
    ''' </summary>
    Public Sub inizializza()
        ' Each invoice becomes one ListBox1 row with its fields joined by "*". The supplier filter
        ' splits rows on that sign, reading index 3 as the amount and index 6 as the supplier.
        Dim tot As Double = 0
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ' ListBox2 stays hidden until a supplier is chosen in ComboBox1.
        ListBox2.Visible = False
        carica_combo_fornitori()
        ComboBox1.Text = ""
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From scadenzario Where scadenzario.AnnoSpesa=?")
        ' The year is passed as the raw TextBox6 text, without trimming.
        cmd.Parameters.AddWithValue("?", TextBox6.Text)
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        While rst1.Read
            ListBox1.Items.Add(rst1("DataScadenza") & "*" & rst1("NumeroDocumento") & "*" & rst1("Datafattura") & "*" & rst1("ImportoFattura") & "*" & rst1("Pagato") & "*" & rst1("DataPagamento") & "*" & rst1("NomeFornitore"))
            ' The year's total and the row count go to TextBox2 and TextBox5, where the prints
            ' read them.
            tot = tot + CDbl(rst1("ImportoFattura"))
        End While
        Connessione.Close()
        TextBox5.Text = ListBox1.Items.Count
        TextBox2.Text = Format(tot, "##,##0.00")
        ' The print heading is reset to name only the year. Choosing a supplier later overwrites
        ' it with a heading that includes the supplier.
        messaggioostampa = "ELENCO FATTURE ANNO " & TextBox6.Text & " "
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim tot As Double = 0
        ListBox2.Items.Clear()
        ' The filter works on the rows already in ListBox1, not the database. The supplier field
        ' is trimmed and compared in upper case, so " abc " matches "ABC".
        For Each riga As String In ListBox1.Items
            elem = Split(riga, "*")
            If UCase(Trim(elem(6))) = UCase(Trim(ComboBox1.SelectedItem)) Then
                ListBox2.Items.Add(riga)
                tot = tot + CDbl(elem(3))
            End If
        Next
        ' The prints read TextBox5 or Rigal2 as the number of rows of the list shown.
        Rigal2 = ListBox2.Items.Count
        TextBox5.Text = Rigal2
        TextBox2.Text = Format(tot, "##,##0.00")
        ListBox2.Visible = True
        messaggioostampa = "ELENCO FATTURE " & ComboBox1.SelectedItem & " ANNO " & TextBox6.Text & " "
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        inizializza()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        stampa_listafattureF()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The name typed or chosen in ComboBox1 is passed through nome to stampa_listafatture.
        nome = ComboBox1.Text
        stampa_listafatture()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Returns to Scadenzario and hides this view.
        Scadenzario.Show()
        Me.Hide()
    End Sub
End Class
