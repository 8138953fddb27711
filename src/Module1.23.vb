' Fills two combo boxes on the Scadenzario form from the noteprest and GruppoMov tables over the
' shared connection Connessione.
Imports System.Data.OleDb

Partial Module Module1



    Public Sub inizia()
        Dim xrecord1 As OleDbCommand
        Dim xrecord As OleDbCommand

        Call DataBase.contafatture()
        Call DataBase.carica_combo_fornitori()
        Scadenzario.ComboBox4.Items.Clear()
        xrecord = New OleDbCommand("SELECT * From noteprest")
        ' Connessione must be closed on entry, since Open fails on an open connection.
        Connessione.Open()
        xrecord.Connection = Connessione
        rst = xrecord.ExecuteReader()
        Do While rst.Read()
            ' Row values go into shared module variables, so after the loop they hold the last row
            ' read.
            NumePre = rst("CodicePrest")
            NotaPre = rst("Notaprest")
            VoceCosti = rst("VoceCostoPrest")
            TipoPre = rst("Movimento")

            ' Note text comes first, then the code: note Affitto with code 5 gives "Affitto - 5".
            w = NotaPre & " - " & NumePre
            Scadenzario.ComboBox4.Items.Add(w)
        Loop
        Scadenzario.ComboBox2.Items.Clear()
        xrecord1 = New OleDbCommand("SELECT * From GruppoMov")
        xrecord1.Connection = Connessione
        rst1 = xrecord1.ExecuteReader()
        Do While rst1.Read()
            CodGrupMov = rst1("CodiceGruppo")
            DescGrupMov = rst1("DescrizioneGruppo")


            ' Uses the same "description - code" format as ComboBox4.
            w = DescGrupMov & " - " & CodGrupMov
            Scadenzario.ComboBox2.Items.Add(w)
        Loop
        Connessione.Close()
    End Sub


End Module
