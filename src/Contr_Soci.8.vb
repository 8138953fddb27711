' Finds movement rows, non-member names, event bookings and a companion member through OleDb
' readers, and works out the amount to collect for a booking. Most state is shared through
' class-level fields. ControlloInserimento sets Cmovimento, DataMovimento, CSocio and ImpContEve,
' which trova_movimento filters on and ControllaTex13 computes from. ControllaTex13 and
' ControllaAcconto write the amount into TextBox13, and sriviCC later reads it back together with
' docMov from trova_movimento. Each method closes the connection it opened before it returns.
Imports System.Data.OleDb

Partial Public Class Contr_Soci
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fetches every PrimaNota row matching Cmovimento, DataMovimento, CSocio and the booking
    ''' number in TextBox30, shows the last row's movement, date and amount, and sums all amounts
    ''' into impvers; rows of 50 and 30 give impvers 80 while TextBox15 shows 30.
    ''' </summary>
    Public Sub trova_movimento()

        ' Closing first lets the Open below succeed even when an earlier call left this shared
        ' connection open.
        Connessione.Close()
        ListBox3.Items.Clear()

        ' Reset so the sum covers only rows found by this search.
        impvers = 0

        prenot = TextBox30.Text

        If Val(CSocio) > 0 Then

            Connessione.Open()
            Dim cmd1 As New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=?" &
                   " and PrimaNota.DataMov=?" & " and PrimaNota.CodiceSocioMov=?" &
                   " and PrimaNota.RicevutaStra=?")
            ' OleDb binds "?" placeholders by position, so these calls must stay in placeholder
            ' order: movement, date, code, booking number.
            cmd1.Parameters.AddWithValue("?", Trim(Cmovimento))
            cmd1.Parameters.AddWithValue("?", CStr(DataMovimento))
            cmd1.Parameters.AddWithValue("?", CStr(CSocio))
            cmd1.Parameters.AddWithValue("?", prenot)

            cmd1.Connection = Connessione
            rst1 = cmd1.ExecuteReader
        End If

        ' Val("NONS") is 0, so this block and the numeric one above never both run; both send the
        ' same query and parameters.
        If CSocio = "NONS" Then
            Dim cmd1 As New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=?" &
                " and PrimaNota.DataMov=?" & " and PrimaNota.CodiceSocioMov=?" &
                " and PrimaNota.RicevutaStra=?")
            cmd1.Parameters.AddWithValue("?", Trim(Cmovimento))
            cmd1.Parameters.AddWithValue("?", CStr(DataMovimento))
            cmd1.Parameters.AddWithValue("?", CStr(CSocio))
            cmd1.Parameters.AddWithValue("?", prenot)
            Connessione.Open()
            cmd1.Connection = Connessione
            rst1 = cmd1.ExecuteReader
        End If

        ' Each pass overwrites the shared fields, so after the loop they hold the last row read.
        Do While rst1.Read

            NumRegPriNot = rst1("NumeroMov")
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

            TextBox18.Text = Movim
            TextBox19.Text = DaMov
            TextBox15.Text = ImMov

            ' Any value other than "SI" or "NO" leaves CheckBox7 unchanged; ControllaTex13 later
            ' picks its branch partly on this box.
            If NumRegPriNot = "NO" Then CheckBox7.Checked = False
            If NumRegPriNot = "SI" Then CheckBox7.Checked = True


            impvers = impvers + ImMov

            ' Set only when at least one row matched.
            PrimNotEvento = "SI"
        Loop
        Connessione.Close()

    End Sub

    ''' <summary>
    ''' Lists every NonSoci name in ComboBox5 in read order and puts the row count plus one in
    ''' TextBox31, so four rows give 5.
    ''' </summary>
    Public Sub CaricaComboNonSocio()
        nnc = 0
        ComboBox5.Items.Clear()

        Dim cmd As New OleDb.OleDbCommand("SELECT * From NonSoci")

        ConnessioneS.Open()
        cmd.Connection = ConnessioneS
        rst1 = cmd.ExecuteReader

        Do While rst1.Read

            NomeNCli = rst1("NomeNSocio")
            ComboBox5.Items.Add(NomeNCli)


            nnc = nnc + 1
        Loop
        ConnessioneS.Close()
        TextBox31.Text = nnc + 1
    End Sub


    ''' <summary>
    ''' For each movimentiEV row whose NomeNonSocio equals nome, copies the booking into shared
    ''' fields and switches the form to "MODIFICA". It also sets the three search keys
    ''' trova_movimento uses, and it recomputes the amount due whenever something was already paid.
    ''' </summary>
    Public Sub ControlloInserimento()

        ConnessioneE.Close()

        Dim cmd As New OleDb.OleDbCommand("SELECT * From movimentiEV Where movimentiEV.NomeNonSocio=?")
        cmd.Parameters.AddWithValue("?", CStr(nome))
        ConnessioneE.Open()
        cmd.Connection = ConnessioneE
        rst = cmd.ExecuteReader

        Do While rst.Read


            numprenot = (rst("prenotazione"))
            DatVersEve = rst("DataVersamentoEV")
            CodClieEve = rst("CodiceSocioEV")
            CodMoviEve = rst("CodiveMovimentoEV")
            ImpContEve = rst("ImportoVersatoEV")
            MezzTraspEve = rst("MezzoTrasportoEV")
            NumRegPriNot = rst("NumRegistroPrimanota")
            NomeNonSoc = rst("NomeNonSocio")
            TeleNonSoc = rst("TelefonoNonSocio")
            StatoPrenot = rst("StatoPrenotazione")

            provenienza = "MODIFICA"
            TextBox30.Text = numprenot

            Label17.Text = provenienza
            Cmovimento = CodMoviEve
            DataMovimento = DatVersEve
            CSocio = CodClieEve
            ' pre = "SI" makes ControllaTex13 treat a "KO" Tesseram as "OK", so a reloaded booking
            ' is priced as card-holding.
            inser = "SI"
            pre = "SI"
            If Val(ImpContEve) > 0 Then
                ControllaTex13()
            End If

        Loop
        ConnessioneE.Close()


    End Sub
    ''' <summary>
    ''' Looks up soci rows by the name in CompagnoSoc; with several matches the last row's values
    ''' remain. The labels and Compagno panel are updated only when the status is not deceased and
    ''' the name is not "-".
    ''' </summary>
    Public Sub TrovaCompagno()
        numcli = ""
        StatoAnag = ""

        ConnessioneS.Close()
        Dim cmd1 As New OleDb.OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
        cmd1.Parameters.AddWithValue("?", CStr(CompagnoSoc))
        ConnessioneS.Open()
        cmd1.Connection = ConnessioneS
        rst1 = cmd1.ExecuteReader

        Do While rst1.Read

            numcli = rst1("Codicesocio")
            nomecli = rst1("NomeSocio")
            viacli = rst1("ViaSocio")
            capcli = rst1("CapSocio")
            cittacli = rst1("CittaSocio")
            datnasccli = rst1("DataNascita")
            CodFisCli = rst1("CodFisSocio")
            telecli = rst1("TelefonoSocio")
            StatoAnag = rst1("SituazioneAnag")

        Loop
        ' StatoAnag is reset above, so with no matching row the value from before does not decide
        ' the check below.
        ConnessioneS.Close()

        '   ||| Controllo se il Compagno è Deceduto

        If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then
            Exit Sub
        End If
        If Not CompagnoSoc = "-" Then
            CompagnoSocio = CompagnoSoc
        Else
            Exit Sub
        End If


        Label44.Text = numcli
        Label45.Text = CompagnoSocio
        PrimSoc = 1              'Ripristino il valore in cui il Socio è primario
        TextBox39.Text = PrimSoc           ' Sull'esci trasformo TextBo39 in PrimarioSocio
        Compagno.Visible = True
        ' CheckBox6 is ticked only in "ANNULLA" mode.
        If Azione = "ANNULLA" And Not CompagnoSoc = "-" Then CheckBox6.Checked = True

    End Sub

    ''' <summary>
    ''' Chooses between a balance and a deposit, writes it to TextBox13, and sets the labels and
    ''' save button to match. With Tesseram "OK", QuotaTitol 100, ExtImporto 10, ImpContEve 30 and
    ''' CheckBox7 unchecked, the first test is 0 &lt; 90, so TextBox13 becomes 100 - 10 - 30 = 60,
    ''' then is shown with two decimals.
    ''' </summary>
    Public Sub ControllaTex13()
        If Azione = "ANNULLA" Then Exit Sub

        ' Amounts keep their cents (CSng); an event's blank surcharge, discount or extra amount counts 0
        ' ("0" &), and so does the amount paid after a save has cleared it to "-".

        If CameraSing = "SI" Then
            ' The single-room surcharge is added only when CameraSing is "SI".
            spesatot = CSng(TextBox20.Text) + CSng("0" & MaggiorCam)
        Else
            spesatot = CSng(TextBox20.Text)
        End If

        If pre = "SI" And Tesseram = "KO" Then Tesseram = "OK"

        If Tesseram = "OK" Then
            ' With TextBox13 cleared, Val(TextBox13.Text) is 0 below, so every ">= 0" test holds and
            ' each "<" test just checks that the amount due is above zero. Without a card ("KO")
            ' the amount shown stays, and the branch further down works out the balance from it.
            TextBox13.Text = ""
            If Val(TextBox13.Text) >= 0 And Not CheckBox7.Checked And Val(TextBox13.Text) < Val(QuotaTitol) - Val(ExtImporto) Then
                TextBox13.Text = CSng(QuotaTitol) - CSng("0" & ExtImporto) - If(IsNumeric(ImpContEve), CSng(ImpContEve), 0)
                If CameraSing = "SI" Then TextBox13.Text = TextBox13.Text + CSng("0" & MaggiorCam)

                Label36.Text = "SALDO"
                Label37.Text = ""
                Label37.Visible = False
                SALVACLI.Enabled = False

                SALVACLI.Visible = True
                CheckBox1.Checked = False

            ElseIf Val(TextBox13.Text) >= 0 And Val(TextBox13.Text) < Val(spesatot) - Val(ScontSocio) - Val(ExtImporto) Then
                TextBox13.Text = Val(spesatot) - CSng("0" & ScontSocio) - CSng("0" & ExtImporto) - If(IsNumeric(ImpContEve), CSng(ImpContEve), 0)
                Label36.Text = "SALDO"
                Label37.Text = " "
                Label37.Visible = True
                SALVACLI.Enabled = True
                CheckBox1.Checked = False
                Button3.Visible = False
            ElseIf Val(TextBox13.Text) >= 0 And Not CheckBox7.Checked And Val(TextBox13.Text) = Val(spesatot) - Val(ExtImporto) Then
                TextBox13.Text = Val(QuoAccEve)
                Label36.Text = "ACCONTO"
                Label37.Text = " DOPPIO CLIK SULL'IMPORTO PER IL SALDO"
                Label37.Visible = True
            ElseIf Val(TextBox13.Text) >= 0 And Val(TextBox13.Text) = Val(spesatot) - Val(ScontSocio) - Val(ExtImporto) Then
                TextBox13.Text = Val(QuoAccEve)
                Label36.Text = "ACCONTO"
                Label37.Text = " DOPPIO CLIK SULL'IMPORTO PER IL SALDO"
                Label37.Visible = True
            End If
        End If

        ' Still "KO" here only when pre is not "SI"; the amount already in TextBox13 is compared,
        ' so "40" with QuotaTitol 100, ExtImporto 0 and 40 paid becomes 60, while an equal amount
        ' is marked as already settled and left unchanged.
        If Tesseram = "KO" Then
            If Val(TextBox13.Text) > 0 And Val(TextBox13.Text) < Val(QuotaTitol) - Val(ExtImporto) Then
                TextBox13.Text = CSng(QuotaTitol) - CSng("0" & ExtImporto) - If(IsNumeric(ImpContEve), CSng(ImpContEve), 0)
                Label36.Text = "SALDO"
                Label37.Text = ""
                Label37.Visible = False
                SALVACLI.Enabled = True
                CheckBox1.Checked = False

            ElseIf Val(TextBox13.Text) > 0 And Val(TextBox13.Text) = Val(QuotaTitol) - Val(ExtImporto) Then
                Label36.Text = ""
                Label37.Text = " E' stato già SALDATO"
                Label37.Visible = True
            End If
        End If

        ' An empty box maps to 0 so CSng does not fail on "".
        cifra = If(TextBox13.Text = "", 0, CSng(TextBox13.Text)) 'Trasformo il valore di TextBox13 in Numero
        TextBox13.Text = Format(cifra, "##,##0.00") '               e lo formatto
        Label13.Text = NumeroInLettere(TextBox13.Text)  'Aggiorno le Spese generali  in Lettere
    End Sub

    ''' <summary>
    ''' Runs only when a deposit QuoAccEve is set. It shows the deposit when nothing has been paid,
    ''' and once the deposit is reached it asks whether to settle. Yes lets ControllaTex13 compute
    ''' the balance; No enables saving.
    ''' </summary>
    Public Sub ControllaAcconto()
        If Azione = "ANNULLA" Then Exit Sub
        If Val(QuoAccEve) > 0 Then

            Label36.Text = "ACCONTO"
            If Val(ImpContEve) = 0 Then TextBox13.Text = QuoAccEve
            Label37.Text = " DOPPIO CLIK SULL'IMPORTO PER IL SALDO"
            Label37.Visible = True

            If Val(ImpContEve) >= Val(QuoAccEve) Then
                risposta = MsgBox("E' stato corrisposto l'acconto previsto" & Chr(13) & " Vuoi fare il saldo ? ", MsgBoxStyle.YesNo, "Controllo incasso")
                If risposta = vbYes Then
                    ControllaTex13()
                Else

                    SALVACLI.Enabled = True
                    CheckBox1.Checked = False
                End If
            End If

            ' Checked after the question, so a full payment overrides the labels ControllaTex13
            ' just set; QuoAccEve 30 with 30 paid and QuotaTitol 100 asks but shows no message
            ' here.
            If Val(ImpContEve) = Val(QuotaTitol) - Val(ExtImporto) Then
                MsgBox("E' stato corrisposto l'intero Contributo previsto")
                Label36.Text = ""
                Label37.Text = " E' stato già SALDATO"
                Label37.Visible = True
            End If


        End If

    End Sub

    ''' <summary>
    ''' Copies date, movement, cheque number, year and amount from the form into the Cont fields,
    ''' then calls ScriviContoCorrente only in "CONTRIBUTI" mode.
    ''' </summary>
    Public Sub sriviCC()
        ' ||||||| salvo il conteggio

        DaMovCont = TextBox36.Text
        MovimCont = TextBox9.Text

        ' docMov holds the last DocumentoMov read by trova_movimento; for "Pos" AdPos is taken
        ' off, so TextBox13 "100" with AdPos 2 stores 98 with two decimals.
        If docMov = "Pos" Then
            ImMovCont = TextBox13.Text - AdPos
        Else
            ImMovCont = TextBox13.Text
        End If
        NumAssCont = TextBox12.Text
        ' A blank cheque number is stored as "-".
        If NumAssCont = "" Then NumAssCont = "-"
        AnnoGestCont = TextBox23.Text
        cifra = ImMovCont
        ImMovCont = Format(cifra, "##,##0.00")

        If Azione = "CONTRIBUTI" Then ScriviContoCorrente()

    End Sub

End Class
