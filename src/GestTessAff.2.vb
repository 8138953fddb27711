' Loads the membership card blocks of the year typed in TextBox8 from the OleDb database into a
' list and totals. It also sums the year's card and payment movements from the PrimaNota table,
' and reloads one block's costs. All three methods share the module-level Connessione connection
' and reader rst, plus shared arrays and variables. leggiTessereAffiliazione writes the block slot
' into TextBox1, and controllo_costo_blocco later queries by that value. The inizio flag makes the
' first load skip the cost fields.
Imports System.Data.OleDb

Partial Public Class GestTessAff
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Running total of card counts over the listed blocks, shown in TextBox6; reset at every load.
    ''' </summary>
    Dim tottess As Double

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label

    ''' <summary>
    ''' Reads every block row of the year, keeps per-block values in shared arrays indexed by block
    ''' slot, and lists the rows the radio buttons allow.
    ''' </summary>
    Public Sub leggiTessereAffiliazione()
        Dim controllo As OleDbCommand
        Dim conta1 As Integer            ' 24/11/2013

        nx = 0
        NumeroBl = 0
        ' Closing first keeps the later Open from failing if the connection was left open.
        Connessione.Close()  '24/11/2013
        ListBox1.Items.Clear()   ' cancello il contenuto della listbox
        TextBox5.Text = 0
        TextBox6.Text = 0
        Label77.Text = ""

        ' Clears slots 1 to 15 so values from a previously loaded year do not linger.
        For conta1 = 1 To 15
            nbl(conta1) = 0   '  24/11/2013
            Blc(conta1) = 0   ' 24/11/2013
            IP(conta1) = 0
        Next
        ' 24/11/2013  
        AnnoR = TextBox8.Text
        tottess = 0
        controllo = New OleDb.OleDbCommand("SELECT * From TessereAffiliazione Where TessereAffiliazione.Anno_Tessera=?")
        controllo.Parameters.AddWithValue("?", CStr(AnnoR))
        Connessione.Open()
        controllo.Connection = Connessione
        rst = controllo.ExecuteReader
        While rst.Read = True
            DataRitiro = rst("Data_Ritiro")
            NumeroBlocco = rst("Numero_Blocco")
            NumeroBl = Val(NumeroBlocco)
            If NumeroBl = 9 Then
                a = a
            End If
            ' Val gives 0 for "R" blocks, so each one takes the next display slot: with three rows
            ' already listed (nx = 3), "R2" is stored at slot 4.
            If Mid(NumeroBlocco, 1, 1) = "R" Then
                Lung = Len(NumeroBlocco) - 1
                Blocc = Mid(NumeroBlocco, 2, Lung)
                NumeroBl = nx + 1

            End If
            AnnoTesseramento = rst("Anno_Tessera")
            NTB(NumeroBl) = rst("Numero_Tessere")
            NumeroInizio = rst("Numero_Inizio")
            NumeroFine = rst("Numero_Fine")
            CTA(NumeroBl) = rst("Costo_tessera")
            CTT(NumeroBl) = rst("CostoTot_Tessera")
            DMC(NumeroBl) = rst("DataMaggCosto")
            IM(NumeroBl) = rst("ImportoMagg")
            ID(NumeroBl) = rst("ImportoDetraz")
            IP(NumeroBl) = rst("ImportoPremio")
            ' "-" means no prize. A positive value replaces ImpPremio, and any other value keeps
            ' the amount from an earlier row.
            If IP(NumeroBl) = "-" Then
                ImpPremio = 0
            End If
            If Val(IP(NumeroBl)) > 0 Then
                ImpPremio = IP(NumeroBl)
            End If
            TextBox2.Text = DataRitiro

            ' The empty branches act as filters: RadioButton1 hides "R" blocks and RadioButton2
            ' hides ordinary ones. Only rows that pass update totals, arrays and the list.
            If RadioButton1.Checked = True And Mid(NumeroBlocco, 1, 1) = "R" Then
            Else
                If RadioButton2.Checked = True And Mid(NumeroBlocco, 1, 1) <> "R" Then
                Else
                    If Mid(NumeroBlocco, 1, 1) = "R" Then
                        Blc(NumeroBl) = NumeroInizio   ' 24/11/2013
                        nbl(NumeroBl) = NTB(NumeroBl)
                        TextBox5.Text = 0
                        tottess = Val(tottess) + Val(NTB(NumeroBl))
                        TextBox6.Text = tottess
                        ' Label77 counts only "R" block cards, while TextBox6 counts every listed
                        ' block.
                        Label77.Text = Val(Label77.Text) + Val(NTB(NumeroBl))
                        If ID(NumeroBl) <> "-" Then cifra = ID(NumeroBl) Else cifra = 0
                        TextBox23.Text = Format(cifra, "##,##0.00")
                    Else
                        Blc(NumeroBl) = NumeroInizio  ' 24/11/2013
                        nbl(NumeroBl) = NTB(NumeroBl)
                        tottess = Val(tottess) + Val(NTB(NumeroBl))
                        TextBox6.Text = tottess
                        TextBox26.Text = ImpPremio
                    End If
                    ' While inizio is "SI" the cost fields are left untouched. It is set to "NO"
                    ' at the end, so later loads fill them.
                    If inizio = "SI" Then
                    Else
                        TextBox5.Text = Val(TextBox7.Text)
                        cifra = CTA(NumeroBl)
                        TextBox14.Text = Format(cifra, "##,##0.00")
                        CostTessAff = Format(cifra, "##,##0.00")
                        cifra = CTT(NumeroBl)
                        TextBox17.Text = Format(cifra, "##,##0.00")
                        CostoTotaleTessera = Format(cifra, "##,##0.00")
                        TextBox18.Text = DMC(NumeroBl)
                        cifra = IM(NumeroBl)
                        TextBox19.Text = Format(cifra, "##,##0.00")
                        ' TextBox3 keeps the start of the first listed block while TextBox4 is
                        ' overwritten on each row, so together they span first to last.
                        If nx = 0 Then
                            TextBox3.Text = NumeroInizio
                        End If
                        TextBox4.Text = NumeroFine
                        cifra = CTT(NumeroBl)
                        ' The cost is stored back as formatted text so the list line shows two
                        ' decimals, e.g. 1500 becomes "1,500.00" under comma grouping.
                        CTT(NumeroBl) = Format(cifra, "##,##0.00")
                    End If
                    nx = nx + 1
                    ' A single-character block number gets a leading zero, so "7" is listed as
                    ' "07".
                    If Len(NumeroBlocco) < 2 Then NumeroBlocco = "0" & NumeroBlocco
                    w = AnnoTesseramento & " * " & NumeroBlocco & " * " & NumeroInizio & " * " & NumeroFine & " * " & NTB(NumeroBl) & " * " & CTT(NumeroBl)
                    ListBox1.Items.Add(w)
                    TextBox1.Text = NumeroBl
                End If
            End If
        End While
        Connessione.Close()
        ' This is the slot of the last row read, listed or not. It is zero only when no row was
        ' read or a non-"R" block number is not numeric; then the cost fields are refilled from
        ' the last formatted values.
        NumeroBloccoU = NumeroBl
        TextBox11.Text = NumeroBloccoU
        If Val(NumeroBloccoU) = 0 Then
            TextBox14.Text = CostTessAff
            TextBox17.Text = CostoTotaleTessera
        End If
        inizio = "NO"
    End Sub

    ''' <summary>
    ''' Sums the year's card movements and payment movements from PrimaNota in two passes over the
    ''' same query, shows the totals, then calls ControlloTessere.
    ''' </summary>
    Public Sub leggiprimanota()
        nt = 0
        imptes = 0
        ts = 0
        impvers = 0
        impres = 0
        Cmovimento = "TS01"
' Reached twice: first with "TS01" (card movements), then with "0013" (payments).
NUOVOCICLO:
        Connessione.Close()
        annog = TextBox8.Text
        nt = 1
        Dim controllo As OleDbCommand
        controllo = New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento='" & Trim(Cmovimento) & "' and PrimaNota.annogestione=?")
        controllo.Parameters.AddWithValue("?", annog)
        Connessione.Open()
        controllo.Connection = Connessione
        rst = controllo.ExecuteReader

        ' leggiamo la prima nota
        While rst.Read = True
            CodSocMov = rst("CodiceSocioMov")
            Movim = rst("movimento")
            ImMov = rst("ImportoMov")
            AnnoGest = rst("annogestione")
            OperatoreMov = rst("Operatore")
            ' registriamo le movimentazioni della tessera per ogni socio
            If Cmovimento = "TS01" Or Cmovimento = "TP01" Then
                ' Zero-amount card movements are neither summed nor counted; only their member
                ' code is kept in nominat.
                If ImMov = 0 Then
                    nominat = CodSocMov
                    GoTo DNO
                End If
                imptes = imptes + ImMov
                ts = ts + 1
            End If
            If Cmovimento = "0013" Then
                impvers = impvers + ImMov
            End If
DNO:
        End While
        ' After the "TS01" pass the code switches to "0013" and repeats the loop once; after the
        ' "0013" pass it falls through.
        If Cmovimento = "0013" Then
        Else
            Cmovimento = "0013"
            Connessione.Close()
            GoTo NUOVOCICLO
        End If
        cifra = imptes
        Label1.Text = Format(cifra, "##,##0.00")
        cifra = impvers
        Label33.Text = Format(cifra, "##,##0.00")
        Label4.Text = ts
        Connessione.Close()

        ControlloTessere()

    End Sub

    ''' <summary>
    ''' Reloads the single block whose number is in TextBox1 for the year in TextBox8 and copies its
    ''' raw, unformatted values into the form fields.
    ''' </summary>
    Public Sub controllo_costo_blocco()
        nblo = TextBox1.Text
        Passo = 0
        lini = 1
        lfin = 1
        G = 0
        nb = 0
        TesAss = 0
        AnnoR = TextBox8.Text
        Dim controllo As OleDbCommand
        controllo = New OleDb.OleDbCommand("SELECT * From TessereAffiliazione Where TessereAffiliazione.Numero_Blocco=? and TessereAffiliazione.Anno_Tessera=?")
        controllo.Parameters.AddWithValue("?", nblo)
        controllo.Parameters.AddWithValue("?", CStr(AnnoR))
        ' Unlike the other two methods, this one does not close the connection first, so
        ' Connessione must be closed on entry.
        Connessione.Open()
        controllo.Connection = Connessione
        rst = controllo.ExecuteReader
        ' If several rows match, the last one wins; if none match, the fields keep their previous
        ' values.
        While rst.Read = True
            DataRitiro = rst("Data_Ritiro")
            NumeroBlocco = rst("Numero_Blocco")
            AnnoTesseramento = rst("Anno_Tessera")
            NumeroTessere = rst("Numero_Tessere")
            NumeroInizio = rst("Numero_Inizio")
            NumeroFine = rst("Numero_Fine")
            CostTessAff = rst("Costo_tessera")
            CostoTotaleTessera = rst("CostoTot_Tessera")
            DatMagCost = rst("DataMaggCosto")
            ImpMag = rst("ImportoMagg")
            ImpDetr = rst("ImportoDetraz")
            ImpPremio = rst("ImportoPremio")
            TextBox3.Text = NumeroInizio
            TextBox4.Text = NumeroFine
            TextBox5.Text = NumeroTessere                  ' si inseriscono dati negli appositi campi del financial
            TextBox14.Text = CostTessAff
            TextBox17.Text = CostoTotaleTessera
            TextBox18.Text = DatMagCost
            TextBox19.Text = ImpMag
            TextBox26.Text = ImpPremio
        End While
        Connessione.Close()

    End Sub

End Class
