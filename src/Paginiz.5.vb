' Event handlers for the main menu form: each one checks a permission flag, opens another form,
' opens a file, or reads a selected row of credits. ColoraMenu and Button3_Click share the menu
' key MenuI, which picks the manual section to show. The Label57 text, set by Button6 or Button7,
' tells ListBox4_Click how to split the row the user picks. From that row ListBox4_Click looks up
' the member code and passes it to Cerca_CreditoSoci through the shared Socio field.
Imports System.Data.OleDb

Partial Public Class Paginiz
    Inherits System.Windows.Forms.Form

    Private Sub DescrizMovim_Click(sender As System.Object, e As System.EventArgs) Handles DescrizMovim.Click
        If AttivoFlag4 <> "SI" Then
            NoAutorizzazione()
        Else
            ' If inizia raises an error, control jumps to L0, so the notes form is shown anyway
            ' and the error is dropped.
            On Error GoTo L0
            InsNote.inizia()
L0:

            InsNote.Show()
        End If
    End Sub

    Private Sub ConteggiBil_Click(sender As System.Object, e As System.EventArgs) Handles ConteggiBil.Click

        If AttivoFlag6 <> "SI" Then
            NoAutorizzazione()
        Else
            ' The date picker is set only after INIZIO has run, so any value INIZIO puts there is
            ' replaced with the current time.
            Stampa.Visible = False
            SituazBiliardo.INIZIO()
            SituazBiliardo.Show()
            Me.Hide()

            Azione = "INIZIO"
            SituazBiliardo.DateTimePicker2.Value = Now
        End If

    End Sub

    Private Sub Button2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        ' While the button is held down, the password box shows plain text; releasing it masks the
        ' text again with asterisks.
        TextBox15.PasswordChar = ""
    End Sub

    Private Sub Button2_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseUp
        TextBox15.PasswordChar = "*"
    End Sub

    ''' <summary>
    ''' Colours the tab of each visible submenu Aqua and the other tabs PaleGreen. If more than one
    ''' submenu is visible, the last matching block (documents) decides the final colours. Only the
    ''' accounting branch sets MenuI here.
    ''' </summary>
    Sub ColoraMenu()

        If MenuContabilita.Visible = True Then
            MenuContabilita.BackColor = Color.PaleGreen
            Contabil.BackColor = Color.Aqua
            Soci.BackColor = Color.PaleGreen
            Utilita.BackColor = Color.PaleGreen
            Documenti.BackColor = Color.PaleGreen
            MenuI = "CONTAB"
        End If
        If MenuSoci.Visible = True Then
            MenuSoci.BackColor = Color.PaleGreen
            Soci.BackColor = Color.Aqua
            Contabil.BackColor = Color.PaleGreen
            Utilita.BackColor = Color.PaleGreen
            Documenti.BackColor = Color.PaleGreen
        End If

        If MenuUtilita.Visible = True Then
            MenuUtilita.BackColor = Color.PaleGreen
            Utilita.BackColor = Color.Aqua
            Soci.BackColor = Color.PaleGreen
            Contabil.BackColor = Color.PaleGreen
            Documenti.BackColor = Color.PaleGreen
        End If
        If MenuDocumenti.Visible = True Then
            MenuDocumenti.BackColor = Color.PaleGreen
            Documenti.BackColor = Color.Aqua
            Utilita.BackColor = Color.PaleGreen
            Soci.BackColor = Color.PaleGreen
            Contabil.BackColor = Color.PaleGreen
        End If

        ' The manual form is closed on every menu change, whichever submenu is visible.
        MANUALE.Close()

    End Sub

    Private Sub Label26_Click(sender As System.Object, e As System.EventArgs) Handles Label26.Click
        ' MioFile is a shared field that holds the last path clicked. The other label handlers
        ' below do the same with their own label text.
        MioFile = Label26.Text
        ' The shell opens the file with its associated program, or tells the user it is missing.
        CreateObject("Shell.Application").ShellExecute(MioFile)
    End Sub

    Private Sub Label48_Click(sender As System.Object, e As System.EventArgs) Handles Label48.Click
        MioFile = Label48.Text
        CreateObject("Shell.Application").ShellExecute(MioFile)

    End Sub

    Private Sub Label50_Click(sender As System.Object, e As System.EventArgs) Handles Label50.Click
        MioFile = Label50.Text
        CreateObject("Shell.Application").ShellExecute(MioFile)
    End Sub

    Private Sub Label52_Click(sender As System.Object, e As System.EventArgs) Handles Label52.Click
        MioFile = Label52.Text
        CreateObject("Shell.Application").ShellExecute(MioFile)
    End Sub

    Private Sub Label61_Click(sender As System.Object, e As System.EventArgs) Handles Label61.Click
        MioFile = Label61.Text
        CreateObject("Shell.Application").ShellExecute(MioFile)
    End Sub

    Private Sub Label66_Click(sender As System.Object, e As System.EventArgs) Handles Label66.Click
        MioFile = Label66.Text
        CreateObject("Shell.Application").ShellExecute(MioFile)
    End Sub

    Private Sub Label92_Click(sender As System.Object, e As System.EventArgs) Handles Label92.Click
        MioFile = Label92.Text
        CreateObject("Shell.Application").ShellExecute(MioFile)
    End Sub

    Private Sub Label21_Click(sender As System.Object, e As System.EventArgs) Handles Label21.Click
        MioFile = Label21.Text
        CreateObject("Shell.Application").ShellExecute(MioFile)
    End Sub

    Private Sub Label76_Click(sender As System.Object, e As System.EventArgs) Handles Label76.Click
        ' The link is handed to the default handler through Process.Start.
        System.Diagnostics.Process.Start("http://www.circolo-soci.example")
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' The manual is hidden before its section changes and shown again afterwards, with Top = 0
        ' so it sits at the top of the screen. If MenuI matches no key, the manual keeps whatever
        ' section it last showed.
        MANUALE.Hide()

        If MenuI = "Lettere Inviate" Then
            MANUALE.Istr_lettere()
        End If
        If MenuI = "Inizio" Then
            MANUALE.VediInizio()
        End If
        If MenuI = "CONTAB" Then
            MANUALE.Istr_Contabilità()
        End If
        If MenuI = "SOCI" Then
            MANUALE.Istr_Soci()
        End If
        If MenuI = "UTILIT" Then
            MANUALE.Istr_Utilita()
        End If
        If MenuI = "DOCUME" Then
            MANUALE.Istr_Documenti()
        End If

        MANUALE.Show()
        MANUALE.Top = 0
    End Sub

    Private Sub ListBox4_Click(sender As System.Object, e As System.EventArgs) Handles ListBox4.Click
        ' The outputs are cleared first so a failed lookup can't reuse the previous member's name
        ' or code. An empty selection leaves MioDato empty, and the handler then does nothing.
        nomecli = ""
        numcli = ""
        MioDato = ""

        MioDato = ListBox4.SelectedItem

        If MioDato = "" Then
        Else

            lung = Len(MioDato)

            ' "VEDI" rows are "name - credit - date"; the last two dashes separate credit and
            ' date, so a dash inside the name stays part of the name.
            If Label57.Text = "VEDI" Then
                elem = Split(MioDato, "-")
                NumElem = UBound(elem)
                Dim p2 As Integer = InStrRev(MioDato, "-")
                Dim p1 As Integer = 0
                ' For example, with "A-B - 15 - X" the last dash separates off "X", the dash
                ' before it separates off "15", and "A-B" stays whole as the name. If the row has
                ' only one dash, or p2 is 1, p1 stays 0: only elem(0) becomes the name, and
                ' Credito and DataRitiro keep their earlier values.
                If p2 > 1 Then p1 = InStrRev(MioDato, "-", p2 - 1)
                If p1 > 0 Then
                    nome = Trim(Mid(MioDato, 1, p1 - 1))
                    Credito = Trim(Mid(MioDato, p1 + 1, p2 - p1 - 1))
                    DataRitiro = Trim(Mid(MioDato, p2 + 1))
                Else
                    nome = Trim(elem(0))
                End If

            Else

                ' Other rows use fixed columns: the name is characters 8 to 31 and the credit runs
                ' from character 35 to the end.
                nome = Mid(MioDato, 8, 24)
                Credito = Mid(MioDato, 35, lung)

            End If

            Azione = "INIZIO"
            ' The connection is closed first so that Open doesn't fail if an earlier call left it
            ' open.
            ConnessioneS.Close()

            Dim COMANDO1 As OleDbCommand = _
            New OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
            COMANDO1.Parameters.AddWithValue("?", Trim(nome))
            ConnessioneS.Open()
            COMANDO1.Connection = ConnessioneS
            rst = COMANDO1.ExecuteReader

            ' If several members share the name, the loop keeps the code of the last row read.
            While rst.Read
                nomecli = rst("NomeSocio")
                numcli = rst("Codicesocio")
            End While

            ConnessioneS.Close()

            ' When no member matches, nonsocio_nome runs and the code is built as "NONS/" followed
            ' by NumeroNCli, for example "NONS/12".
            If nomecli = "" Then
                nonsocio_nome()
                numcli = "NONS/" & NumeroNCli
            End If
            Socio = numcli
            Cerca_CreditoSoci()

        End If

    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        Azione = "INIZIO"
        ' Unlike Button5, this also makes Label12 visible on the credits form before it opens in
        ' NUOVO mode.
        Gest_Crediti.Label12.Visible = True
        Gest_Crediti.Label10.Text = "NUOVO"
        Gest_Crediti.TextBox2.Focus()
        Gest_Crediti.Show()

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Azione = "INIZIO"
        Gest_Crediti.Label10.Text = "NUOVO"
        Gest_Crediti.TextBox2.Focus()
        Gest_Crediti.Show()
    End Sub

    Private Sub Label13_Click(sender As System.Object, e As System.EventArgs) Handles Label13.Click
        TextBox16.Text = "LUCA BIANCHI"
        TextBox15.Text = "YOUR_PASSWORD"
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click

        Azione = "INIZIO"
        ' A blank Label57 makes ListBox4_Click read rows by fixed columns. Button7 sets "VEDI" on
        ' both forms, which makes it split rows on dashes instead.
        Label57.Text = " "
        Leggi_CreditoSoci()
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click

        Azione = "INIZIO"
        Gest_Crediti.Label10.Text = "VEDI"
        Label57.Text = "VEDI"
        Leggi_CreditoSoci()

    End Sub
End Class
