''' <summary>
''' Amount in Italian words for receipts: "1.234,50" gives "milleduecentotrentaquattro/50".
''' Reached both as NumeroInLettere(...) and as TrasformaNum_LETT.NumeroInLettere(...).
''' </summary>
Module TrasformaNum_LETT
    Private ReadOnly Unita() As String = {"", "uno", "due", "tre", "quattro", "cinque", "sei", "sette", "otto", "nove", "dieci", "undici", "dodici", "tredici", "quattordici", "quindici", "sedici", "diciassette", "diciotto", "diciannove"}
    Private ReadOnly Decine() As String = {"", "", "venti", "trenta", "quaranta", "cinquanta", "sessanta", "settanta", "ottanta", "novanta"}

    Public Function NumeroInLettere(ByVal importo As String) As String
        ' The text is in the "##,##0.00" form (dot for thousands, comma for decimals).
        Dim valore As Decimal = CDec(Val(Replace(Replace(importo & "", ".", ""), ",", ".")))
        Dim intero As Long = Fix(valore)
        Dim centesimi As Integer = Math.Round((valore - intero) * 100)
        Dim testo As String = ""
        If intero \ 1000000 = 1 Then testo = "unmilione" Else If intero \ 1000000 > 1 Then testo = Centinaia(intero \ 1000000) & "milioni"
        If (intero \ 1000) Mod 1000 = 1 Then testo &= "mille" Else If (intero \ 1000) Mod 1000 > 1 Then testo &= Centinaia((intero \ 1000) Mod 1000) & "mila"
        testo &= Centinaia(intero Mod 1000)
        If testo = "" Then testo = "zero"
        Return testo & "/" & Format(Math.Abs(centesimi), "00")
    End Function

    Private Function Centinaia(ByVal n As Integer) As String
        Dim testo As String = ""
        If n \ 100 = 1 Then testo = "cento" Else If n \ 100 > 1 Then testo = Unita(n \ 100) & "cento"
        n = n Mod 100
        If n < 20 Then Return testo & Unita(n)
        Dim decina As String = Decine(n \ 10)
        ' venti + uno = ventuno, trenta + otto = trentotto; a closing "tre" takes the accent.
        If n Mod 10 = 1 Or n Mod 10 = 8 Then decina = Left(decina, Len(decina) - 1)
        If n Mod 10 = 3 Then Return testo & decina & "tré"
        Return testo & decina & Unita(n Mod 10)
    End Function
End Module
