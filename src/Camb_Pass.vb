Imports System.Data.OleDb

Public Class Camb_Pass
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The current password is checked against the in-memory AttivoPass, not re-read from
        ' Utenti.
        If TextBox1.Text <> AttivoPass Then
            MsgBox("Password attuale errata", MsgBoxStyle.Exclamation, "CAMBIA PASSWORD")
            Exit Sub
        End If
        ' The change is refused when the new password is empty or differs from the confirmation
        ' copy.
        If TextBox2.Text = "" Or TextBox2.Text <> TextBox3.Text Then
            MsgBox("Inserire la nuova Password e la stessa Password di Controllo", MsgBoxStyle.Exclamation, "CAMBIA PASSWORD")
            Exit Sub
        End If
        ConnessioneU.Close()
        Dim cmd As New OleDbCommand("UPDATE Utenti SET Utenti.Passw=? WHERE Utenti.Username=?")
        cmd.Parameters.AddWithValue("@Passw", TextBox2.Text)
        cmd.Parameters.AddWithValue("@Username", AttivoUser)
        ConnessioneU.Open()
        cmd.Connection = ConnessioneU
        cmd.ExecuteNonQuery()
        ConnessioneU.Close()
        ' Keeping AttivoPass in step lets a second change in the same session check against the
        ' new password.
        AttivoPass = TextBox2.Text
        MsgBox("La Password è stata cambiata.", MsgBoxStyle.Information, "CAMBIA PASSWORD")
        ' Reuses Button2 to clear the three fields and return to Paginiz.
        Button2_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        Paginiz.Show()
        Me.Hide()
    End Sub
End Class
