' Member-entry form logic: it loads a member found by name from the soci table into the form,
' works out the member's age and checks the card for the year in anno, and then shows the photos.
' It also prices the affiliation card from the TessereAffiliazione ranges, fills the partner
' combo, and handles list selection and new entries. State is passed through shared variables such
' as nome, anno, provenienza, inserim and rst rather than parameters. scrivitext calls
' ControllaTessera once the member code is on screen, and every query method closes its connection
' before reopening it.
Imports System.Math
Imports System.Data.OleDb

Partial Public Class InsNomi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Card number used for the cost lookup: TextBox22's text, or an empty string when CheckBox6
    ''' (booking) is checked.
    ''' </summary>
    Dim NTA
    ''' <summary>
    ''' Partner name, set by scrivitext only after the partner's photo has loaded without error.
    ''' </summary>
    Dim NomConiu

    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents AffDiv As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

    'metodo di creazione del form di inserimento socio
    Public Sub scrivitext()
' Any error, such as an unparsable birth date or a missing photo file, jumps to Riprova and ends
' the method silently, so every step after the failing line is skipped.
TryAgain: On Error GoTo Riprova

        ' Closing first lets the Open below succeed even when an earlier call left ConnessioneS
        ' open, since OleDbConnection.Open throws on an already open connection.
        ConnessioneS.Close()
        immagine11 = ""
        immagine1 = ""


        ComboBox3.Text = ""
        ComboBox2.Text = ""

        Dim comand As New OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
        ' A nome of Nothing is sent as an empty string, so the query still runs and simply finds
        ' no rows.
        comand.Parameters.AddWithValue("?", If(nome, ""))
        ConnessioneS.Open()
        comand.Connection = ConnessioneS

        rst = comand.ExecuteReader

        ' Each matching row overwrites the same fields, so with duplicate names the last row read
        ' is shown; with no match the fields keep their earlier contents.
        Do While rst.Read() = True
            TextBox1.Text = rst("NomeSocio")
            TextBox2.Text = rst("ViaSocio")
            TextBox3.Text = rst("CapSocio")
            TextBox4.Text = rst("CittaSocio")
            TextBox5.Text = rst("TelefonoSocio")
            TextBox6.Text = rst("ProvinciaSocio")
            TextBox7.Text = rst("CodFisSocio")

            Azione = "SOCI"

            cof = TextBox7.Text
            xcf = ""

            Module1.controllacf()


            TextBox10.Text = rst("Codicesocio")
            TextBox11.Text = rst("EmailSocio")
            TextBox12.Text = rst("AnnoTessera")
            TextBox13.Text = rst("DataNascita")
            TextBox14.Text = rst("DataRinnovo")
            TextBox15.Text = rst("CittaNascita")
            TextBox16.Text = rst("ProvinciaNascita")

            ' A stored "-" counts as unset: the birth date falls back to datnasccli, and the birth
            ' city and province to nomecitta and provcitta, when those are non-empty after
            ' Module1.controllacf has run on the tax code.
            If TextBox13.Text = "-" And datnasccli <> "" Then
                TextBox13.Text = datnasccli
            End If

            If TextBox15.Text = "-" And nomecitta <> "" Then
                TextBox15.Text = nomecitta
                TextBox16.Text = provcitta
            End If

            Pensione = rst("Piscina")
            Lavoro = rst("Palestra")
            Note = rst("Ballo")


            ' SI checks RadioButton1, NO checks RadioButton2 and "-" clears both; any other value
            ' leaves the buttons as they were.
            If Pensione = "SI" Then
                RadioButton1.Checked = True
            End If

            If Pensione = "NO" Then
                RadioButton2.Checked = True
            End If

            If Pensione = "-" Then
                RadioButton1.Checked = False
                RadioButton2.Checked = False
            End If


            TextBox28.Text = Lavoro
            TextBox29.Text = Note
            TextBox18.Text = rst("NomeCompagno")
            TextBox19.Text = rst("SituazioneAnag")

            ' With no stored status the ComboBox3 picker is offered, otherwise the stored text in
            ' TextBox19 is shown instead.
            If TextBox19.Text = "" Then
                ComboBox3.Visible = True
                Label35.Visible = True
            End If
            If TextBox19.Text <> "" Then
                ComboBox3.Visible = False
                TextBox19.Visible = True
                Label35.Visible = True
            End If

            ' A stored partner name is shown read-only in TextBox18; an empty one brings up
            ' ComboBox2 so a partner can be chosen.
            If TextBox18.Text <> "" Then
                ComboBox2.Visible = False
                TextBox18.Visible = True
            End If
            If TextBox18.Text = "" Then
                ComboBox2.Visible = True
                TextBox18.Visible = False
            End If


            ' Set only when a row is read; ListBox2_SelectedIndexChanged uses it to switch to edit
            ' mode.
            inserim = "SI"
        Loop

        ConnessioneS.Close()

        'calcolo della data e dell' età del socio
        datnasccli = TextBox13.Text

        If datnasccli <> "" Then
            ' DateTime.Parse follows the current culture, and text it cannot parse raises an error
            ' that ends the method through Riprova. With an empty date, etacli keeps its previous
            ' value.
            Dim xOldDate As Date = DateTime.Parse(datnasccli)
            Dim xNewDate As DateTime = Now

            etacli = etaAnni(xOldDate, xNewDate.Date)
        End If


        TextBox21.Text = etacli
        ' Runs here because its query needs the member code that was just placed in TextBox10.
        ControllaTessera()

        ' Backslashes in the photo path are turned into the platform separator, so the same
        ' CartelFoto setting works on any OS.
        PictureBox11.Image = Image.FromFile(Replace(CartelFoto & Trim(TextBox1.Text) & ".bmp", "\", IO.Path.DirectorySeparatorChar))


        If TextBox18.Text <> "-" Then
            PictureBox1.Image = Image.FromFile(Replace(CartelFoto & Trim(TextBox18.Text) & ".bmp", "\", IO.Path.DirectorySeparatorChar))
            ' Reached only if the partner photo loaded, so NomConiu stays unchanged when the file
            ' is missing.
            NomConiu = TextBox18.Text
        End If

        ListBox2.Visible = False

        Exit Sub
Riprova:
    End Sub


    'metodo x il controllo della tessera  
    Public Sub ControllaTessera()

        ' Same close-before-open rule as in scrivitext; this method leaves ConnessioneS and rst2
        ' open for the next caller to close.
        ConnessioneS.Close()

        Tesseram = "KO"
        AnnoR = TextBox23.Text

        Dim comand As New OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and  tessere.AnnoTessera=?")
        comand.Parameters.AddWithValue("?", Trim(TextBox10.Text))
        ' Matches on the trimmed member code and the year held in anno, not the year typed in
        ' TextBox23.
        comand.Parameters.AddWithValue("?", If(anno, ""))
        ConnessioneS.Open()
        comand.Connection = ConnessioneS

        rst2 = comand.ExecuteReader

        While rst2.Read
            CodSoc = rst2("CodiceTesSocio")
            annotessera = rst2("AnnoTessera")
            DataRinn = rst2("DataRinnovoTes")

            NumTessAff = rst2("TesseraAff")
            ComunDive = rst2("ComuneDive")
            NAffDive = rst2("numaffdive")

            ' A card marked NO shows the AffDiv group and hides AffiglNaz; YES leaves their
            ' visibility untouched.
            If NumTessAff = "NO" Then
                AffDiv.Visible = True
                AffiglNaz.Visible = False
            End If

            TesseraPrim = NumTessAff
            Tesseram = "OK"
        End While

        ' KO means no card row exists for that year, so the card fields are cleared and a red
        ' warning is shown; otherwise the values of the last row read are shown.
        If Tesseram = "KO" Then
            Label47.ForeColor = Color.Red
            Label47.Text = "TESSERA NON RINNOVATA Per il " & anno
            TextBox22.Text = ""

            TextBox26.Text = ""
            TextBox27.Text = ""

        Else
            Label47.Text = ""
            TextBox22.Text = NumTessAff
            TextBox23.Text = annotessera
            TextBox26.Text = ComunDive
            TextBox27.Text = NAffDive

        End If


    End Sub


    'controllo dei costi per la 
    Public Sub ControlloCostoAff()
        ' Uses the separate Connessione, closed first for the same reason as ConnessioneS.
        Connessione.Close()

        Label31.Text = "0.00"
        Label23.Text = "0.00"
        CostoTotaleTessera = 0

        d = Now()
        dd = d.Date
        oggi = dd

        ' A booking ("PROPOSTA") has no card number to look up.
        NTA = If(CheckBox6.Checked, "", TextBox22.Text)

        ' The price list is looked up for the membership year loaded into TextBox12.
        AnnoR = TextBox12.Text


        ' Counts the price rows for the year; zero means no pricing exists and no figures are
        ' computed.
        ts = 0

        Dim comand As New OleDbCommand("SELECT * From TessereAffiliazione Where TessereAffiliazione.Anno_Tessera=?")
        comand.Parameters.AddWithValue("?", CStr(AnnoR))
        Connessione.Open()
        comand.Connection = Connessione

        rst = comand.ExecuteReader

        While rst.Read
            NumeroBlocco = rst("Numero_Blocco")
            NumeroInizio = rst("Numero_Inizio")
            NumeroFine = rst("Numero_Fine")
            CostTessAff = rst("Costo_tessera")
            CostoTotaleTessera = rst("CostoTot_tessera")

            DatMagCost = rst("DataMaggCosto")
            ImpMag = rst("ImportoMagg")
            ts = ts + 1

            ' A row whose range holds the entered number stores its cost in CostTessAffi and its
            ' block in nblo. With a number, every other row puts CostTessAffi back into CostTessAff;
            ' without one (a booking) the row's own cost is kept.
            ' CostoTotaleTessera, DatMagCost and ImpMag always come from the last row read.
            If NTA <> "" And (NTA >= NumeroInizio And NTA <= NumeroFine) Then
                CostTessAffi = CostTessAff
                nblo = NumeroBlocco
            Else
                If NTA <> "" Then CostTessAff = CostTessAffi

                ' A "-" surcharge date is replaced only on rows that do not hold the card number.
                If DatMagCost = "-" Then
                    DatMagCost = "00.00.0000"
                End If

            End If

        End While

        ' With no rows the labels stay at 0.00 and Connessione remains open until the next call
        ' closes it.
        If ts = 0 Then

        Else

            Connessione.Close()

            Dim ComCar As Double
            ' Remainder over the card cost: a total of 50 with a card cost of 30 gives 20.
            ComCar = CostoTotaleTessera - CostTessAff

            If NTA <> "" Then
                ' A zero block means no range held the entered number. YES clears the field for
                ' correction and stops; NO clears it and goes on to offer a booking.
                If Val(nblo) = 0 Then
                    risposta = MsgBox(" Il numero di tessera  = " & NTA & "= inserita " & Chr(13) & " non risulta negli archivi per l'anno " & AnnoR & Chr(13) & " Clicca =SI= per CORREGGERE la tessera, oppure =NO= per abbandonare", vbYesNo, "")

                    If risposta = vbYes Then
                        TextBox22.Text = ""
                        TextBox22.Focus()
                        Exit Sub
                    ElseIf risposta = vbNo Then
                        TextBox22.Text = ""
                        TextBox22.Focus()
                    End If

                    ' Reached only after NO above: YES turns on booking mode (CheckBox6) and
                    ' stops, NO resets the form through NUOVO.
                    risposta = MsgBox("Se Vuoi inserire il socio " & TextBox1.Text & " " & Chr(13) & " Puoi inserirlo come PRENOTAZIONE " & Chr(13) & " Clicca =SI= per la PRENOTAZIONE oppure =NO= per abbandonare", vbYesNo, "")

                    If risposta = vbYes Then
                        CheckBox6.Checked = True
                        Exit Sub
                    ElseIf risposta = vbNo Then
                        NUOVO()
                        Exit Sub
                    End If

                End If

            End If

            ' An empty card cost is treated as zero, both for display and for the sum below.
            If CostTessAff <> "" Then
                cifra = CostTessAff
            Else
                cifra = "0"
                CostTessAff = "0"
            End If

            Label31.Text = Format(cifra, "##,##0.00")

            ' A missing renewal date defaults to today, so the surcharge comparison below always
            ' has a date.
            If TextBox14.Text = "" Then
                TextBox14.Text = dd
            End If


            ' With a positive surcharge, a current-year renewal on or after DatMagCost pays the
            ' whole remainder, and an earlier one gets ImpMag off: remainder 20 and ImpMag 5 give
            ' 20 or 15. Without one the remainder is paid.
            cifra = ComCar
            If Val(ImpMag) > 0 Then

                If AnnoR = anno And CDate(TextBox14.Text) >= CDate(DatMagCost) Then
                    cifra = ComCar
                Else
                    cifra = ComCar - ImpMag
                End If
            End If


            Label23.Text = Format(cifra, "##,##0.00")
            ' The final amount adds back the card cost: a remainder of 15 plus a card cost of 30
            ' gives 45 in Label47 and TextBox17.
            cifra = cifra + CostTessAff


            Label47.Text = NumeroInLettere(cifra)

            TextBox17.Text = cifra

            ' With a valid surcharge date, the renewal date is reset to today and Label23 is
            ' recomputed with the same rule; TextBox17 and Label47 keep the amount worked out from
            ' the earlier date.
            If IsDate(DatMagCost) Then

                TextBox14.Text = CDate(oggi)

                If AnnoR = anno And CDate(TextBox14.Text) >= CDate(DatMagCost) Then
                    CostTotTes = CostoTotaleTessera - CostTessAff
                Else
                    CostTotTes = CostoTotaleTessera - CostTessAff - ImpMag
                End If

                Label23.Text = Format(CostTotTes, "##,##0.00")


            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the ComboBox2 partner picker with the name of every member, skipping those whose
    ''' status is DECEDUTO or DECEDUTA and those whose name is "-".
    ''' </summary>
    Public Sub caricacombo2()

        ConnessioneS.Close()
        ComboBox2.Items.Clear()

        Ns = 0

        numlib = ""

        Dim comand1 As New OleDbCommand("SELECT * From Soci")
        ConnessioneS.Open()
        comand1.Connection = ConnessioneS

        rst = comand1.ExecuteReader

        Do While rst.Read = True

            numcli = rst("CodiceSocio")
            StatoAnag = rst("SituazioneAnag")

            If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then

            Else

                nomecli = rst("NomeSocio")
                If nomecli = "-" Then
                    GoTo prossima

                Else

                    ComboBox2.Items.Add(nomecli)

                End If


prossima:
            End If

        Loop

        ConnessioneS.Close()

    End Sub


    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
        'selezione del socio dalla listbox

        a = 1
        ' In CAMBIO mode nome is kept, so the member already loaded is read again instead of the
        ' clicked item.
        If provenienza = "CAMBIO" Then
        Else
            nome = ListBox2.SelectedItem

        End If
        scrivitext()

        ' Switches to edit mode only when scrivitext has set inserim on reading a row.
        If inserim = "SI" Then
            provenienza = "modifica"
            Label36.Text = provenienza
        End If
        Me.ListBox2.Visible = False

    End Sub

    Private Sub NuovoIns_Click(sender As Object, e As EventArgs) Handles NuovoIns.Click

        'creazione di un nuovo inserimento di socio

TryAgain: On Error GoTo Riprova

        'inserimento del file immagine predefinito

        PictureBox11.Image = My.Resources.Ritratto
        PictureBox1.Image = My.Resources.IconaBaseV
        PictureBox2.Image = My.Resources.Logo_Pelvebex

        provenienza = "nuovo"
        Label36.Text = provenienza



        'pulizia campi precedentemente compilati

        CheckBox6.Visible = True

        ' NUOVO resets the previously filled fields before the non-member combo is loaded.
        NUOVO()

        Contr_Soci.CaricaComboNonSocio()
        ComboBox4.Visible = True
        Label37.Visible = True
        ' The default images are applied again after the reset and the combo load, and PictureBox1
        ' ends with Immaginenulla in place of IconaBaseV.
        PictureBox11.Image = My.Resources.Ritratto
        PictureBox1.Image = My.Resources.Immaginenulla

        Exit Sub
Riprova:
1:
    End Sub


End Class
