Imports System.Data.OleDb
Public Class TrasfPrimNota

    Private Sub TrasfPrimNota_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The year to close is taken as text from Resocont's TextBox2. Command1 copies only the
        ' rows whose year field equals its trimmed value.
        TextBox1.Text = Resocont.TextBox2.Text
        Command2.Enabled = True
    End Sub

    ''''RESOCONTO DELL'ANNO DA CHIUDERE
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        ' ResocontiAnno and ResocontoCCAnno share Connessione. It is closed first so neither
        ' starts with it left open.
        Connessione.Close()
        ResocontiAnno()
        ResocontoCCAnno()
    End Sub

    ''''TRASFERIMENTO PRIMA NOTA E CONTO CORRENTE DELL'ANNO IN ArchivioConteggi<anno>.mdb
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        ' The archive is made or found before any row is copied, because the Scrivi routines write
        ' into it.
        CreaDbPrimNotaArch()
        provenienza = "RESOCONTO" ' CreaDbPrimNotaArch sets "creazione" when it creates the archive
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione=?")
        cmd.Parameters.AddWithValue("?", Trim(TextBox1.Text))
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        ' Each PrimaNota row is copied into the shared module variables, and Scrivi_PrimNotaAnno
        ' is then called. Every field must be set before the call, or a value from the previous
        ' row would be written.
        While rst.Read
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
            OperatoreMov = rst("Operatore")
            Scrivi_PrimNotaAnno()
        End While
        Connessione.Close()
        Dim cmd1 As New OleDbCommand("SELECT * From ContoCorrente Where ContoCorrente.AnnoGestioneCont=?")
        cmd1.Parameters.AddWithValue("?", Trim(TextBox1.Text))
        Connessione.Open()
        cmd1.Connection = Connessione
        rst = cmd1.ExecuteReader
        ' The same copy runs for ContoCorrente, filtered by AnnoGestioneCont, using the variables
        ' ScriviContoCorrenteanno reads.
        While rst.Read
            DaMovCont = rst("DataMovContoC")
            MovimCont = rst("MovimentoConto")
            ImMovCont = rst("ImpoertMovContoC")
            NumAssCont = rst("Assegno")
            AnnoGestCont = rst("AnnoGestioneCont")
            ScriviContoCorrenteanno()
        End While
        Connessione.Close()
        MsgBox("TRASFERIMENTO ANNO " & TextBox1.Text & " ESEGUITO", , "CHIUSURA GESTIONE")
    End Sub

    Private Sub USCITA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCITA.Click
        ' Resocont is shown again only when provenienza is "RESOCONTO", the value Command1 sets
        ' after creating the archive.
        If provenienza = "RESOCONTO" Then Resocont.Show()
        Me.Hide()
    End Sub

End Class
