Imports System.Data.OleDb

Public Class NuovoOper
    ''' <summary>
    ''' Holds the trimmed, upper-cased username captured when the text box loses focus;
    ''' ControllaInser binds this value, not the raw box text, as the lookup key.
    ''' </summary>
    Public NuovoOperatore

    Private Sub NuovoOper_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub NuovoOper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        inizia()
    End Sub
    ''' <summary>
    ''' Resets the form for a new entry: pulisci_check unticks all fourteen boxes, then only boxes
    ''' 1, 2, 4 and 6 are ticked as defaults, and the username box is emptied and focused.
    ''' </summary>
    Sub inizia()
        Call pulisci_check()
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox4.Checked = True
        CheckBox6.Checked = True
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ConnessioneU.Close()
        ' Each FlagN mirrors CheckBoxN as the text "SI" (ticked) or "NO" (unticked), matching the
        ' FlagN column of the same number in Utenti.
        Dim Flag1, Flag2, Flag3, Flag4, Flag5, Flag6, Flag7, Flag8, Flag9, Flag10, Flag11, Flag12, Flag13, Flag14, Passw, User, Segreta As String
        If (CheckBox1.Checked = True) Then
            Flag1 = "SI"
        Else
            Flag1 = "NO"
        End If
        If (CheckBox2.Checked = True) Then
            Flag2 = "SI"
        Else
            Flag2 = "NO"
        End If
        If (CheckBox3.Checked = True) Then
            Flag3 = "SI"
        Else
            Flag3 = "NO"
        End If
        If (CheckBox4.Checked = True) Then
            Flag4 = "SI"
        Else
            Flag4 = "NO"
        End If
        If (CheckBox5.Checked = True) Then
            Flag5 = "SI"
        Else
            Flag5 = "NO"
        End If
        If (CheckBox6.Checked = True) Then
            Flag6 = "SI"
        Else
            Flag6 = "NO"
        End If
        If (CheckBox7.Checked = True) Then
            Flag7 = "SI"
        Else
            Flag7 = "NO"
        End If
        If (CheckBox8.Checked = True) Then
            Flag8 = "SI"
        Else
            Flag8 = "NO"
        End If
        If (CheckBox9.Checked = True) Then
            Flag9 = "SI"
        Else
            Flag9 = "NO"
        End If
        If (CheckBox10.Checked = True) Then
            Flag10 = "SI"
        Else
            Flag10 = "NO"
        End If
        If (CheckBox11.Checked = True) Then
            Flag11 = "SI"
        Else
            Flag11 = "NO"
        End If
        If (CheckBox12.Checked = True) Then
            Flag12 = "SI"
        Else
            Flag12 = "NO"
        End If
        If (CheckBox13.Checked = True) Then
            Flag13 = "SI"
        Else
            Flag13 = "NO"
        End If
        If (CheckBox14.Checked = True) Then
            Flag14 = "SI"
        Else
            Flag14 = "NO"
        End If

        ' Normalized the same way as in TextBox1_LostFocus, so the stored name matches what
        ' ControllaInser looks up; for example " mario " becomes "MARIO".
        User = Trim(UCase(TextBox1.Text))
        Passw = "123456"
        Segreta = "-"

        ' A blank or all-space name stops here, before any database work.
        If User = "" Then
            MsgBox("USER non inserito, Controlla", MsgBoxStyle.Exclamation, "Messaggio di Errore")
            TextBox1.Focus()
            Exit Sub
        End If

        ConnessioneU.Close()
        ' Only the username goes in as a parameter; every other value is a fixed text or one of
        ' "SI"/"NO". Each new row gets Primo_Avvio 'NO', Ruolo 'OPERATORE', the fixed Passw value
        ' and Segreta "-".
        Dim sStr = "INSERT INTO Utenti (Username, Passw, Primo_Avvio, Ruolo, Flag1, Flag2, Flag3, Flag4, Flag5, Flag6, Flag7, Flag8, Flag9, Flag10, Flag11, Flag12, Flag13, Flag14,segreta) VALUES (?, '" & Passw & "', 'NO' ,'OPERATORE', '" & Flag1 & "', '" & Flag2 & "', '" & Flag3 & "', '" & Flag4 & "', '" & Flag5 & "', '" & Flag6 & "', '" & Flag7 & "', '" & Flag8 & "', '" & Flag9 & "', '" & Flag10 & "', '" & Flag11 & "','" & Flag12 & "','" & Flag13 & "','" & Flag14 & "','" & Segreta & "');"
        Dim cmd As New OleDbCommand(sStr)
        ' OleDb binds "?" placeholders by position, so "@Username" is only a label; this single
        ' parameter fills the single "?" in the statement.
        cmd.Parameters.AddWithValue("@Username", User)
        ' The shared connection is opened just for this statement and closed right after, as every
        ' method here closes it before reopening.
        ConnessioneU.Open()
        cmd.Connection = ConnessioneU
        cmd.ExecuteNonQuery()
        ConnessioneU.Close()
        MsgBox("Il nuovo operatore è stato creato.", MsgBoxStyle.Information, "New Operatore")
        ' Restores the default ticks and an empty name so another operator can be entered straight
        ' away.
        Call inizia()
        Exit Sub


    End Sub

    ''' <summary>
    ''' Returns to Paginiz and makes its AccessoMod control visible. Hiding keeps this form
    ''' instance, so Load and its reset do not run again if the same instance is shown later.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
        My.Forms.Paginiz.AccessoMod.Visible = True
        My.Forms.Paginiz.Show()
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
    End Sub

    ''' <summary>
    ''' Normalizes the typed name and runs the duplicate check as soon as the user leaves the box.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        TextBox1.Text = Trim(UCase(TextBox1.Text))
        NuovoOperatore = TextBox1.Text
        Call ControllaInser()
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub
    Sub pulisci_check()
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        CheckBox8.Checked = False
        CheckBox9.Checked = False
        CheckBox10.Checked = False
        CheckBox11.Checked = False
        CheckBox12.Checked = False
        CheckBox13.Checked = False
        CheckBox14.Checked = False
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
    End Sub
    ''' <summary>
    ''' Looks the name up in Utenti and, if a row exists, warns and clears the box so the same name
    ''' is not entered twice.
    ''' </summary>
    Sub ControllaInser()
        Dim recPresente1 As String = ""
        Dim recPresente2 As String
        Dim recPresente3 As String = ""

        recPresente2 = ""
        ConnessioneU.Close()
        Dim cmd1 As OleDbCommand
        If TextBox1.Text = "" Then
            TextBox1.Focus()
        Else
            ' "KO" means no match; it turns "OK" only if the reader returns at least one row.
            recPresente2 = "KO"
            ConnessioneU.Close()
            cmd1 = New OleDbCommand("SELECT * From Utenti Where Utenti.Username=?")
            cmd1.Parameters.AddWithValue("@Username", NuovoOperatore)
            ConnessioneU.Open()
            cmd1.Connection = ConnessioneU
            rst = cmd1.ExecuteReader()
            ' If several rows share the name, the Ruolo of the last row read decides the message
            ' below.
            Do While rst.Read()
                recPresente1 = rst("Username")
                recPresente3 = rst("Ruolo")
                recPresente2 = "OK"
            Loop
            ConnessioneU.Close()
            If recPresente2 = "OK" Then
                ' A matching MASTER row gets its own message; any other role counts as an existing
                ' operator. Both cases empty and refocus the box.
                If recPresente3 = "MASTER" Then
                    MsgBox("Tu sei L'amministratore , non ti puoi inserire come OPERATORE", MsgBoxStyle.Exclamation, "Attenzione !")
                    TextBox1.Text = ""
                    TextBox1.Focus()
                    Exit Sub
                Else
                    MsgBox("Operatore è stato già creato.", MsgBoxStyle.Information, "New Operatore")
                    TextBox1.Text = ""
                    TextBox1.Focus()
                    Exit Sub
                End If
            Else
            End If
        End If
    End Sub
End Class
