' Runs the membership-card renewal form. It finds a member by affiliation card number, works out
' the card price for the year in TextBox9, and fills fields, labels and check boxes from the
' tessere, soci and TessereAffiliazione tables over the shared ConnessioneS and Connessione
' connections. inizia loads the member list and calls nuovosoc, which clears the form through
' pulisci_text. Leaving TextBox15 then drives either a search or a pricing run in
' TextBox15_Validated. ControlloCostoTessera does the pricing and is reused by CostoPrenot,
' Button2_Click and CheckBox13. Because values pass between methods through fields and shared
' variables such as NTA, Tessera, CostTessAff and CostoTotaleTessera, the calls must run in the
' order shown.
Imports System.Data.OleDb
Partial Public Class Tesserament
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents AffDive As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Modifica As System.Windows.Forms.Button
    Friend WithEvents STASCHE As System.Windows.Forms.Button
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox

    Dim Pocedura
    ''' <summary>
    ''' NTA holds the affiliation number being checked; an empty value tells ControlloCostoTessera
    ''' to price without matching a number block.
    ''' </summary>
    Dim NTA
    
    ''' <summary>
    ''' Tessera is shared by two methods with different values: controllaNaffi sets "OK"/"KO" and
    ''' controllo_anno_precedente sets "NO"/"SI". The price rule reads only the second.
    ''' </summary>
    Dim Tessera
    ''' <summary>
    ''' LBA picks the blink colour used by Timer1_Tick: 1 gives green and 2 gives red.
    ''' </summary>
    Dim LBA
  
    ''' <summary>
    ''' Resets the form for a new entry: it stops the blinking, hides the edit and print buttons,
    ''' clears every input through pulisci_text and restores the default card codes. Button5 is left
    ''' red and enabled.
    ''' </summary>
    Sub nuovosoc()
        Label1.ForeColor = Color.Blue
        Timer1.Stop()
        STASCHE.Visible = False
        Azione = "NUOVO"
        Modifica.Visible = False


        pulisci_text()
        Label15.Text = CodAddTess
        Label17.Text = DescrAddTess
        ' pulisci_text has just emptied TextBox1, so pricing here depends on that box still
        ' holding text.
        If Not TextBox1.Text = "" Then
            ControlloCostoTessera() ' calcola il costo della tessera per la data in esame
        End If
        Label22.Text = (CodTesAFF)
        Label23.Text = DesTesAFF
        Label1.ForeColor = Color.Blue
        Label1.Text = "Rinnovo  tesseramento"
        Label10.Text = Azione
        Button5.BackColor = Color.Red
        Button5.Enabled = True
        TextBox1.Focus()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Timer1.Stop()
        Modifica.Visible = False


        Label1.Text = "Rinnovo  tesseramento"
        CheckBox4.Checked = False
        ' A renewal moves TextBox9 forward one year, and every year-based query below then uses
        ' that new year.
        TextBox8.Text = dd

        TextBox9.Text = Val(TextBox9.Text) + 1
        TextBox15.Text = ""
        nome = TextBox1.Text
        ' ControllaSocio reports through Tesseram. "OK" ends the handler here, and anything else
        ' goes on to pricing.
        ControllaSocio()

        If Tesseram = "OK" Then
            Exit Sub
        Else
            Procedura = ""
            ControlloCostoTessera() ' calcola il costo della tessera per la data in esame
            ' Procedura "STOP" means the user refused a zero price in ControlloCostoTessera, so
            ' the form is cleared.
            If Procedura = "STOP" Then
                nuovosoc()
            End If
        End If
        
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' provenienza tells the shared code which form opened the card list before this form hides
        ' itself.
        provenienza = "TESSERAMENTO"
        Label34.Visible = True
        ElencoTessere.inizio()
        ElencoTessere.Show()
        Me.Hide()
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
       
        cercaxtessera()
    End Sub

    ''' <summary>
    ''' Looks up the card by affiliation number and the year in TextBox9, then the member by
    ''' CodiceTesSocio, and fills the form. If several rows match, the last one read wins. Button5
    ''' is disabled for the search, and this method re-enables it only on the empty-input path.
    ''' </summary>
    Sub cercaxtessera()
        Button5.Enabled = False

        If TextBox15.Text = "" Then
            risposta = MsgBox("ATTENZIONE NON E' STATO INSERITO NESSU NUMERO DI TESSETA ", 0, "RICERCA PER TESSERA AFFILIAZIONE")
            Button5.BackColor = Color.Green
            Button5.Enabled = True
            Exit Sub
        End If

        AnnoR = TextBox9.Text
        Tesseram = "KO"
        ' OleDb ignores parameter names, so the values must be added in the same order as the
        ' question marks.
        Dim cmdS As New OleDb.OleDbCommand("SELECT * From tessere Where tessere.TesseraAff=? and  tessere.AnnoTessera=?")
        cmdS.Parameters.AddWithValue("TesseraAff", Trim(TextBox15.Text))
        cmdS.Parameters.AddWithValue("AnnoTessera", CStr(AnnoR))

        ' Closing first makes sure the shared connection is closed, because Open on a connection
        ' that is already open throws.
        ConnessioneS.Close()
        ConnessioneS.Open()
        cmdS.Connection = ConnessioneS
        rst = cmdS.ExecuteReader()
        While rst.Read
            CodSoc = rst.Item("CodiceTesSocio")
            annotessera = rst.Item("AnnoTessera")
            dataRinn = rst.Item("DataRinnovoTes")
            NumTessAff = rst.Item("TesseraAff")
            AttivPisc = rst.Item("AttPiscina")
            AttivPale = rst.Item("AttPalestra")
            AttivBallo = rst.Item("AttBallo")
            AttivGinn = rst.Item("AttGinnastica")
            Tesseram = "OK"
        End While
        rst.Close()
        ConnessioneS.Close()
        ' No card for that number and year means no member lookup, and Tesseram stays "KO" for the
        ' caller.
        If Tesseram = "KO" Then Exit Sub

        Dim cmdsoc As New OleDb.OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
        cmdsoc.Parameters.AddWithValue("Codicesocio", CodSoc)
        ConnessioneS.Open()
        cmdsoc.Connection = ConnessioneS
        rst1 = cmdsoc.ExecuteReader()

        While rst1.Read

            TextBox1.Text = rst1.Item("NomeSocio") & ""
            TextBox2.Text = rst1.Item("ViaSocio") & ""
            TextBox3.Text = rst1.Item("CapSocio") & ""
            TextBox4.Text = rst1.Item("CittaSocio") & ""
            datnasccli = rst1.Item("DataNascita") & ""
            TextBox5.Text = datnasccli
            TextBox6.Text = rst1.Item("CodFisSocio") & ""
            TextBox7.Text = rst1.Item("Codicesocio") & ""
            TextBox10.Text = rst1.Item("TelefonoSocio") & ""
            Label26.Text = rst1.Item("DataRinnovo") & ""


        End While
        rst1.Close()
        ConnessioneS.Close()
        etacli = ""
        ' Age is computed only when the stored birth date parses; otherwise TextBox13 stays empty.
        If IsDate(datnasccli) Then etacli = etaAnni(CDate(datnasccli), CDate(CStr(dd)))

        TextBox13.Text = etacli

        ' Each activity box is checked only when its stored flag is exactly "SI".
        If AttivPisc = "SI" Then CheckBox1.Checked = True Else CheckBox1.Checked = False
        If AttivPale = "SI" Then CheckBox2.Checked = True Else CheckBox2.Checked = False
        If AttivBallo = "SI" Then CheckBox3.Checked = True Else CheckBox3.Checked = False
        If AttivGinn = "SI" Then CheckBox8.Checked = True Else CheckBox8.Checked = False
        Modifica.Visible = True
        CheckBox4.Checked = True


    End Sub

    ''' <summary>
    ''' Switches to edit mode. If the card was a booking (CheckBox13), the number field is reopened
    ''' empty so that a real number can be entered.
    ''' </summary>
    Private Sub Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modifica.Click
        Azione = "MODIFICA"
        If CheckBox13.Checked Then
            TextBox15.Enabled = True
            TextBox15.Text = ""
            CheckBox13.Checked = False
        End If
        CheckBox4.Checked = False
        Modifica.Visible = False
        provenienza = "Modifica"
        Label10.Text = provenienza

    End Sub

    Private Sub STASCHE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STASCHE.Click
        provenienza = "RINNOVO"
        Label34.Visible = True
        Label1.ForeColor = Color.Blue
        Label1.Text = "Rinnovo  tesseramento"
        Timer1.Stop()
        ModuloStampe.stampa_sheda_TesseraANCE()
    End Sub

    Private Sub TextBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.Click
        ' After a completed search the name is filled and Button5 is red, so the button is left as
        ' it is. In every other case it becomes green and enabled.
        If Not TextBox1.Text = "" And Button5.BackColor = Color.Red Then Exit Sub

        Button5.BackColor = Color.Green
        Button5.Enabled = True
    End Sub


    ''' <summary>
    ''' Routes the value typed in TextBox15, after it is upper-cased. "PROPOSTA" prices a booking.
    ''' With no member loaded, the value is used as a search key. With a member loaded, "NO" prices
    ''' a card from another municipality, a non-numeric value brings up a warning, and a number is
    ''' checked for reuse and then priced.
    ''' </summary>
    Private Sub TextBox15_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.Validated


        Dim TessUSc As Double = 0
        Dim Maggitess As Double = 0

        TextBox15.Text = UCase(TextBox15.Text)

        If TextBox15.Text = "" And TextBox1.Text = "" Then
            
        Else


            If TextBox15.Text = "PROPOSTA" Then
                CostoPrenot()
            Else


                If TextBox1.Text = "" Then
                    cercaxtessera()
                    Button5.BackColor = Color.Red
                    Button5.Enabled = True
                Else


                    If TextBox15.Text = "NO" Then

                        Label11.Text = 0
                        CostoPrenot()


                        CheckBox13.Visible = False
                        AffDive.Visible = True
                    Else


                        ' Val returns 0 for text such as "ABC" or for "0", so both are refused.
                        ' "NO" was already handled above.
                        If Val(TextBox15.Text) = 0 And Not TextBox15.Text = "NO" Then
                            risposta = MsgBox("DEVI INSERIRE IL NUMERO TESSERA AFFIGLIAZIONE" & Chr(13) & "Oppure -NO- per tesserato altro Comune", 0, "TESSERA AFFILIAZIONE")
                        Else

                            NTA = TextBox15.Text
                            ' controllaNaffi may clear TextBox15 but does not stop the pricing.
                            ' ControlloCostoTessera still runs with the NTA set just above.
                            controllaNaffi()
                            ControlloCostoTessera()
                        End If


                    End If
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Marks the number as taken ("KO") when any card for the current year anno already carries it,
    ''' and clears the entry. A stored number of "NO" does not trigger the warning.
    ''' </summary>
    Sub controllaNaffi()

        Tessera = "OK"


        ConnessioneS.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From tessere Where tessere.TesseraAff=? and  tessere.AnnoTessera=?")
        cmd.Parameters.AddWithValue("TesseraAff", Trim(NTA))
        cmd.Parameters.AddWithValue("AnnoTessera", anno)
        ConnessioneS.Open()
        cmd.Connection = ConnessioneS
        rst1 = cmd.ExecuteReader

        While rst1.Read
            CodSoc = rst1.Item("CodiceTesSocio")
            annotessera = rst1.Item("AnnoTessera")
            dataRinn = rst1.Item("DataRinnovoTes")
            NumTessAff = rst1.Item("TesseraAff")
            Tessera = "KO"

        End While
        rst1.Close()
        ConnessioneS.Close()
        ' NumTessAff keeps its earlier value when no row is read, and pulisci_text empties it.
        If Tessera = "KO" And NumTessAff <> "NO" Then
            MsgBox("ATTENZIONE !!! Tessera affigliazione già assegnata", 0)
            TextBox15.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Reads every affiliation block for the year and stops at the block whose
    ''' Numero_Inizio..Numero_Fine range holds NTA. When no block matches, the values of the last
    ''' row read remain. It then applies the zero-cost checks, the previous-year deduction and the
    ''' late surcharge, and writes the fee, the total, the total in words and TextBox11.
    ''' </summary>
    Sub ControlloCostoTessera() ' calcola il costo della tessera per la data in esame
        nblo = 0
        Dim CostoEffetivo As Double
        Dim strBlocco As String = ""
        CostoTotaleTessera = 0
        AnnoR = TextBox9.Text

        Connessione.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From TessereAffiliazione Where TessereAffiliazione.Anno_Tessera=?")
        cmd.Parameters.AddWithValue("Anno_Tessera", CStr(AnnoR))
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader

        While rst.Read
            NumeroBlocco = rst.Item("Numero_Blocco")
            NumeroInizio = rst.Item("Numero_Inizio")
            NumeroFine = rst.Item("Numero_Fine")
            CostTessAff = rst.Item("Costo_tessera")
            CostoTotaleTessera = rst.Item("CostoTot_tessera")
            DatMagCost = rst.Item("DataMaggCosto")
            ImpMag = rst.Item("ImportoMagg")
            ImpPremio = rst.Item("ImportoPremio")
            TextBox18.Text = ImpPremio

            ' The range test compares NTA with the stored limits as the values come from the
            ' database and the form. nblo stays 0 when no block holds the number.
            If NTA <> "" And (NTA >= NumeroInizio And NTA <= NumeroFine) Then
                cifra = CostTessAff
                CostTessAffi = Format(cifra, "##,##0.00")

                nblo = NumeroBlocco
                Exit While
            End If

            CostTessAffi = CostTessAff
        End While

        rst.Close()
        Connessione.Close()
        ' CostoEffetivo is the total without the affiliation part. For example, a total of 50,00
        ' with an affiliation cost of 10,00 gives 40,00.
        CostoEffetivo = CostoTotaleTessera - CostTessAff


        If NTA <> "" Then
            ' A number was given but no block for that year contains it, so the entry is cleared
            ' and pricing stops.
            If Val(nblo) = 0 Then
                MsgBox(" Il numero di tessera  = " & NTA & "= inserita " & Chr(13) & " non risulta negli archivi per l'anno " & AnnoR, MsgBoxStyle.Exclamation, "")
                TextBox15.Text = ""
                TextBox15.Focus()
                Exit Sub
            End If

            If Val(CostoTotaleTessera) = 0 Then
                risposta = MsgBox("Il Costo di questa tessera per l'anno " & AnnoR & " è a zero (0) " & Chr(13) & " -SI- Per Confermare l'importo azzerato " & Chr(13) & " -NO- per modificare l'Archivio Tessere Affiliazione ", MsgBoxStyle.YesNo, "")
                ' Answering No sets Procedura to "STOP" for the caller to act on, and leaves the
                ' labels unpriced.
                If risposta = vbNo Then
                    Procedura = "STOP"
                    Exit Sub
                End If
            End If
        Else
            If Val(CostoTotaleTessera) = 0 And Val(CostTessAff) = 0 Then
                risposta = MsgBox("Il Costo delle tessera per l'anno " & AnnoR & " risulta a zero (0) " & Chr(13) & " -SI- Per Confermare l'importo azzerato " & Chr(13) & " -NO- per modificare l'Archivio Tessere Affiliazione ", MsgBoxStyle.YesNo, "")
                If risposta = vbNo Then
                    Procedura = "STOP"
                    Exit Sub
                End If
            End If
        End If
        If NTA <> "" Then
            ' With a number given, the affiliation cost becomes the formatted cost of the matched
            ' block.
            CostTessAff = CostTessAffi
        End If
        cifra = 0
        cifra = CostTessAff
        Label21.Text = Format(cifra, "##,##0.00")

        ' This call must come before the Tessera test below, because it overwrites Tessera with
        ' the previous-year result.
        controllo_anno_precedente()
        If TextBox8.Text = "" Then TextBox8.Text = "00:00:00"

        ' With Tessera "SI", the ImpPremio deduction from TextBox18 applies only before
        ' DatMagCost, e.g. 40,00 - 5,00 = 35,00; on or after that date the full CostoEffetivo is
        ' kept. A year with no block has no DatMagCost.
        If Tessera = "SI" AndAlso IsDate(DatMagCost) AndAlso CDate(TextBox8.Text) >= CDate(DatMagCost) Then
            CostoTotaleTessera = CostoEffetivo

        ElseIf Tessera = "SI" And Val(TextBox18.Text) > 0 Then


            CostoTotaleTessera = CostoEffetivo - Val(TextBox18.Text)
        Else
            CostoTotaleTessera = CostoEffetivo

        End If


        ' "NO" removes the affiliation cost, so the shown total is CostoTotaleTessera alone.
        If TextBox15.Text = "NO" Then
            CostTessAff = "0,00"
            cifra = CostoTotaleTessera
            Label11.Text = Format(cifra, "##,##0.00")
            Label32.Text = NumeroInLettere(cifra)
            TextBox11.Text = cifra
        Else
            If TextBox8.Text = "" Then TextBox8.Text = "00:00:00"
            ' ImpMag is subtracted unless the priced year equals anno and the date in TextBox8 is
            ' on or after DatMagCost. For example, 40,00 before that date with ImpMag 5,00 shows
            ' 35,00 in Label11.
            If AnnoR = anno AndAlso IsDate(DatMagCost) AndAlso CDate(TextBox8.Text) >= CDate(DatMagCost) Then
                cifra = 0

                cifra = CostoTotaleTessera
            Else
                cifra = 0

                cifra = CostoTotaleTessera - ImpMag
            End If
            Label11.Text = Format(cifra, "##,##0.00")
            ' The formatted label is read back, and the affiliation cost is added to that rounded
            ' value. Continuing the example, 35,00 + 10,00 puts 45 in TextBox11 and in words.
            cifra = Label11.Text
            cifra = cifra + CostTessAff
            Label32.Text = NumeroInLettere(cifra)
            TextBox11.Text = cifra
        End If


    End Sub

   
    ''' <summary>
    ''' Counts ticks in Label33 and blinks Label1. Odd ticks turn it white, and even ticks turn it
    ''' green or red according to LBA. Other LBA values leave the colour unchanged on even ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label33.Text = Val(Label33.Text) + 1
        Dim Conteggio As Integer = Label33.Text

        If (Conteggio And 1) = 0 Then
            If LBA = 1 Then Label1.ForeColor = Color.Green
            If LBA = 2 Then Label1.ForeColor = Color.Red
        Else : Label1.ForeColor = Color.White
        End If
    End Sub

   
    ''' <summary>
    ''' Checking the box turns the card into a booking with code TP01; unchecking restores the
    ''' affiliation code and empties the number field. InserisciProposta can uncheck the box itself,
    ''' and because the second test reads the box again, inseriscitessera then runs after the nested
    ''' event too.
    ''' </summary>
    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        If CheckBox13.Checked = True Then
            CODICE = "TP01"
            trovadescrizioni()
            TextBox20.Text = TipoPre
            Label22.Text = CODICE
            Label23.Text = NotaPre
            InserisciProposta()
        End If
        If CheckBox13.Checked = False Then
            CODICE = CodTesAFF
            trovadescrizioni()
            TextBox20.Text = TipoPre
            Label22.Text = CODICE
            Label23.Text = DesTesAFF
            inseriscitessera()

        End If
    End Sub

    ''' <summary>
    ''' Reopens the number field and zeroes the shown costs and the running total until a new number
    ''' is priced.
    ''' </summary>
    Sub inseriscitessera()
        TextBox15.Text = ""
        TextBox15.Enabled = True

        Label11.Text = "0.00"
        Label21.Text = "0.00"
        CostoTotaleTessera = 0
    End Sub

    ''' <summary>
    ''' A booking needs a date in TextBox8. Without one the box is unchecked, which re-enters
    ''' CheckBox13_CheckedChanged and restores normal entry.
    ''' </summary>
    Sub InserisciProposta()
        If TextBox8.Text = "" Then
            If CheckBox13.Checked = True Then
                CheckBox13.Checked = False
            End If
            Exit Sub

        End If
        If CheckBox13.Checked = True Then

            TextBox15.Text = "PROPOSTA"
            TextBox15.Enabled = False
            CostoPrenot()
        Else
            TextBox15.Text = ""
            TextBox15.Enabled = True

        End If


    End Sub

    ''' <summary>
    ''' Called to open the form. It sets the current year, loads the descriptions of both default
    ''' codes, fills ListBox1 with every member name and then resets the fields through nuovosoc.
    ''' </summary>
    Public Sub inizia()
        TextBox9.Text = Now.Year
        CODICE = CodAddTess : trovadescrizioni() : TextBox19.Text = TipoPre
        CODICE = CodTesAFF : trovadescrizioni() : TextBox20.Text = TipoPre
        ListBox1.Items.Clear()
        ConnessioneS.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From Soci")
        ConnessioneS.Open()
        cmd.Connection = ConnessioneS
        rst = cmd.ExecuteReader
        Do While rst.Read
            ListBox1.Items.Add(rst("NomeSocio"))
        Loop
        ConnessioneS.Close()
        nuovosoc()
    End Sub

    ''' <summary>
    ''' Empties the text boxes and check boxes, sets today's date in TextBox8 and clears NTA, so the
    ''' next pricing runs without a number block. It also restores which panels and buttons are
    ''' visible.
    ''' </summary>
    Sub pulisci_text()
        For Each t As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox10, TextBox11, TextBox13, TextBox14, TextBox15, TextBox18, TextBox26, TextBox27}
            t.Text = ""
        Next
        For Each c As CheckBox In New CheckBox() {CheckBox1, CheckBox2, CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8, CheckBox9, CheckBox10, CheckBox11, CheckBox12, CheckBox13}
            c.Checked = False
        Next
        Label11.Text = "" : Label21.Text = "" : Label32.Text = "" : Label26.Text = ""
        NTA = "" : NumTessAff = "" : TextBox8.Text = Now.Date
        AffDive.Visible = False : ConAtt.Visible = False : CheckBox13.Visible = True
        RegTess.Visible = False : SALVACLI.Visible = True
        ListBox1.SelectedIndex = -1 : ListBox1.Visible = True
    End Sub

    ' Prices a card that has no affiliation number yet: a booking ("PROPOSTA"), or "NO" for a
    ' card of another municipality, which carries no affiliation fee.
    Sub CostoPrenot()
        ' An empty NTA makes ControlloCostoTessera skip both the block match and the not-found
        ' message.
        NTA = ""
        ControlloCostoTessera()
        If TextBox15.Text = "NO" Then Label21.Text = Format(0, "##,##0.00")
    End Sub

    ''' <summary>
    ''' Sets Tessera to "SI" when the member in TextBox7 holds any card for the year before
    ''' TextBox9; year N checks year N-1. ControlloCostoTessera reads this flag to decide on the
    ''' ImpPremio deduction.
    ''' </summary>
    Sub controllo_anno_precedente()
        Tessera = "NO"
        ConnessioneS.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and  tessere.AnnoTessera=?")
        ' Both parameters are matched to the question marks by position, so the member code must
        ' be added before the year.
        cmd.Parameters.AddWithValue("?", TextBox7.Text)
        cmd.Parameters.AddWithValue("?", CStr(Val(TextBox9.Text) - 1))
        ConnessioneS.Open()
        cmd.Connection = ConnessioneS
        rst1 = cmd.ExecuteReader
        If rst1.Read Then Tessera = "SI"
        rst1.Close()
        ConnessioneS.Close()
    End Sub

    Private Sub USCITA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCITA.Click
        Timer1.Stop()
        Paginiz.Show()
        Me.Hide()
    End Sub

    Sub Vedi_elencoTessere()
        TextBox15.Focus()
    End Sub

End Class
