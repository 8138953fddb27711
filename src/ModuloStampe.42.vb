Partial Module ModuloStampe

    ''' <summary>
    ''' Puts the print templates (Stampe\*.xls) and logos (Logo-stampe\*.jpg) shipped beside the program into cartelstamp
    ''' and cartelloghi, where the print routines open them, when those folders lack them.
    ''' </summary>
    Public Sub CopiaModelliStampa()
        For Each cartella As String In {"Stampe", "Logo-stampe"}
            Dim dest As String = If(cartella = "Stampe", cartelstamp, cartelloghi) & "\"
            For Each origine As String In IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, cartella))
                If Not IO.File.Exists(dest & IO.Path.GetFileName(origine)) Then IO.File.Copy(origine, dest & IO.Path.GetFileName(origine))
            Next
        Next
    End Sub

End Module
