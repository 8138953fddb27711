Public Class StartTests
    <Fact>
    Public Sub PrimoAvvioCreaCartelleEArchivi()
        Dim cartella = TestEnv.Avvia()
        Dim dati = Path.Combine(cartella, "archivio", "Dati")
        Assert.True(File.Exists(Path.Combine(cartella, "indirizzo_dati.txt")))
        For Each db In {"Gestione_Utenti.mdb", "DatiCentro.mdb", "DatiSoci.mdb"}
            Assert.True(File.Exists(Path.Combine(dati, db)), db)
        Next
    End Sub
End Class
