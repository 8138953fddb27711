' Moves data between shared module-level variables and database tables over the connections
' Connessione and ConnessioneS. Routines take their inputs from, or leave their results in, shared
' variables such as CodCas, DesCas, Voce, AnnoAtt or the CosAtt and ContCent arrays, so callers
' must set those before a write and read them after a read. Each command routine closes its
' connection before opening it, so a connection left open by an earlier call does not make Open
' fail. Cash codes ending in U or E are seeded by InserisciCodiciCassa, read back by
' LeggiTab_CodRendicCassa (which seeds them when its read fails), and sorted into combo boxes by
' that last letter.
Partial Module DataBase
    ''' <summary>
    ''' Seeds the CodiCassa table one row at a time: each pair of assignments loads CodCas and
    ''' DesCas, which ScriviTab_CodRendiCassa then reads, so the assignments must come before each
    ''' call. Codes ending in U are written first, then codes ending in E; Carica_Combo_CodiciCassa
    ''' relies on that final letter. A failed insert is swallowed inside ScriviTab_CodRendiCassa, so
    ''' the remaining codes are still attempted. On return CodCas and DesCas hold the last pair,
    ''' "E2E".
    ''' </summary>
    Public Sub InserisciCodiciCassa()
        CodCas = "A0U"
        DesCas = "USCITE DA ATTIVITA' DI INTERESSE GENERALE"
        ScriviTab_CodRendiCassa()
        CodCas = "A1U"
        DesCas = "Materie prime, sussidiarie, di consumo e di merci"
        ScriviTab_CodRendiCassa()
        CodCas = "A2U"
        DesCas = "Servizi"
        ScriviTab_CodRendiCassa()
        CodCas = "A3U"
        DesCas = "Godimento beni di terzi"
        ScriviTab_CodRendiCassa()
        CodCas = "A4U"
        DesCas = "Personale"
        ScriviTab_CodRendiCassa()
        CodCas = "A5U"
        DesCas = "Uscite diverse di gestione"
        ScriviTab_CodRendiCassa()

        CodCas = "B1U"
        DesCas = "Materie prime, sussidiarie di consumo e merci"
        ScriviTab_CodRendiCassa()
        CodCas = "B2U"
        DesCas = "Servizi"
        ScriviTab_CodRendiCassa()
        CodCas = "B3U"
        DesCas = "Godimento beni di terzi"
        ScriviTab_CodRendiCassa()
        CodCas = "B4U"
        DesCas = "Personale"
        ScriviTab_CodRendiCassa()
        CodCas = "B5U"
        DesCas = "Uscite diverse di gestione"
        ScriviTab_CodRendiCassa()

        CodCas = "C1U"
        DesCas = "Uscite da raccolte fondi abituali"
        ScriviTab_CodRendiCassa()
        CodCas = "C2U"
        DesCas = "Uscite per raccolte fondi"
        ScriviTab_CodRendiCassa()
        CodCas = "C3U"
        DesCas = "Altre Uscite"
        ScriviTab_CodRendiCassa()

        CodCas = "D1U"
        DesCas = "Su rapporti bancari"
        ScriviTab_CodRendiCassa()
        CodCas = "D2U"
        DesCas = "Su investimenti finanziari"
        ScriviTab_CodRendiCassa()
        CodCas = "D3U"
        DesCas = "Su patrimonio edilizio"
        ScriviTab_CodRendiCassa()
        CodCas = "D4U"
        DesCas = "Su altri beni patrimoniali"
        ScriviTab_CodRendiCassa()
        CodCas = "D5U"
        DesCas = "Altre uscite"
        ScriviTab_CodRendiCassa()


        CodCas = "E1U"
        DesCas = "Materie prime, sussidiarie, di consumo e di merci"
        ScriviTab_CodRendiCassa()
        CodCas = "E2U"
        DesCas = "Servizi"
        ScriviTab_CodRendiCassa()
        CodCas = "E3U"
        DesCas = "Godimento beni di terzi"
        ScriviTab_CodRendiCassa()
        CodCas = "E4U"
        DesCas = "Personale"
        ScriviTab_CodRendiCassa()
        CodCas = "E5U"
        DesCas = "Altre uscite"
        ScriviTab_CodRendiCassa()



        CodCas = "A1E"
        DesCas = "Entrate da quote associative e apporti dei fondatori"
        ScriviTab_CodRendiCassa()
        CodCas = "A2E"
        DesCas = "Entrate dagli associati per attività mutuali"
        ScriviTab_CodRendiCassa()
        ' A sub-code between A2E and A3E; it still ends in E, so it lands in the entrate combo
        ' like the others.
        CodCas = "A2.1E"
        DesCas = "Incassi Bar"
        ScriviTab_CodRendiCassa()
        CodCas = "A3E"
        DesCas = "Entrate per prestazioni e cessioni ad associati e fondatori"
        ScriviTab_CodRendiCassa()
        CodCas = "A4E"
        DesCas = "Erogazioni liberali"
        ScriviTab_CodRendiCassa()
        CodCas = "A5E"
        DesCas = "Entrate del 5 per mille"
        ScriviTab_CodRendiCassa()
        CodCas = "A6E"
        DesCas = "Contributi da soggetti Privati"
        ScriviTab_CodRendiCassa()
        CodCas = "A7E"
        DesCas = "Entrate per prestazioni e cessioni a terzi"
        ScriviTab_CodRendiCassa()
        CodCas = "A8E"
        DesCas = "Contributi da enti publici"
        ScriviTab_CodRendiCassa()
        CodCas = "A9E"
        DesCas = "Entrate da contratti con enti publici"
        ScriviTab_CodRendiCassa()
        CodCas = "A10E"
        DesCas = "Altre entrate"
        ScriviTab_CodRendiCassa()


        CodCas = "B1E"
        DesCas = "Entrate per prestazioni e cessioni ad associati e fondatori"
        ScriviTab_CodRendiCassa()
        CodCas = "B2E"
        DesCas = "Contributi da soggetti privati"
        ScriviTab_CodRendiCassa()
        CodCas = "B3E"
        DesCas = "Entrate per prestazioni e cessioni a terzi"
        ScriviTab_CodRendiCassa()
        CodCas = "B4E"
        DesCas = "Contributi da enti publici"
        ScriviTab_CodRendiCassa()
        CodCas = "B5E"
        DesCas = "Entrate da contratti con enti publici"
        ScriviTab_CodRendiCassa()
        CodCas = "B6E"
        DesCas = "Altre Entrate"
        ScriviTab_CodRendiCassa()

        CodCas = "C1E"
        DesCas = "Entrate da raccolte fondi abituali"
        ScriviTab_CodRendiCassa()
        CodCas = "C2E"
        DesCas = "Entrate da raccolte fondi occasionali"
        ScriviTab_CodRendiCassa()
        CodCas = "C3E"
        DesCas = "Altre Entrate"
        ScriviTab_CodRendiCassa()

        CodCas = "D1E"
        DesCas = "Da rapporti bancari"
        ScriviTab_CodRendiCassa()
        CodCas = "D2E"
        DesCas = "Da altri investimenti finanziari"
        ScriviTab_CodRendiCassa()
        CodCas = "D3E"
        DesCas = "Da patrimonio edilizio"
        ScriviTab_CodRendiCassa()
        CodCas = "D4E"
        DesCas = "Da altri beni patrimoniali"
        ScriviTab_CodRendiCassa()
        CodCas = "D5E"
        DesCas = "Altre Entrate"
        ScriviTab_CodRendiCassa()


        CodCas = "E1E"
        DesCas = "Entrate da distacco del personale"
        ScriviTab_CodRendiCassa()
        CodCas = "E2E"
        DesCas = "Altre entrate di supporto generale"
        ScriviTab_CodRendiCassa()
    End Sub

    ''' <summary>
    ''' Inserts one VoceMov row from the shared Voce. Concatenating with "" turns Voce into a
    ''' string, and Nothing becomes an empty string rather than a null.
    ''' </summary>
    Public Sub ScriviVoceMovimenti()
        Connessione.Close()
        Dim cmd61 As New OleDb.OleDbCommand("INSERT INTO VoceMov (VoceCostoMov) VALUES (?);")
        cmd61.Parameters.AddWithValue("@VoceCostoMov", "" & Voce)
        Connessione.Open()
        cmd61.Connection = Connessione
        cmd61.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Renames a cost item: every VoceMov row whose value equals VoceVecchia gets Voce. OleDb binds
    ''' the ? markers by position, not by name, so the new value must be added before the old one.
    ''' </summary>
    Public Sub ModificaVoceMovimenti()
        Connessione.Close()
        Dim cmd61 As New OleDb.OleDbCommand("UPDATE VoceMov SET VoceMov.VoceCostoMov= ? WHERE VoceMov.VoceCostoMov= ?")
        cmd61.Parameters.AddWithValue("@VoceCostoMov", "" & Voce)
        cmd61.Parameters.AddWithValue("@VoceVecchia", "" & VoceVecchia)
        Connessione.Open()
        cmd61.Connection = Connessione
        cmd61.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Reads every CodiCassa row and counts them in cgr, which is reset to 0 first. After the loop
    ''' CodCas and DesCas hold only the last row read, and they are left unchanged when the table is
    ''' empty.
    ''' </summary>
    Public Sub LeggiTab_CodRendicCassa()
        On Error GoTo ErrorHandler
        Connessione.Close()
        cgr = 0
        Connessione.Close()
        Dim cmd1 As New OleDb.OleDbCommand("SELECT * From CodiCassa")
        Connessione.Open()
        cmd1.Connection = Connessione
        rst1 = cmd1.ExecuteReader
        While rst1.Read
            CodCas = rst1("CodiCas")
            DesCas = rst1("DescrCod")
            cgr = cgr + 1
        End While
        Connessione.Close()
        Exit Sub
' Any error while opening or reading, for example when the table cannot be queried, lands here.
' The sub then calls AggiungiTab_CodRendicCassa and seeds the default codes; cgr keeps whatever
' count was reached.
ErrorHandler:
        AggiungiTab_CodRendicCassa()
        InserisciCodiciCassa()
    End Sub

    ''' <summary>
    ''' Looks up the description for the code already in CodCas. If no row matches, the loop never
    ''' runs, so DesCas keeps its earlier value and does not come back blank.
    ''' </summary>
    Public Sub TrovaVoceRendCassa()
        Connessione.Close()
        Dim cmd1 As New OleDb.OleDbCommand("SELECT * From CodiCassa Where CodiCassa.CodiCas=?")
        cmd1.Parameters.AddWithValue("@CodiCas", "" & CodCas)
        Connessione.Open()
        cmd1.Connection = Connessione
        rst = cmd1.ExecuteReader
        While rst.Read
            CodCas = rst("CodiCas")
            DesCas = rst("DescrCod")
        End While
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Writes the current CodCas and DesCas as a new row. Any error jumps to Errore and the sub
    ''' returns without a message. An error after Open skips the Close below, which is why every
    ''' routine closes the connection before opening it.
    ''' </summary>
    Public Sub ScriviTab_CodRendiCassa()
        On Error GoTo Errore
        Connessione.Close()
        Dim cmd2 As New OleDb.OleDbCommand("INSERT INTO CodiCassa (CodiCas , DescrCod) VALUES (?, ?);")
        cmd2.Parameters.AddWithValue("@CodiCas", "" & CodCas)
        cmd2.Parameters.AddWithValue("@DescrCod", "" & DesCas)
        Connessione.Open()
        cmd2.Connection = Connessione
        cmd2.ExecuteNonQuery()
        Connessione.Close()
        Exit Sub
Errore:
    End Sub

    ''' <summary>
    ''' Refills three combo boxes from CodiCassa. They are cleared first, so repeated calls do not
    ''' duplicate entries. Only the code is added, never the description, and nf is incremented but
    ''' not reset here.
    ''' </summary>
    Public Sub Carica_Combo_CodiciCassa()
        Connessione.Close()
        InsNote.CODENT.Items.Clear()
        InsNote.CODUSC.Items.Clear()
        Resocont.ComboBox2.Items.Clear()
        Dim cmd1 As New OleDb.OleDbCommand("SELECT * From CodiCassa")
        Connessione.Open()
        cmd1.Connection = Connessione
        rst = cmd1.ExecuteReader
        While rst.Read
            CodCas = rst("CodiCas")
            DesCas = rst("DescrCod")
            nf = nf + 1
            w = CodCas
            lun = Len(CodCas)
            ' The last character picks the list: for "A2.1E" lun is 5 and Mid returns "E", so it
            ' goes to CODENT; for "A0U" it returns "U", so it goes to CODUSC. A code ending in any
            ' other letter reaches only ComboBox2.
            If Mid(CodCas, lun, 1) = "E" Then InsNote.CODENT.Items.Add(w)
            If Mid(CodCas, lun, 1) = "U" Then InsNote.CODUSC.Items.Add(w)
            ' ComboBox2 on Resocont gets every code, whatever its final letter.
            Resocont.ComboBox2.Items.Add(w)
        End While
        Connessione.Close()
    End Sub


    ''' <summary>
    ''' Reads every row of Attivita over ConnessioneS into the shared activity variables. Each row
    ''' overwrites the previous one, so after the loop they describe the last row returned.
    ''' </summary>
    Public Sub LeggiAttivita()
        ConnessioneS.Close()
        Dim cmd101 As New OleDb.OleDbCommand("SELECT * From Attivita")
        ConnessioneS.Open()
        cmd101.Connection = ConnessioneS
        rst = cmd101.ExecuteReader()
        While rst.Read()
            AnnoAtt = rst("AnnoAttiv")

            CdAtt = rst("CodiceAttiv")
            ' Val reads the leading number of the code, e.g. "12B" gives 12 and a code with no
            ' leading digits gives 0.
            at = Val(CdAtt)
            DsAtt = rst("DescrizAttiv")
            NmIstr = rst("NomeIstrutt")
            RsIstr = rst("ResidIstrutt")
            CtIstr = rst("CittaIstrutt")
            CfIstr = rst("CodFiscIstrutt")
            IvIstr = rst("CodIVAIstrutt")
            IbIstr = rst("IBANIstrutt")
            ' CosAtt and ContCent are used from index 1 to 8, so both arrays need an upper bound
            ' of at least 8.
            CosAtt(1) = rst("CostoAttiv1")
            CosAtt(2) = rst("CostoAttiv2")
            CosAtt(3) = rst("CostoAttiv3")
            CosAtt(4) = rst("CostoAttiv4")
            CosAtt(5) = rst("CostoAttiv5")
            CosAtt(6) = rst("CostoAttiv6")
            CosAtt(7) = rst("CostoAttiv7")
            CosAtt(8) = rst("CostoAttiv8")
            ContCent(1) = rst("ContrCentro1")
            ContCent(2) = rst("ContrCentro2")
            ContCent(3) = rst("ContrCentro3")
            ContCent(4) = rst("ContrCentro4")
            ContCent(5) = rst("ContrCentro5")
            ContCent(6) = rst("ContrCentro6")
            ContCent(7) = rst("ContrCentro7")
            ContCent(8) = rst("ContrCentro8")
        End While
        ConnessioneS.Close()
    End Sub

    ''' <summary>
    ''' Inserts one Attivita row from the shared variables. Parameters are added in column order:
    ''' the nine fixed fields, then the eight CostoAttiv values, then the eight ContrCentro values,
    ''' giving 25 in all; OleDb matches them to the ? markers by position.
    ''' </summary>
    Public Sub ScriviAttivita()
        ConnessioneS.Close()
        Dim cmd102 As New OleDb.OleDbCommand("INSERT INTO Attivita (AnnoAttiv,CodiceAttiv , DescrizAttiv , NomeIstrutt, ResidIstrutt, CittaIstrutt, CodFiscIstrutt, CodIVAIstrutt, IBANIstrutt, CostoAttiv1, CostoAttiv2, CostoAttiv3, CostoAttiv4, CostoAttiv5, CostoAttiv6, CostoAttiv7, CostoAttiv8, ContrCentro1,ContrCentro2,ContrCentro3,ContrCentro4,ContrCentro5,ContrCentro6,ContrCentro7,ContrCentro8) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);")
        Dim k As Integer
        cmd102.Parameters.AddWithValue("@AnnoAttiv", "" & AnnoAtt)
        cmd102.Parameters.AddWithValue("@CodiceAttiv", "" & CdAtt)
        cmd102.Parameters.AddWithValue("@DescrizAttiv", "" & DsAtt)
        cmd102.Parameters.AddWithValue("@NomeIstrutt", "" & NmIstr)
        cmd102.Parameters.AddWithValue("@ResidIstrutt", "" & RsIstr)
        cmd102.Parameters.AddWithValue("@CittaIstrutt", "" & CtIstr)
        cmd102.Parameters.AddWithValue("@CodFiscIstrutt", "" & CfIstr)
        cmd102.Parameters.AddWithValue("@CodIVAIstrutt", "" & IvIstr)
        cmd102.Parameters.AddWithValue("@IBANIstrutt", "" & IbIstr)
        ' k runs from 1 to 8 so the generated names CostoAttiv1 to CostoAttiv8 follow the column
        ' order in the SQL text.
        For k = 1 To 8
            cmd102.Parameters.AddWithValue("@CostoAttiv" & k, "" & CosAtt(k))
        Next
        For k = 1 To 8
            cmd102.Parameters.AddWithValue("@ContrCentro" & k, "" & ContCent(k))
        Next
        ConnessioneS.Open()
        cmd102.Connection = ConnessioneS
        cmd102.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub
    ''' <summary>
    ''' Updates the Attivita row chosen by year and code. AnnoAtt and CdAtt fill both the SET and
    ''' the WHERE markers, so they only select the row and never change its year or code. To move an
    ''' activity to another year or code it must be deleted and inserted again.
    ''' </summary>
    Public Sub ModificaAttivita()
        ConnessioneS.Close()
        Dim cmd102 As New OleDb.OleDbCommand("UPDATE Attivita SET Attivita.AnnoAttiv=?, Attivita.CodiceAttiv= ?, Attivita.DescrizAttiv=?, Attivita.NomeIstrutt=?, Attivita.ResidIstrutt=?, Attivita.CittaIstrutt=?, Attivita.CodFiscIstrutt=?, Attivita.CodIVAIstrutt=?, Attivita.IBANIstrutt=?, Attivita.CostoAttiv1=?, Attivita.CostoAttiv2=?, Attivita.CostoAttiv3=?, Attivita.CostoAttiv4=?, Attivita.CostoAttiv5=?, Attivita.CostoAttiv6=?, Attivita.CostoAttiv7=?, Attivita.CostoAttiv8=?, Attivita.ContrCentro1=?, Attivita.ContrCentro2=?, Attivita.ContrCentro3=?, Attivita.ContrCentro4=?, Attivita.ContrCentro5=?, Attivita.ContrCentro6=?, Attivita.ContrCentro7=?, Attivita.ContrCentro8=? WHERE Attivita.AnnoAttiv=? and Attivita.CodiceAttiv= ?")
        Dim k As Integer
        cmd102.Parameters.AddWithValue("@AnnoAttiv", "" & AnnoAtt)
        cmd102.Parameters.AddWithValue("@CodiceAttiv", "" & CdAtt)
        cmd102.Parameters.AddWithValue("@DescrizAttiv", "" & DsAtt)
        cmd102.Parameters.AddWithValue("@NomeIstrutt", "" & NmIstr)
        cmd102.Parameters.AddWithValue("@ResidIstrutt", "" & RsIstr)
        cmd102.Parameters.AddWithValue("@CittaIstrutt", "" & CtIstr)
        cmd102.Parameters.AddWithValue("@CodFiscIstrutt", "" & CfIstr)
        cmd102.Parameters.AddWithValue("@CodIVAIstrutt", "" & IvIstr)
        cmd102.Parameters.AddWithValue("@IBANIstrutt", "" & IbIstr)
        For k = 1 To 8
            cmd102.Parameters.AddWithValue("@CostoAttiv" & k, "" & CosAtt(k))
        Next
        For k = 1 To 8
            cmd102.Parameters.AddWithValue("@ContrCentro" & k, "" & ContCent(k))
        Next
        ' These last two values bind to the WHERE markers, after the 25 SET values; adding them
        ' earlier would shift every column.
        cmd102.Parameters.AddWithValue("@AnnoAttivW", "" & AnnoAtt)
        cmd102.Parameters.AddWithValue("@CodiceAttivW", "" & CdAtt)
        ConnessioneS.Open()
        cmd102.Connection = ConnessioneS
        cmd102.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub

    ''' <summary>
    ''' Inserts a movement group from CodGrupMov and DescGrupMov, in the column order of the SQL.
    ''' </summary>
    Public Sub ScriviGruppoMovimento()
        Connessione.Close()
        Dim cmd611 As New OleDb.OleDbCommand("INSERT INTO GruppoMov (CodiceGruppo , DescrizioneGruppo) VALUES (?, ?);")
        cmd611.Parameters.AddWithValue("@CodiceGruppo", "" & CodGrupMov)
        cmd611.Parameters.AddWithValue("@DescrizioneGruppo", "" & DescGrupMov)
        Connessione.Open()
        cmd611.Connection = Connessione
        cmd611.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' CodGrupMov fills both the new code and the WHERE code, so this changes only the description
    ''' of the group whose code equals CodGrupMov.
    ''' </summary>
    Public Sub ModificaGruppoMovimento()
        Connessione.Close()
        Dim cmd61 As New OleDb.OleDbCommand("UPDATE GruppoMov SET GruppoMov.CodiceGruppo= ?,GruppoMov.DescrizioneGruppo= ? WHERE GruppoMov.CodiceGruppo= ?")
        cmd61.Parameters.AddWithValue("@CodiceGruppo", "" & CodGrupMov)
        cmd61.Parameters.AddWithValue("@DescrizioneGruppo", "" & DescGrupMov)
        cmd61.Parameters.AddWithValue("@CodiceGruppoW", "" & CodGrupMov)
        Connessione.Open()
        cmd61.Connection = Connessione
        cmd61.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Stores one note row from NumePre, NotaPre, VoceCosti and TipoPre, each turned into a string
    ''' so that Nothing is written as an empty string.
    ''' </summary>
    Public Sub RegistraNote()
        Connessione.Close()
        Dim cmd72 As New OleDb.OleDbCommand("INSERT INTO noteprest (CodicePrest , Notaprest , VoceCostoPrest,Movimento) VALUES (?, ?, ?, ?);")
        cmd72.Parameters.AddWithValue("@CodicePrest", "" & NumePre)
        cmd72.Parameters.AddWithValue("@Notaprest", "" & NotaPre)
        cmd72.Parameters.AddWithValue("@VoceCostoPrest", "" & VoceCosti)
        cmd72.Parameters.AddWithValue("@Movimento", "" & TipoPre)
        Connessione.Open()
        cmd72.Connection = Connessione
        cmd72.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Rewrites every noteprest row whose CodicePrest equals NumePre. The key is bound twice, last
    ''' for the WHERE marker, so the code itself stays as it is.
    ''' </summary>
    Public Sub ModificaNote()
        Connessione.Close()
        Dim cmd72 As New OleDb.OleDbCommand("UPDATE noteprest SET noteprest.CodicePrest= ?,noteprest.Notaprest= ?,noteprest.VoceCostoPrest= ?,noteprest.Movimento= ? WHERE noteprest.CodicePrest= ?")
        cmd72.Parameters.AddWithValue("@CodicePrest", "" & NumePre)
        cmd72.Parameters.AddWithValue("@Notaprest", "" & NotaPre)
        cmd72.Parameters.AddWithValue("@VoceCostoPrest", "" & VoceCosti)
        cmd72.Parameters.AddWithValue("@Movimento", "" & TipoPre)
        cmd72.Parameters.AddWithValue("@CodicePrestW", "" & NumePre)
        Connessione.Open()
        cmd72.Connection = Connessione
        cmd72.ExecuteNonQuery()
        Connessione.Close()
    End Sub

End Module
