' Handles member activity sign-up on the Frequenze form. Picking a name in ComboBox1 loads that
' member from the soci table into the text boxes and switches the form to "NUOVO". Each activity
' radio button runs a check routine with its own activity code. In "INSERISCICONTR" mode that
' routine opens Inse_Contr with the code. Otherwise it looks in FregAttivita for a row with the
' same member, activity, year (TextBox8) and month (ComboBox2), checks that an amount exists for
' that month, and goes on to contr_cont. The handlers share state through form-wide variables such
' as attivi, Socio, Attiv_X, rst1 and the ConnessioneS connection, which each query closes and
' reopens first.
Partial Public Class Frequenze
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Stampa As System.Windows.Forms.Button

    ''' <summary>
    ''' CheckBox7 can only stay on while CheckBox3 is on. When it turns on, it clears CheckBox5, 6,
    ''' 11 and 9 so that only one of them is on, sets attivi to "BALLO", and shows ContCent(Na) in
    ''' both TextBox21 and TextBox22. If CheckBox3 is off, forcing CheckBox7 back off raises this
    ''' handler again, and that second run does nothing.
    ''' </summary>
    Private Sub CheckBox7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox7.CheckedChanged
        If CheckBox3.Checked = False Then
            CheckBox7.Checked = False
        ElseIf CheckBox7.Checked = True Then
            CheckBox5.Checked = False
            CheckBox6.Checked = False
            CheckBox11.Checked = False
            CheckBox9.Checked = False
            attivi = "BALLO"
            CercaAttivita()
            cifra = ContCent(Na)
            TextBox21.Text = Format(cifra, "##,##0.00")
            TextBox22.Text = Format(cifra, "##,##0.00")
        End If
        ' This runs after the branch above, so turning CheckBox7 off while CheckBox3 is on zeroes
        ' both totals, shown as 0.00 with the current culture's separators.
        If CheckBox7.Checked = False And CheckBox3.Checked = True Then
            cifra = 0
            TextBox21.Text = Format(cifra, "##,##0.00")
            TextBox22.Text = Format(cifra, "##,##0.00")
        End If
    End Sub
    ''' <summary>
    ''' Same rule as CheckBox7, but gated by CheckBox8 and setting attivi to "GINNASTICA".
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox9.CheckedChanged
        If CheckBox8.Checked = False Then
            CheckBox9.Checked = False
        ElseIf CheckBox9.Checked = True Then
            CheckBox5.Checked = False
            CheckBox6.Checked = False
            CheckBox11.Checked = False
            ' Clearing CheckBox7 raises its handler, which may write 0 into TextBox21 and
            ' TextBox22. The ContCent amount written below comes later and overwrites it.
            CheckBox7.Checked = False
            attivi = "GINNASTICA"
            CercaAttivita()
            cifra = ContCent(Na)
            TextBox21.Text = Format(cifra, "##,##0.00")
            TextBox22.Text = Format(cifra, "##,##0.00")
        End If
        If CheckBox9.Checked = False And CheckBox8.Checked = True Then
            cifra = 0
            TextBox21.Text = Format(cifra, "##,##0.00")
            TextBox22.Text = Format(cifra, "##,##0.00")
        End If
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        nome = CStr(ComboBox1.SelectedItem)
        ComboBox1.Visible = False
        TextBox1.Visible = True
        ConnessioneS.Close()
        Dim Coms As New OleDb.OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
        ' When no item is selected, an empty string is sent instead of Nothing.
        Coms.Parameters.AddWithValue("?", If(nome, ""))
        ConnessioneS.Open()
        Coms.Connection = ConnessioneS
        rst1 = Coms.ExecuteReader
        ' If several soci rows share the name, each one overwrites the boxes, so the last row read
        ' wins. If no row matches, the boxes and Azione keep their previous values.
        While rst1.Read
            ' Appending "" turns a DBNull field into an empty string before it is assigned to
            ' Text.
            TextBox1.Text = rst1.Item("NomeSocio") & ""
            TextBox2.Text = rst1.Item("ViaSocio") & ""
            TextBox3.Text = rst1.Item("CapSocio") & ""
            TextBox4.Text = rst1.Item("CittaSocio") & ""
            TextBox12.Text = rst1.Item("TelefonoSocio") & ""
            TextBox6.Text = rst1.Item("CodFisSocio") & ""
            TextBox7.Text = rst1.Item("Codicesocio") & ""
            TextBox5.Text = rst1.Item("DataNascita") & ""
            Azione = "NUOVO"
            Label11.Text = Azione
            CheckBox1.Checked = False
            Stampa.Visible = False
        End While
        ConnessioneS.Close()
        ' controlla_freguenz runs whether or not a member row was found.
        controlla_freguenz()
    End Sub
    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        ControlloPiscina()
    End Sub
    ''' <summary>
    ''' Runs the check for activity code 1 with attivi "PISCINA" and price code "CS23". It is the
    ''' only one of these routines that calls CercaAttivita and reopens the connection before
    ''' Cercacontrmese.
    ''' </summary>
    Sub ControlloPiscina()
        ConnessioneS.Close()
        pulisci_LabelContr()
        Istruttor.Close()
        attivi = "PISCINA"
        ' "MODIFICAATT" only shows Istruttor and then falls through to the checks below, because
        ' only "INSERISCICONTR" takes the other branch.
        If Azione = "MODIFICAATT" Then
            Istruttor.Show()
        End If
        ' In insert mode this form is disabled and Inse_Contr receives the activity code in its
        ' TextBox5. No database lookup runs in this mode.
        If Azione = "INSERISCICONTR" Then
            Me.Enabled = False
            Inse_Contr.TextBox5.Text = "1"
            Inse_Contr.Show()
        Else
            ' Without a member code in TextBox7 there is nothing to check, so the routine stops
            ' before touching any fields.
            If Trim(TextBox7.Text) = "" Then
                Exit Sub
            End If

            Socio = Trim(TextBox7.Text)
            Attiv_X = 1
            'Trova il prezzo 
            NumePre = "CS23"
            CercaNotaMovim()
            CodGrupMov = "074"
            CercaGruppoMovim()
            ' trovadescrizioni is handed the code through CODICE, so CODICE must be set from
            ' NumePre before the call.
            CODICE = NumePre
            trovadescrizioni()
            TextBox25.Text = TipoPre
            'Cerca la Data corrente
            MeseCorr = ComboBox2.Text
            ' A missing month clears the price and amount boxes and unchecks the radio button, so
            ' clicking it again runs the whole check anew.
            If MeseCorr = "" Then
                MESSAGGIO = MsgBox("MESE NON DICHIARATO ", vbOKOnly, "CONTROLLO ATTIVITA'")
                TextBox25.Text = ""
                TextBox26.Text = ""
                TextBox15.Text = "" : TextBox16.Text = ""
                TextBox17.Text = "" : TextBox18.Text = ""
                RadioButton1.Checked = False
                Exit Sub
            End If

            ANNOCORR = TextBox8.Text
            ConnessioneS.Close()
            ' OleDb binds "?" parameters by position, so the four AddWithValue calls must stay in
            ' the same order as the placeholders. Each value is passed as a string.
            Dim Coms As New OleDb.OleDbCommand("SELECT * From FregAttivita Where FregAttivita.TesseraSocio=? and FregAttivita.AttivitaSocio=? and FregAttivita.AnnoAttivita=? and FregAttivita.MeseAttivita=?")
            Coms.Parameters.AddWithValue("?", Socio)
            Coms.Parameters.AddWithValue("?", CStr(Attiv_X))
            Coms.Parameters.AddWithValue("?", CStr(ANNOCORR))
            Coms.Parameters.AddWithValue("?", CStr(MeseCorr))
            ConnessioneS.Open()
            Coms.Connection = ConnessioneS
            rst1 = Coms.ExecuteReader
            ' Any matching row means the activity is already recorded for that month. The first
            ' row's fields are copied into TesSoc, AttiSoc, MeseAtt, AnnoAtt and InpoSoc,
            ' CheckBox12 is shown, and the routine returns with the reader still open.
            While rst1.Read
                TesSoc = rst1.Item("TesseraSocio")
                AttiSoc = rst1.Item("AttivitaSocio")
                MeseAtt = rst1.Item("MeseAttivita")
                AnnoAtt = rst1.Item("AnnoAttivita")
                InpoSoc = rst1.Item("ImportoCentro")
                MESSAGGIO = MsgBox("ATTIVITA' GIA' REGISTRATA ", vbOKOnly, "CONTROLLO ATTIVITA '")
                CheckBox12.Visible = True
                Exit Sub
            End While
            CercaAttivita()
            ' at and AnnoAtt are set before numeramese and Cercacontrmese run, since those two
            ' routines are called with no arguments.
            at = Attiv_X
            numeramese()
            AnnoAtt = ANNOCORR
            ' Cercacontrmese reads on the open ConnessioneS, which CercaAttivita leaves closed when it
            ' has just carried the activity into the season.
            ConnessioneS.Close()
            ConnessioneS.Open()
            Cercacontrmese()

            ' A zero in CosAtt at index MsCor means no amount was entered for this activity and
            ' month. The routine resets the form the same way as for a missing month.
            If CosAtt(MsCor) = 0 Then
                MsgBox("PER L'ATTIVITA' SCELTA NON E' STATO INSERITO NESSUN IMPORTO  ", vbOKOnly, "CONTROLLO ATTIVITA'")
                TextBox25.Text = ""
                TextBox26.Text = ""
                TextBox15.Text = "" : TextBox16.Text = ""
                TextBox17.Text = "" : TextBox18.Text = ""
                RadioButton1.Checked = False
                Exit Sub
            End If
            ' contr_cont is reached only when a month is given, no registration exists, and the
            ' month's amount is not zero.
            contr_cont()
        End If
    End Sub
    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        ControlloPalestra()
    End Sub
    ''' <summary>
    ''' Same flow as ControlloPiscina for activity code "2" and price code "CS24". It skips
    ''' CercaAttivita, takes AnnoAtt straight from TextBox8, and calls Cercacontrmese on the
    ''' connection still open from the duplicate check.
    ''' </summary>
    Sub ControlloPalestra()
        ConnessioneS.Close()
        Istruttor.Close()
        pulisci_LabelContr()
        attivi = "PALESTRA"
        If Azione = "MODIFICAATT" Then
            Istruttor.Show()
        End If
        If Azione = "INSERISCICONTR" Then
            Me.Enabled = False
            Inse_Contr.TextBox5.Text = "2"
            Inse_Contr.Show()
        Else
            If Trim(TextBox7.Text) = "" Then
                Exit Sub
            End If
            Socio = Trim(TextBox7.Text)
            Attiv_X = "2"
            'Trova il prezzo 
            NumePre = "CS24"
            CercaNotaMovim()
            CodGrupMov = "074"
            CercaGruppoMovim()
            CODICE = NumePre
            trovadescrizioni()
            TextBox25.Text = TipoPre
            'Cerca la Data corrente
            MeseCorr = ComboBox2.Text
            If MeseCorr = "" Then
                MESSAGGIO = MsgBox("MESE NON DICHIARATO ", vbOKOnly, "CONTROLLO ATTIVITA'")
                TextBox25.Text = ""
                TextBox26.Text = ""
                TextBox15.Text = "" : TextBox16.Text = ""
                TextBox17.Text = "" : TextBox18.Text = ""
                ' Only this routine's own radio button is unchecked, so the other activity buttons
                ' keep their state.
                RadioButton2.Checked = False
                Exit Sub
            End If

            ANNOCORR = TextBox8.Text
            ConnessioneS.Close()
            Dim Coms As New OleDb.OleDbCommand("SELECT * From FregAttivita Where FregAttivita.TesseraSocio=? and FregAttivita.AttivitaSocio=? and FregAttivita.AnnoAttivita=? and FregAttivita.MeseAttivita=?")
            Coms.Parameters.AddWithValue("?", Socio)
            Coms.Parameters.AddWithValue("?", CStr(Attiv_X))
            Coms.Parameters.AddWithValue("?", CStr(ANNOCORR))
            Coms.Parameters.AddWithValue("?", CStr(MeseCorr))
            ConnessioneS.Open()
            Coms.Connection = ConnessioneS
            rst1 = Coms.ExecuteReader
            While rst1.Read
                TesSoc = rst1.Item("TesseraSocio")
                AttiSoc = rst1.Item("AttivitaSocio")
                MeseAtt = rst1.Item("MeseAttivita")
                AnnoAtt = rst1.Item("AnnoAttivita")
                InpoSoc = rst1.Item("ImportoCentro")
                MESSAGGIO = MsgBox("ATTIVITA' GIA' REGISTRATA ", vbOKOnly, "CONTROLLO ATTIVITA '")
                ' CheckBox12 is made visible only here, and it stays visible after the routine
                ' exits.
                CheckBox12.Visible = True
                Exit Sub
            End While
            AnnoAtt = TextBox8.Text
            at = Attiv_X
            numeramese()
            Cercacontrmese()

            ' This uses the same zero-amount test on CosAtt at MsCor as the "PISCINA" path.
            If CosAtt(MsCor) = 0 Then
                MsgBox("PER L'ATTIVITA' SCELTA NON E' STATO INSERITO NESSUN IMPORTO  ", vbOKOnly, "CONTROLLO ATTIVITA'")
                TextBox25.Text = ""
                TextBox26.Text = ""
                TextBox15.Text = "" : TextBox16.Text = ""
                TextBox17.Text = "" : TextBox18.Text = ""
                RadioButton2.Checked = False
                Exit Sub
            End If
            contr_cont()
        End If
    End Sub
    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        ControlloBallocoppia()
    End Sub
    ''' <summary>
    ''' Same flow as ControlloPalestra for activity code 3 and price code "CS22". It sets attivi to
    ''' "BALLO", the same value CheckBox7 sets.
    ''' </summary>
    Sub ControlloBallocoppia()
        ConnessioneS.Close()
        Istruttor.Close()
        pulisci_LabelContr()
        attivi = "BALLO"
        If Azione = "MODIFICAATT" Then
            Istruttor.Show()
        End If
        If Azione = "INSERISCICONTR" Then
            Me.Enabled = False
            Inse_Contr.TextBox5.Text = "3"
            Inse_Contr.Show()
        Else
            If Trim(TextBox7.Text) = "" Then
                Exit Sub
            End If
            Socio = Trim(TextBox7.Text)
            Attiv_X = 3
            'Trova il prezzo 
            NumePre = "CS22"
            CercaNotaMovim()
            CodGrupMov = "074"
            CercaGruppoMovim()
            CODICE = NumePre
            trovadescrizioni()
            TextBox25.Text = TipoPre
            'Cerca la Data corrente
            MeseCorr = ComboBox2.Text
            If MeseCorr = "" Then
                MESSAGGIO = MsgBox("MESE NON DICHIARATO ", vbOKOnly, "CONTROLLO ATTIVITA'")
                TextBox25.Text = ""
                TextBox26.Text = ""
                TextBox15.Text = "" : TextBox16.Text = ""
                TextBox17.Text = "" : TextBox18.Text = ""
                RadioButton3.Checked = False
                Exit Sub
            End If

            ANNOCORR = TextBox8.Text
            ConnessioneS.Close()
            Dim Coms As New OleDb.OleDbCommand("SELECT * From FregAttivita Where FregAttivita.TesseraSocio=? and FregAttivita.AttivitaSocio=? and FregAttivita.AnnoAttivita=? and FregAttivita.MeseAttivita=?")
            Coms.Parameters.AddWithValue("?", Socio)
            Coms.Parameters.AddWithValue("?", CStr(Attiv_X))
            Coms.Parameters.AddWithValue("?", CStr(ANNOCORR))
            Coms.Parameters.AddWithValue("?", CStr(MeseCorr))
            ConnessioneS.Open()
            Coms.Connection = ConnessioneS
            rst1 = Coms.ExecuteReader
            While rst1.Read
                TesSoc = rst1.Item("TesseraSocio")
                AttiSoc = rst1.Item("AttivitaSocio")
                MeseAtt = rst1.Item("MeseAttivita")
                AnnoAtt = rst1.Item("AnnoAttivita")
                InpoSoc = rst1.Item("ImportoCentro")
                MESSAGGIO = MsgBox("ATTIVITA' GIA' REGISTRATA ", vbOKOnly, "CONTROLLO ATTIVITA '")
                CheckBox12.Visible = True
                Exit Sub
            End While
            AnnoAtt = TextBox8.Text
            at = Attiv_X
            numeramese()
            ' The connection is still open from the duplicate check when Cercacontrmese runs here.
            Cercacontrmese()

            If CosAtt(MsCor) = 0 Then
                MsgBox("PER L'ATTIVITA' SCELTA NON E' STATO INSERITO NESSUN IMPORTO  ", vbOKOnly, "CONTROLLO ATTIVITA'")
                TextBox25.Text = ""
                TextBox26.Text = ""
                TextBox15.Text = "" : TextBox16.Text = ""
                TextBox17.Text = "" : TextBox18.Text = ""
                RadioButton3.Checked = False
                Exit Sub
            End If
            contr_cont()
        End If
    End Sub
    ''' <summary>
    ''' Clicking RadioButton4 runs ControlloGinnastica.
    ''' </summary>
    Private Sub RadioButton4_Click(sender As Object, e As EventArgs) Handles RadioButton4.Click
        ControlloGinnastica()
    End Sub

End Class
