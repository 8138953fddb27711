''' <summary>
''' A form for entering surname, name, birth date, sex and birthplace code in order to compute an
''' Italian tax code, then sending the code and the derived age back to one of two calling forms.
''' The shared Azione value chooses the caller ("CONTRIBUTI" for Contr_Soci, "NOMINATIVI" for
''' InsNomi). On load the form fills the town list, clears its inputs and prefills the name fields
''' from the caller's first text box. The Validated handlers normalise what is typed, and CmdCalcola
''' refuses to call crea_cfiscale until all four required fields are filled.
''' </summary>
Public Class CODFIS
    ''' <summary>
    ''' Holds Azione across the load steps, so that whatever TrovadatiComune and puliscitext do to
    ''' it, inizia still sees the value the caller set.
    ''' </summary>
    Public AZIONEPROV As String
    Public Sub puliscitext()
        TxtCognome.Text = ""
        TxtNome.Text = ""
        TxtDT.Text = ""
        Label2.Text = ""
        TxtCF.Text = ""
        ' RadioButton1 is the default option, the same one TxtNome_Validated picks for names not
        ' ending in A.
        RadioButton1.Checked = True
        RadioButton2.Checked = False
    End Sub
    ''' <summary>
    ''' Does nothing when Azione is neither caller mode or when the caller's name box is empty.
    ''' </summary>
    Public Sub inizia()

        If Azione = "CONTRIBUTI" Then
            If Contr_Soci.TextBox1.Text <> "" Then 'soci riconosciuto
                nmecli = Contr_Soci.TextBox1.Text
                elem = Split(Trim(nmecli))
                nl = UBound(elem)
                ' Words are split on single spaces: two words give surname and name, three give a
                ' one-word surname and a two-word name; any other count leaves cgcli and nmcli
                ' empty.
                cgcli = ""
                nmcli = ""
                If nl = 1 Then

                    cgcli = elem(0)
                    nmcli = elem(1)
                End If
                If nl = 2 Then
                    cgcli = elem(0)
                    nmcli = elem(1) & " " & elem(2)
                End If
                TxtCognome.Text = cgcli
                TxtNome.Text = nmcli
            End If

        End If
        If Azione = "NOMINATIVI" Then
            If InsNomi.TextBox1.Text <> "" Then

                nmecli = InsNomi.TextBox1.Text
                Azione = "NOMINATIVI"
                elem = Split(Trim(nmecli))
                nl = UBound(elem)
                cgcli = ""
                nmcli = ""

                If nl = 1 Then

                    cgcli = elem(0)
                    nmcli = elem(1)

                End If
                If nl = 2 Then

                    cgcli = elem(0)
                    nmcli = elem(1) & " " & elem(2)

                End If
                TxtCognome.Text = cgcli
                TxtNome.Text = nmcli


            End If

        End If
    End Sub

    Private Sub CODFIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Width = 413
        Me.Height = 299
        Me.Location = New Drawing.Point(250, 20)
        AZIONEPROV = Azione
        ComboBox1.Items.Clear()
        TxtCF.Text = ""
        ParoladiRicerca = "http://www.comuni-italiani.it"
        TrovadatiComune()
        puliscitext()
        Azione = AZIONEPROV
        inizia()
    End Sub

    Private Sub CmdEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEsci.Click
        provenienza = "CODICEFISCALE"
        Me.Close()
    End Sub


    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click

        ' Contr_Soci gets the code and the form closes, while InsNomi keeps the form hidden
        ' instead.
        If Azione = "CONTRIBUTI" Then
            Contr_Soci.TextBox6.Text = TxtCF.Text
            crea_datnascita()
            datnasccli = Contr_Soci.TextBox5.Text
            If datnasccli <> "" Then

                ' The age counts completed birthdays: born 31/12/1980 and measured on 01/01/2020
                ' gives 39. With no birth date, etacli keeps its previous value.
                etacli = etaAnni(Date.Parse(datnasccli), Now.Date)

            End If
            Contr_Soci.TextBox12.Text = etacli
            Me.Close()
        End If

        If Azione = "NOMINATIVI" Then

            ' An empty name box on InsNomi is first filled from this form and looked up with
            ' trovasoci, before the code is written back.
            If InsNomi.TextBox1.Text = "" Then
                nominativo = TxtCognome.Text & " " & TxtNome.Text
                InsNomi.TextBox1.Text = nominativo
                InsNomi.trovasoci()
                InsNomi.TextBox2.Focus()
            End If

            InsNomi.TextBox7.Text = TxtCF.Text
            ' After this, Azione is "SOCI", so a second click matches neither branch until Azione
            ' is set again.
            Azione = "SOCI"
            provenienza = "CODICEFISCALE"
            crea_datnascita()
            datnasccli = InsNomi.TextBox13.Text
            If datnasccli <> "" Then

                etacli = etaAnni(Date.Parse(datnasccli), Now.Date)

            End If
            InsNomi.TextBox21.Text = etacli
            Me.Hide()

        End If

    End Sub

    Private Sub CmdCalcola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCalcola.Click
        ' Label2 holds the town code set from the combo box. Because Or evaluates every test, any
        ' one empty field is enough to block the calculation.
        If TxtCognome.Text = "" Or TxtNome.Text = "" Or TxtDT.Text = "" Or Label2.Text = "" Then
            MsgBox(" Mancano dei dati necessari per il calcolo del CODICE FISCALE", vbInformation)
        Else
            crea_cfiscale()
        End If

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' A birth year later than the current year minus 40 is rejected. In 2024, 1984 passes and
        ' 1985 fails.
        anrif = Year(Now.Date) - 40
        Dim dn As Date = DateTimePicker1.Value
        anric = dn.Year
        If anric > anrif Then
            risposta = MsgBox("ATTENZIONE !!!  La data è errata ", MsgBoxStyle.OkOnly, "CONTROLLO DATA")
            DateTimePicker1.Value = Now.Date()
            Exit Sub
        End If
        ' Assigning the Date to Text formats it with the current culture.
        TxtDT.Text = dn.Date
        DateTimePicker1.Visible = False

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The upper-cased town name is what cercacitta searches for, and its result codicitta
        ' becomes the code shown in Label2.
        city = UCase(ComboBox1.Text)
        cercacitta()
        Label2.Text = codicitta

    End Sub

    Private Sub TxtNome_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNome.Validated

        nome = UCase(TxtNome.Text)
        TxtNome.Text = nome
        nl = Len(nome)
        If nl > 0 Then
            ultlet = Mid(nome, nl, 1)
        Else
            MsgBox(" Non è stato inserito nessun nome", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' These four names end in A but still get RadioButton1. Any other name ending in A, such
        ' as MARIA, gets RadioButton2.
        If nome = "ANDREA" Or nome = "BARNABA" Or nome = "ENEA" Or nome = "ISAIA" Then

            RadioButton1.Checked = True
            RadioButton2.Checked = False
            Exit Sub
        End If


        If ultlet = "A" Then
            RadioButton2.Checked = True
            RadioButton1.Checked = False
        Else
            RadioButton2.Checked = False
            RadioButton1.Checked = True
        End If

    End Sub

    Private Sub TxtCognome_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCognome.Validated

        cognome = UCase(TxtCognome.Text)
        elem = Split(Trim(cognome))
        nl = UBound(elem)
        If nl < 0 Then
            MsgBox("Non è stato inserito il Cognome", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' With two words (nl = 1) the whole upper-cased text stays as the surname, so "DE LUCA" is
        ' kept as is.
        If nl = 0 Then
            cognome = elem(0)
        End If
        ' With three words, "ROSSI MARIO LUIGI" becomes surname ROSSI and name MARIO LUIGI. A
        ' fourth word would be dropped.
        If nl > 1 Then
            cognome = elem(0)
            TxtNome.Text = elem(1) & " " & elem(2)
            MsgBox("Controlla l'esattezza del nominativo inserito", MsgBoxStyle.Exclamation)

        End If

        TxtCognome.Text = cognome


    End Sub

    Private Sub TxtDT_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDT.Validated
        If TxtDT.Text = "" Then
            Exit Sub
        End If
        ' Text shorter than 8 characters is cleared, and focus returns to the box for re-entry.
        If Len(TxtDT.Text) < 8 Then
            MsgBox("La data non è valida.", MsgBoxStyle.Critical)
            TxtDT.Text = ""
            TxtDT.Focus()
            Exit Sub
        End If
        DTnas = TxtDT.Text
        elem = Split(TxtDT.Text, "/")
        nl = UBound(elem)
        ' Without slashes, the digits are taken as ddmmyyyy, so "01021980" becomes "01/02/1980".
        ' Text that already has slashes is kept as typed.
        If nl = 0 Then

            gio = Mid(DTnas, 1, 2)
            mes = Mid(DTnas, 3, 2)
            ann = Mid(DTnas, 5, 4)

            TxtDT.Text = gio & "/" & mes & "/" & ann
        Else

            TxtDT.Text = DTnas
        End If


    End Sub
End Class
