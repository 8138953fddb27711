' Runs the main form's startup and its switching between sections. On load it stores the current
' date and year, shows only the login panel, reads the data folders, loads the logos, checks the
' database and customisations, and then, unless customisation is in progress, continues with the
' licence check and the user lookup. Each section button refuses to act while the member search
' panel is open, records the section in MenuI and needs an operator in Label90. It then shows its
' own menu panel, hides the others and calls ColoraMenu. Module-level state such as d, anno,
' Azione, provenienza, StatoLice and the folder variables carries values between these handlers
' and the Personaliz and MANUALE forms.
Imports System.Data.OleDb
Partial Public Class Paginiz
    Inherits System.Windows.Forms.Form

    Private Sub Paginiz_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' d keeps the full timestamp and dd only the date part; the year in d seeds anno here and
        ' fills TextBox6 when Documenti is opened.
        d = Now()
        dd = d.Date
        MenuContabilita.Visible = False
        MenuSoci.Visible = False
        MenuUtilita.Visible = False
        MenuDocumenti.Visible = False
        ACCESSOPRIMO.Visible = False
        AccessoMod.Visible = False
        ACCESSO.Visible = True
        Compleanni.Visible = False
        PannelloEventi.Visible = True
        Cercasoci.Visible = False
        TextBox16.Focus()
        Me.Enabled = True
        Me.Width = 1000
        Me.Height = 700
        Label27.Text = "Versione N°: 08.25.1"
        Label19.Text = " Ultimo aggiorn. 10-08-2025 16:09"
        Crediti.Visible = False
        AnnGest.Text = d.Year
        ' anno takes the current year through AnnGest; Soci_Click and controlloiniziale later copy
        ' it into TextBox4.
        anno = AnnGest.Text
        AnnGest.Text = anno
        ControlloIndirizzoDati()
        If FilDati = "SI" Then controllacartelle()    ' se non è specificato l'indirizzo file dati, controlla creando cartelle
        Memorizza_Cartelle()                                          'memorizza cartelle x comodita di richiamo
        Legge_Icone()     'legge foto logo
        controlloDBdati()  ' controlla struttura DB dati
        verifica_personaliz()   ' verifica personalizzazioni programma
        If Azione = "PERSONALIZZA" Then Exit Sub    ' Se arriva da menu riserv del Programma Uscita
        ContinuaAvvio()
    End Sub
    ''' <summary>
    ''' The rest of the start: licence check, users, sections disabled until login. Personaliz runs
    ''' it when it closes after the first-start setup.
    ''' </summary>
    Public Sub ContinuaAvvio()
        ' This can end the whole program if the user declines to continue without an active
        ' licence, so nothing below it runs in that case.
        ControlloStatoLicenza()
        TextBox16.Select()
        TextBox16.Focus()
        ' The user list and the first-start panel are handled only once PersonCentro is "OK".
        If PersonCentro = "OK" Then
            CercaUtenti()
            If provenienza = "PRIMOAVVIO" Then
                ACCESSOPRIMO.Visible = True    ' se è stato configurato il nome del Centro primo avvio 
                ACCESSO.Visible = False
                AccessoMod.Visible = False
            End If
        End If
        Contabil.Enabled = False
        Soci.Enabled = False
        Utilita.Enabled = False
        Documenti.Enabled = False
        ' "Inizio" in MenuI marks that no section has been chosen yet.
        MenuI = "Inizio"
        MioDato = ""
    End Sub
    ''' <summary>
    ''' Each of the three images is loaded from the logo folder when the file exists there (Dir
    ''' returns "" when it does not), otherwise from the embedded resources. carte2 is built here
    ''' but no image is loaded from it.
    ''' </summary>
    Public Sub Legge_Icone()
        Dim Icona1 As Image, Icona2 As Image, FotoEvento As Image
        cartel = cartelloghi & "\logo.jpg"
        carte1 = cartelloghi & "\logocom.jpg"
        carte2 = cartelloghi & "\IconaBase.jpg"         'carte2 immagine sul Pelvebex
        carte3 = cartelloghi & "\FotoEve.jpg"
        If Dir(cartel) <> "" Then
            ' Replacing "\" with the platform separator leaves the path unchanged on Windows.
            Icona1 = Image.FromFile(Replace(cartel, "\", IO.Path.DirectorySeparatorChar))                 ' logo presente cartella immagini logo
            Logo1.Image = Icona1
        Else
            Icona1 = My.Resources.LogoCentro
            Logo1.Image = Icona1
        End If
        If Dir(carte1) <> "" Then
            Icona2 = Image.FromFile(Replace(carte1, "\", IO.Path.DirectorySeparatorChar))                 ' logo presente cartella immagini logo
            Logo2.Image = Icona2
        Else
            Icona2 = My.Resources.LogoCentro
            Logo2.Image = Icona2
        End If
        If Dir(carte3) <> "" Then
            FotoEvento = Image.FromFile(Replace(carte3, "\", IO.Path.DirectorySeparatorChar))
            EventoPross.Image = FotoEvento
        Else
            FotoEvento = My.Resources.FotoEve                          ' carica immagine di default
            EventoPross.Image = FotoEvento
        End If
    End Sub

    ''' <summary>
    ''' Copies seven folder paths from labels into module variables. When the second-to-last
    ''' character is "$", the last seven characters are cut off: a 20-character text with "$" at
    ''' position 19 keeps its first 13 characters. Each label must hold at least two characters,
    ''' because Mid with a start below 1 raises an ArgumentException.
    ''' </summary>
    Public Sub Memorizza_Cartelle()
        CartellaDati = Label26.Text
        lung = Len(CartellaDati)
        Dim MioB As Object
        MioB = Mid(CartellaDati, lung - 1, 1)
        If MioB = "$" Then
            CartellaDati = Mid(CartellaDati, 1, lung - 7)
        End If
        Cartelpdf = Label48.Text
        lung = Len(Cartelpdf)
        MioB = Mid(Cartelpdf, lung - 1, 1)
        If MioB = "$" Then
            Cartelpdf = Mid(Cartelpdf, 1, lung - 7)
        End If
        CartelFoto = Label50.Text
        lung = Len(CartelFoto)
        MioB = Mid(CartelFoto, lung - 1, 1)
        If MioB = "$" Then
            CartelFoto = Mid(CartelFoto, 1, lung - 7)
        End If
        CartelProt = Label52.Text
        lung = Len(CartelProt)
        MioB = Mid(CartelProt, lung - 1, 1)
        If MioB = "$" Then
            CartelProt = Mid(CartelProt, 1, lung - 7)
        End If
        CartelVerb = Label61.Text
        lung = Len(CartelVerb)
        MioB = Mid(CartelVerb, lung - 1, 1)
        If MioB = "$" Then
            CartelVerb = Mid(CartelVerb, 1, lung - 7)
        End If
        CartelBil = Label66.Text
        lung = Len(CartelBil)
        MioB = Mid(CartelBil, lung - 1, 1)
        If MioB = "$" Then
            CartelBil = Mid(CartelBil, 1, lung - 7)
        End If
        CartelCom = Label92.Text
        lung = Len(CartelCom)
        MioB = Mid(CartelCom, lung - 1, 1)
        If MioB = "$" Then
            CartelCom = Mid(CartelCom, 1, lung - 7)
        End If
        ' CartellaElab is copied as it stands, with no "$" trimming.
        CartellaElab = Label21.Text
    End Sub


    Private Sub Soci_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Soci.Click
        d = Now()
        ' The search panel check runs first, so a refused click leaves MenuI unchanged.
        If Cercasoci.Visible = True Then MsgBox("ATTENZIONE !!!  Chiudere il Pannello Cerca soci", MsgBoxStyle.Critical, "") : Exit Sub
        ' MenuI is set before the operator check, so it already names the requested section when
        ' NoOperatore runs and the handler exits.
        MenuI = "SOCI"
        If Label90.Text = "" Then NoOperatore() : Exit Sub
        Logo3.Image = My.Resources.IconaBase2
        MenuUtilita.Visible = False
        ACCESSO.Visible = False
        MenuContabilita.Visible = False
        MenuSoci.Visible = True
        Stampa.Visible = False
        MenuDocumenti.Visible = False
        Compleanni.Visible = True
        PannelloEventi.Visible = False
        ComplGiorno.Visible = True
        ColoraMenu()
        Button35.Visible = False
        Button37.Visible = True
        TITOLO.Text = "Prossimi Compleanni"
        ' Azione and provenienza are set just before controllo_compleanni, so that call runs with
        ' these values in place.
        Azione = "SOCI"
        provenienza = "COMPLEANNI"
        controllo_compleanni()
        d = Now()
        TITOLO.Text = " Prossimi Compleanni "
        ' The birthday panel and its list are placed and sized after the list has been filled.
        TITOLO.Location = New System.Drawing.Point(15, 4)
        Compleanni.Location = New System.Drawing.Point(605, 140)
        Compleanni.Size = New System.Drawing.Point(367, 320)
        ListBox1.Location = New System.Drawing.Point(14, 47)
        ListBox1.Size = New System.Drawing.Point(328, 164)
        Label36.Visible = False
        Button40.Visible = False
        Button41.Visible = False
        TextBox4.Text = anno
        TextBox4.Visible = False
        Ricerca.Visible = True
        FineRic.Visible = False
        TextBox17.Text = ""
        CheckBox5.Checked = False
        Crediti.Visible = False
        Button5.Visible = False
        Leggi_CreditoSoci()
        ' The licence warning appears every time the section is opened, after the panel is already
        ' shown.
        If StatoLice = "NOATTIVA" Then MsgBox("ATTENZIONE !!!  Se non viene attivata la licenza, Tutte le stampe sono Disabilitate", MsgBoxStyle.Critical, "AVVISO")
    End Sub

    Private Sub Contabil_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Contabil.Click
        ' An error in any line before label 1 jumps straight to showing the accounting menu and
        ' skips the remaining checks.
        On Error GoTo 1
        If Cercasoci.Visible = True Then MsgBox("ATTENZIONE !!!  Chiudere il Pannello Cerca soci", MsgBoxStyle.Critical, "") : Exit Sub
        MenuI = "CONTAB"
        If Label90.Text = "" Then NoOperatore() : Exit Sub
        Logo3.Image = My.Resources.IconaBase1           ' logo Contabil
1:
        MenuContabilita.Visible = True
        ACCESSO.Visible = False
        MenuUtilita.Visible = False
        MenuSoci.Visible = False
        MenuDocumenti.Visible = False
        ' Unlike Soci, accounting keeps the events panel visible.
        PannelloEventi.Visible = True
        Compleanni.Visible = False
        Crediti.Visible = False
        Button5.Visible = False
        ColoraMenu()
        If StatoLice = "NOATTIVA" Then MsgBox("ATTENZIONE !!!  Se non viene attivata la licenza, Tutte le stampe sono Disabilitate", MsgBoxStyle.Critical, "AVVISO")
    End Sub

    Private Sub Utilita_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Utilita.Click
        ' These two menus are hidden before the search panel check, so they disappear even when
        ' the click is then refused.
        MenuContabilita.Visible = False
        MenuSoci.Visible = False
        MenuI = "UTILIT"
        On Error GoTo 1
        If Cercasoci.Visible = True Then MsgBox("ATTENZIONE !!!  Chiudere il Pannello Cerca soci", MsgBoxStyle.Critical, "") : Exit Sub
        If Label90.Text = "" Then NoOperatore() : Exit Sub
        Logo3.Image = My.Resources.IconaBase3           ' logo utilita
1:
        MenuUtilita.Visible = True
        MenuUtilita.Enabled = True
        ACCESSO.Visible = False
        MenuContabilita.Visible = False
        MenuSoci.Visible = False
        MenuDocumenti.Visible = False
        Compleanni.Visible = False
        PannelloEventi.Visible = False
        Crediti.Visible = False
        Button5.Visible = False
        ColoraMenu()
    End Sub

    Private Sub Documenti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Documenti.Click
        On Error GoTo 1
        If Cercasoci.Visible = True Then MsgBox("ATTENZIONE !!!  Chiudere il Pannello Cerca soci", MsgBoxStyle.Critical, "") : Exit Sub
        MenuI = "DOCUME"
        If Label90.Text = "" Then NoOperatore() : Exit Sub
        Logo3.Image = My.Resources.IconaBase4
1:
        MenuUtilita.Visible = False
        ACCESSO.Visible = False
        MenuContabilita.Visible = False
        MenuSoci.Visible = False
        Documenti.Visible = True
        Compleanni.Visible = False
        MenuDocumenti.Visible = True
        Compleanni.Visible = False
        PannelloEventi.Visible = False
        Crediti.Visible = False
        Button5.Visible = False
        ' d is refreshed only at load and in Soci_Click, so the year can come from an earlier
        ' timestamp.
        TextBox6.Text = d.Year
        ColoraMenu()
    End Sub


    ''' <summary>
    ''' End stops the process at once, without the form's closing events.
    ''' </summary>
    Private Sub USCITA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles USCITA.Click
        End
    End Sub
    ''' <summary>
    ''' On the normal path it sets up the birthday panel, clears Azione again before leaving and
    ''' loads the default images from resources. Label 7 is reached only when one of those lines
    ''' raises an error.
    ''' </summary>
    Public Sub controlloiniziale()
        On Error GoTo 7
        TITOLO.Text = " Prossimi Compleanni "
        Compleanni.Height = 5415
        Compleanni.Left = 9000
        Compleanni.Top = 2160
        Compleanni.Width = 5295
        Azione = "COMPLEANNI"
        TextBox4.Text = anno
        TextBox4.Visible = False
        Button40.Visible = False
        Button41.Visible = False
        Button35.Visible = False
        ComplGiorno.Visible = True
        Azione = ""

        EventoPross.Image = My.Resources.FotoEve
        Logo3.Image = My.Resources.Logo_Pelvebex
        Exit Sub
7:
        ' The event photo is first copied into the logo folder when it is missing there, then
        ' loaded from that folder.
        If Dir(cartelloghi & "\FotoEve.jpg") = "" Then copiaeventi()
        PercorsoFile = cartelloghi & "\FotoEve.jpg"
        EventoPross.Image = Image.FromFile(Replace(PercorsoFile, "\", IO.Path.DirectorySeparatorChar))
    End Sub
    Public Sub copiaeventi()
        On Error GoTo 1
2:
        ' Cartella is joined to the file name with no separator, so it must already end with one.
        FileName = Cartella & "eventi.jpg"
        FileFinale = cartelloghi & "\FotoEve.jpg"
        FileCopy(FileName, FileFinale)
        PercorsoFile = cartelloghi & "\FotoEve.jpg"
        EventoPross.Image = Image.FromFile(Replace(PercorsoFile, "\", IO.Path.DirectorySeparatorChar))
        Exit Sub
1:
        risposta = MsgBox("Nel percorso " & Cartella & " il File eventi.jpg non si è trovato.  " & vbCr & " Vuoi inserire una immagine con nome eventi.jpg ? " & vbCr & "  ", MsgBoxStyle.YesNo, "CONTROLLO EVENTO")
        If risposta = vbYes Then
        Else
        End If
    End Sub

    Public Sub ControlloStatoLicenza()
        ' The connection is closed first because OleDbConnection.Open throws if the connection is
        ' already open.
        Connessione.Close()
        Dim Comando As New OleDbCommand("SELECT * From DatiCentro")
        Connessione.Open()
        Comando.Connection = Connessione
        rst = Comando.ExecuteReader
        ' Every row is read, and StatoLice keeps the value of the last one; an empty table leaves
        ' StatoLice as it was.
        While rst.Read
            StatoLice = rst("StatoLicenza")
        End While
        Connessione.Close()
        If StatoLice = "NOATTIVA" Or StatoLice = "" Then    ' se Stato Licenza non è stata impostata, la Licenza è da considerare NON ATTIVA
            ' The MANUALE form shows its notice behind the question, and it is closed only when
            ' the user chooses to continue.
            MANUALE.Show()
            MANUALE.Top = 0
            MANUALE.avviso()
            risposta = MsgBox("ATTENZIONE LICENZA NON ATTIVA !!!!" & vbCr & " VUOI CONTINUARE UGUALMENTE ? ", MsgBoxStyle.YesNo, "CONTROLLO LICENZA")
            If risposta = vbNo Then
                End
            End If
            If risposta = vbYes Then
                MANUALE.Close()
            End If
        End If
    End Sub

    Private Sub Button59_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button59.Click
        PrimoUtente()
    End Sub

    Private Sub Button58_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button58.Click
        ' If any of the three master fields is empty, Yes ends the application and No returns
        ' focus to the name field; when all three are filled, nothing happens here.
        If TextBox14.Text = "" Or TextBox13.Text = "" Or TextBox12.Text = "" Then
            risposta = MsgBox(" ATTENZIONE !!!  Il  MASTER non è stato creato    " & vbCr & "    VUOI ABBANDONARE L'applicazione ?  " & vbCr & vbCr & " - SI - L'Applicazione sarà CHIUSA " & vbCr & "  -NO- Inserisci il MASTER    ", MsgBoxStyle.YesNo, " PRIMO ACCESSO ")
            If risposta = vbYes Then End
            If risposta = vbNo Then
                TextBox14.Focus()
            End If
            Exit Sub
        End If
    End Sub

    Private Sub TextBox14_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.GotFocus
        ' The password hint stays visible from the name field until TextBox13 is validated.
        InfPass.Visible = True
    End Sub

    Private Sub TextBox13_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.GotFocus
        InfPass.Visible = True
    End Sub

    Private Sub TextBox13_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.Validated
        InfPass.Visible = False
    End Sub

    Private Sub PERSONALIZZA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PERSONALIZZA.Click
        ' Only users whose AttivoFlag11 is "SI" can open customisation.
        If AttivoFlag11 <> "SI" Then NoAutorizzazione() : Exit Sub
        ' If the custom icon cannot be loaded, the error skips the image and Personaliz still
        ' opens.
        On Error GoTo 1
        PercorsoFile = cartelloghi & "\IconaBase2.jpg"
        Logo3.Image = Image.FromFile(Replace(PercorsoFile, "\", IO.Path.DirectorySeparatorChar))
1:
        Personaliz.Show()
        ' This form is hidden rather than closed, so Personaliz can bring it back and call
        ' ContinuaAvvio.
        Me.Hide()
    End Sub

    Private Sub TextBox14_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.Validated
        ' The master name is stored in upper case once the user leaves the field.
        TextBox14.Text = UCase(TextBox14.Text)
    End Sub

    Private Sub TextBox12_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.Validated
        ' The check field must match the password in TextBox13; on a mismatch it is cleared and
        ' focus stays on it until the user retypes it.
        If TextBox12.Text <> TextBox13.Text Then
            MsgBox("Iserire di nuovo la Password di Controllo")
            TextBox12.Text = ""
            TextBox12.Focus()
            Exit Sub
        End If
    End Sub

End Class
