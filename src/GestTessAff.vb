' Form for managing blocks of affiliation cards: withdrawing a block, changing one and returning
' unused cards. avvio prepares the form by seeding shared globals from the configured card fees,
' clearing fields and counters, and loading the cards table and the prima nota. The buttons switch
' the working mode by writing a caption into Label40. Registra_Click then picks the write or
' modify routine by matching that exact text against fixed strings, after copying the text boxes
' into shared variables. CercaTesseraAF fills the block fields from the stored row whose number
' range contains the typed card number.
Partial Public Class GestTessAff
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Logo2 As System.Windows.Forms.PictureBox
    Friend WithEvents Logo1 As System.Windows.Forms.PictureBox
    Friend WithEvents LISTABLOC As System.Windows.Forms.GroupBox
    Friend WithEvents Restituz As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Pagamenti As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents NUOVO As System.Windows.Forms.Button
    Friend WithEvents Registra As System.Windows.Forms.Button
    Friend WithEvents Pago As System.Windows.Forms.Button
    Friend WithEvents USCITA As System.Windows.Forms.Button
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Istruzione As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents LineShape13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label

    ''' <summary>
    ''' Set to "SI" by avvio each time the form is prepared.
    ''' </summary>
    Private inizio As Object

    Public Sub avvio()
        d = Now
        Dim Numero As Integer
        Dim INIZI As String
        ' A failed read of the cards table jumps to label 1, which offers to create that table.
        anno = d.Year
        Label36.Text = provenienza
        ValoreTessAff = QuoTesAFF
        CostTessAff = QuoTesAFF
        CostoTotaleTessera = Quota_Ce
        TextBox7.Text = 0
        TextBox8.Text = anno

        HScrollBar1.Value = 0
        inizio = "SI"
        PulisciText()
        Restituz.Visible = False
        pulisciLabel()

        ' Only the table read is routed to the creation prompt; error trapping is switched off
        ' right after it, so later failures are raised normally.
        On Error GoTo 1
        leggiTessereAffiliazione()
        On Error GoTo 0
        ' Both branches show ImpPremio, as left by the table read, and copy it into Premio_Ce.
        If Val(ImpPremio) > 0 Then
            TextBox26.Text = ImpPremio
            Premio_Ce = ImpPremio
        Else
            Premio_Ce = ImpPremio
            TextBox26.Text = ImpPremio
        End If

        Label74.Text = ""
        TextBox2.Text = Now.Date
        Label74.Text = " "
        leggiprimanota()
        ' Initial layout: the entry buttons are visible and Registra stays hidden until a mode has
        ' been chosen.
        Pagamenti.Visible = False
        Button3.Visible = True
        Button1.Visible = True
        Button2.Visible = False
        Button4.Visible = False
        NUOVO.Visible = True
        Registra.Visible = False
        Pago.Visible = True
        USCITA.Visible = True
        Label55.Text = "Totali Tessere Prelevate"
        Exit Sub
1:
        ' The shared connection is closed before prompting, in case the failed read left it open.
        Connessione.Close()
        risposta = MsgBox("TABELLA TESSERE AFFILIAZIONE NON ESISTE" + Chr(13) + "              VUOI CREARLA ADESSO ? ", MsgBoxStyle.YesNo, " TABELLA ASSEGNI ")
        ' Any other answer than Yes leaves the table uncreated and the form half set up.
        If risposta = MsgBoxResult.Yes Then
            AggiungiTAbTessereAffig()

        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' The form has a fixed size. Each logo is loaded from its configured path when Dir finds the
    ''' file, otherwise from the embedded resource. Backslashes are swapped for the platform
    ''' separator before loading.
    ''' </summary>
    Private Sub GestTessAff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 860
        Me.Height = 675
        If Dir(cartel) <> "" Then
            Logo1.Image = Image.FromFile(Replace(cartel, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo1.Image = My.Resources.LogoCentro
        End If
        If Dir(carte1) <> "" Then
            Logo2.Image = Image.FromFile(Replace(carte1, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo2.Image = My.Resources.LogoCentro
        End If
        Label41.Text = NomeCentro
        Label42.Text = Via_Ce
        Label43.Text = Citta_Ce

    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Pagamenti.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the block list with the first radio button selected and Label40 set to the list
    ''' caption. Button2 takes its place as the button that closes the list.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        LISTABLOC.Visible = True
        Button2.Visible = True
        Button1.Visible = False
        RadioButton1.Checked = True
        RadioButton2.Checked = False
        Label40.Text = "VISUALIZZA ELEN.TESSERE"
        Button4.Visible = False
        Button3.Visible = True

    End Sub

    ''' <summary>
    ''' Closes the list and clears the mode caption, so a later Registra matches no mode. It then
    ''' reloads the table so the shown totals reflect any change.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Pago.Visible = True
        LISTABLOC.Visible = False
        Button2.Visible = False
        Button1.Visible = True
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        Label40.Text = ""
        Registra.Visible = False
        leggiTessereAffiliazione()

    End Sub

    ''' <summary>
    ''' Saves according to the mode held in Label40. The comparisons are exact, so the trailing
    ''' space in "PRELIEVO TESSERE " must match the caption set for that mode. The values travel
    ''' through shared variables to the write or modify routine rather than as arguments.
    ''' </summary>
    Private Sub Registra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Registra.Click
        ' Saving is skipped only when both numbers are zero or less. Val of an empty box is 0, so
        ' a start of "" with an end of "50" still goes on to save.
        If Val(TextBox3.Text) <= 0 And Val(TextBox4.Text) <= 0 Then
            Pago.Visible = True
            Registra.Visible = False
            Exit Sub
        End If

        If Label40.Text = "PRELIEVO TESSERE " Then
            DataRitiro = TextBox22.Text
            NumeroBlocco = TextBox1.Text
            NumeroInizio = TextBox3.Text
            NumeroFine = TextBox4.Text
            NumeroTessere = TextBox5.Text
            AnnoTesseramento = TextBox8.Text
            CostTessAff = TextBox14.Text
            CostoTotaleTessera = TextBox17.Text
            DatMagCost = TextBox18.Text
            ImpMag = TextBox19.Text
            ImpDetr = TextBox23.Text
            ImpPremio = TextBox26.Text
            ScriviTessereAffiliazione()

        End If
        If Label40.Text = "MODIFICA TESSERE" Then
            DataRitiro = TextBox22.Text
            ' In this mode the block number and the count go through Val and the card numbers are
            ' trimmed, unlike the other two modes, which copy the raw text.
            NumeroBlocco = Val(TextBox1.Text)
            NumeroInizio = Trim(TextBox3.Text)
            NumeroFine = Trim(TextBox4.Text)
            NumeroTessere = Val(TextBox5.Text)
            AnnoTesseramento = TextBox8.Text
            CostTessAff = TextBox14.Text
            CostoTotaleTessera = TextBox17.Text
            DatMagCost = TextBox18.Text
            ImpMag = TextBox19.Text
            ImpDetr = TextBox23.Text
            ImpPremio = TextBox26.Text
            ModificaTessereAffiliazione()


        End If
        If Label40.Text = "RESTITUZIONE TESSERE" Then
            DataRitiro = TextBox22.Text
            ' A return is written as a new row whose block number carries an "R" prefix, so block
            ' 12 is stored as "R12".
            NumeroBlocco = "R" + TextBox1.Text
            NumeroInizio = TextBox3.Text
            NumeroFine = TextBox4.Text
            NumeroTessere = TextBox5.Text
            AnnoTesseramento = TextBox8.Text
            CostTessAff = TextBox14.Text
            CostoTotaleTessera = TextBox17.Text
            DatMagCost = TextBox18.Text
            ImpMag = TextBox19.Text
            ImpDetr = TextBox23.Text
            ImpPremio = TextBox26.Text
            ScriviTessereAffiliazione()
            Button4.Visible = False
            Button3.Visible = True
        End If


        ' Both tables are reloaded after any save so the totals and the prima nota show the new
        ' row.
        leggiTessereAffiliazione()
        leggiprimanota()

        TextBox3.Text = ""
        TextBox4.Text = ""
        Registra.Visible = False
        Pago.Visible = True
        Restituz.Visible = False
        ' The caption is set to a single space, which matches none of the mode strings, so
        ' pressing Registra again cannot repeat the save.
        Label40.Text = " "
        TextBox3.Enabled = True
        TextBox4.Enabled = True

        Exit Sub

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Returning is refused when the value in TextBox6 equals Label4; the message treats this
        ' as every withdrawn card being assigned. For example, 50 and 50 stop here.
        If Val(TextBox6.Text) = Val(Label4.Text) Or Val(TextBox6.Text) = Val(Label4.Text) Then
            MsgBox("Tutte le Tessere prelevate risultano tutte Assegnate", vbInformation, "RESTITUZIONE TESSERE")
            Exit Sub
        End If
        ' Switches to return mode: the return panel opens with its counters at zero, and the block
        ' list closes.
        Restituz.Visible = True
        Button3.Visible = False
        Button4.Visible = True
        TextBox20.Text = "0"
        TextBox21.Text = "0"
        cifra = "0"
        TextBox23.Text = Format(cifra, "##,##0.00")
        Label40.Text = "RESTITUZIONE TESSERE"
        LISTABLOC.Visible = False
        Button2.Visible = False
        Button1.Visible = True
    End Sub

    ''' <summary>
    ''' Clears the entry fields and resets both dates to today. The start and end number boxes are
    ''' disabled here; Registra_Click enables them again after a save.
    ''' </summary>
    Public Sub PulisciText()
        TextBox22.Text = Now.Date
        TextBox2.Text = Now.Date
        TextBox1.Text = ""
        TextBox3.Text = ""
        TextBox3.Enabled = False
        TextBox4.Text = ""
        TextBox4.Enabled = False
        TextBox5.Text = ""
        TextBox14.Text = ""
        TextBox17.Text = ""
        ' The surcharge date is reset to a zero time rather than left empty, so CDate still reads it.
        TextBox18.Text = "00:00:00"
        TextBox19.Text = ""
        TextBox20.Text = "0"
        TextBox21.Text = "0"
        TextBox23.Text = "0"
        TextBox26.Text = "0"

    End Sub

    ''' <summary>
    ''' Resets every counter label to 0. Form.Controls(name) searches only the form's direct
    ''' children, so each label in the ranges 10–27, 32–34, 66–71 and 81–86 must sit directly on the
    ''' form. A label that is missing or nested inside a group box or panel is returned as Nothing
    ''' and fails on .Text.
    ''' </summary>
    Public Sub pulisciLabel()
        Label1.Text = ""
        Label4.Text = 0
        Label9.Text = 0
        For u As Integer = 10 To 27
            Me.Controls("Label" & u).Text = 0
        Next
        For u As Integer = 32 To 34
            Me.Controls("Label" & u).Text = 0
        Next
        For u As Integer = 66 To 71
            Me.Controls("Label" & u).Text = 0
        Next
        For u As Integer = 81 To 86
            Me.Controls("Label" & u).Text = 0
        Next
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        Label57.Text = 0
        Label59.Text = 0
        Label40.Text = ""

    End Sub

    ''' <summary>
    ''' Finds the block that holds the card number in TextBox3, for the year in TextBox8. Every row
    ''' of that year is read in turn into the shared variables, and the loop stops at the first row
    ''' whose range contains the number. The range check is inclusive and numeric: with start 101
    ''' and end 150, card 120 matches and fills the block, end and count boxes. When no row matches,
    ''' the text boxes are left unchanged and the shared variables keep the values of the last row
    ''' read.
    ''' </summary>
    Public Sub CercaTesseraAF()

        Dim SSTAMPA As String
        NTess = TextBox3.Text
        AnnoR = TextBox8.Text
        SSTAMPA = "SELECT * From TessereAffiliazione Where TessereAffiliazione.Anno_Tessera=?"
        Dim mySqlCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(SSTAMPA)
        ' OleDb binds "?" placeholders by position, so the parameter name does not matter. The
        ' year is passed as text.
        mySqlCommand.Parameters.AddWithValue("?", CStr(AnnoR))
        ' The connection is opened before Try, so the Finally block runs only once the open has
        ' succeeded. It closes both the reader and the connection.
        Connessione.Open()
        Try
        mySqlCommand.Connection = Connessione
        rst = mySqlCommand.ExecuteReader
        Do While rst.Read()
            DataRitiro = rst.Item("Data_Ritiro")
            NumeroBlocco = rst.Item("Numero_Blocco")
            AnnoTesseramento = rst.Item("Anno_Tessera")
            NumeroTessere = rst.Item("Numero_Tessere")
            NumeroInizio = rst.Item("Numero_Inizio")
            NumeroFine = rst.Item("Numero_Fine")
            CostTessAff = rst.Item("Costo_Tessera")
            DatMagCost = rst.Item("DataMaggCosto")
            ImpMag = rst.Item("ImportoMagg")
            ImpDetr = rst.Item("ImportoDetraz")
            ImpPremio = rst.Item("Importopremio")

            If Val(NTess) >= Val(NumeroInizio) And Val(NTess) <= Val(NumeroFine) Then
                TextBox1.Text = NumeroBlocco
                TextBox4.Text = NumeroFine
                TextBox5.Text = NumeroTessere
                Exit Do
            End If
        Loop
        Finally
            If rst IsNot Nothing Then rst.Close()
            Connessione.Close()
        End Try
    End Sub

End Class
