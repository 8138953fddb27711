' Manages a member's activity card, contracts and monthly fees for one season on a form that
' shares module-level state (Azione, Na, cifra, the activity strings) and the OleDb connection
' ConnessioneS with other code. Button2 reads the member's card row from tessere, ticks the
' activity check boxes and fills the fee boxes, while Button6 reads the member's contract row from
' ContrAttiv into the Inse_Contr form. Picking an entry in ListBox1 parses it and switches the
' form into MODIFICA mode, and Meno and Piu step the season and clear the form through
' PUL_CAMBIO_ANNO. Label11 always echoes the current Azione.
Imports System.Data.OleDb

Partial Public Class Frequenze
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents SalvaCli As System.Windows.Forms.Button
    Friend WithEvents Modifica As System.Windows.Forms.Button
    Friend WithEvents ATTIVIT As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Loads the card of the member code in TextBox7 for the year in anno, and with an empty code
    ''' only shows a message.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim rstcli As OleDbCommand
        If TextBox7.Text = "" Then risposta = MsgBox("NESSUN SOCIO INSERITO ", , "CONTROLLO ATTIVITA")
        If Not TextBox7.Text = "" Then

            numercli = Trim(TextBox7.Text)
            ' Button4 is run first so every box starts unticked before the card is applied, and
            ' the activity strings are emptied so a year with no card leaves nothing ticked.
            Button4_Click(sender, e)
            AttivPisc = "" : AttivPale = "" : AttivBallo = "" : AttivGinn = "" : AttivBGrup = "" : NumTessAff = ""
            ATTIVIT.Visible = True
            cifra = "0"
            TextBox21.Text = Format(cifra, "##,##0.00")
            ' The shared connection is closed before it is reopened, so the Open below does not
            ' fail on a connection left open.
            ConnessioneS.Close()

            'SELECT CHE LEGGE ANNO DA TESSERE**
            rstcli = New OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and tessere.AnnoTessera=?")
            rstcli.Parameters.AddWithValue("@CodiceTesSocio", Trim(CStr(numercli)))
            ' OleDb binds parameters by position, so these must stay in the same order as the
            ' question marks.
            rstcli.Parameters.AddWithValue("@AnnoTessera", Trim(anno))
            ConnessioneS.Open()
            rstcli.Connection = ConnessioneS
            rst3 = rstcli.ExecuteReader
            ' If several card rows match, the last one read wins. If none match, no activity is
            ' ticked and no card number is shown.
            Do While rst3.Read()
                CodSoc = rst3!CodiceTesSocio
                NumTessAff = rst3!tesseraaff
                DataRinn = rst3!DataRinnovoTes
                annotessera = rst3!AnnoTessera
                AttivPisc = rst3!AttPiscina
                AttivPale = rst3!AttPalestra
                AttivBallo = rst3!AttBallo
                AttivGinn = rst3!AttGinnastica
                AttivBGrup = rst3!AttBalliGru
                ComunDive = rst3!ComuneDive
                NAffDive = rst3!NumAffDive
            Loop

            ' "SI" ticks the first box of an activity pair, and "SI / SI" also ticks the second.
            ' The boxes were unticked above through Button4.
            If AttivPisc = "SI" Then CheckBox4.Checked = True
            If AttivPisc = "SI / SI" Then
                CheckBox4.Checked = True
                CheckBox5.Checked = True
                ' When several activities are "SI / SI", attivi keeps the last one in this order,
                ' so with palestra and ballo both doubled it ends as "BALLO". It is not reset
                ' here, so with no doubled activity it keeps its earlier value.
                attivi = "PISCINA"
            End If
            If AttivPale = "SI" Then CheckBox2.Checked = True
            If AttivPale = "SI / SI" Then
                CheckBox2.Checked = True
                CheckBox6.Checked = True
                attivi = "PALESTRA"
            End If
            If AttivBallo = "SI" Then CheckBox3.Checked = True
            If AttivBallo = "SI / SI" Then
                CheckBox3.Checked = True
                CheckBox7.Checked = True
                attivi = "BALLO"
            End If
            If AttivGinn = "SI" Then CheckBox8.Checked = True
            If AttivGinn = "SI / SI" Then
                CheckBox8.Checked = True
                CheckBox9.Checked = True
                attivi = "GINNASTICA"
            End If
            If AttivBGrup = "SI" Then CheckBox10.Checked = True
            If AttivBGrup = "SI / SI" Then
                CheckBox10.Checked = True
                CheckBox11.Checked = True
                attivi = "BALLI GRUPPO"
            End If
            TextBox14.Text = NumTessAff
            CercaAttivita()
            ' The same ContCent result fills both fee boxes, replacing the zero written into
            ' TextBox21 above.
            cifra = ContCent(MsCor)
            TextBox22.Text = Format(cifra, "##,##0.00")
            TextBox21.Text = Format(cifra, "##,##0.00")
            ' SalvaCli was made visible again by the Button4 call, so it is hidden only at the
            ' end.
            SalvaCli.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Sets Azione to INIZIO, then prepares and shows the ListaFreg window titled with the season,
    ''' and only after that enables Timer1.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Azione = "INIZIO"
        Label31.Text = "ATTENDI ..  CONTROLLO PRESENSE E PAGAMENTI"
        Label31.Visible = True
        ListaFreg.Text = " LISTA FREQUENZE ATTIVITA' ANNO " & TextBox8.Text
        ListaFreg.INIZIO()
        ListaFreg.Show()
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears the fee box and all ten activity boxes, and hides the activity group. Button2 calls
    ''' it directly as its reset step.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        TextBox22.Text = ""
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox2.Checked = False
        CheckBox6.Checked = False
        CheckBox8.Checked = False
        CheckBox9.Checked = False
        CheckBox3.Checked = False
        CheckBox7.Checked = False
        CheckBox10.Checked = False
        CheckBox11.Checked = False
        ATTIVIT.Visible = False
        SalvaCli.Visible = True
    End Sub


    ''' <summary>
    ''' Unlocks the five activity radio buttons and switches to MODIFICAATT mode.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        RadioButton1.Enabled = True
        RadioButton2.Enabled = True
        RadioButton3.Enabled = True
        RadioButton4.Enabled = True
        RadioButton5.Enabled = True
        ATTIVIT.Visible = False
        Azione = "MODIFICAATT"
        Label11.Text = Azione
        RectangleShape3.Visible = True
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Dim rstarr As OleDbCommand

        Inse_Contr.Close()
        ' From here any runtime error, such as a query on a table that cannot be read, jumps to
        ' SALTA.
        On Error GoTo SALTA
        SocioAtt = TextBox7.Text
        If SocioAtt = "" Then
            MESSAGGIO = MsgBox("Codice Socio Non Inserito ", , "CONTROLLO ATTIVITA'")
            Exit Sub
        End If
        AnnoAtt = TextBox8.Text
        ' ArchContr stays "NO" unless the loop below reads at least one contract row, and the
        ' values reset here are what the form shows when none exists.
        ArchContr = "NO"
        Inse_Contr.TextBox1.Text = ""
        Inse_Contr.TextBox2.Text = ""
        Inse_Contr.TextBox3.Text = ""
        ImpContrAtt = CSng("0")
        CodAtt = "" : CostMagg = 0
        Inse_Contr.TextBox4.Text = ""
        Inse_Contr.TextBox5.Text = ""
        Inse_Contr.Label6.Text = ""
        Inse_Contr.TextBox6.Text = ""
        Inse_Contr.TextBox7.Text = ""
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        ATTIVIT.Visible = False
        TotCont = 0
        ConnessioneS.Close()

        'SELECT CHE LEGGE DA CONTRATTI ATTIVITA*********
        rstarr = New OleDbCommand("SELECT * From ContrAttiv Where ContrAttiv.CodicSoc=? and  ContrAttiv.AnnoAtt=?")
        rstarr.Parameters.AddWithValue("@CodicSoc", CStr(SocioAtt))
        rstarr.Parameters.AddWithValue("@AnnoAtt", CStr(AnnoAtt))
        ConnessioneS.Open()
        rstarr.Connection = ConnessioneS
        rst1 = rstarr.ExecuteReader
        ' With several matching rows, the last one read supplies every field.
        While rst1.Read()
            CodAtt = rst1("CodicAtt")    'CODICE ATTIVITA' CONTRATTATA
            CodSocAtt = rst1("CodicSoc") ' CODICE SOCIO
            AnnAtt = rst1("AnnoAtt")     'Anno attivita'
            ImpContrAtt = rst1("ImportContr")
            CostMagg = rst1("costomagg")

            ArchContr = "SI"
        End While
        ConnessioneS.Close()
Salta2:
        Inse_Contr.TextBox1.Text = TextBox7.Text
        Inse_Contr.TextBox2.Text = TextBox1.Text
        cifra = ImpContrAtt
        Inse_Contr.TextBox3.Text = Format(cifra, "##,##0.00")
        ' TextBox4 was emptied above, so Val gives 0 and TotCont is the formatted amount read
        ' back. For example, an amount of 120.5 becomes "120.50" and then 120.5.
        TotCont = CSng(CSng(Inse_Contr.TextBox3.Text) + Val(Inse_Contr.TextBox4.Text))
        Inse_Contr.TextBox5.Text = CodAtt
        Inse_Contr.Label6.Text = Attiv_X
        Inse_Contr.TextBox6.Text = Format(TotCont, "##,##0.00")
        cifra = CostMagg
        Inse_Contr.TextBox7.Text = Format(cifra, "##,##0.00")
        Azione = "INSERISCICONTR"
        Label11.Text = Azione
        ' The label tells Inse_Contr whether it is creating a new contract or editing the one that
        ' was found.
        If ArchContr = "NO" Then Inse_Contr.Label8.Text = "NUOVO"
        If ArchContr = "SI" Then
            Inse_Contr.Label8.Text = "MODIFICA"
        End If
        RectangleShape3.Visible = True

        Exit Sub
' After the prompt, whatever the answer, control resumes at Salta2 and fills the form with the
' values reset or read before the error.
SALTA:
        risposta = MsgBox("TABELLA CONTRIBUTI ARRETR. NON ESISTE" & Chr(13) & "              VUOI CREARLA ADESSO ? ", MsgBoxStyle.YesNo, " TABELLA ATTIVITA' ")
        If risposta = MsgBoxResult.Yes Then
            aggiungiTabContrArretrato()
        End If
        GoTo Salta2

    End Sub


    ''' <summary>
    ''' Each entry is split on "-" and needs at least six fields: 0 is the record number, 1 the
    ''' card, 3 the activity number, 4 the month and 5 the amount. For example
    ''' "12-A34-x-2-GENNAIO-30.00" gives nfr 12, TESS "A34", Na 2 and impmese "30.00".
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        MioDato = ListBox1.SelectedItem
        elem = Split(MioDato, "-")
        NumElem = UBound(elem)
        nfr = Val(elem(0))
        TESS = elem(1)
        Na = Val(elem(3))
        mesefre = elem(4)
        impmese = elem(5)
        'CONTROLLO x vedere se L'ATTIVITA' E' STATA ANNULLATA ****
        If Val(impmese) <= 0 Then
            MESSAGGIO = MsgBox("L'ATTIVITA' E' STATA ANNULLATA E RIMBORSATA " & Chr(13) & " Vuoi inserire un nuovo Contributo ? " & Chr(13) & "  - SI - per continuare   - NO - per uscire ", MsgBoxStyle.YesNo, "CONTROLLO ATTIVITA '")
            ' No resets the season and clears the list, and Yes goes on to edit the entry.
            If MESSAGGIO = MsgBoxResult.No Then
                CheckBox12.Visible = False
                TextBox8.Text = ""
                ' Months 9 to 12 start a season in anno and other months a season that ended in
                ' anno. With mesex 3 the text is anno-1 followed by "-" and anno.
                If Val(mesex) > 8 And Val(mesex) <= 12 Then
                    TextBox8.Text = anno & "-" & anno + 1
                Else
                    TextBox8.Text = anno - 1 & "-" & anno
                End If
                ComboBox2.Text = Nothing
                CheckBox13.Checked = True
                ListBox1.Items.Clear()
                ListBox1.Visible = False
                Exit Sub
            End If

        End If


        Controllabut()
        Azione = "MODIFICA"
        Stampa.Visible = True
        Label11.Text = Azione
        CheckBox1.Checked = True

        ComboBox2.Text = mesefre
        cifra = impmese
        ' A box holding "SI" is left as it is. Otherwise it takes the entry's amount and Label17
        ' shows that amount in words.
        If TextBox11.Text = "SI" Then
        Else
            TextBox11.Text = Format(cifra, "##,##0.00")
            Label17.Text = NumeroInLettere(TextBox11.Text)
        End If
        Modifica.Visible = True
        TextBox10.Text = nfr
        ' The entry's original key values are saved in the V variables before the user changes the
        ' fields.
        TesSocV = TESS
        AttiSocV = Na
        MeseAttV = mesefre
        AnnoAttV = TextBox8.Text
    End Sub
    ''' <summary>
    ''' Ticks the radio button for activity number Na from 1 to 5, and any other value ticks none.
    ''' </summary>
    Sub Controllabut()
        If Na = 1 Then RadioButton1.Checked = True
        If Na = 2 Then RadioButton2.Checked = True
        If Na = 3 Then RadioButton3.Checked = True
        If Na = 4 Then RadioButton4.Checked = True
        If Na = 5 Then RadioButton5.Checked = True
    End Sub

    ''' <summary>
    ''' Hides the name list once a name is picked and looks up the member by that name.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        nome = ListBox2.SelectedItem
        ListBox2.Visible = False
        TextBox1.Text = nome
        trovanomsocio()
    End Sub

    Private Sub ListaIscritti_Click(sender As System.Object, e As System.EventArgs) Handles ListaIscritti.Click
        IscrittiAttiv.Text = IscrittiAttiv.Text & " ANNO " & TextBox8.Text
        IscrittiAttiv.Show()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' The picker's text is converted with CDate and written back to the box as a string.
        TextBox19.Text = CDate(DateTimePicker1.Text)

    End Sub

    Private Sub Meno_Click(sender As System.Object, e As System.EventArgs) Handles Meno.Click
        ' Val reads only the leading number of the season text "start-end", so the season's first
        ' year drives the step.
        annoMin = (d.Year - 5).ToString
        annog = Val(TextBox8.Text)
        Annox = (annog - 1).ToString

        ' Annox and annoMin are compared as strings, which orders correctly only while both are
        ' four-digit years. The limit is five years before d.Year.
        If Annox < annoMin Then
            MsgBox(" In è possibile arretrare oltre i 5 anni ")
            Exit Sub
        End If

        ' Annox + 1 converts the string to a number, so annof is the following year.
        annof = (Annox + 1).ToString
        TextBox8.Text = Annox & "-" & annof
        PUL_CAMBIO_ANNO()

    End Sub

    Private Sub Modifica_Click(sender As System.Object, e As System.EventArgs) Handles Modifica.Click
        Label11.Text = Azione
        Stampa.Visible = True
        CheckBox1.Checked = False
        Modifica.Visible = False
    End Sub

    Private Sub Piu_Click(sender As System.Object, e As System.EventArgs) Handles Piu.Click
        ' The check is on the season's end year, so the latest season allowed starts in d.Year.
        annoMax = (d.Year + 1).ToString
        annog = Val(TextBox8.Text)
        Annox = (annog + 1).ToString
        annof = (Annox + 1).ToString

        If annof > annoMax Then
            MsgBox(" Immpssibile andare oltre l'Anno Attuale")
            Exit Sub
        End If

        TextBox8.Text = Annox & "-" & annof
        PUL_CAMBIO_ANNO()

    End Sub
    ''' <summary>
    ''' Clears the activity choice, the fee and month fields and the entry list, so nothing loaded
    ''' for the previous season remains on the form after a season change.
    ''' </summary>
    Sub PUL_CAMBIO_ANNO()
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        TextBox15.Text = ""
        TextBox16.Text = ""
        TextBox17.Text = ""
        TextBox18.Text = ""
        cifra = "0"
        TextBox11.Text = Format(cifra, "##,##0.00")
        cifra = "0"
        TextBox21.Text = Format(cifra, "##,##0.00")
        ComboBox2.Text = ""
        ListBox1.Items.Clear()
        ListBox1.Visible = False
        CheckBox12.Checked = False
        CheckBox12.Visible = False
    End Sub

End Class
