''' <summary>
''' Lists the active bookings of the open event, completing each with name, phone, tax code and
''' birth data from the member or non-member archive. Four radio buttons choose the column layout.
''' inizia keeps the MovimentiEV reader open on ConnessioneE while it opens and closes ConnessioneS
''' for each booking's lookup. Ticking another layout rebuilds the list, and printing sets
''' provenienza to "STAM" before pdflistastra.
''' </summary>
Public Class ListaIscrStra

    ''' <summary>
    ''' Lists the active bookings of the open event (MovimentiEV), fields joined by "-" in the order
    ''' pdflistastra reads for the chosen layout; the sorted list follows the first field. Label3 =
    ''' rows.
    ''' </summary>
    Public Sub inizia()
        Dim prenot, nomeP, tess, datap, tel, eta, codfis, datan, cittan, camera As String
        ' When no layout is ticked, the name-first layout is chosen.
        If Not (RadioButton4.Checked Or RadioButton5.Checked Or RadioButton6.Checked Or RadioButton9.Checked) Then RadioButton4.Checked = True
        ListBox1.Items.Clear()
        ConnessioneE.Close()
        Dim cmd As New OleDb.OleDbCommand("SELECT * From MovimentiEV")
        ConnessioneE.Open()
        cmd.Connection = ConnessioneE
        Dim lettore As OleDb.OleDbDataReader = cmd.ExecuteReader
        While lettore.Read
            ' Appending "" turns a DBNull field into empty text, here and in the reads below.
            StatoPrenot = lettore("StatoPrenotazione") & ""
            ' A revoked booking holds its revoke date here.
            If StatoPrenot <> "-" And StatoPrenot <> "" And StatoPrenot <> "RIMBORSO" Then Continue While
            prenot = lettore("Prenotazione") & ""
            datap = lettore("DataVersamentoEV") & ""
            camera = lettore("CameraSingola") & ""
            tess = lettore("CodiceSocioEV") & ""
            ' These are reset for each booking, so a lookup that finds nothing leaves blanks
            ' instead of the previous person's data.
            nomeP = "" : tel = "" : codfis = "" : datan = "" : cittan = ""
            ' Only ConnessioneS is cycled per booking; the event reader stays open on ConnessioneE
            ' throughout.
            ConnessioneS.Close()
            ' Non-members carry name and phone on the booking and are matched in NonSoci by name.
            ' If several rows share that name, the last one read wins.
            If tess = "NONS" Then
                nomeP = lettore("NomeNonSocio") & ""
                tel = lettore("TelefonoNonSocio") & ""
                Dim cmdn As New OleDb.OleDbCommand("SELECT * From NonSoci Where NonSoci.NomeNSocio=?")
                cmdn.Parameters.AddWithValue("?", nomeP)
                cmdn.Connection = ConnessioneS
                ConnessioneS.Open()
                rst1 = cmdn.ExecuteReader
                While rst1.Read
                    codfis = rst1("CodFisNSocio") & ""
                    datan = rst1("DataNascitaNS") & ""
                End While
            Else
                Dim cmds As New OleDb.OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
                cmds.Parameters.AddWithValue("?", tess)
                cmds.Connection = ConnessioneS
                ConnessioneS.Open()
                rst1 = cmds.ExecuteReader
                While rst1.Read
                    nomeP = rst1("NomeSocio") & ""
                    tel = rst1("TelefonoSocio") & ""
                    codfis = rst1("CodFisSocio") & ""
                    datan = rst1("DataNascita") & ""
                    cittan = rst1("CittaNascita") & " " & rst1("ProvinciaNascita")
                End While
            End If
            ConnessioneS.Close()
            eta = ""
            ' The age is filled only when the birth date parses as a date; otherwise it stays
            ' blank.
            If IsDate(datan) Then eta = etaAnni(CDate(datan), Now)
            ' Every layout yields ten fields separated by " - ", with camera always tenth and
            ' blanks in unused slots. Layout 9 replaces payment date and phone with tax code,
            ' birth date and birth town.
            If RadioButton4.Checked Then w = nomeP & " - " & prenot & " - " & tess & " - " & datap & " - - " & tel & " - " & eta & " - - - " & camera
            If RadioButton5.Checked Then w = prenot & " - " & nomeP & " - " & tess & " - " & datap & " - - " & tel & " - " & eta & " - - - " & camera
            If RadioButton6.Checked Then w = tess & " - " & nomeP & " - " & prenot & " - " & datap & " - - " & tel & " - " & eta & " - - - " & camera
            If RadioButton9.Checked Then w = prenot & " - " & nomeP & " - " & codfis & " - " & datan & " - " & cittan & " - " & eta & " - - - - " & camera
            ListBox1.Items.Add(w)
        End While
        lettore.Close()
        ConnessioneE.Close()
        Label3.Text = ListBox1.Items.Count
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged, RadioButton9.CheckedChanged
        ' The event fires for the button being unticked as well. Only the newly ticked one
        ' rebuilds, and only while the form is shown.
        If CType(sender, RadioButton).Checked And Me.Visible Then inizia()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        provenienza = "STAM"
        pdflistastra()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Contr_Soci.Show()
        Me.Hide()
    End Sub

End Class
