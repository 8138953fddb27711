''' <summary>
''' Builds five lists, one per activity, of members whose card for either of the two years in
''' Frequenze.TextBox8 marks that activity and who also have a matching FregAttivita row; from there
''' the user can print one list or open a member in Tesserament. Each time the form is activated,
''' the lists are cleared and CercaIscritti rebuilds them. CercaIscritti hands socio and Attiv_X to
''' ControlloIscriAtt through fields and reads the answer back from iscr. Both methods use
''' ConnessioneS and the reader field rst2. The check boxes pick the list for STAMPA_Click, which
''' stores the choice in Ritorno; each list's selection handler reads Ritorno.
''' </summary>
Public Class IscrittiAttiv

    ''' <summary>
    ''' annoA and annoB hold the two years cut from the year text. NAttiv counts the activities
    ''' marked on the current card. socio carries the member code into ControlloIscriAtt.
    ''' </summary>
    Dim annoA, annoB, NAttiv, socio As Object
    ''' <summary>
    ''' rig and Lin are used at indices 1–5, one per activity list. numins holds the member codes
    ''' (each followed by its activity number) already listed and is cleared only at indices 1–500.
    ''' </summary>
    Dim Casella(1000), rig(6), Lin(6), numins(500), n As Object


    ''' <summary>
    ''' The five check boxes act as a single choice: checking one clears the other four. Setting the
    ''' others to False raises their handlers, but those do nothing because their box is unchecked.
    ''' Unchecking the only checked box leaves none checked, and STAMPA_Click then prints nothing.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            CheckBox2.Checked = False
            CheckBox1.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox1.Checked = False
            CheckBox5.Checked = False
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox1.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' The form is hidden, not closed, so when it is shown again the Activated handler runs the
    ''' search again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ListaFreg.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, not just once. The lists are cleared first
    ''' because CercaIscritti only adds items.
    ''' </summary>
    Private Sub IscrittiAttiv_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        RadioButton1.Checked = True
        RadioButton2.Checked = False
        RadioButton3.Checked = False

        Call CercaIscritti()

    End Sub

    ''' <summary>
    ''' Load only sets the size; the lists are filled on Activated.
    ''' </summary>
    Private Sub IscrittiAttiv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Enabled = True
        Me.Width = 1000
        Me.Height = 700


    End Sub

    ''' <summary>
    ''' Reads every card for either year and counts, in NAttiv, the activities marked "SI" or "SI /
    ''' SI". It then walks those activities from 1 to 5 through the labels salto2, salto3, salto4
    ''' and salto6. Each activity confirmed by ControlloIscriAtt and not yet in numins goes to
    ''' salto5, where the member name is looked up and added to that activity's list. Afterwards,
    ''' when NAttiv &gt; 1, control jumps back to the label of the next activity.
    ''' </summary>
    Public Sub CercaIscritti()

        Dim iii As Integer
        Dim indice As Object

        ' rig and Lin are fields that keep their values between runs, so they are zeroed here;
        ' otherwise the labels would add up totals across activations.
        rig(1) = 0
        rig(2) = 0
        rig(3) = 0
        rig(4) = 0
        rig(5) = 0
        Lin(1) = 0
        Lin(2) = 0
        Lin(3) = 0
        Lin(4) = 0
        Lin(5) = 0

        For iii = 1 To 500
            numins(iii) = 0
        Next iii
        n = 0


        ' The year text is split by position: for "AAAA/BBBB", characters 1–4 give annoA "AAAA"
        ' and characters 6–9 give annoB "BBBB". The fifth character is ignored.
        AnnoAtt = Frequenze.TextBox8.Text
        annoA = Mid(AnnoAtt, 1, 4)
        annoB = Mid(AnnoAtt, 6, 4)

        ' OleDb binds "?" placeholders in the order the parameters are added, so annoA fills the
        ' first "?" and annoB the second; the "@" names play no part.
        Dim sqlv As New OleDb.OleDbCommand("SELECT * From tessere Where tessere.AnnoTessera=? or tessere.AnnoTessera=?")
        sqlv.Parameters.AddWithValue("@annoA", annoA)
        sqlv.Parameters.AddWithValue("@annoB", annoB)

        ' Closed first, because OleDbConnection.Open throws if the connection is already open.
        ConnessioneS.Close()
        ConnessioneS.Open()
        sqlv.Connection = ConnessioneS
        rst1 = sqlv.ExecuteReader()

        Do While rst1.Read()
            CodSoc = rst1("CodiceTesSocio")
            DataRinn = rst1("DataRinnovoTes")
            annotessera = rst1("AnnoTessera")
            AttivPisc = rst1("AttPiscina")
            AttivPale = rst1("AttPalestra")
            AttivBallo = rst1("AttBallo")
            AttivGinn = rst1("AttGinnastica")
            AttivBGrup = rst1("AttBalliGru")


            ' a ends as the highest-numbered marked activity, because each later match overwrites
            ' it.
            NAttiv = 0
            a = 0

            If AttivPisc = "SI" Or AttivPisc = "SI / SI" Then
                NAttiv = NAttiv + 1
                a = 1
            End If

            If AttivPale = "SI" Or AttivPale = "SI / SI" Then
                NAttiv = NAttiv + 1
                a = 2
            End If

            If AttivBallo = "SI" Or AttivBallo = "SI / SI" Then
                NAttiv = NAttiv + 1
                a = 3
            End If

            If AttivGinn = "SI" Or AttivGinn = "SI / SI" Then
                NAttiv = NAttiv + 1
                a = 4
            End If

            If AttivBGrup = "SI" Or AttivBGrup = "SI / SI" Then
                NAttiv = NAttiv + 1
                a = 5
            End If

            If NAttiv > 1 Then
                atvt(NAttiv) = a
            End If


            ' A card with no marked activity adds nothing and goes straight to the next card.
            If NAttiv = 0 Then
                GoTo salto
            End If



            ' Worked case: a card with Pisc "SI" and Ballo "SI / SI" gives NAttiv = 2. Activity 1
            ' is listed, then NAttiv > 1 jumps to salto2. Pale is not marked, so control passes to
            ' salto3, where Ballo is listed with " - SI". The next jump leads through salto4 and
            ' salto6 to the Else branch, which ends the card.
            If AttivPisc = "SI" Or AttivPisc = "SI / SI" Then
                socio = CodSoc
                Attiv_X = "1"
                ' iscr is set to "NO" before each call, because ControlloIscriAtt only ever sets
                ' it to "SI", when it finds a row.
                iscr = "NO"
                Call ControlloIscriAtt()
                If iscr = "NO" Then
                    GoTo salto2
                End If
                n = n + 1
                j = 0
                For indice = 1 To n
                    ' numins holds the member code followed by the activity number. A card whose
                    ' member an earlier card already listed under this activity is skipped whole.
                    ' n is then stepped back so the slot is reused.
                    If Val(CodSoc & Attiv_X) = Val(numins(indice)) Then
                        n = n - 1
                        GoTo salto
                    End If
                Next indice
                ' n is raised before the scan, so the scan also reads the new, still-zero slot.
                ' Val turns the joined text into a number: code "0031" with activity "1" gives
                ' 311, so codes that differ only in leading zeros compare as equal.
                numins(n) = CodSoc & Attiv_X
                GoTo salto5
            End If
salto2:
            ' The blocks for activities 2, 3 and 4 repeat the pattern of activity 1. An
            ' unconfirmed activity falls through to the next label; a confirmed new one goes to
            ' salto5.
            If AttivPale = "SI" Or AttivPale = "SI / SI" Then
                socio = CodSoc
                Attiv_X = "2"
                iscr = "NO"
                Call ControlloIscriAtt()
                If iscr = "NO" Then
                    GoTo salto3
                End If
                n = n + 1
                For indice = 1 To n
                    If Val(CodSoc & Attiv_X) = Val(numins(indice)) Then
                        n = n - 1
                        GoTo salto
                    End If
                Next indice
                numins(n) = CodSoc & Attiv_X
                GoTo salto5
            End If
salto3:

            If AttivBallo = "SI" Or AttivBallo = "SI / SI" Then
                socio = CodSoc
                Attiv_X = "3"
                iscr = "NO"
                Call ControlloIscriAtt()
                If iscr = "NO" Then
                    GoTo salto4
                End If
                n = n + 1
                For indice = 1 To n
                    If Val(CodSoc & Attiv_X) = Val(numins(indice)) Then
                        n = n - 1
                        GoTo salto
                    End If
                Next indice
                numins(n) = CodSoc & Attiv_X
                GoTo salto5
            End If
salto4:

            If AttivGinn = "SI" Or AttivGinn = "SI / SI" Then
                socio = CodSoc
                Attiv_X = "4"
                iscr = "NO"
                Call ControlloIscriAtt()
                If iscr = "NO" Then
                    GoTo salto6
                End If
                n = n + 1
                For indice = 1 To n
                    If Val(CodSoc & Attiv_X) = Val(numins(indice)) Then
                        n = n - 1
                        GoTo salto
                    End If
                Next indice
                numins(n) = CodSoc & Attiv_X
                GoTo salto5
            End If
salto6:
            If AttivBGrup = "SI" Or AttivBGrup = "SI / SI" Then
                socio = CodSoc
                If socio = "0031" Then
                    a = a
                End If
                Attiv_X = "5"
                iscr = "NO"
                Call ControlloIscriAtt()
                If iscr = "NO" Then
                    ' Activity 5 is the last one, so when it is unconfirmed, or unmarked (the Else
                    ' branch), the card is finished.
                    GoTo salto
                End If
                n = n + 1
                For indice = 1 To n
                    If Val(CodSoc & Attiv_X) = Val(numins(indice)) Then
                        n = n - 1
                        GoTo salto
                    End If
                Next indice
                numins(n) = CodSoc & Attiv_X

            Else
                GoTo salto
            End If
salto5:

            ' This lookup reuses rst2 on the same connection. If it returns several rows, the last
            ' one wins. If it returns none, numcli and nomecli are not reassigned here.
            Dim sql3 As New OleDb.OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
            sql3.Parameters.AddWithValue("@codice", CodSoc)
            sql3.Connection = ConnessioneS
            rst2 = sql3.ExecuteReader()

            Do While rst2.Read()
                numcli = rst2("Codicesocio")
                nomecli = rst2("NomeSocio")

            Loop

            ' Pads the name with spaces to at least 25 characters so the " - " and the code start
            ' at the same column in each list item. A 10-character name gets 15 spaces; names of
            ' 25 or more are left as they are. The selection handlers trim this padding off again.
            Do While (1)
                lunnom = Len(nomecli)
                If lunnom >= 25 Then
                    Exit Do
                End If

                nomecli = nomecli & " "
            Loop

            ' Attiv_X tells which activity reached salto5, so only one of the five blocks below
            ' runs. A "SI" card gives a plain line. A "SI / SI" card adds " - SI" and also counts
            ' in Lin. With a single marked activity, nothing jumps back, so the card ends at
            ' salto.
            If Attiv_X = "1" Then
                If AttivPisc = "SI" Then
                    ListBox1.Items.Add(nomecli & " - " & numcli)
                    rig(1) = rig(1) + 1
                    If NAttiv > 1 Then
                        GoTo salto2
                    End If
                End If

                If AttivPisc = "SI / SI" Then
                    ListBox1.Items.Add(nomecli & " - " & numcli & " - SI")
                    rig(1) = rig(1) + 1
                    Lin(1) = Lin(1) + 1
                    If NAttiv > 1 Then
                        GoTo salto2
                    End If
                End If
            End If

            If Attiv_X = "2" Then
                If AttivPale = "SI" Then
                    ListBox2.Items.Add(nomecli & " - " & numcli)
                    rig(2) = rig(2) + 1
                    If NAttiv > 1 Then
                        GoTo salto3
                    End If
                End If

                If AttivPale = "SI / SI" Then
                    ListBox2.Items.Add(nomecli & " - " & numcli & " - SI")
                    rig(2) = rig(2) + 1
                    Lin(2) = Lin(2) + 1
                    If NAttiv > 1 Then
                        GoTo salto3
                    End If
                End If
            End If

            If Attiv_X = "3" Then
                If AttivBallo = "SI" Then
                    ListBox3.Items.Add(nomecli & " - " & numcli)
                    rig(3) = rig(3) + 1
                    If NAttiv > 1 Then
                        GoTo salto4
                    End If

                End If

                If AttivBallo = "SI / SI" Then
                    ListBox3.Items.Add(nomecli & " - " & numcli & " - SI")
                    rig(3) = rig(3) + 1
                    Lin(3) = Lin(3) + 1
                    If NAttiv > 1 Then
                        GoTo salto4
                    End If
                End If
            End If


            If Attiv_X = "4" Then
                If AttivGinn = "SI" Then
                    ListBox4.Items.Add(nomecli & " - " & numcli)
                    rig(4) = rig(4) + 1
                    If NAttiv > 1 Then
                        GoTo salto6
                    End If
                End If

                If AttivGinn = "SI / SI" Then
                    ListBox4.Items.Add(nomecli & " - " & numcli & " - SI")
                    rig(4) = rig(4) + 1
                    Lin(4) = Lin(4) + 1
                    If NAttiv > 1 Then
                        GoTo salto6
                    End If
                End If
            End If

            ' Activity 5 has no later activity to return to, so there is no jump back here.
            If Attiv_X = "5" Then
                If AttivBGrup = "SI" Then
                    ListBox5.Items.Add(nomecli & " - " & numcli)
                    rig(5) = rig(5) + 1
                End If

                If AttivBGrup = "SI / SI" Then
                    ListBox5.Items.Add(nomecli & " - " & numcli & " - SI")
                    rig(5) = rig(5) + 1
                    Lin(5) = Lin(5) + 1
                End If
            End If


' Any GoTo salto ends work on the current card, and the loop reads the next one.
salto:
        Loop
        ConnessioneS.Close()

        ' Each label shows the lines added to its list (rig) and, among them, those marked "SI /
        ' SI" (Lin).
        Label4.Text = "Soci N° " & rig(1) & " Contr. N° " & Lin(1)
        Label5.Text = "Soci N° " & rig(2) & " Contr. N° " & Lin(2)
        Label6.Text = "Soci N° " & rig(3) & " Contr. N° " & Lin(3)
        Label8.Text = "Soci N° " & rig(4) & " Contr. N° " & Lin(4)
        Label10.Text = "Soci N° " & rig(5) & " Contr. N° " & Lin(5)

    End Sub

    ''' <summary>
    ''' Checks whether FregAttivita has a row for socio and Attiv_X, matched on the full year text
    ''' from TextBox8 rather than on either single year. So AnnoAttivita must equal the whole text,
    ''' e.g. "AAAA/BBBB". The caller reads the result from iscr. The fields TesSoc through InpoSoc,
    ''' and AnnoAtt, take the values of the last matching row; rst2 is reassigned here.
    ''' </summary>
    Public Sub ControlloIscriAtt()
        ANNOCORR = Frequenze.TextBox8.Text

        Dim sqltat As New OleDb.OleDbCommand("SELECT * From FregAttivita Where FregAttivita.TesseraSocio=? and FregAttivita.AttivitaSocio=? and FregAttivita.AnnoAttivita=?")
        sqltat.Parameters.AddWithValue("@socio", socio)
        sqltat.Parameters.AddWithValue("@attivita", Attiv_X)
        sqltat.Parameters.AddWithValue("@anno", ANNOCORR)
        sqltat.Connection = ConnessioneS
        rst2 = sqltat.ExecuteReader()

        Do While rst2.Read()
            TesSoc = rst2("TesseraSocio")
            AttiSoc = rst2("AttivitaSocio")
            MeseAtt = rst2("MeseAttivita")
            AnnoAtt = rst2("AnnoAttivita")
            InpoSoc = rst2("ImportoCentro")
            iscr = "SI"
        Loop

    End Sub

    ''' <summary>
    ''' Returns to Frequenze, hiding this form instead of closing it.
    ''' </summary>
    Private Sub USCITA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCITA.Click
        Frequenze.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Records the chosen list in Ritorno ("ATTIVITA1" to "ATTIVITA5"), sets provenienza and prints
    ''' it. With no box checked, nothing happens.
    ''' </summary>
    Private Sub STAMPA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STAMPA.Click
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then
            Exit Sub
        End If

        ' The check box handlers leave at most one box checked, so at most one of these
        ' assignments takes effect.
        If CheckBox1.Checked = True Then
            Ritorno = "ATTIVITA1"
        End If
        If CheckBox2.Checked = True Then
            Ritorno = "ATTIVITA2"
        End If
        If CheckBox3.Checked = True Then
            Ritorno = "ATTIVITA3"
        End If
        If CheckBox4.Checked = True Then
            Ritorno = "ATTIVITA4"
        End If
        If CheckBox5.Checked = True Then
            Ritorno = "ATTIVITA5"
        End If

        provenienza = "ATTIVITA"
        Stampa_elenco_mese()

    End Sub



    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged

        ' When this list is the print choice, or the list is emptied on activation, nothing is
        ' done. Otherwise the text before the first "-" is the padded name. It is trimmed and
        ' passed to Tesserament, and Ritorno becomes "ATTIVITA".
        If Ritorno = "ATTIVITA4" Or ListBox4.SelectedIndex < 0 Then Exit Sub

        ' Items have the form "padded name - code" or "padded name - code - SI". Splitting on "-"
        ' puts the name in elem(0). If the name itself contains "-", elem(0) holds only the part
        ' before it.
        MioDato = ListBox4.SelectedItem
        elem = Split(MioDato, "-")
        NumElem = UBound(elem)
        X = NumElem
        nomesoc = elem(0)
        Dim indirizcli = elem(1)
        Ritorno = "ATTIVITA"

        nome = Trim(nomesoc) : Tesserament.inizia() : Tesserament.ControllaSocio()

        Me.Hide()
        Tesserament.Show()
    End Sub

    ''' <summary>
    ''' Same steps as the ListBox4 handler, for activity 5. numerSoc receives the code part with its
    ''' surrounding spaces.
    ''' </summary>
    Private Sub ListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox5.SelectedIndexChanged

        If Ritorno = "ATTIVITA5" Or ListBox5.SelectedIndex < 0 Then Exit Sub

        MioDato = ListBox5.SelectedItem
        elem = Split(MioDato, "-")
        NumElem = UBound(elem)
        X = NumElem
        nomesoc = elem(0)
        numerSoc = elem(1)
        Ritorno = "ATTIVITA"

        nome = Trim(nomesoc) : Tesserament.inizia() : Tesserament.ControllaSocio()

        Me.Hide()
        Tesserament.Show()
    End Sub

    ''' <summary>
    ''' Same steps for activity 3. Ritorno set to "ATTIVITA" means none of the five lists matches
    ''' its own check in this form.
    ''' </summary>
    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged

        If Ritorno = "ATTIVITA3" Or ListBox3.SelectedIndex < 0 Then Exit Sub

        MioDato = ListBox3.SelectedItem
        elem = Split(MioDato, "-")
        NumElem = UBound(elem)
        X = NumElem
        nomesoc = elem(0)
        numerSoc = elem(1)
        Ritorno = "ATTIVITA"

        nome = Trim(nomesoc) : Tesserament.inizia() : Tesserament.ControllaSocio()
        Me.Hide()
        Tesserament.Show()
    End Sub

    ''' <summary>
    ''' Same steps for activity 2; the code part in indirizcli is not passed on.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

        If Ritorno = "ATTIVITA2" Or ListBox2.SelectedIndex < 0 Then Exit Sub

        MioDato = ListBox2.SelectedItem
        elem = Split(MioDato, "-")
        NumElem = UBound(elem)
        X = NumElem
        nomesoc = elem(0)
        Dim indirizcli = elem(1)
        Ritorno = "ATTIVITA"

        nome = Trim(nomesoc) : Tesserament.inizia() : Tesserament.ControllaSocio()


        Me.Hide()
        Tesserament.Show()

    End Sub

    ''' <summary>
    ''' Same steps for activity 1; only the trimmed name reaches Tesserament through nome.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If Ritorno = "ATTIVITA1" Or ListBox1.SelectedIndex < 0 Then Exit Sub

        MioDato = ListBox1.SelectedItem
        elem = Split(MioDato, "-")
        NumElem = UBound(elem)
        X = NumElem
        nomesoc = elem(0)
        Dim indirizcli = elem(1)
        Ritorno = "ATTIVITA"

        nome = Trim(nomesoc) : Tesserament.inizia() : Tesserament.ControllaSocio()
        Me.Hide()
        Tesserament.Show()

    End Sub


End Class
