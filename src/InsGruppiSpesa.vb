Imports System.Data.OleDb
Public Class InsGruppiSpesa

    ''''CARICA I GRUPPI "codice-descrizione" E PROPONE IL CODICE SUCCESSIVO
    Public Sub inizia()
        ListBox1.Items.Clear()
        ' The proposed code starts at 001 and is raised past every code read, so it ends one above
        ' the highest numeric code whatever the row order. For example, codes 001, 004 and 002
        ' give 005.
        TextBox1.Text = "001"
        ' The shared connection is closed first, because opening an OleDb connection that is
        ' already open throws.
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From GruppoMov")
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        While rst1.Read
            ListBox1.Items.Add(rst1("CodiceGruppo") & "-" & rst1("DescrizioneGruppo"))
            If Val(rst1("CodiceGruppo")) >= Val(TextBox1.Text) Then TextBox1.Text = Format(Val(rst1("CodiceGruppo")) + 1, "000")
        End While
        Connessione.Close()
        ' TextBox3 shows how many groups were loaded.
        TextBox3.Text = ListBox1.Items.Count
        TextBox2.Text = ""
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        elem = Split(ListBox1.SelectedItem, "-")
        TextBox1.Text = elem(0)
        ' The code is the text before the first "-", and the description is everything after it
        ' and its separator. So "003-Luce-Gas" gives code 003 and description "Luce-Gas".
        TextBox2.Text = Mid(ListBox1.SelectedItem, Len(elem(0)) + 2)
    End Sub

    ''''SALVA: MODIFICA SE IL CODICE ESISTE, ALTRIMENTI INSERISCE
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            MsgBox("ATTENZIONE !!!  Mancano alcuni dati ", , "CONTROLLO INSERIMENTO")
            Exit Sub
        End If
        CodGrupMov = TextBox1.Text
        DescGrupMov = TextBox2.Text
        Dim esiste As Boolean = False
        For Each voce In ListBox1.Items
            ' Codes are compared as text, so "3" and "003" count as different groups.
            If Split(voce, "-")(0) = CodGrupMov Then esiste = True
        Next
        If esiste Then
            ModificaGruppoMovimento()
        Else
            ScriviGruppoMovimento()
        End If
        ' Reloading shows the saved group and proposes the next free code.
        inizia()
    End Sub

    Private Sub STAMPA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STAMPA.Click
        stampa_GruppiSpesa()
    End Sub

    Private Sub USCITA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCITA.Click
        ' The groups are read again with leggi_gruppomovimento and PrimNot is enabled.
        If provenienza = "PRIMANOTA" Then
            leggi_gruppomovimento()
            PrimNot.Enabled = True
        End If
        If provenienza = "EVENTI" Then Contr_Soci.Show()
        Me.Hide()
    End Sub

End Class
