Imports ELSAVO.ModuloProcedure.modulo
Imports System.Data.OleDb
Imports ELSAVO.ModuloVariabili
Imports ELSAVO.ModuloProcedure
Imports ELSAVO.ModuloDEBUG

Partial Module ModuloStampe

#Region "CONTROLLO INVIO E ORDINAMENTO"
    Public Sub ControlloInvio()
        Dim dbcomando1 As OleDbCommand
        ' Closes the shared connection first so the Open below does not fail if it was left open.
        ConnessioneS.Close()
        ' OleDb binds parameters by position, so the three AddWithValue calls must stay in the
        ' order of the ? marks: member, subject, year.
        dbcomando1 = New OleDbCommand("SELECT * From Comunicazioni Where Comunicazioni.SocioComunic =? and Comunicazioni.OggettoComunic=? and year(Comunicazioni.DataComunic)=?")
        dbcomando1.Parameters.AddWithValue("?", Trim(nnt))
        dbcomando1.Parameters.AddWithValue("?", Trim(Comun_Soci.TextBox10.Text))
        dbcomando1.Parameters.AddWithValue("?", Trim(anno))

        'APRE LA CONNESSIONE
        ConnessioneS.Open()

        'PASSA LA CONNESSIONE AL DBCOMANDO
        dbcomando1.Connection = ConnessioneS

        'ESEGUE DBCOMANDO E SALVA IL VALORE NEL CAMPO RST1
        rst1 = dbcomando1.ExecuteReader
        ' When several rows match, each overwrites the fields, so the last row read wins. If
        ' nothing matches, lett and the other fields keep their earlier values.
        While rst1.Read
            SocioCom = rst1("SocioComunic")
            OggettoCom = rst1("OggettoComunic")
            DataCom = rst1("DataComunic")
            lett = "SI"
        End While
        'CHIUDE LA CONNESSIONE
        ConnessioneS.Close()
    End Sub
#End Region


End Module
