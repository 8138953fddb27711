''' <summary>
''' Help window that shows one section of a manual at a time in a single text box. Most public
''' methods clear TextBox1, make it visible and fill it from one embedded resource string.
''' Istr_lettere instead sets Titolo and calls CaricaTestomanuale, which reads a text file from disk
''' into the shared list linee and shows it. The A button only hides the form, so the same instance
''' can be given another topic and shown again. On load the window gets a fixed size and screen
''' position.
''' </summary>
Public Class MANUALE

    Public testo As String
    Public Sub avviso()
        ' Puts fixed notice text in the box and does not change its visibility, unlike the topic
        ' methods below.
        TextBox1.Text = "ATTENZIONE !!!! Questa versione non è attiva   E'  SOLO   SCOPO   DIMOSTRATIVO    -    Alcune FUNZIONI non saranno attive -    per ATTIVARE questo prodotto Contattare - LUCA ROSSI      –  Tramite Email : assistenza@example.com oppure tel. 0000000000 "


    End Sub
    Public Sub Inserim_Comunicazioni_soci()
        ' The same clear, show and load pattern repeats in each topic method below; only the
        ' resource differs.
        TextBox1.Text = ""
        TextBox1.Visible = True
        Dim ArrString As String = My.Resources.ComunicazioneAiSoci
        ' A one-element array means String.Join adds no separator, so the box gets the resource
        ' text exactly as stored; joining {"abc"} returns "abc".
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})
    End Sub
    Public Sub Inserim_Movim()
        TextBox1.Text = ""
        TextBox1.Visible = True
        Dim ArrString As String = My.Resources.InserimentoMovimenti
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})
    End Sub
    Public Sub Tesseramento_soci()
        TextBox1.Text = ""
        TextBox1.Visible = True
        Dim ArrString As String = My.Resources.RinnovoTess
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})
    End Sub

    Public Sub logostampa()
        TextBox1.Text = ""
        TextBox1.Visible = True
        Dim ArrString As String = My.Resources.LOGOSTAMPA
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})
    End Sub
    Public Sub InserimTess()
        TextBox1.Text = ""
        TextBox1.Visible = True
        Dim ArrString As String = My.Resources.Inserimentotessere
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})
    End Sub
    Public Sub CercaGruppiSoci()
        TextBox1.Text = ""
        TextBox1.Visible = True
        Dim ArrString As String = My.Resources.RicercaSoci
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})
    End Sub

    Public Sub Inserim_Gruppi_Inse()
        TextBox1.Text = ""
        TextBox1.Visible = True
        Dim ArrString As String = My.Resources.GruppiMovimenti
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})
    End Sub

    Public Sub Inserim_Descriz()
        TextBox1.Text = ""
        TextBox1.Visible = True
        Dim ArrString As String = My.Resources.DescrizioniMovimenti
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})

    End Sub
    Private Sub A_Click(sender As Object, e As EventArgs) Handles A.Click
        ' Hide keeps the form and its text box contents alive, so a later topic call can fill it
        ' again before it is reshown.
        Me.Hide()
    End Sub
    Private Sub MANUALE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Fixed 930 by 500 pixels, set at every load and overriding the designer size.
        Me.Width = 930
        Me.Height = 500

        ' Top-left corner placed 300 pixels right and 250 pixels down.
        Me.Location = New Point(300, 250)

    End Sub
    Public Sub Istr_Contabilità()
        TextBox1.Text = ""
        TextBox1.Visible = True

        Dim ArrString As String = My.Resources.Contabilità
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})

    End Sub
    Public Sub Istr_Soci()
        TextBox1.Text = ""
        TextBox1.Visible = True

        Dim ArrString As String = My.Resources.Soci
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})

    End Sub
    Public Sub Istr_Utilita()
        TextBox1.Text = ""
        TextBox1.Visible = True

        Dim ArrString As String = My.Resources.Utilità
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})

    End Sub

    Public Sub Istr_Documenti()
        TextBox1.Text = ""
        TextBox1.Visible = True

        Dim ArrString As String = My.Resources.Documenti
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})

    End Sub
    Public Sub VediInizio()
        TextBox1.Text = ""
        TextBox1.Visible = True

        Dim ArrString As String = My.Resources.Istruz_Inizio
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})

    End Sub
    Public Sub Inserim_Nominat()
        TextBox1.Text = ""
        TextBox1.Visible = True

        Dim ArrString As String = My.Resources.inserimentoNominativi
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})

    End Sub
    Public Sub ResocontoGiornaliero()
        TextBox1.Text = ""
        TextBox1.Visible = True

        Dim ArrString As String = My.Resources.Resoconto_Giorno
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})
    End Sub
    Public Sub SituazioneBar()
        TextBox1.Text = ""
        TextBox1.Visible = True

        Dim ArrString As String = My.Resources.Resoconto_Bar
        TextBox1.Text = String.Join(Environment.NewLine, {ArrString})
    End Sub
    Public Sub Istr_lettere()
        TextBox1.Text = ""
        TextBox1.Visible = True
        ' CaricaTestomanuale builds the file name from Titolo, so Titolo must be assigned before
        ' the call.
        Titolo = "LettInv"
        CaricaTestomanuale()
    End Sub
    Public Sub CaricaTestomanuale()
        ' Clears lines from any earlier call so the file's lines are not appended to old ones.
        linee.Clear()
        ' Uppercases the title, so "LettInv" becomes "LETTINV" and the path becomes indirizzo &
        ' "\LETTINV.txt".
        Oggetto = UCase(Titolo)
        NomeFile = indirizzo & "\" & Oggetto & ".txt"
        TextBox1.Text = ""
        fullPath = NomeFile
        ' If the file is missing, a message is shown and the box stays empty because it was
        ' cleared above.
        If Not System.IO.File.Exists(fullPath) Then
            MessageBox.Show("Il non esiste!")

        Else

            ' Using closes the reader even if reading throws.
            Using fileReader As System.IO.StreamReader = New System.IO.StreamReader(fullPath)

                ' ReadLine returns Nothing at end of file, which ends the loop; an empty file adds
                ' no lines.
                linea = fileReader.ReadLine()
                While linea IsNot Nothing
                    linee.Add(linea)
                    linea = fileReader.ReadLine
                End While

            End Using
            ' Joins the lines with NewLine, so lines "a" and "b" give "a", a line break, then "b";
            ' a trailing line break in the file is not kept.
            TextBox1.Text = String.Join(Environment.NewLine, linee)

        End If
    End Sub
End Class
