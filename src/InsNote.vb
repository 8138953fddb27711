Imports System.Data.OleDb

Public Class InsNote

    Public Sub inizia()
        LeggeNote()
        ComboBox1.Items.Clear()
        LeggiVoceMovimenti()
        Carica_Combo_CodiciCassa()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        ' List rows begin with the code followed by " - ", the same form Button1_Click searches
        ' with FindString. The code before the first " - " is the lookup key.
        elem = Split(ListBox1.SelectedItem, " - ")
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
        cmd.Parameters.AddWithValue("?", elem(0))
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        ' If several rows share the code, the last one read fills the fields.
        While rst1.Read
            TextBox1.Text = rst1("CodicePrest")
            TextBox2.Text = rst1("Notaprest")
            ComboBox1.Text = rst1("VoceCostoPrest")
            TipoPre = rst1("Movimento")
        End While
        Connessione.Close()
        CODENT.Text = ""
        CODUSC.Text = ""
        ' A movement code ending in "U" goes to CODUSC and any other to CODENT. If no row matched,
        ' TipoPre still holds its previous value and that is shown.
        If Microsoft.VisualBasic.Right(TipoPre, 1) = "U" Then CODUSC.Text = TipoPre Else CODENT.Text = TipoPre
    End Sub

    ''' <summary>
    ''' Choosing a code in one combo clears the other, so a selection leaves only one of entry or
    ''' exit set.
    ''' </summary>
    Private Sub CODENT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CODENT.SelectedIndexChanged
        CODUSC.Text = ""
    End Sub

    Private Sub CODUSC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CODUSC.SelectedIndexChanged
        CODENT.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The two codes are joined, so the check passes when either entry or exit is filled.
        If TextBox1.Text = "" Or TextBox2.Text = "" Or ComboBox1.Text = "" Or CODENT.Text & CODUSC.Text = "" Then
            risposta = MsgBox("ATTENZIONE !!!  Mancano alcuni dati ", , "CONTROLLO INSERIMENTO")
            Exit Sub
        End If
        NumePre = TextBox1.Text
        NotaPre = TextBox2.Text
        VoceCosti = ComboBox1.Text
        ' Normally one of the two combos is empty, so the join is the single chosen code.
        TipoPre = CODENT.Text & CODUSC.Text
        ' A code already in the list is changed, a new one is added.
        If ListBox1.FindString(NumePre & " - ") >= 0 Then
            ModificaNote()
        Else
            RegistraNote()
        End If
        ' The list is re-read so the saved note appears and the next save's FindString sees it.
        LeggeNote()
        TextBox1.Text = ""
        TextBox2.Text = ""
        ComboBox1.Text = ""
        CODENT.Text = ""
        CODUSC.Text = ""
    End Sub

    ''' <summary>
    ''' Also bound to FormClosed, so closing the window by its X takes the same path as the button.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Me.FormClosed
        ' Scadenzario was disabled when it opened this form; its combos are reloaded in its own format.
        If provenienza = "SCADENZARIO" Then
            Scadenzario.Enabled = True
            Module1.inizia()
        End If
        Me.Hide()
    End Sub
End Class
