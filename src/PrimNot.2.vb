' Loads a chosen PrimaNota movement into the form for editing, and keeps the payment radio buttons
' and their panels in step. Picking a ListBox2 entry queries PrimaNota by movement, date and
' RicevutaStra. When several rows match, they are listed in ListBox4, and picking one there
' re-queries the table and keeps the row whose NumeroMov matches. Either path ends in
' scrivi_movimento, which reads the shared fields the query loops filled (Movim, ImMov, docMov and
' others) and also looks up the tessere and GruppoMov tables and runs the cheque checks. The radio
' button handlers uncheck one another, clear the cheque fields and redirect the choice when
' NumePre is D001/D002 or PR01/PR02.
Partial Public Class PrimNot
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ModiDM As System.Windows.Forms.Button
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ModiGM As System.Windows.Forms.Button
    ''' <summary>
    ''' Shown or hidden by the payment radio handlers according to which payment button and which of
    ''' RadioButton1/RadioButton2 are checked.
    ''' </summary>
    Friend WithEvents Scontrino As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds one entry per matching row, in the form Movimento*ImportoMov*DataMov*NumeroMov, and is
    ''' shown only when more than one row matches.
    ''' </summary>
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Picking an entry copies its text into TextBox34, then the list is emptied and hidden.
    ''' </summary>
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim numma As Object = Nothing
        Button8.Visible = False
        ListBox2.Visible = False
        CheckBox2.Checked = False
        ' The item is a "*"-separated string; fields 0, 2, 4 and 8 are read, so an item with fewer
        ' than nine fields makes elem(8) throw.
        MioDato = ListBox2.SelectedItem
        elem = Split(MioDato, "*")
        NumElem = UBound(elem)

        Cmovimento = elem(2)
        DataMovimento = elem(0)
        Dim RicevStra As Object = elem(8)
        Emov = elem(4)
        ' A "*" caption on Button6 is reset to "Selez." and controlla_conti runs before the
        ' movement is looked up.
        If Button6.Text = "*" Then
            Button6.Text = "Selez."
            controlla_conti()
        End If
        ' nmt counts the matching rows, and numma keeps the NumeroMov of the last row read.
        nmt = 0
        ListBox4.Items.Clear()
        ' OleDb placeholders are positional, so the AddWithValue calls must stay in the same order
        ' as the ? marks: movement, date, receipt.
        Dim cmd4 As New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.DataMov=? and PrimaNota.RicevutaStra=?")
        cmd4.Parameters.AddWithValue("?", Trim(Cmovimento))
        cmd4.Parameters.AddWithValue("?", DataMovimento)
        cmd4.Parameters.AddWithValue("?", RicevStra)
        Connessione.Open()
        cmd4.Connection = Connessione
        rst = cmd4.ExecuteReader

        ' Each row overwrites the shared fields, so after the loop they hold the last row's
        ' values; with one match these are exactly what scrivi_movimento displays.
        Do While rst.Read
            nmt = nmt + 1
            numma = rst("NumeroMov")
            CodSocMov = rst("CodiceSocioMov")
            Movim = rst("Movimento")
            ImMov = rst("ImportoMov")
            MotMov = rst("MotivoMov")
            DaMov = rst("DataMov")
            docMov = rst("DocumentoMov")
            TipMov = rst("TipoMov")
            NumAss = rst("NumeroAssegno")
            AnnoGest = rst("AnnoGestione")
            CodGrup = rst("CodiceGruppo")
            DescrizDoc = rst("Documento")
            NRicevStra = rst("RicevutaStra")

            ' Example: movement "A1", amount 10, date d and number 7 give "A1*10*d*7", the layout
            ' ListBox4_SelectedIndexChanged splits back apart.
            w = Movim & "*" & ImMov & "*" & DaMov & "*" & numma
            ListBox4.Items.Add(w)


        Loop

        ' The connection is closed before scrivi_movimento, which reopens it for the group lookup.
        Connessione.Close()
        ' With two or more rows the user must choose from ListBox4. With no rows numma stays
        ' Nothing and the shared fields keep whatever an earlier load left in them.
        If nmt > 1 Then
            ListBox4.Visible = True
        Else
            TextBox33.Text = numma
            scrivi_movimento()
        End If

    End Sub
    
    ''' <summary>
    ''' Takes no arguments and reads only the shared fields set by the two list handlers, so it must
    ''' run after one of them has filled those fields.
    ''' </summary>
    Sub scrivi_movimento()

        TextBox20.Text = CodSocMov

        TextBox21.Text = DaMov
        TextBox22.Text = Movim

        ' An empty Documento is turned into "-", and only a real value triggers TrovaFattura.
        If DescrizDoc = "" Then DescrizDoc = "-"
        If DescrizDoc <> "-" Then TrovaFattura()
        ' Val gives 0 for blank or non-numeric text, so the tessere lookup runs only for a
        ' numeric, non-zero member code.
        If Val(TextBox20.Text) <> 0 Then

            ' Uses ConnessioneS rather than Connessione, matching on member code and renewal date
            ' as shown in TextBox20 and TextBox21.
            Dim cmd7 As New OleDb.OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and tessere.DataRinnovoTes=?")
            cmd7.Parameters.AddWithValue("?", Trim(TextBox20.Text))
            cmd7.Parameters.AddWithValue("?", Trim(TextBox21.Text))
            ConnessioneS.Open()
            cmd7.Connection = ConnessioneS
            rst = cmd7.ExecuteReader

            ' If several rows match, the last one's AnnoTessera ends up in TextBox23; Tesseram
            ' becomes "OK" only if a row is read.
            While rst.Read = True
                CodSoc = rst("CodiceTesSocio")
                annotessera = rst("AnnoTessera")
                DataRinn = rst("DataRinnovoTes")
                Tesseram = "OK"

                TextBox23.Text = annotessera

            End While
            ConnessioneS.Close()
        End If



        TextBox8.Text = DaMov
        TextBox9.Text = Movim
        TextBox10.Text = MotMov
        TextBox10.Visible = True
        ComboBox1.Visible = False
        TextBox12.Text = NumAss
        ' NumeAss is the copy the cheque routines below work with.
        NumeAss = NumAss

        ' The cheque checks run only for a non-zero cheque number; ControlloArchivioAssegni sets
        ' Blocc, which decides the next steps.
        If Val(NumeAss) <> 0 Then
            Call ControlloArchivioAssegni()

            If Blocc = "OK" Then
                Call controllamovass()
            End If

            ' On "KO" the sub exits at once, so the amount, group, payment buttons and Azione are
            ' not filled in for this movement.
            If Blocc = "KO" Then
                Dim Mioass = MsgBox("BOCCHETTO ASSEGNI NON INSERITO " & Chr(13) & " CONTROLLA NUMERO ASSEGNO ")
                Exit Sub

            Else

                TextBox24.Text = NumBloc
                TextBox27.Text = NumCC

                ' confrontaassegno runs only when UltimoAssegno, read as a number, is at least
                ' NumAss: with UltimoAssegno "120", cheque 115 runs it and cheque 130 skips it.
                If Val(UltimoAssegno) >= NumAss Then

                    Call confrontaassegno()
                End If

            End If

        End If

        TextBox13.Text = ImMov
        TextBox14.Text = AnnoGest
        TextBox15.Text = CodGrup

        ' The group description is looked up by the code just put in TextBox15; if no row matches,
        ' DescGrupMov keeps its previous value.
        Dim cmd2 As New OleDb.OleDbCommand("SELECT * From GruppoMov Where GruppoMov.CodiceGruppo=?")
        cmd2.Parameters.AddWithValue("?", Trim(TextBox15.Text))
        Connessione.Open()
        cmd2.Connection = Connessione
        rst1 = cmd2.ExecuteReader

        Do While rst1.Read
            CodGrupMov = rst1("CodiceGruppo")
            DescGrupMov = rst1("DescrizioneGruppo")

        Loop
        Connessione.Close()

        TextBox16.Text = DescGrupMov
        ComboBox2.Visible = False
        TextBox37.Text = TipMov
        ' The last character of TipMov picks the direction: "XE" checks RadioButton1 and "XU"
        ' checks RadioButton2.
        If Mid(TipMov, Len(TipMov), 1) = "E" Then RadioButton1.Checked = True
        If Mid(TipMov, Len(TipMov), 1) = "U" Then RadioButton2.Checked = True
        ' docMov must equal one of these labels exactly. Setting Checked from code does not raise
        ' Click, so the panel logic in the Click handlers does not run here; that is why Assegno
        ' is shown directly.
        If docMov = "Contanti" Then RadioButton3.Checked = True
        If docMov = "Assegno" Then
            RadioButton4.Checked = True
            Assegno.Visible = True
        End If
        If docMov = "Bonifico" Then RadioButton5.Checked = True

        If docMov = "Ritiro CC" Then RadioButton6.Checked = True
        If docMov = "Carta Credito" Then RadioButton8.Checked = True
        TextBox2.Text = X
        ' Puts the form in edit mode: Azione is shown in Label6, and the buttons for changing
        ' movement and group appear.
        Azione = "MODIFICA"
        Label6.Text = Azione

        ModiGM.Visible = True
        ModiDM.Visible = True

    End Sub

    Private Sub ListBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.Click

        ListBox3.Visible = False

    End Sub

    ''' <summary>
    ''' Splits the entry in the order it was built: 0 movement, 1 amount, 2 date, 3 NumeroMov.
    ''' </summary>
    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        MioDato = ListBox4.SelectedItem
        elem = Split(MioDato, "*")
        NumElem = UBound(elem)
        Cmovimento = elem(0)
        DataMovimento = elem(2)
        ImMov = elem(1)
        nmov = Val(elem(3))

        ' Movement, date and amount can match several rows, so the loop keeps only the row whose
        ' NumeroMov equals nmov.
        Dim cmd As New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.DataMov=? and PrimaNota.ImportoMov=?")
        cmd.Parameters.AddWithValue("?", Trim(Cmovimento))
        cmd.Parameters.AddWithValue("?", DataMovimento)
        cmd.Parameters.AddWithValue("?", ImMov)
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader

        Do While rst1.Read

            NumMov = rst1("NumeroMov")

            ' Rows with another number are skipped. If none matches, the shared fields keep the
            ' values left by the ListBox2 query.
            If NumMov <> Val(nmov) Then

            Else
                CodSocMov = rst1("CodiceSocioMov")
                Movim = rst1("Movimento")
                ImMov = rst1("ImportoMov")
                MotMov = rst1("MotivoMov")
                DaMov = rst1("DataMov")
                docMov = rst1("DocumentoMov")
                TipMov = rst1("TipoMov")
                NumAss = rst1("NumeroAssegno")
                AnnoGest = rst1("AnnoGestione")
                CodGrup = rst1("CodiceGruppo")
                DescrizDoc = rst1("Documento")
                NRicevStra = rst1("RicevutaStra")

            End If
        Loop
        Connessione.Close()
        ' The list is emptied and hidden before the chosen row is displayed.
        ListBox4.Items.Clear()
        ListBox4.Visible = False

        scrivi_movimento()

    End Sub

    Private Sub ListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox5.SelectedIndexChanged
        TextBox34.Text = ListBox5.SelectedItem
        ListBox5.Items.Clear()
        ListBox5.Visible = False
    End Sub

    ''' <summary>
    ''' Empties the movement code and reason and shows ComboBox1 so a new movement can be chosen.
    ''' </summary>
    Private Sub ModiDM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModiDM.Click
        TextBox9.Text = ""
        TextBox10.Text = ""
        ComboBox1.Text = ""
        ComboBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Empties the group code and description and shows ComboBox2 for a new group.
    ''' </summary>
    Private Sub ModiGM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModiGM.Click

        TextBox15.Text = ""
        TextBox16.Text = ""
        ComboBox2.Visible = True

    End Sub

    ''' <summary>
    ''' Hides all three payment panels. If the cheque or card button is checked, the choice reverts
    ''' to RadioButton2.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        If RadioButton1.Checked = True Then

            Scontrino.Visible = False
            Bonifico.Visible = False
            Assegno.Visible = False


        End If
        If RadioButton4.Checked Or RadioButton8.Checked = True Then
            RadioButton1.Checked = False
            RadioButton2.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Scontrino is shown unless TextBox9 holds "RS03", then hidden again when RadioButton7 or
    ''' RadioButton6 is checked; Assegno and Bonifico follow RadioButton4 and RadioButton5.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        If RadioButton2.Checked = True Then
            If TextBox9.Text <> "RS03" Then Scontrino.Visible = True
            If RadioButton7.Checked = True Then Scontrino.Visible = False
            If RadioButton6.Checked = True Then Scontrino.Visible = False


            If RadioButton4.Checked = True Then
                Assegno.Visible = True
            Else
                Assegno.Visible = False

            End If
            If RadioButton5.Checked = True Then
                Bonifico.Visible = True
            Else
                Bonifico.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' For NumePre D001/D002 the click is moved to RadioButton7, and for PR01/PR02 to RadioButton6.
    ''' Each handler unchecks the other payment buttons itself, so a new payment button must be
    ''' added to every such list.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        If NumePre = "D001" Or NumePre = "D002" Then
            RadioButton7.Checked = True
            RadioButton3.Checked = False
        ElseIf NumePre = "PR01" Or NumePre = "PR02" Then
            RadioButton6.Checked = True
            RadioButton3.Checked = False
        Else
            RadioButton4.Checked = False
            RadioButton5.Checked = False
            RadioButton8.Checked = False

            RadioButton6.Checked = False
            RadioButton7.Checked = False
            Assegno.Visible = False
            Bonifico.Visible = False
            ' Scontrino depends on RadioButton1: shown for cash only when RadioButton1 is
            ' unchecked.
            If RadioButton3.Checked = True And RadioButton1.Checked = True Then Scontrino.Visible = False
            If RadioButton3.Checked = True And RadioButton1.Checked = False Then Scontrino.Visible = True
            If RadioButton3.Checked = False Then Scontrino.Visible = False
            TextBox12.Text = ""
            TextBox24.Text = ""
            ' Choosing cash resets cifra to "0" and writes it, formatted, into TextBox32, and also
            ' clears the cheque number and TextBox24.
            cifra = "0"
            TextBox32.Text = Format(cifra, "##,##0.00")
        End If

    End Sub

    ''' <summary>
    ''' Cheque forces RadioButton2 and unchecks RadioButton1, so the RadioButton1 tests below always
    ''' find it unchecked and Assegno is shown whenever RadioButton4 stays checked.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        If NumePre = "D001" Or NumePre = "D002" Then
            RadioButton7.Checked = True
            RadioButton4.Checked = False
        ElseIf NumePre = "PR01" Or NumePre = "PR02" Then
            RadioButton6.Checked = True
            RadioButton4.Checked = False
        Else
            RadioButton1.Checked = False
            RadioButton2.Checked = True
            RadioButton5.Checked = False
            RadioButton3.Checked = False
            RadioButton8.Checked = False

            RadioButton6.Checked = False
            RadioButton7.Checked = False
            TextBox12.Text = ""
            TextBox24.Text = ""
            cifra = "0"
            TextBox32.Text = Format(cifra, "##,##0.00")
            Bonifico.Visible = False
            Scontrino.Visible = False
            If RadioButton1.Checked = True Then Scontrino.Visible = False
            If RadioButton4.Checked = True And RadioButton1.Checked = True Then Assegno.Visible = False
            If RadioButton4.Checked = True And RadioButton1.Checked = False Then Assegno.Visible = True
            If RadioButton4.Checked = False Then Assegno.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Bonifico is shown only when RadioButton5 is checked and RadioButton1 is not; the cheque
    ''' fields and TextBox32 are reset as for the other buttons.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        If NumePre = "D001" Or NumePre = "D002" Then
            RadioButton7.Checked = True
            RadioButton5.Checked = False
        ElseIf NumePre = "PR01" Or NumePre = "PR02" Then
            RadioButton6.Checked = True
            RadioButton5.Checked = False
        Else

            RadioButton4.Checked = False
            RadioButton3.Checked = False
            RadioButton8.Checked = False
            RadioButton6.Checked = False
            RadioButton7.Checked = False
            TextBox12.Text = ""
            TextBox24.Text = ""
            Assegno.Visible = False
            Scontrino.Visible = False

            If RadioButton1.Checked = True Then Scontrino.Visible = False
            If RadioButton5.Checked = True And RadioButton1.Checked = True Then Bonifico.Visible = False
            If RadioButton5.Checked = True And RadioButton1.Checked = False Then Bonifico.Visible = True
            If RadioButton5.Checked = False Then Bonifico.Visible = False
            cifra = "0"
            TextBox32.Text = Format(cifra, "##,##0.00")

        End If

    End Sub

    ''' <summary>
    ''' Redirects only for D001/D002, so PR01/PR02 keep this button, as the other handlers require.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        If NumePre = "D001" Or NumePre = "D002" Then
            RadioButton7.Checked = True
            RadioButton6.Checked = False
        Else
            RadioButton4.Checked = False
            RadioButton3.Checked = False
            RadioButton8.Checked = False
            RadioButton5.Checked = False
            RadioButton7.Checked = False
            TextBox12.Text = ""
            TextBox24.Text = ""
            Assegno.Visible = False
            Scontrino.Visible = False
            cifra = "0"
            TextBox32.Text = Format(cifra, "##,##0.00")
            Bonifico.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Redirects only for PR01/PR02, so D001/D002 keep this button.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        If NumePre = "PR01" Or NumePre = "PR02" Then
            RadioButton6.Checked = True
            RadioButton7.Checked = False
        Else
            RadioButton4.Checked = False
            RadioButton3.Checked = False
            RadioButton8.Checked = False
            RadioButton5.Checked = False
            RadioButton6.Checked = False
            TextBox12.Text = ""
            TextBox24.Text = ""
            Assegno.Visible = False
            Scontrino.Visible = False
            cifra = "0"
            TextBox32.Text = Format(cifra, "##,##0.00")
            Bonifico.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Like cheque, this forces RadioButton2, matching the RadioButton1 handler, which will not let
    ''' RadioButton1 stay checked alongside this button.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        If NumePre = "D001" Or NumePre = "D002" Then
            RadioButton7.Checked = True
            RadioButton8.Checked = False
        ElseIf NumePre = "PR01" Or NumePre = "PR02" Then
            RadioButton6.Checked = True
            RadioButton8.Checked = False
        Else
            RadioButton1.Checked = False
            RadioButton2.Checked = True
            RadioButton4.Checked = False
            RadioButton3.Checked = False
            RadioButton7.Checked = False
            RadioButton5.Checked = False
            RadioButton6.Checked = False
            TextBox12.Text = ""
            TextBox24.Text = ""
            Assegno.Visible = False
            If RadioButton1.Checked = True Then Scontrino.Visible = False Else Scontrino.Visible = True
            cifra = "0"
            TextBox32.Text = Format(cifra, "##,##0.00")
            Bonifico.Visible = False
            Scontrino.Visible = False
        End If
    End Sub

End Class
