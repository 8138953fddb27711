Public Class StartTests
    <Fact>
    Public Sub PrimoAvvioCreaCartelleArchiviETabelle()
        Dim cartella = TestEnv.Avvia()
        Assert.True(IO.File.Exists(Path.Combine(cartella, "indirizzo_dati.txt")))
        Dim tabelle = Function(db As String) TestEnv.Leggi(db, "SELECT name FROM sqlite_master WHERE type='table'")
        Assert.Contains("Utenti", tabelle("Gestione_Utenti.mdb"))
        Assert.Superset(New HashSet(Of String) From {"Soci", "Tessere", "FregAttivita", "Compleanni", "NonSoci", "Comunicazioni", "Attivita"},
                      New HashSet(Of String)(tabelle("DatiSoci.mdb")))
        For Each seme In {"VoceMov", "NotePrest", "GruppoMov", "CodiCassa"}
            Assert.NotEqual("0", TestEnv.Leggi("DatiCentro.mdb", "SELECT COUNT(*) FROM " & seme)(0))
        Next
    End Sub
End Class
