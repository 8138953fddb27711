Imports System.Data.OleDb
''' <summary>
''' The year in Label249 is both the filter and the report header. PulisciLabel empties it, so it
''' has to be set again before Conteggi runs.
''' </summary>
Public Class RendicontoCassa

    Public Sub PulisciLabel()
        Label249.Text = ""
        ListBox1.Items.Clear()
    End Sub

    ''''SOMMA PrimaNota.ImportoMov PER CODICE CASSA (TipoMov) NELL'ANNO Label249 E NEL PRECEDENTE
    Public Sub Conteggi()
        ' Codes and descriptions are read in full first. The shared Connessione and rst can then
        ' be closed and reused by each code's own PrimaNota query in the loop below.
        Dim codici As New List(Of String), descr As New List(Of String)
        Dim sez As Integer, impA, impP As Double
        ' The section arrays run from 0 to 5, but only 1 to 5 feed the summary. Index 0 collects
        ' codes whose first letter is not in ABCDE.
        For sez = 0 To 5
            TotE(sez) = 0 : TotU(sez) = 0 : TotEP(sez) = 0 : TotUP(sez) = 0
        Next
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From CodiCassa")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        While rst.Read
            codici.Add(rst("CodiCas"))
            descr.Add(rst("DescrCod"))
        End While
        Connessione.Close()
        For i As Integer = 0 To codici.Count - 1
            CodCas = codici(i)
            ' The first letter picks the section. For "C12E", InStr("ABCDE","C") gives 3. A code
            ' starting with "X" gives 0, so its amounts land in slot 0 and never appear in the
            ' section lines or the totals.
            sez = InStr("ABCDE", Mid(CodCas, 1, 1))
            impA = 0 : impP = 0
            Dim cmd1 As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.TipoMov=? and (PrimaNota.AnnoGestione=? or PrimaNota.AnnoGestione=?)")
            cmd1.Parameters.AddWithValue("?", CodCas)
            cmd1.Parameters.AddWithValue("?", Trim(Label249.Text))
            ' One query fetches both years. With Label249 = "2023" the second parameter is "2022",
            ' and the loop below splits the rows by AnnoGestione.
            cmd1.Parameters.AddWithValue("?", CStr(Val(Label249.Text) - 1))
            Connessione.Open()
            cmd1.Connection = Connessione
            rst = cmd1.ExecuteReader
            While rst.Read
                ' Rows whose amount is not numeric, such as a Null, add nothing to either year.
                If Not IsNumeric(rst("ImportoMov")) Then Continue While
                If Trim(rst("AnnoGestione")) = Trim(Label249.Text) Then impA = impA + rst("ImportoMov") Else impP = impP + rst("ImportoMov")
            End While
            Connessione.Close()
            ' A code whose last character is "E" adds to TotE and TotEP. Any other ending adds to
            ' TotU and TotUP.
            If Mid(CodCas, Len(CodCas), 1) = "E" Then
                TotE(sez) = TotE(sez) + impA : TotEP(sez) = TotEP(sez) + impP
            Else
                TotU(sez) = TotU(sez) + impA : TotUP(sez) = TotUP(sez) + impP
            End If
            ' The code is padded to 7 characters and the description cut or padded to 60. That
            ' puts the amounts after column 67, which is the width the summary rows use with
            ' PadRight(67).
            ListBox1.Items.Add(CodCas.PadRight(7) & Mid(descr(i) & Space(60), 1, 60) & Format(impA, "##,##0.00").PadLeft(14) & Format(impP, "##,##0.00").PadLeft(16))
        Next
        TotEGest = 0 : TotUGest = 0 : TotEGestp = 0 : TotUGestp = 0
        ListBox1.Items.Add("")
        For sez = 1 To 5
            ' Each section's result is its TotE minus its TotU. For example, 1,500.00 in and
            ' 1,200.00 out gives 300.00.
            Disavanzo(sez) = TotE(sez) - TotU(sez)
            DisavanzoP(sez) = TotEP(sez) - TotUP(sez)
            TotEGest = TotEGest + TotE(sez) : TotUGest = TotUGest + TotU(sez)
            TotEGestp = TotEGestp + TotEP(sez) : TotUGestp = TotUGestp + TotUP(sez)
            ListBox1.Items.Add(("Avanzo/disavanzo sezione " & Mid("ABCDE", sez, 1)).PadRight(67) & Format(Disavanzo(sez), "##,##0.00").PadLeft(14) & Format(DisavanzoP(sez), "##,##0.00").PadLeft(16))
        Next
        ListBox1.Items.Add("TOTALE ENTRATE".PadRight(67) & Format(TotEGest, "##,##0.00").PadLeft(14) & Format(TotEGestp, "##,##0.00").PadLeft(16))
        ListBox1.Items.Add("TOTALE USCITE".PadRight(67) & Format(TotUGest, "##,##0.00").PadLeft(14) & Format(TotUGestp, "##,##0.00").PadLeft(16))
        ListBox1.Items.Add("AVANZO/DISAVANZO DI GESTIONE".PadRight(67) & Format(TotEGest - TotUGest, "##,##0.00").PadLeft(14) & Format(TotEGestp - TotUGestp, "##,##0.00").PadLeft(16))
    End Sub

    Private Sub USCITA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCITA.Click
        Me.Hide()
    End Sub

End Class
