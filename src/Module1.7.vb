' Looks up a sports activity by season and description in the attivita table, loads its instructor
' details, eight costs and eight centre contributions into shared module variables, and places
' them on the Istruttor, Frequenze and ListaFreg forms. When no row exists for the current season,
' CercaAttivita searches every season instead and offers to carry the activity over. If the user
' agrees, it blanks the amounts with AZZERAVALORI and hands the form contents to NuovaAttivita,
' which copies them back into the variables and calls ScriviAttivita. Data moves only through
' module-level variables and form controls, so the order of these calls matters.
' Pulisci_variabiliattivita clears those variables, and controllofile reports whether a file is
' present through messag_.
Imports ELSAVO.ApriRecord
Imports System.IO
Imports System.IO.Directory
Imports System.IO.Path
Imports To_Excel
Imports ELSAVO.ModuloVariabili
Imports ELSAVO.DataBase
Partial Module Module1

    ''' <summary>
    ''' Reads the season from Frequenze and the description from attivi, which the caller must set
    ''' first. Results go into the module variables, and risultato1 records whether the
    ''' season-specific query found any row.
    ''' </summary>
    Public Sub CercaAttivita()
        AnnoAtt = Frequenze.TextBox8.Text
        ' The shared connection may still be open from an earlier routine; closing it first lets
        ' Open succeed, because opening an OleDb connection that is already open throws.
        ConnessioneS.Close()
        Dim selectCommand1 As New OleDb.OleDbCommand("SELECT * From attivita Where attivita.AnnoAttiv=? and attivita.descrizattiv=?")
        ' OleDb binds ? placeholders by position, not by name, so these AddWithValue calls must
        ' stay in the same order as the placeholders. If passes an empty string when the variable
        ' is Nothing.
        selectCommand1.Parameters.AddWithValue("@AnnoAttiv", If(AnnoAtt, ""))
        selectCommand1.Parameters.AddWithValue("@descrizattiv", If(attivi, ""))
        ConnessioneS.Open()
        selectCommand1.Connection = (ConnessioneS)
        Dim risultato1 As String = "KO"
        rst = selectCommand1.ExecuteReader
        ' Each row read overwrites the variables, so when several rows share season and
        ' description the last one wins. With no rows, every variable keeps its previous value.
        Do While rst.Read
            AnnoAtt = rst!AnnoAttiv
            CdAtt = rst!CodiceAttiv
            ' Val reads digits up to the first character that is not numeric, e.g. "12" gives 12,
            ' "12A" gives 12 and "A1" gives 0.
            Na = Val(CdAtt)
            DsAtt = rst!DescrizAttiv
            NmIstr = rst!NomeIstrutt
            RsIstr = rst!ResidIstrutt
            CtIstr = rst!CittaIstrutt
            CfIstr = rst!CodFiscIstrutt
            IvIstr = rst!CodIVAIstrutt
            IbIstr = rst!IBANIstrutt
            CosAtt(1) = rst!CostoAttiv1
            CosAtt(2) = rst!CostoAttiv2
            CosAtt(3) = rst!CostoAttiv3
            CosAtt(4) = rst!CostoAttiv4
            CosAtt(5) = rst!CostoAttiv5
            CosAtt(6) = rst!CostoAttiv6
            CosAtt(7) = rst!CostoAttiv7
            CosAtt(8) = rst!CostoAttiv8
            ContCent(1) = rst!ContrCentro1
            ContCent(2) = rst!ContrCentro2
            ContCent(3) = rst!ContrCentro3
            ContCent(4) = rst!ContrCentro4
            ContCent(5) = rst!ContrCentro5
            ContCent(6) = rst!ContrCentro6
            ContCent(7) = rst!ContrCentro7
            ContCent(8) = rst!ContrCentro8

            risultato1 = "OK"
        Loop
        ' No row for this season, so the activity is searched by description alone, across all
        ' seasons.
        If risultato1 = "KO" Then
            ConnessioneS.Close()

            ' This query has no year filter and reads only the identity and instructor fields, so
            ' the costs and contributions keep whatever values they held before; AZZERAVALORI
            ' later overwrites the form's amounts anyway.
            Dim selectCommand2 As New OleDb.OleDbCommand("SELECT * From attivita Where attivita.descrizattiv=?")
            selectCommand2.Parameters.AddWithValue("@descrizattiv", If(attivi, ""))
            ConnessioneS.Open()
            selectCommand2.Connection = (ConnessioneS)
            rst1 = selectCommand2.ExecuteReader

            Do While rst1.Read
                AnnoAtt = rst1!AnnoAttiv
                CdAtt = rst1!CodiceAttiv
                Na = Val(CdAtt)
                DsAtt = rst1!DescrizAttiv
                NmIstr = rst1!NomeIstrutt
                RsIstr = rst1!ResidIstrutt
                CtIstr = rst1!CittaIstrutt
                CfIstr = rst1!CodFiscIstrutt
                IvIstr = rst1!CodIVAIstrutt
                IbIstr = rst1!IBANIstrutt
                risultato1 = "OK"
            Loop
            ConnessioneS.Close()
            ' AnnoAtt here is the season of the last row found by the second query; if that query
            ' found nothing, it still holds the Frequenze season read at the start.
            risposta = MsgBox("      L'ANNO " & AnnoAtt & " NON E' QUELLO ATTUALE " & vbCr & "VUOI AGGIORNARE L'ANNO AL " & Frequenze.TextBox8.Text & " ? (SI o NO)", vbYesNo)
            If risposta = MsgBoxResult.No Then
                Exit Sub
            End If
            ' The new season is the one shown on Frequenze, as the question says. ANNOCORR keeps that
            ' season for ControlloPiscina, which reads the amounts with it next.
            AnnoAtt = Frequenze.TextBox8.Text
            Istruttor.TextBox25.Text = AnnoAtt
            cifra = "0"
            Istruttor.TextBox1.Text = CdAtt
            Istruttor.TextBox2.Text = DsAtt
            Istruttor.TextBox4.Text = NmIstr
            Istruttor.TextBox5.Text = RsIstr
            Istruttor.TextBox6.Text = CtIstr
            Istruttor.TextBox7.Text = CfIstr
            Istruttor.TextBox8.Text = IvIstr
            ' Order matters: AZZERAVALORI must fill the sixteen amount boxes before NuovaAttivita
            ' reads them back, so the new season's record starts with every cost and contribution
            ' at zero.
            AZZERAVALORI()
            NuovaAttivita()

        Else
            ' An instructor name of "_" marks an activity saved without an instructor.
            If NmIstr = "_" Then
                risposta = MsgBox("NON E' STATO INSERITO NESSUN ISTRUTTORE " & vbCr & " Vuoi inserirlo adesso SI/NO ", vbYesNo, "ISTRUTTORE")
                If risposta = vbYes Then
                    Istruttor.TextBox25.Text = AnnoAtt
                    Istruttor.TextBox1.Text = CdAtt
                    Istruttor.TextBox2.Text = DsAtt
                    Istruttor.TextBox4.Text = NmIstr
                    Istruttor.TextBox5.Text = RsIstr
                    Istruttor.TextBox6.Text = CtIstr
                    Istruttor.TextBox7.Text = CfIstr
                    Istruttor.TextBox8.Text = IvIstr
                    Istruttor.TextBox9.Text = IbIstr
                    Istruttor.TextBox3.Text = CosAtt(1)
                    Istruttor.TextBox12.Text = CosAtt(2)
                    Istruttor.TextBox14.Text = CosAtt(3)
                    Istruttor.TextBox16.Text = CosAtt(4)
                    Istruttor.TextBox18.Text = CosAtt(5)
                    Istruttor.TextBox20.Text = CosAtt(6)
                    Istruttor.TextBox22.Text = CosAtt(7)
                    Istruttor.TextBox24.Text = CosAtt(8)
                    Istruttor.TextBox10.Text = ContCent(1)
                    Istruttor.TextBox11.Text = ContCent(2)
                    Istruttor.TextBox13.Text = ContCent(3)
                    Istruttor.TextBox15.Text = ContCent(4)
                    Istruttor.TextBox17.Text = ContCent(5)
                    Istruttor.TextBox19.Text = ContCent(6)
                    Istruttor.TextBox21.Text = ContCent(7)
                    Istruttor.TextBox23.Text = ContCent(8)
                    Istruttor.CheckBox1.Checked = False
                    Istruttor.Show()
                End If
                ' Declining leaves Istruttor with only the activity code filled in and every other
                ' field and Button1 disabled. It then exits without reaching the Azione branch,
                ' and the form is not shown on this path.
                If risposta = MsgBoxResult.No Then
                    Istruttor.TextBox1.Text = CdAtt

                    Istruttor.TextBox2.Enabled = False
                    Istruttor.TextBox4.Enabled = False
                    Istruttor.TextBox5.Enabled = False
                    Istruttor.TextBox6.Enabled = False
                    Istruttor.TextBox7.Enabled = False
                    Istruttor.TextBox8.Enabled = False
                    Istruttor.TextBox9.Enabled = False
                    Istruttor.TextBox3.Enabled = False
                    Istruttor.TextBox12.Enabled = False
                    Istruttor.TextBox14.Enabled = False
                    Istruttor.TextBox16.Enabled = False
                    Istruttor.TextBox18.Enabled = False
                    Istruttor.TextBox20.Enabled = False
                    Istruttor.TextBox22.Enabled = False
                    Istruttor.TextBox24.Enabled = False
                    Istruttor.TextBox10.Enabled = False
                    Istruttor.TextBox11.Enabled = False
                    Istruttor.TextBox13.Enabled = False
                    Istruttor.TextBox15.Enabled = False
                    Istruttor.TextBox17.Enabled = False
                    Istruttor.TextBox19.Enabled = False
                    Istruttor.TextBox21.Enabled = False
                    Istruttor.TextBox23.Enabled = False
                    Istruttor.Button1.Enabled = False
                    Exit Sub
                End If
            End If

            ' Reached when an instructor exists or the user agreed to add one. MODIFICAATT reloads
            ' the full record into Istruttor for editing; any other action passes only the
            ' instructor name and the first cost to the attendance forms.
            If Azione = "MODIFICAATT" Then
                Istruttor.TextBox25.Text = AnnoAtt
                Istruttor.TextBox1.Text = CdAtt
                Istruttor.TextBox2.Text = DsAtt
                Istruttor.TextBox4.Text = NmIstr
                Istruttor.TextBox5.Text = RsIstr
                Istruttor.TextBox6.Text = CtIstr
                Istruttor.TextBox7.Text = CfIstr
                Istruttor.TextBox8.Text = IvIstr
                Istruttor.TextBox9.Text = IbIstr
                Istruttor.TextBox3.Text = CosAtt(1)
                Istruttor.TextBox12.Text = CosAtt(2)
                Istruttor.TextBox14.Text = CosAtt(3)
                Istruttor.TextBox16.Text = CosAtt(4)
                Istruttor.TextBox18.Text = CosAtt(5)
                Istruttor.TextBox20.Text = CosAtt(6)
                Istruttor.TextBox22.Text = CosAtt(7)
                Istruttor.TextBox24.Text = CosAtt(8)
                Istruttor.TextBox10.Text = ContCent(1)
                Istruttor.TextBox11.Text = ContCent(2)
                Istruttor.TextBox13.Text = ContCent(3)
                Istruttor.TextBox15.Text = ContCent(4)
                Istruttor.TextBox17.Text = ContCent(5)
                Istruttor.TextBox19.Text = ContCent(6)
                Istruttor.TextBox21.Text = ContCent(7)
                Istruttor.TextBox23.Text = ContCent(8)

            Else
                ListaFreg.TextBox5.Text = NmIstr
                ' Only the first of the eight costs is used here, e.g. CosAtt(1) = "40,00" puts
                ' 40,00 in Frequenze regardless of the other seven.
                Frequenze.TextBox11.Text = CosAtt(1)


            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets every activity variable, Na included, to an empty string, so a later lookup that finds
    ''' no row cannot show the previous activity's values.
    ''' </summary>
    Public Sub Pulisci_variabiliattivita()
        AnnoAtt = ""
        CdAtt = ""
        Na = ""
        DsAtt = ""
        NmIstr = ""
        RsIstr = ""
        CtIstr = ""
        CfIstr = ""
        IvIstr = ""
        IbIstr = ""
        CosAtt(1) = ""
        CosAtt(2) = ""
        CosAtt(3) = ""
        CosAtt(4) = ""
        CosAtt(5) = ""
        CosAtt(6) = ""
        CosAtt(7) = ""
        CosAtt(8) = ""
        ContCent(1) = ""
        ContCent(2) = ""
        ContCent(3) = ""
        ContCent(4) = ""
        ContCent(5) = ""
        ContCent(6) = ""
        ContCent(7) = ""
        ContCent(8) = ""
    End Sub
    ''' <summary>
    ''' Copies Istruttor's code, description, instructor name and sixteen amounts into the module
    ''' variables, then calls ScriviAttivita. The season is not read from the form; it comes from
    ''' AnnoAtt, so the caller must set AnnoAtt first. Residence, city, fiscal code, VAT and IBAN
    ''' are always set to "-", whatever the form holds.
    ''' </summary>
    Sub NuovaAttivita()
        CdAtt = Istruttor.TextBox1.Text
        DsAtt = Istruttor.TextBox2.Text
        NmIstr = Istruttor.TextBox4.Text
        RsIstr = "-"
        CtIstr = "-"
        CfIstr = "-"
        IvIstr = "-"
        IbIstr = "-"
        CosAtt(1) = (Istruttor.TextBox3.Text)
        CosAtt(2) = (Istruttor.TextBox12.Text)
        CosAtt(3) = (Istruttor.TextBox14.Text)
        CosAtt(4) = (Istruttor.TextBox16.Text)
        CosAtt(5) = (Istruttor.TextBox18.Text)
        CosAtt(6) = (Istruttor.TextBox20.Text)
        CosAtt(7) = (Istruttor.TextBox22.Text)
        CosAtt(8) = (Istruttor.TextBox24.Text)
        ContCent(1) = Istruttor.TextBox10.Text
        ContCent(2) = Istruttor.TextBox11.Text
        ContCent(3) = Istruttor.TextBox13.Text
        ContCent(4) = Istruttor.TextBox15.Text
        ContCent(5) = Istruttor.TextBox17.Text
        ContCent(6) = Istruttor.TextBox19.Text
        ContCent(7) = Istruttor.TextBox21.Text
        ContCent(8) = Istruttor.TextBox23.Text
        ScriviAttivita()


    End Sub
    ''' <summary>
    ''' Puts zero into the sixteen cost and contribution boxes in the same "##,##0.00" format the
    ''' amounts use, shown as 0.00 with the current culture's decimal separator (0,00 under Italian
    ''' settings). It also leaves cifra at "0" for other routines.
    ''' </summary>
    Sub AZZERAVALORI()
        cifra = "0"
        Istruttor.TextBox3.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox12.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox14.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox16.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox18.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox20.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox22.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox24.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox10.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox11.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox13.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox15.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox17.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox19.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox21.Text = Format(CSng(cifra), "##,##0.00")
        Istruttor.TextBox23.Text = Format(CSng(cifra), "##,##0.00")
    End Sub

    ''' <summary>
    ''' The answer comes back only through messag_, as "OK" or "KO", so callers must set
    ''' CartellaDati and Archivio beforehand and read messag_ right after. Dir$ returns an empty
    ''' string when nothing matches the path, and that case selects KO.
    ''' </summary>
    Public Sub controllofile()
        'Permette si verificare se un file sia o no esistente
        If Dir$(CartellaDati & "\" & Archivio) <> "" Then

            messag_ = "OK"

        Else
            messag_ = "KO"
        End If
    End Sub




End Module
