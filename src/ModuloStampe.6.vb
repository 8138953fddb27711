' Sets the module's shared customer and card fields to empty strings and blanks entries 1 to 27 of
' both row arrays.
Partial Module ModuloStampe

    Public Sub AzzeraVariabili()

        'azzera VARIABILI
        CodSoc = ""
        annotessera = ""
        DataRinn = ""
        numcli = ""
        nomecli = ""
        viacli = ""
        capcli = ""
        cittacli = ""
        provcli = ""
        CodFisCli = ""
        datnasccli = ""
        cittanasc = ""
        ProvNasc = ""
        telecli = ""
        datrinnovo = ""
        nnt = ""

        'azzera rigaa
        Dim I As Object
        ' Element 0 and any element above 27 keep their previous contents.
        For I = 1 To 27
            rigaa(I) = ""
            rigab(I) = ""
        Next

    End Sub

End Module
