Imports System.Data.OleDb
Public Class ResocontBanc

    ''''ANNO DI GESTIONE, DATE DEL PERIODO, SALDO INIZIALE E MOVIMENTI
    Public Sub inizia()
        TextBox1.Text = d.Year
        ' TotaleCC uses TextBox2 as its cut-off date. The box is first set to 31/12 of the
        ' previous year to get the opening balance, then replaced with 1 January of the working
        ' year.
        TextBox2.Text = "31/12/" & (d.Year - 1)
        TotaleCC()
        TextBox4.Text = Format(IMPBANC, "##,##0.00")
        TextBox2.Text = "01/01/" & TextBox1.Text
        TextBox3.Text = d.Date
        CodiceRicerca = ""
        movimentibanca()
    End Sub

    ''''SALDO DEL CONTO CORRENTE FINO ALLA DATA IN TextBox2
    Public Sub TotaleCC()
        ' Sums every ContoCorrente amount dated on or before TextBox2, across all years. The date
        ' test is applied in code to each row read, not in the query.
        IMPBANC = 0
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From ContoCorrente")
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        Do While rst1.Read
            DaMovCont = rst1.Item("DataMovContoC")
            ImMovCont = rst1.Item("ImpoertMovContoC")
            If CDate(DaMovCont) <= CDate(TextBox2.Text) Then IMPBANC = IMPBANC + ImMovCont
        Loop
        Connessione.Close()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        movimentibanca()
    End Sub

    Private Sub STAMPA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STAMPA.Click
        stampa_resocontobanc()
    End Sub

    Private Sub USCITA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCITA.Click
        Me.Hide()
    End Sub

End Class
