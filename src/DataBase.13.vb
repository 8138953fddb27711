' Resets shared activity variables and looks up records in the NonSoci table, storing results in
' module-level variables shared with other code. Each lookup closes the shared ConnessioneS,
' reopens it, runs a parameterised query and reads the rows through a shared reader.
' leggi_SocioCredit also fills the Gest_Crediti form from credit values set elsewhere, setting
' CODICE and gruppo before calling trovadescrizioni and CercaGruppoMovim.
Imports System.Data.OleDb

Partial Module DataBase
    
    ''' <summary>
    ''' Only slots 1 to 8 of CosAtt and ContCent are cleared, so index 0 and any higher slots keep
    ''' their values.
    ''' </summary>
    Sub Pulisce_var_attiv()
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
    ''' All address fields are cleared but only NomeNCli is refilled, so the others stay empty after
    ''' the call; with several matching rows the last one read wins.
    ''' </summary>
    Public Sub trova_nonsocio() ' trova il nome del non socio sapendo il numero 
        NomeNCli = ""
        ViaNCli = ""
        CapNCli = ""
        CittaNCli = ""
        TeleNCli = ""
        ProvNCli = ""
        CodfisNCli = ""
        DatNascNCli = ""
        Dim sqlComm As OleDbCommand
        Dim a As Integer = 0

        ' Closing before Open keeps Open from failing when an earlier call left the connection
        ' open.
        ConnessioneS.Close()
        NREC = 0
        k = 0
        lnom = Len(nome)


        sqlComm = New OleDbCommand("SELECT * From NonSoci Where NonSoci.numeroNSocio=?")
        ' A Nothing NumeroNCli is sent as an empty string.
        sqlComm.Parameters.AddWithValue("?", If(NumeroNCli, ""))
        ConnessioneS.Open()
        sqlComm.Connection = ConnessioneS

        rst = sqlComm.ExecuteReader
        While rst.Read
            NomeNCli = rst("NomeNSocio")

        End While


    End Sub
    ''' <summary>
    ''' If no row matches, NomeNCli stays empty but NumeroNCli keeps whatever value it had before.
    ''' </summary>
    Public Sub nonsocio_nome()  ' trova il numero del non socio sapendo il nome 
        NomeNCli = ""
        ViaNCli = ""
        CapNCli = ""
        CittaNCli = ""
        TeleNCli = ""
        ProvNCli = ""
        CodfisNCli = ""
        DatNascNCli = ""


        Dim sqlComm As OleDbCommand
        Dim a As Integer = 0

        ConnessioneS.Close()
        NREC = 0
        k = 0
        lnom = Len(nome)


        sqlComm = New OleDbCommand("SELECT * From NonSoci Where NonSoci.NomeNSocio=?")
        sqlComm.Parameters.AddWithValue("?", Trim(nome))
        ConnessioneS.Open()
        sqlComm.Connection = ConnessioneS

        rst = sqlComm.ExecuteReader
        While rst.Read
            NomeNCli = rst("NomeNSocio")
            NumeroNCli = rst("numeroNSocio")
            
        End While
    End Sub


    Sub leggi_SocioCredit() 'legge i crediti

        Dim sqlComm As OleDbCommand


        ConnessioneS.Close()
        NREC = 0
        ' rst must already hold a reader from an earlier lookup, or this call fails.
        rst.Close()
        k = 0
        lnom = Len(nome)


        sqlComm = New OleDbCommand("SELECT * From NonSoci Where NonSoci.numeroNSocio=?")
        sqlComm.Parameters.AddWithValue("?", If(NumeroNCli, ""))
        ConnessioneS.Open()
        sqlComm.Connection = ConnessioneS

        rst2 = sqlComm.ExecuteReader
        While rst2.Read
            NomeNCli = rst2("NomeNSocio")

            Gest_Crediti.TextBox1.Text = NomeNCli 'nomesocio
            Gest_Crediti.TextBox2.Text = NumeroNCli 'numero socio

            Gest_Crediti.TextBox3.Text = AnnoCred
            Gest_Crediti.TextBox4.Text = CodCred
            ' CODICE takes characters 1 to 4 and gruppo characters 6 to 8, skipping the fifth;
            ' "ABCD-XYZ" gives "ABCD" and "XYZ".
            CODICE = Mid(CodCred, 1, 4)
            trovadescrizioni() 'legge la descrizione
            Gest_Crediti.TextBox5.Text = NotaPre 'NOTA
            gruppo = Mid(CodCred, 6, 3)
            CercaGruppoMovim()
            Gest_Crediti.TextBox6.Text = DescGrupMov
            Gest_Crediti.TextBox7.Text = datCreaCred
            Gest_Crediti.TextBox8.Text = ImpCred
            Gest_Crediti.TextBox9.Text = datRimbCred

            Gest_Crediti.CheckBox1.Checked = False

            Gest_Crediti.Label10.Text = "Modifica"
            Gest_Crediti.Label11.Text = "Per Registrare il pagamento, spunta -Rimborsa Credito -"

            ' The form is filled and shown once for each matching row.
            Gest_Crediti.Show()

        End While

    End Sub

End Module
