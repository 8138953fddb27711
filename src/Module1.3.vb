' Builds an Italian fiscal code (codice fiscale) from the CODFIS form and decodes a birth date
' back out of one. crea_cfiscale takes three letters from the surname and three from the first
' name, then appends the year, the month letter, the day, the Label2 code and a check letter.
' crea_datnascita reads a code from the form chosen by Azione, rebuilds the dd/mm/yyyy date and
' writes it back to that form. Both work through shared module variables such as mm, gg, aa and
' lett. controllo_nme turns mm into the month letter that crea_datnascita turns back into a
' number.
Imports System.Math
Imports System.Data.OleDb
Partial Module Module1
    ''' <summary>
    ''' Maps mm from 1 to 12 to the month letter of the code, for example 6 gives H; any other value
    ''' leaves lett as it was.
    ''' </summary>
    Public Sub controllo_nme()
        If mm = 1 Then lett = "A"
        If mm = 2 Then lett = "B"
        If mm = 3 Then lett = "C"
        If mm = 4 Then lett = "D"
        If mm = 5 Then lett = "E"
        If mm = 6 Then lett = "H"
        If mm = 7 Then lett = "L"
        If mm = 8 Then lett = "M"
        If mm = 9 Then lett = "P"
        If mm = 10 Then lett = "R"
        If mm = 11 Then lett = "S"
        If mm = 12 Then lett = "T"
    End Sub
    ''' <summary>
    ''' The scan below runs once over the surname and, by jumping back to the nome label, a second
    ''' time over the first name. letc gathers consonants in order and letn gathers vowels.
    ''' </summary>
    Public Sub crea_cfiscale()
        riscog = ""
        risult = ""
        sesso = ""
        cognome = UCase(Trim(CODFIS.TxtCognome.Text))
        ' Spaces and apostrophes are removed, so only the letters of a surname like D'ANGELO are
        ' counted.
        cognome = Replace(cognome, " ", "")
        cognome = Replace(cognome, "'", "")
        nome = UCase(Trim(CODFIS.TxtNome.Text))
        nome = Replace(nome, " ", "")
        nome = Replace(nome, "'", "")
        nominat = cognome
nome:   ncar = Len(nominat)
        car = ""
        ndi = 0
        P = 1
        G = 1
        letc(1) = ""
        letc(2) = ""
        letc(3) = ""
        letn(1) = "" : letn(2) = "" : letn(3) = ""
        For X = 1 To ncar
            letn(G) = ""
            car = Mid(nominat, X, 1)
            If car = "A" Then
                letn(G) = car
                G = G + 1
                GoTo ribat
            ElseIf car = "B" Then
                letc(P) = car
            ElseIf car = "C" Then
                letc(P) = car
            ElseIf car = "D" Then
                letc(P) = car
            ElseIf car = "E" Then
                letn(G) = car
                G = G + 1
                GoTo ribat
            ElseIf car = "F" Then
                letc(P) = car
            ElseIf car = "G" Then
                letc(P) = car
            ElseIf car = "H" Then
                letc(P) = car
            ElseIf car = "I" Then
                letn(G) = car
                G = G + 1
                GoTo ribat
            ElseIf car = "J" Then
                letc(P) = car
            ElseIf car = "K" Then
                letc(P) = car
            ElseIf car = "L" Then
                letc(P) = car
            ElseIf car = "M" Then
                letc(P) = car
            ElseIf car = "N" Then
                letc(P) = car
            ElseIf car = "O" Then
                letn(G) = car
                G = G + 1
                GoTo ribat
            ElseIf car = "P" Then
                letc(P) = car
            ElseIf car = "Q" Then
                letc(P) = car
            ElseIf car = "R" Then
                letc(P) = car
            ElseIf car = "S" Then
                letc(P) = car
            ElseIf car = "T" Then
                letc(P) = car
            ElseIf car = "U" Then
                letn(G) = car
                G = G + 1
                GoTo ribat
            ElseIf car = "V" Then
                letc(P) = car
            ElseIf car = "W" Then
                letc(P) = car
            ElseIf car = "X" Then
                letc(P) = car
            ElseIf car = "Y" Then
                letc(P) = car
            ElseIf car = "Z" Then
                letc(P) = car
            ElseIf letc(P) = "" Then
                GoTo ribat
            End If
            risult = letc(1) & letc(2) & letc(3)
            ' Once four consonants are held, P stops growing, so later consonants never reach
            ' risult; letc(4) keeps the fourth one for the first name.
            If P > 4 Then
                GoTo ribat
            End If
            P = P + 1
            letc(P) = ""
ribat:      vocal = letn(1) & ";" & letn(2) & ";" & letn(3)
        Next
        ' A surname with fewer than three consonants is filled out with its vowels in order. FO
        ' gives F, O and an empty third slot, which the padding further down turns into FOX.
        If nominat = cognome Then
            riscog = risult
            If letc(1) = "" Then
                riscog = letn(1) & letn(2) & letn(3)
            ElseIf letc(2) = "" Then
                riscog = letc(1) & letn(1) & letn(2)
            ElseIf letc(3) = "" Then
                riscog = letc(1) & letc(2) & letn(1)
            Else
            End If
        End If
        ' ROSSI gives RSS as a surname, and MARIO gives MRA as a first name. GIANFRANCO has the
        ' consonants G, N, F, R, so it gives GFR.
        If nominat = nome Then
            risnom = risult
            If letc(1) = "" Then
                risnom = letn(1) & letn(2) & letn(3)
                GoTo calcolo
            ElseIf letc(2) = "" Then
                risnom = letc(1) & letn(1) & letn(2)
                GoTo calcolo
            ElseIf letc(3) = "" Then
                risnom = letc(1) & letc(2) & letn(1)
                GoTo calcolo
            ElseIf letc(4) <> "" Then
                ' A first name with four or more consonants takes the 1st, 3rd and 4th.
                risnom = letc(1) & letc(3) & letc(4)
            End If
        Else
            ' After the surname pass the scan is repeated on the first name. If the two strings
            ' are equal, the first pass has already filled both results.
            risult = ""
            nominat = nome
            GoTo nome
        End If
calcolo:
        ' Results still shorter than three letters are padded with X.
        riscog = Left(riscog & "XXX", 3) : risnom = Left(risnom & "XXX", 3)
        codpaese = CODFIS.Label2.Text
        Dim dn As Date = CODFIS.TxtDT.Text
        gg = dn.Day
        If Len(gg) < 2 Then gg = "0" & gg
        mm = dn.Month
        If Len(mm) < 2 Then mm = "0" & mm
        aaaa = dn.Year
        If CODFIS.RadioButton1.Checked = True Then sesso = "M"
        If CODFIS.RadioButton2.Checked = True Then sesso = "F"
        ' Women get 40 added to the day, so the 5th becomes 45, while a man born on the 5th keeps
        ' 05.
        If sesso = "F" Then gg = gg + 40
        aa = Right(aaaa, 2)
        Call controllo_nme()
        ' The check loops read positions 1 to 15 of this string. That is three surname letters,
        ' three name letters, two year digits, the month letter, two day digits and the Label2
        ' code.
        cof = riscog & risnom & aa & lett & gg & codpaese
        car = ""
        ndi = 0
        ' The characters at odd positions 1 to 15 go through controllo_ndi, which returns its
        ' value in n.
        For i = 1 To 15 Step 2
            car = Mid(cof, i, 1)
            n = 0
            Call controllo_ndi()
            ndi = ndi + n
        Next
        car = ""
        npa = 0
        ' The characters at even positions 2 to 14 go through controllo_npa instead.
        For i = 2 To 14 Step 2
            car = Mid(cof, i, 1)
            n = 0
            Call controllo_npa()
            npa = npa + n
        Next
        car = ""
        ' nuco is the total modulo 26, and the loop below turns it into a letter from A to Z. For
        ' example, a total of 57 gives nc 2 and nuco 57 - 52 = 5, which is the letter F.
        nc = Int((npa + ndi) / 26)
        xnpa = npa + ndi
        xnc = 26 * Int(nc)
        nuco = xnpa - xnc
        For i = 0 To 25
            If nuco = i Then
                le = Chr(i + 65)
                Exit For
            End If
        Next
        cof = cof & le
        CODFIS.TxtCF.Text = cof
    End Sub
    Public Sub crea_datnascita()
        cofi = ""
        If Azione = "SOCI" Then
            If provenienza = "CODICEFISCALE" Then
                cofi = CODFIS.TxtCF.Text
            Else
                cofi = InsNomi.TextBox7.Text
            End If
        End If
        If Azione = "CONTRIBUTI" Then
            cofi = Contr_Soci.TextBox6.Text
        End If
        If Azione = "NONSOCI" Then
            cofi = GestNSoci.TextBox6.Text
        End If
        If Azione = "TESSERAM" Then
            cofi = Tesserament.TextBox6.Text
        End If
        ' Characters 7 to 11 of the code hold the two year digits, the month letter and the two
        ' day digits.
        dtn = Mid(cofi, 7, 5)
        lett = Mid(dtn, 3, 1).ToString
        If lett = "A" Then mm = 1
        If lett = "B" Then mm = 2
        If lett = "C" Then mm = 3
        If lett = "D" Then mm = 4
        If lett = "E" Then mm = 5
        If lett = "H" Then mm = 6
        If lett = "L" Then mm = 7
        If lett = "M" Then mm = 8
        If lett = "P" Then mm = 9
        If lett = "R" Then mm = 10
        If lett = "S" Then mm = 11
        If lett = "T" Then mm = 12
        If Len(mm) < 2 Then mm = "0" & mm
        gg = Right(dtn, 2)
        ' A day above 40 marks a woman, so 45 becomes 05.
        If Val(gg) > 40 Then gg = gg - 40
        If Len(gg) < 2 Then gg = "0" & gg
        anog = Right(d.Year, 2)
        AG = Left(d.Year, 2)
        ' Both sides are two-digit strings, so the comparison orders them like numbers. If d is in
        ' 2024, a code year of 85 is newer than 24 and becomes 1985, while 10 becomes 2010.
        If Trim(Left(dtn, 2)) > anog Then
            aa = AG - 1 & Trim(Left(dtn, 2))
        Else
            aa = AG & Trim(Left(dtn, 2))
        End If


        If Azione = "SOCI" Then
            InsNomi.TextBox13.Text = gg & "/" & mm & "/" & aa
            datnasccli = InsNomi.TextBox13.Text
        End If
        If Azione = "NONSOCI" Then
            GestNSoci.TextBox5.Text = gg & "/" & mm & "/" & aa
        End If
        If Azione = "CONTRIBUTI" Then
            Contr_Soci.TextBox11.Text = gg & "/" & mm & "/" & aa
            Contr_Soci.TextBox5.Text = gg & "/" & mm & "/" & aa
        End If
        If Azione = "TESSERAM" Then
            Tesserament.TextBox5.Text = gg & "/" & mm & "/" & aa
            datnasccli = Tesserament.TextBox5.Text
        End If
        ' controlla_paese is called only after the date fields of the active form are filled.
        Call controlla_paese()
    End Sub
End Module
