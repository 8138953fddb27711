' Counts, for each of five years shown on the Statistic form, the living members whose card year
' is earlier than that year but who have no card record for it, and writes the five counts to its
' text boxes. Each row of Soci triggers a second query on tessere over the same shared connection,
' and the results build up in the module-level arrays annotesse and SocNC.
Imports System.Data.OleDb

Partial Module DataBase

    Public Sub CONTANOSOCI()
        ' Only slots 1 to 5 are used; slot n holds the year from the label tied to output box n.
        Dim ds(10)
        y = 0
        a = 0
        anno = "TUTTI"
        For YX = 1 To 5
            SocNC(YX) = 0
            DefTs(YX) = 0
            DefNt(YX) = 0
        Next
        ds(1) = Statistic.Label3.Text
        ds(2) = Statistic.Label14.Text
        ds(3) = Statistic.Label15.Text
        ds(4) = Statistic.Label16.Text
        ds(5) = Statistic.Label17.Text
        ' Closing first lets Open succeed even if another routine left the shared connection open.
        ConnessioneS.Close()
        Dim ComandoS As New OleDbCommand("SELECT * From Soci")
        ConnessioneS.Open()
        ComandoS.Connection = ConnessioneS
        rst = ComandoS.ExecuteReader
        While rst.Read()
            DataMorte = ""
            AnnoMorte = ""
            numcli = rst("CodiceSocio")
            nomecli = rst("NomeSocio")
            datrinnovo = rst("DataRinnovo")
            AnTes = rst("annotessera")
            StatoAnag = rst("SituazioneAnag")
            If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then
            Else
                nominativo = nomecli
                datates = datrinnovo
                CODICE = numcli
                'verifico in tessere i dati di attività
                For YX = 1 To 5
                    ' Clears the previous member's year flags before this member's cards are read.
                    annotesse(YX) = ""
                Next
                at = 0
                ate = 1
                a = 0
                Dim ComandoS2 As New OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=?")
                ComandoS2.Parameters.AddWithValue("?", Trim(CODICE))
                ComandoS2.Connection = ConnessioneS
                rst2 = ComandoS2.ExecuteReader
                While rst2.Read()
                    CodSoc = rst2("CodiceTesSocio")
                    annotessera = rst2("AnnoTessera")
                    DataRinn = rst2("DataRinnovoTes")
                    AttivPisc = rst2("AttPiscina")
                    AttivPale = rst2("AttPalestra")
                    AttivBallo = rst2("AttBallo")
                    AttivGinn = rst2("AttGinnastica")
                    AttivBGrup = rst2("AttBalliGru")

                    a = a + 1
                    If CodSoc = CODICE Then
                        For YX = 1 To 5
                            'CONTROLLO GLI ANNI DI TESSERAMENTO DI QUESTA TESSERA
                            If ds(YX) = annotessera Then
                                at = YX
                                annotesse(YX) = annotessera
                            End If
                            If annotesse(YX) = "" Then
                                annotesse(YX) = "----"
                            End If
                        Next
                    End If
                End While
                rst2.Close()

                ' Example: AnTes 2018, ds(1) "2021", no card for 2021, so SocNC(1) goes up by one.
                If Val(AnTes) < ds(1) And annotesse(1) = "----" Then SocNC(1) = SocNC(1) + 1
                If Val(AnTes) < ds(2) And annotesse(2) = "----" Then SocNC(2) = SocNC(2) + 1
                If Val(AnTes) < ds(3) And annotesse(3) = "----" Then SocNC(3) = SocNC(3) + 1
                If Val(AnTes) < ds(4) And annotesse(4) = "----" Then SocNC(4) = SocNC(4) + 1
                If Val(AnTes) < ds(5) And annotesse(5) = "----" Then SocNC(5) = SocNC(5) + 1
            End If
        End While
        ' Only the totals are shown, so the counts are rebuilt from zero on each call.
        Statistic.TextBox39.Text = SocNC(1)
        Statistic.TextBox40.Text = SocNC(2)
        Statistic.TextBox41.Text = SocNC(3)
        Statistic.TextBox42.Text = SocNC(4)
        Statistic.TextBox43.Text = SocNC(5)

    End Sub

End Module
