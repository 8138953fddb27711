' Looks up members for a form. trovasoci works out which single search box is filled, stores its
' text in the shared sociox and a mode tag in provenienza, and calls leggisoc. leggisoc scans the
' Soci table over the shared ConnessioneS, adding each matching name to ListBox2 and counting
' matches in k. The two card-number modes hand off to Trova_tessera or trova_tesseraaff, which run
' parameterised queries and leave the found name in nome. One match fills the form and switches to
' "modifica", several show the list, and none shows a message.
Imports System.Data.OleDb


Partial Public Class InsNomi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Search inputs as trovasoci reads them: TextBox1 name, TextBox2 via, TextBox4 citta, TextBox5
    ''' telefono, TextBox7 CF, TextBox11 email, TextBox22 TESSERAAFF and TextBox10 TESSERA. TextBox3
    ''' is never searched and only blocks other searches, and TextBox8 only bounds TextBox10.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives the matched names and is made visible only when more than one member matches.
    ''' </summary>
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Runs one search, and only when a single search box is filled. Each block leaves the method
    ''' as soon as it finds another listed box non-empty.
    ''' </summary>
    Sub trovasoci()
        If Me.TextBox1.Text <> "" Then
            ' Uppercased because leggisoc compares the text against the uppercased NomeSocio.
            Me.TextBox1.Text = UCase(Me.TextBox1.Text)
            sociox = ""
            If TextBox2.Text <> "" Then
                Exit Sub
            End If
            If TextBox3.Text <> "" Then
                Exit Sub
            End If
            If TextBox5.Text <> "" Then
                Exit Sub
            End If

            If TextBox7.Text <> "" Then
                Exit Sub
            End If
            If TextBox11.Text <> "" Then
                Exit Sub
            End If
            sociox = TextBox1.Text
            lnom = Len(sociox)
            provenienza = "NOME"
            ' The blocks are not Else branches, so the method goes on after this search. Every
            ' later block exits when TextBox1 is non-empty, so a name search ends the chain.
            Call leggisoc()
        End If
   
        If TextBox2.Text <> "" Then
            If TextBox1.Text <> "" Then
                Exit Sub
            End If
            If TextBox3.Text <> "" Then
                Exit Sub
            End If
            If TextBox5.Text <> "" Then
                Exit Sub
            End If
            If TextBox7.Text <> "" Then
                Exit Sub
            End If
            If TextBox11.Text <> "" Then
                Exit Sub
            End If
            sociox = TextBox2.Text
            provenienza = "VIA"
            Call leggisoc()
        End If
        ' The city search runs when name, via, phone, CF and email are all empty.
        If TextBox4.Text <> "" Then
            If TextBox1.Text <> "" Then
                Exit Sub
            End If
            If TextBox2.Text <> "" Then
                Exit Sub
            End If
            If TextBox5.Text <> "" Then
                Exit Sub
            End If
            If TextBox7.Text <> "" Then
                Exit Sub
            End If
            If TextBox11.Text <> "" Then
                Exit Sub
            End If
            sociox = TextBox4.Text
            provenienza = "CITTA"
            Call leggisoc()
        End If
        If TextBox5.Text <> "" Then
            If TextBox1.Text <> "" Then
                Exit Sub
            End If
            If TextBox2.Text <> "" Then
                Exit Sub
            End If
            If TextBox3.Text <> "" Then
                Exit Sub
            End If
            If TextBox7.Text <> "" Then
                Exit Sub
            End If
            If TextBox11.Text <> "" Then
                Exit Sub
            End If
            sociox = TextBox5.Text
            provenienza = "TELEFONO"
            Call leggisoc()
        End If
        If TextBox7.Text <> "" Then
            If TextBox1.Text <> "" Then
                Exit Sub
            End If
            If TextBox2.Text <> "" Then
                Exit Sub
            End If
            If TextBox3.Text <> "" Then
                Exit Sub
            End If
            If TextBox5.Text <> "" Then
                Exit Sub
            End If
            If TextBox11.Text <> "" Then
                Exit Sub
            End If
            sociox = TextBox7.Text
            provenienza = "CF"
            Call leggisoc()
        End If
        If TextBox11.Text <> "" Then
            If TextBox1.Text <> "" Then
                Exit Sub
            End If
            If TextBox2.Text <> "" Then
                Exit Sub
            End If
            If TextBox3.Text <> "" Then
                Exit Sub
            End If
            If TextBox5.Text <> "" Then
                Exit Sub
            End If
            If TextBox7.Text <> "" Then
                Exit Sub
            End If
            sociox = TextBox11.Text
            provenienza = "EMAIL"
            Call leggisoc()
        End If
        If TextBox22.Text <> "" Then
            If TextBox1.Text <> "" Then
                Exit Sub
            End If
            If TextBox2.Text <> "" Then
                Exit Sub
            End If
            If TextBox3.Text <> "" Then
                Exit Sub
            End If
            If TextBox5.Text <> "" Then
                Exit Sub
            End If
            If TextBox7.Text <> "" Then
                Exit Sub
            End If
            If TextBox11.Text <> "" Then
                Exit Sub
            End If
            sociox = TextBox22.Text
            provenienza = "TESSERAAFF"
            Call leggisoc()
        End If
        If TextBox10.Text <> "" Then
            If TextBox1.Text <> "" Then
                Exit Sub
            End If
            If TextBox2.Text <> "" Then
                Exit Sub
            End If
            If TextBox3.Text <> "" Then
                Exit Sub
            End If
            If TextBox5.Text <> "" Then
                Exit Sub
            End If
            If TextBox7.Text <> "" Then
                Exit Sub
            End If
            If TextBox11.Text <> "" Then
                Exit Sub
            End If
            If TextBox4.Text <> "" Then
                Exit Sub
            End If

            ' Example: TextBox10 "120" with TextBox8 "100" gives 120 > 100, so the message is
            ' shown and no search runs. Val of empty text is 0.
            If Val(TextBox10.Text) > Val(TextBox8.Text) Then
                MsgBox(" Devi riempier almeno un campo per la ricerca !!")
                Exit Sub
            End If
            ' The raw text is passed on here, and leggisoc pads it to four digits.
            sociox = TextBox10.Text
            provenienza = "TESSERA"
            Call leggisoc()
        
        End If

    End Sub
    ''' <summary>
    ''' Filters rows in code rather than SQL. For each row it applies the match rule chosen by
    ''' provenienza, adds matches to ListBox2 and counts them in k, then acts on k once the reader
    ''' is done.
    ''' </summary>
    Sub leggisoc()
        ' Closed first because Open throws if the connection is already open.
        ConnessioneS.Close()
        k = 0
        ListBox2.Items.Clear()
        nome = ""
        Dim com As New OleDbCommand("SELECT * From Soci")
        ConnessioneS.Open()
        com.Connection = ConnessioneS
        rst = com.ExecuteReader()
        ' The length of the search text is the width of every Mid window compared below.
        nl = Len(sociox)
        While rst.Read()
            If provenienza = "NOME" Then
                nome = rst("NomeSocio")
                nome = UCase(nome)
                ' With a leading "*" only the second word of the name is compared. For example,
                ' "*MARIO" matches "ROSSI MARIO" through elem(1) = "MARIO" and socior = "MARIO".
                If Mid(sociox, 1, 1) = "*" Then
                    elem = Split(Trim(nome), " ")
                    NumElem = UBound(elem)
                    cognome = elem(0)
                    NomeR = elem(1)
                    socior = Mid(sociox, 2, nl - 1)
                    If Trim(NomeR) = Trim(socior) Then
                        Socio = nome
                        k = k + 1
                        ListBox2.Items.Add(nome)
                    End If
                    Continue While
                End If
                lnom = Len(Trim(nome))
                ' This is a contains test that slides an nl-wide window across the name. For
                ' example, "OSS" matches "ROSSI MARIO" at i = 2, and windows near the end are
                ' shorter than nl, so they cannot match.
                For i = 1 To lnom
                    If Mid(nome, i, nl) = sociox Then
                        Socio = nome
                        k = k + 1
                        ListBox2.Items.Add(nome)
                        Exit For
                    End If
                Next
                Continue While
            End If
            If provenienza = "VIA" Then
                Via = rst("ViaSocio")
                lnom = Len(Trim(Via))
                ' The same contains test is run on the street, but nome is only set on a match.
                For i = 1 To lnom
                    If Mid(Via, i, nl) = sociox Then
                        nome = rst("NomeSocio")
                        k = k + 1
                        ListBox2.Items.Add(nome)
                        Exit For
                    End If
                Next
                Continue While
            End If
            If provenienza = "CITTA" Then
                citta = rst("CittaSocio")
                ' This is a prefix test. For example, "MIL" with nl = 3 matches "MILANO".
                If Mid(citta, 1, nl) = sociox Then
                    nome = rst("NomeSocio")
                    k = k + 1
                    ListBox2.Items.Add(nome)
                End If
                Continue While

            End If
            If provenienza = "TELEFONO" Then
                telefono = rst("TelefonoSocio")
                If Mid(telefono, 1, nl) = sociox Then
                    nome = rst("NomeSocio")
                    k = k + 1
                    ListBox2.Items.Add(nome)
                End If
                Continue While

            End If
            If provenienza = "CF" Then
                cf = rst("CodFisSocio")
                If Mid(cf, 1, nl) = sociox Then
                    nome = rst("NomeSocio")
                    k = k + 1
                    ListBox2.Items.Add(nome)
                End If
                Continue While

            End If
            If provenienza = "EMAIL" Then
                email = rst("EmailSocio")
                If Mid(email, 1, nl) = sociox Then
                    nome = rst("NomeSocio")
                    k = k + 1
                    ListBox2.Items.Add(nome)
                End If
                Continue While

            End If
            If provenienza = "TESSERA" Then
                ' Left-pads with zeros to four characters, so "7" becomes "0007". Longer text is
                ' left unchanged.
                While Len(sociox) < 4
                    sociox = "0" & sociox
                End While
                ' Trova_tessera closes and reopens the shared connection, which ends this reader,
                ' so the loop exits right after. The lookup runs once on the first row, and an
                ' empty Soci table means it never runs and k stays 0.
                Call Trova_tessera()
                ' On a single-line If both statements after Then are conditional, so k and the
                ' list change only when a name was found.
                If nome <> "" Then k = 1 : ListBox2.Items.Add(nome)
                Exit While
            End If
            If provenienza = "TESSERAAFF" Then
             
                Call trova_tesseraaff()
                If nome <> "" Then k = 1 : ListBox2.Items.Add(nome)
                Exit While
            End If
            ' Any other provenienza value adds the current nome for every row read.
            k = k + 1
            ListBox2.Items.Add(nome)
        End While
        ConnessioneS.Close()
        If k > 1 Then ListBox2.Visible = True
        If k = 1 Then
            ' Only the name search takes it from Socio; the others keep the matched name in nome.
            If provenienza = "TESSERAAFF" Then

            ElseIf provenienza <> "NOME" Then

            Else
                ' In name mode nome was overwritten by every row read, so after the loop it holds
                ' the last row rather than the match.
                nome = Socio
            End If
            Call scrivitext()

            provenienza = "modifica"
            Label36.Text = provenienza

            ' provenienza was set just above, so this branch always runs after a single match.
            If provenienza = "modifica" Then
                CheckBox6.Visible = False
                TextBox22.Enabled = False
            End If
        End If
        If k = 0 Then
            MsgBox("IL NOMINATIVO NON E' STATO TROVATO ", MsgBoxStyle.Information, "CONTROLLO INSERIMENTI")
            CheckBox4.Checked = True
            SalvaCli.Enabled = False
            TextBox1.Focus()
        End If
        ' Ends unchecked whatever k is. In the not-found case it is switched on above and then off
        ' here.
        CheckBox4.Checked = False
    End Sub
    ''' <summary>
    ''' Fetches the member whose Codicesocio equals the padded sociox and leaves the name in nome.
    ''' It reuses the shared rst, which replaces the reader leggisoc was using.
    ''' </summary>
    Sub Trova_tessera()
        Dim com As New OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
        ' OleDb binds "?" parameters by position, not by name.
        com.Parameters.AddWithValue("?", If(CStr(sociox), ""))

        ConnessioneS.Close()
        ConnessioneS.Open()

        com.Connection = ConnessioneS

        rst = com.ExecuteReader()

        nl = Len(sociox)

        ' If several rows match, the last one wins. With no rows nome keeps its previous value,
        ' which leggisoc has set to "".
        While rst.Read()
            nome = rst("NomeSocio")
        End While
        ConnessioneS.Close()

    End Sub
    ''' <summary>
    ''' Finds the cards with number sociox for year anno in tessere. For each card it looks up the
    ''' owning member in soci, so nome ends as the name of the last card's member.
    ''' </summary>
    Sub trova_tesseraaff()
        Dim com As New OleDbCommand("SELECT * From tessere Where tessere.TesseraAff=? and  tessere.AnnoTessera=?")
        com.Parameters.AddWithValue("?", If(CStr(sociox), ""))
        ' Added second because it must follow the TesseraAff parameter in the order of the
        ' placeholders.
        com.Parameters.AddWithValue("?", If(CStr(anno), ""))

        ConnessioneS.Close()
        ConnessioneS.Open()

        com.Connection = ConnessioneS

        rst = com.ExecuteReader()

        nl = Len(sociox)

        While rst.Read()
            CodSoc = rst("CodiceTesSocio")

            ' The inner query runs on the same connection while the outer reader is still open,
            ' using the card's member code CodSoc.
            Dim com1 As New OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
            com1.Parameters.AddWithValue("?", If(CodSoc, ""))
            com1.Connection = ConnessioneS

            rst1 = com1.ExecuteReader()

            nl = Len(sociox)

            While rst1.Read()
                nome = rst1("NomeSocio")
            End While
        End While
        ConnessioneS.Close()
    End Sub
End Class
