Imports System.Data.OleDb

''' <summary>
''' Edits the fourteen SI/NO permission flags stored on each operator row of Utenti, one operator at
''' a time.
''' </summary>
Public Class AmminOper
    Private Sub AmminOper_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged also fires on hiding, so the list is rebuilt only when the form is shown.
        If Not Visible Then Exit Sub
        ' Only the operators are listed; the MASTER is not administered here.
        pulisci_check()
        ComboBox1.Items.Clear()
        ' ConnessioneU is shared, and Open fails on a connection that is already open, so it is
        ' closed first; Close does nothing on a closed connection.
        ConnessioneU.Close()
        Dim cmd As New OleDbCommand("SELECT * From Utenti Where Utenti.Ruolo=?")
        cmd.Parameters.AddWithValue("@Ruolo", "OPERATORE")
        ConnessioneU.Open()
        cmd.Connection = ConnessioneU
        rst = cmd.ExecuteReader()
        Do While rst.Read()
            ComboBox1.Items.Add(rst("Username"))
        Loop
        ConnessioneU.Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ConnessioneU.Close()
        Dim cmd As New OleDbCommand("SELECT * From Utenti Where Utenti.Username=?")
        cmd.Parameters.AddWithValue("@Username", ComboBox1.Text)
        ConnessioneU.Open()
        cmd.Connection = ConnessioneU
        rst = cmd.ExecuteReader()
        Do While rst.Read()
            ' CheckBoxN maps to FlagN by number. Any stored value other than "SI" leaves the box
            ' unticked. If several rows share the username, the last row read wins.
            For i = 1 To 14
                CType(Controls("CheckBox" & i), CheckBox).Checked = (rst("Flag" & i) = "SI")
            Next
        Loop
        ConnessioneU.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' With no operator chosen there is no row to update.
        If ComboBox1.Text = "" Then Exit Sub
        ConnessioneU.Close()
        Dim cmd As New OleDbCommand("UPDATE Utenti SET Flag1=?, Flag2=?, Flag3=?, Flag4=?, Flag5=?, Flag6=?, Flag7=?, Flag8=?, Flag9=?, Flag10=?, Flag11=?, Flag12=?, Flag13=?, Flag14=? WHERE Utenti.Username=?")
        ' OleDb binds parameters by position, not by name, so the fourteen flags must be added in
        ' Flag1..Flag14 order and before the username of the WHERE.
        For i = 1 To 14
            cmd.Parameters.AddWithValue("?", If(CType(Controls("CheckBox" & i), CheckBox).Checked, "SI", "NO"))
        Next
        cmd.Parameters.AddWithValue("?", ComboBox1.Text)
        ConnessioneU.Open()
        cmd.Connection = ConnessioneU
        cmd.ExecuteNonQuery()
        ConnessioneU.Close()
        MsgBox("Autorizzazioni dell'operatore registrate.", MsgBoxStyle.Information, "AMMINISTRA OPERATORI")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Paginiz.Show()
        Me.Hide()
    End Sub

    Sub pulisci_check()
        ' Unticks all boxes so that no ticks from an earlier pick remain before a new operator is
        ' chosen.
        For i = 1 To 14
            CType(Controls("CheckBox" & i), CheckBox).Checked = False
        Next
    End Sub
End Class
