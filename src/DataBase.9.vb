' Moves data between shared module-level variables and OleDb tables. Each database routine closes
' its connection, builds a command with positional ? placeholders, binds values through
' AggiungiParametriTesto, opens the connection, executes and closes again. Writes take every value
' from shared variables, so callers fill those first; lookups copy each returned row back into
' shared variables and some form text boxes. Connessione serves cheques and refunds, ConnessioneE
' event bookings, and ConnessioneS non-members, cards, frequencies and contributions; ListFiles
' fills a list box with matching file names.
Imports System.Data.OleDb
Imports ELSAVO.ModuloVariabili
Imports System.IO
Partial Module DataBase

    ''' <summary>
    ''' Looks up a cheque by number; with several matching rows the last one read wins, and with
    ''' none NumBloc keeps its earlier value. VB ignores case, so NumeAss and numeasse are one
    ''' variable and the key is overwritten by the stored number.
    ''' </summary>
    Public Sub confrontaassegno()
        ' Closing an already closed OleDbConnection does nothing, so this close-first pattern
        ' keeps the later Open from failing on a connection left open.
        Connessione.Close()
        Dim Cmd As New OleDbCommand("SELECT * From MovimentiAssegni Where MovimentiAssegni.numeroass=?")
        AggiungiParametriTesto(Cmd, numeasse)
        Connessione.Open()
        Cmd.Connection = Connessione
        rst = Cmd.ExecuteReader()
        While rst.Read()
            NumBloc = rst("NumeroBloc")
            NumeAss = rst("numeroass")

        End While
        Connessione.Close()
    End Sub
    ''' <summary>
    ''' Updates one booking; "NONS" marks a non-member, whose row is found by code plus NNonSocio.
    ''' Only the member branch clears the shared variables afterwards; the non-member branch leaves
    ''' them set.
    ''' </summary>
    Public Sub ModificaEventiStraordinari()
        ConnessioneE.Close()
        If CodClieEve = "NONS" Then
            Dim Cmd = New OleDbCommand("UPDATE movimentiEV SET movimentiEV.Prenotazione= ?, movimentiEV.DataVersamentoEV= ?,movimentiEV.CodiceSocioEV= ?,movimentiEV.CodiveMovimentoEV= ?, movimentiEV.ImportoVersatoEV= ?,movimentiEV.MezzoTrasportoEV= ?,movimentiEV.NumRegistroPrimanota= ?,movimentiEV.NomeNonSocio= ?,movimentiEV.TelefonoNonSocio= ?,movimentiEV.StatoPrenotazione= ?,movimentiEV.CameraSingola= ? WHERE movimentiEV.CodiceSocioEV= ? and movimentiEV.NumNonSocio= ?")
            ' Thirteen values for thirteen placeholders, bound by position: CodClieEve fills both
            ' the SET column and the WHERE key.
            AggiungiParametriTesto(Cmd, numprenot, DatVersEve, CodClieEve, CodMoviEve, ImpContEve, MezzTraspEve, NumRegPriNot, NomeNonSoc, TeleNonSoc, StatoPrenot, CameraSing, CodClieEve, NNonSocio)
            ConnessioneE.Open()
            Cmd.Connection = ConnessioneE
            Cmd.ExecuteNonQuery()
            ConnessioneE.Close()
        End If
        If CodClieEve <> "NONS" Then
            ' A member's bookings share the code, so the booking number picks out this one.
            Dim Cmd1 = New OleDbCommand("UPDATE movimentiEV SET movimentiEV.Prenotazione= ? ,movimentiEV.DataVersamentoEV= ?,movimentiEV.CodiceSocioEV= ?,movimentiEV.CodiveMovimentoEV= ?, movimentiEV.ImportoVersatoEV= ?,movimentiEV.MezzoTrasportoEV= ?,movimentiEV.NumRegistroPrimanota= ?,movimentiEV.NomeNonSocio= ?,movimentiEV.TelefonoNonSocio= ?,movimentiEV.StatoPrenotazione= ? ,movimentiEV.CameraSingola= ? WHERE movimentiEV.CodiceSocioEV= ? and movimentiEV.Prenotazione= ?")
            AggiungiParametriTesto(Cmd1, numprenot, DatVersEve, CodClieEve, CodMoviEve, ImpContEve, MezzTraspEve, NumRegPriNot, NomeNonSoc, TeleNonSoc, StatoPrenot, CameraSing, CodClieEve, numprenot)
            ConnessioneE.Open()
            Cmd1.Connection = ConnessioneE
            Cmd1.ExecuteNonQuery()
            ConnessioneE.Close()
            Call CancVariabEven()
        End If
    End Sub
    ''' <summary>
    ''' Sets every booking field except NNonSocio to "-", so a later write without refilling them
    ''' stores "-" in those columns.
    ''' </summary>
    Public Sub CancVariabEven()
        numprenot = "-"
        DatVersEve = "-"
        CodClieEve = "-"
        CodMoviEve = "-"
        ImpContEve = "-"
        MezzTraspEve = "-"
        NumRegPriNot = "-"
        NomeNonSoc = "-"
        TeleNonSoc = "-"
        StatoPrenot = "-"
        CameraSing = "-"
    End Sub
    ''' <summary>
    ''' Adds one non-member row; the nine values follow the column list order.
    ''' </summary>
    Public Sub ScriviNonSocio()
        ConnessioneS.Close()
        Dim Cmd = New OleDbCommand("INSERT INTO NonSoci (NomeNSocio, ViaNSocio, CapNSocio, CittaNSocio, TelefonoNSocio, ProvinciaNSocio, CodFisNSocio, DataNascitaNS,NumeroNSocio) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?);")
        AggiungiParametriTesto(Cmd, NomeNCli, ViaNCli, CapNCli, CittaNCli, TeleNCli, ProvNCli, CodfisNCli, DatNascNCli, NumeroNCli)
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub
    Public Sub ModificaNonSoci()
        ConnessioneS.Close()
        Dim Cmd = New OleDbCommand("UPDATE NonSoci SET NonSoci.NomeNSocio=?, NonSoci.ViaNSocio=?, NonSoci.CapNSocio=?, NonSoci.CittaNSocio=?, NonSoci.TelefonoNSocio=?, NonSoci.ProvinciaNSocio=?,  NonSoci.CodFisNSocio=?, NonSoci.DataNascitaNS=?, NonSoci.NumeroNSocio=? WHERE NonSoci.NumeroNSocio=?")
        ' NumeroNCli is both the new number and the key, so this update cannot change a
        ' non-member's number.
        AggiungiParametriTesto(Cmd, NomeNCli, ViaNCli, CapNCli, CittaNCli, TeleNCli, ProvNCli, CodfisNCli, DatNascNCli, NumeroNCli, NumeroNCli)
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub
    ''' <summary>
    ''' Reads the refunds of the year typed in TextBox14; with several rows the last one read wins.
    ''' rimbors is zeroed only inside the loop, so a year with no rows leaves it and the other
    ''' refund variables unchanged.
    ''' </summary>
    Public Sub LeggiRimborsi()
        AnnoR = PrimNot.TextBox14.Text
        Connessione.Close()
        Dim CmdR As New OleDbCommand("SELECT * From Rimborsi Where Rimborsi.annorimborso=?")
        AggiungiParametriTesto(CmdR, Trim(AnnoR))
        Connessione.Open()
        CmdR.Connection = Connessione
        rst = CmdR.ExecuteReader()
        While rst.Read()
            rimbors = 0
            AnnoRimb = rst("annorimborso")
            GiornoRimb = rst("giornorimborso")
            rimbors = rst("inportorimborso")
            InportoNRimb = rst("inportononrimborso")
            PeriodoRimb = rst("periodorimborso")
            PeriodoNRimb = rst("periodononrimborso")
            SocioRimb = rst("sociorimborso")
        End While
        Connessione.Close()
    End Sub

    Public Sub ScriviEventiStraordinari()
        ConnessioneE.Close()
        ' The INSERT lists NumNonSocio before CameraSingola, so NNonSocio comes before CameraSing
        ' here, unlike the UPDATE order.
        Dim Cmd = New OleDbCommand("INSERT INTO movimentiEV(Prenotazione,DataVersamentoEV , CodiceSocioEV , CodiveMovimentoEV,ImportoVersatoEV,MezzoTrasportoEV, NumRegistroPrimanota,NomeNonSocio,TelefonoNonSocio,StatoPrenotazione,NumNonSocio,CameraSingola) VALUES (?, ?, ?, ?, ?,?, ?, ?, ?, ?, ?,?);")
        AggiungiParametriTesto(Cmd, numprenot, DatVersEve, CodClieEve, CodMoviEve, ImpContEve, MezzTraspEve, NumRegPriNot, NomeNonSoc, TeleNonSoc, StatoPrenot, NNonSocio, CameraSing)
        ConnessioneE.Open()
        Cmd.Connection = ConnessioneE
        Cmd.ExecuteNonQuery()
        ConnessioneE.Close()

    End Sub
    ''' <summary>
    ''' Checks whether the member in TextBox7 has a card for the year in TextBox34 and shows its
    ''' number in TextBox35. Tesseram becomes "OK" only when a row exists and is not cleared here,
    ''' so a value left from an earlier call survives a miss.
    ''' </summary>
    Public Sub controllotessera()
        ConnessioneS.Close()
        CodiceU = Contr_Soci.TextBox7.Text
        AnnoR = Contr_Soci.TextBox34.Text
        Dim CmdT As New OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and tessere.AnnoTessera=?")
        AggiungiParametriTesto(CmdT, Trim(CodiceU), Trim(AnnoR))
        ConnessioneS.Open()
        CmdT.Connection = ConnessioneS
        rst1 = CmdT.ExecuteReader()
        While rst1.Read()
            CodSoc = rst1("CodiceTesSocio")
            NumTessAff = rst1("tesseraaff") 'NUMERO DELLA TESSERA DI RITORNO 
            Contr_Soci.TextBox35.Text = NumTessAff
            Tesseram = "OK"
        End While
        ConnessioneS.Close()
    End Sub
    Public Sub ScriviFreguenze()
        ConnessioneS.Close()
        Dim Cmd = New OleDbCommand("INSERT INTO FregAttivita (TesseraSocio , AttivitaSocio , MeseAttivita,AnnoAttivita,ImportoCentro) VALUES (?, ?, ?, ?, ?);")
        AggiungiParametriTesto(Cmd, TesSoc, AttiSoc, MeseAtt, AnnoAtt, InpoSoc)
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub
    Public Sub ModificaContrArretrato()
        ConnessioneS.Close()
        ' Frequenze found the row by member and season, so those two pick it out; the member's
        ' other seasons keep theirs.
        Dim Cmd = New OleDbCommand("UPDATE contrattiv SET contrattiv.CodicAtt=?, contrattiv.CodicSoc=?, contrattiv.AnnoAtt=?, contrattiv.ImportContr=?, contrattiv.CostoMagg=? WHERE contrattiv.CodicSoc=? and contrattiv.AnnoAtt=?")
        ' CodSocAtt and AnnAtt serve as both new values and keys, so member and season stay as
        ' they were.
        AggiungiParametriTesto(Cmd, CodAtt, CodSocAtt, AnnAtt, ImpContrAtt, CostMagg, CodSocAtt, AnnAtt)
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub
    ''' <summary>
    ''' Adds a new contribution row, the counterpart of ModificaContrArretrato.
    ''' </summary>
    Public Sub registraContrArretrato()
        ConnessioneS.Close()
        Dim Cmd = New OleDbCommand("INSERT INTO contrattiv (CodicAtt , CodicSoc, AnnoAtt, ImportContr, CostoMagg) VALUES (?, ?, ?, ?, ?);")
        AggiungiParametriTesto(Cmd, CodAtt, CodSocAtt, AnnAtt, ImpContrAtt, CostMagg)
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub
    ''' <summary>
    ''' Rewrites a frequency row: the V-suffixed variables hold the old key, the plain ones the new
    ''' values. Moving month 3 to 4 means MeseAttV = "3" and MeseAtt = "4". Only the old card and
    ''' month are trimmed.
    ''' </summary>
    Public Sub ModificaFreguenze()
        ConnessioneS.Close()
        Dim Cmd = New OleDbCommand("UPDATE FregAttivita SET FregAttivita.TesseraSocio= ? , FregAttivita.AttivitaSocio=?, FregAttivita.MeseAttivita=?, FregAttivita.AnnoAttivita=?, FregAttivita.ImportoCentro=? WHERE FregAttivita.TesseraSocio= ? and FregAttivita.AttivitaSocio=? and FregAttivita.MeseAttivita=? and FregAttivita.AnnoAttivita=?")
        AggiungiParametriTesto(Cmd, TesSoc, AttiSoc, MeseAtt, AnnoAtt, InpoSoc, Trim(TesSocV), AttiSocV, Trim(MeseAttV), AnnoAttV)
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub
    Public Sub ScriviRimborsi()
        Connessione.Close()
        ' The amount written comes from InportoRimb, not from rimbors, which LeggiRimborsi fills.
        Dim Cmd = New OleDbCommand("INSERT INTO Rimborsi (AnnoRimborso,GiornoRimborso,CodiceRimborso,InportoRimborso,InportoNonRimborso,PeriodoRimborso,PeriodoNonRimborso,SocioRimborso) values (? , ? , ? , ? , ? , ?, ?, ?);")
        AggiungiParametriTesto(Cmd, AnnoRimb, GiornoRimb, CodiceRimb, InportoRimb, InportoNRimb, PeriodoRimb, PeriodoNRimb, SocioRimb)
        Connessione.Open()
        Cmd.Connection = Connessione
        Cmd.ExecuteNonQuery()
        Connessione.Close()
    End Sub
    Public Sub ModificaRimborsi()
        Connessione.Close()
        ' Rows are matched by GiornoRimborso alone, so every row sharing that day value is
        ' rewritten, whatever its year.
        Dim Cmd = New OleDbCommand("UPDATE Rimborsi SET Rimborsi.AnnoRimborso= ?, Rimborsi.GiornoRimborso=?, Rimborsi.CodiceRimborso=?, Rimborsi.InportoRimborso=?, Rimborsi.InportoNonRimborso=?, Rimborsi.PeriodoRimborso=?, Rimborsi.PeriodoNonRimborso=?, Rimborsi.SocioRimborso=? WHERE Rimborsi.GiornoRimborso=?")
        AggiungiParametriTesto(Cmd, AnnoRimb, GiornoRimb, CodiceRimb, InportoRimb, InportoNRimb, PeriodoRimb, PeriodoNRimb, SocioRimb, GiornoRimb)
        Connessione.Open()
        Cmd.Connection = Connessione
        Cmd.ExecuteNonQuery()
        Connessione.Close()

    End Sub
    ''' <summary>
    ''' Dir with a pattern returns the first matching name and Dir() with no argument the next,
    ''' ending with an empty string. FileString is overwritten on each pass and ends with the last
    ''' path.
    ''' </summary>
    Public Sub ListFiles()
        Paginiz.ListBox2.Items.Clear()
        Extention = FExtension

        FILE = Dir(PercFile & FExtention)
        Do While Len(FILE) <> 0
            FileString = FPath & FILE
            Paginiz.ListBox2.Items.Add(FILE)
            FILE = Dir()
        Loop
    End Sub
    Public Sub carica_icone()
    End Sub
    ''' <summary>
    ''' OleDb ignores parameter names and binds by order, so every caller must pass values in
    ''' placeholder order.
    ''' </summary>
    Private Sub AggiungiParametriTesto(ByVal Cmd As OleDbCommand, ByVal ParamArray valori() As Object)
        For Each valore As Object In valori
            ' Concatenating with "" turns every value into a String, so a number 12 is sent as
            ' "12" and Nothing as "".
            Cmd.Parameters.AddWithValue("?", "" & valore)
        Next
    End Sub
    ''' <summary>
    ''' Returns ValIfNull when valore is Empty, Null or only blanks; "  " gives ValIfNull, while "A
    ''' " comes back untrimmed as "A ".
    ''' </summary>
    Private Function NVL(valore, ValIfNull)
        On Error Resume Next

        If IsEmpty(valore) = True Or IsNull(valore) = True Then
            NVL = ValIfNull
        Else
            If Trim(valore) = "" Then
                NVL = ValIfNull
            Else
                NVL = valore
            End If
        End If
        Err.Clear()
    End Function
End Module
