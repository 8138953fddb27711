' Saves the centre's details and lists members whose birthday falls in a coming window, using
' OleDb commands on module-level connections and shared module variables. ModificaCentro and
' ScriviCentro take the centre fields from module variables and bind them by position to an UPDATE
' or an INSERT on DatiCentro. controllo_compleanni reads every row of Soci, keeps members whose
' month and day fall inside a window, and fills the Paginiz list and labels. For each candidate it
' calls LeggelettereCompleanni, which queries Compleanni on the connection the caller already
' holds open and reports back through lett, NumSoc and AnnoCompl.
Partial Module DataBase
    Public Sub ModificaCentro()
        numero = "1"
        Connessione.Close()
        Dim CMD As OleDb.OleDbCommand
        ' OleDb ignores parameter names and binds by position, so the array below must follow the
        ' 27 placeholders in order. Its last value, NomeCentroVecchio, feeds the WHERE clause,
        ' which lets the row be found even when the centre name itself is being changed.
        CMD = New OleDb.OleDbCommand("UPDATE DatiCentro SET DatiCentro.NomCentro= ? , " + "DatiCentro.ViaCentro=?, " + "DatiCentro.CittaCentro=?, " + "DatiCentro.CapCentro=?, " + "DatiCentro.ProCentro=?, " + "DatiCentro.TelefCentro=?, " + "DatiCentro.QuotaCentro=?,  " + "DatiCentro.PI_CF_Centro=?, " + "DatiCentro.RespCentro=?, " + "DatiCentro.TelRespCentro=?, " + "DatiCentro.EmailCentro=?, " + "DatiCentro.PremioFedelta=?, " + "DatiCentro.GruppoAffigliazione=?, " + "DatiCentro.ImportoAffigliazione=?, " + "DatiCentro.IBANCentro=?, " + "DatiCentro.CodAddTessera=?, " + "DatiCentro.DesrizAddTessera=?, " + "DatiCentro.CodTesseraAffigliazione=?, " + "DatiCentro.QuotaRessAffigliazione=?, " + "DatiCentro.DescrizTessAffigliazione=?, " + "DatiCentro.IndirizzoURL=?, " + "DatiCentro.CodiceFiscalePresidente=?, " + "DatiCentro.TipoAssociazione=?, " + "DatiCentro.StatoLicenza=?, " + "DatiCentro.ContributoAttivita=? , " + "DatiCentro.PercentualeBar=? " + "WHERE DatiCentro.NomCentro= ?")
        For Each valore As String In New String() {NomeCentro, Via_Ce, Citta_Ce, cap_Ce, Prov_Ce, Telefono_Ce, Quota_Ce, pativa_Ce, responsabile_Ce, telresp_Ce, email_Ce, Premio_Ce, GruppoAffigl, ImportoAffigl, IBAN_CE, CodAddTess, DatVers, CodTesAFF, QuoTesAFF, NumVers, IndirURL, CFPres, TipoAssoc, StatoLice, ContrAttiv, PercServBar, NomeCentroVecchio}
            ' Variables that are Nothing are sent as empty strings.
            CMD.Parameters.AddWithValue("?", If(valore, ""))
        Next
        Connessione.Open()
        CMD.Connection = Connessione
        rst = CMD.ExecuteReader
        Connessione.Close()
        leggiCentro()
    End Sub
    Public Sub ScriviCentro()
        Connessione.Close()
        Dim CMD As OleDb.OleDbCommand
        ' The same 26 values go in the same order as in ModificaCentro. The old name is left out
        ' because an insert has no WHERE clause.
        CMD = New OleDb.OleDbCommand("INSERT INTO DatiCentro (NomCentro , ViaCentro, CittaCentro, CapCentro, ProCentro, TelefCentro, QuotaCentro, PI_CF_Centro, RespCentro, TelRespCentro, EmailCentro, PremioFedelta, GruppoAffigliazione, ImportoAffigliazione, IBANCentro, CodAddTessera, DesrizAddTessera,CodTesseraAffigliazione,QuotaRessAffigliazione,DescrizTessAffigliazione,IndirizzoURL,CodiceFiscalePresidente,TipoAssociazione,StatoLicenza,ContributoAttivita,PercentualeBar) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,  ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);")
        For Each valore As String In New String() {NomeCentro, Via_Ce, Citta_Ce, cap_Ce, Prov_Ce, Telefono_Ce, Quota_Ce, pativa_Ce, responsabile_Ce, telresp_Ce, email_Ce, Premio_Ce, GruppoAffigl, ImportoAffigl, IBAN_CE, CodAddTess, DatVers, CodTesAFF, QuoTesAFF, NumVers, IndirURL, CFPres, TipoAssoc, StatoLice, ContrAttiv, PercServBar}
            CMD.Parameters.AddWithValue("?", If(valore, ""))
        Next
        Connessione.Open()
        CMD.Connection = Connessione
        CMD.ExecuteNonQuery()
        Connessione.Close()
    End Sub
    Public Sub controllo_compleanni()
        ' Any runtime error below jumps to L1 and ends the routine there. That includes a birth
        ' date whose text does not convert to a Date.
        On Error GoTo L1
        d = Now
        dd = d.Date
        gin = ""
        gio = ""
        gid = ""
        meo = ""
        men = ""
        anna = ""
        med = ""
        ConnessioneS.Close()
        Riordin.ListBox1.Items.Clear()
        Paginiz.ListBox1.Items.Clear()
        dataoggi = ""
        datadopo = ""
        datacontr1 = ""
        datacontr2 = ""
        NumSoc = ""
        AnnoCompl = ""
        rg = 0
        ' The daily window starts today; otherwise it starts 7 days ahead. Both end 14 days from
        ' now, so the non-daily list covers days 7 to 14.
        If provenienza = "GIORNALIERO" Then
            dataoggo = dd
        Else
            dataoggo = d.AddDays(7)
            Paginiz.Label45.Text = dataoggo
            Paginiz.Label53.Text = dataoggo
        End If
        datadopo = d.AddDays(14)
        Paginiz.Label46.Text = datadopo
        Paginiz.Label54.Text = datadopo
        Dim oggi, dopo As Object
        Dim CMD As OleDb.OleDbCommand
        oggi = dataoggo
        gio = oggi.Day
        meo = oggi.Month
        anog = oggi.Year
        ' Padding to two digits and joining as text keeps MMDD comparable as a number, so 7 March
        ' becomes "0307" and 27 December "1227" (not 12 + 27).
        Do While Len(Trim(meo)) < 2
            meo = "0" & meo
        Loop
        Do While Len(Trim(gio)) < 2
            gio = "0" & gio
        Loop
        datacontr1 = meo & gio
        dopo = datadopo
        gid = dopo.Day
        med = dopo.Month
        ando = dopo.Year
        Do While Len(Trim(med)) < 2
            med = "0" & med
        Loop
        Do While Len(Trim(gid)) < 2
            gid = "0" & gid
        Loop
        datacontr2 = med & gid
        ' Example: a window from 28 December to 4 January gives datacontr1 "1228" and datacontr2
        ' "1304". "01" + 12 is added as a number, giving 13, before & joins the day, so the upper
        ' bound stays above the lower one.
        If anog < ando Then
            datacontr2 = med + 12 & gid
        End If
        ConnessioneS.Close()
        CMD = New OleDb.OleDbCommand("SELECT * From Soci")
        ConnessioneS.Open()
        CMD.Connection = ConnessioneS
        rst = CMD.ExecuteReader
        ' GoTo L0 jumps to the Loop line, which moves on to the next member.
        Do While rst.Read
            numcli = rst("CodiceSocio")
            nomecli = rst("NomeSocio")
            StatoAnag = rst("SituazioneAnag")
            datnasccli = rst("DataNascita")
            viacli = rst("ViaSocio")
            NTess = numcli
            capcli = rst("CapSocio")
            cittacli = rst("CittaSocio")
            ' Only members whose CAP matches the centre's are listed. The two are compared with
            ' Val, so "00100" and "100" match.
            If Val(capcli) <> Val(cap_Ce) Then GoTo L0
            If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then GoTo L0
            ' "xxx", "-" and "" mark a birth date or street that is not filled in, and such members
            ' are skipped.
            If datnasccli = "xxx" Or datnasccli = "-" Or datnasccli = "" Then GoTo L0
            ' A street of "-" also excludes the member.
            If viacli = "-" Then GoTo L0
            Dim pi As String = ""
            Dim ipo As New Date
            ipo = datnasccli
            gin = ipo.Day
            men = ipo.Month
            anna = ipo.Year
            Do While Len(Trim(gin)) < 2
                gin = "0" & gin
            Loop
            Do While Len(Trim(men)) < 2
                men = "0" & men
            Loop
            datanasci = men & gin
            ' Birthdays up to 13 January (MMDD below 0114) get the month shifted by 12, so 5
            ' January gives "1305". These birthdays are given the year of the window end, and when
            ' the window runs into the next year they are compared in that shifted form.
            If Val(datanasci) < 114 Then
                pi = men + 12 & gin
                If anog < ando Then datanasci = pi
            End If
            If pi >= men + 12 & gin Then
                AnnoC = ando
            Else
                AnnoC = anno
            End If
            ' The test is numeric. In the 1228–1304 window, a 2 January birthday becomes "1302"
            ' and is listed, while 10 December ("1210") is not.
            If Val(datanasci) >= Val(datacontr1) And Val(datanasci) <= Val(datacontr2) Then
                LeggelettereCompleanni()
                ' An existing Compleanni row for this member and year skips the member.
                If lett = "SI" Then GoTo L0
                If provenienza <> "GIORNALIERO" Then
                    If Val(NumSoc) = Val(NTess) And Val(AnnoCompl) = AnnoC Then GoTo L0
                End If
                If provenienza = "GIORNALIERO" Then
                    ' The daily run lists only birthdays that fall exactly today, even though the
                    ' whole window has been computed.
                    If datanasci = datacontr1 Then
                        ' DateDiff by year counts calendar-year boundaries, so this is the age
                        ' reached during the current year, whether or not the birthday has passed.
                        ' For example, someone born 30 December 1980 and checked on 20 December
                        ' 2024 gives 44.
                        etacli = DateDiff(DateInterval.Year, DateTime.Parse(datnasccli), DateTime.Parse(Now.Date))
                        ' Name and street are padded to fixed lengths so that each " - "-separated
                        ' field begins at the same character position in every row.
                        Do While Len(nomecli) < 30
                            nomecli = nomecli & " "
                        Loop
                        Do While Len(viacli) < 24
                            viacli = viacli & " "
                        Loop
                        Paginiz.ListBox1.Items.Add(" - " & CDate(datnasccli) & " - " & nomecli & " - " & etacli & " - " & viacli & " - " & NTess & " - " & capcli & " - " & cittacli)
                        rg = rg + 1
                        Paginiz.TextBox3.Text = rg
                        ' In the daily run the labels show when the check ran, and the end label
                        ' is cleared.
                        Paginiz.Label53.Text = Date.Now.ToString
                        Paginiz.Label54.Text = ""
                    End If
                Else
                    etacli = DateDiff(DateInterval.Year, DateTime.Parse(datnasccli), DateTime.Parse(Now.Date))
                    Do While Len(nomecli) < 30
                        nomecli = nomecli & " "
                    Loop
                    Do While Len(viacli) < 24
                        viacli = viacli & " "
                    Loop
                    Paginiz.ListBox1.Items.Add(" - " & CDate(datnasccli) & " - " & nomecli & " - " & etacli & " - " & viacli & " - " & NTess & " - " & capcli & " - " & cittacli)
                    rg = rg + 1
                    Paginiz.TextBox3.Text = rg
                End If
            End If
L0:     Loop
        ConnessioneS.Close()
        ' rg holds the number of members listed. With none, the list shows a message with the
        ' window dates instead, and printing is hidden.
        If rg > 0 Then
            Paginiz.Compleanni.Visible = True
            Paginiz.Button35.Enabled = True
            Paginiz.Stampa.Visible = True
        Else
            Paginiz.ListBox1.Items.Add("NON CI SONO SOCI CHE COMPIONO GLI ANNI")
            ' Mid keeps the first 10 characters of each date's text, which drops the time part.
            Paginiz.ListBox1.Items.Add(" nel periodo " & Mid(dataoggo, 1, 10) & " al " & Mid(datadopo, 1, 10))
            Paginiz.Compleanni.Visible = True
            Paginiz.Button35.Enabled = True
            Paginiz.Stampa.Visible = False
        End If
        Paginiz.label28.Visible = True
        Paginiz.Label29.Visible = True
        Paginiz.Label30.Visible = True
        Paginiz.Label31.Visible = True
        Paginiz.Label32.Visible = True
        Paginiz.Label33.Visible = True
        Paginiz.Tessera.Visible = True
        Paginiz.Label35.Visible = False
        Paginiz.Label36.Visible = False
        Paginiz.Label37.Visible = False
        Paginiz.Label38.Visible = False
        Paginiz.Label39.Visible = False
        Paginiz.Label40.Visible = False
        If provenienza <> "GIORNALIERO" Then
            Paginiz.Button38.Visible = False
        End If
        Exit Sub
L1:
        ' This is reached only through On Error.
        Crea_DbAcces.AggiungiTabSoci()
    End Sub
    ''' <summary>
    ''' Looks up Compleanni for NTess and AnnoC and sets lett to "SI" when a row exists, copying the
    ''' last row's member number and year into NumSoc and AnnoCompl. With no row, NumSoc becomes
    ''' "0000". It never opens ConnessioneS, so the caller must already have it open, as
    ''' controllo_compleanni does inside its read loop.
    ''' </summary>
    Public Sub LeggelettereCompleanni()
        lett = "NO"
        Dim CMD As OleDb.OleDbCommand
        CMD = New OleDb.OleDbCommand("SELECT * From Compleanni Where Compleanni.NumeroSocioCom=?" + " And compleanni.annocompleanno=?")
        CMD.Parameters.AddWithValue("?", If(NTess, ""))
        ' The year is passed as text.
        CMD.Parameters.AddWithValue("?", CStr(AnnoC))
        CMD.Connection = ConnessioneS
        rst1 = CMD.ExecuteReader
        Do While rst1.Read
            NumSoc = rst1("NumeroSocioCom")
            AnnoCompl = rst1("AnnoCompleanno")
            lett = "SI"
        Loop
        If lett = "NO" Then
            NumSoc = "0000"
        End If
        ' rst1 is closed here, after its rows have been read.
        rst1.Close()
    End Sub
End Module
