' A form that, when it loads, reads the ContrAttiv table to set CodAtt and offers to create the
' table if the query fails. It then sizes itself, loads two logos from files or a built-in
' resource, and fills its header labels from shared values. Each activity check box (CheckBox5,
' CheckBox6, CheckBox11) works only while its parent box (CheckBox4, CheckBox2, CheckBox10) is
' checked. Checking one unchecks the others, sets attivi, calls CercaAttivita and shows
' ContCent(Na) in TextBox21 and TextBox22. Unchecking it while its parent stays checked shows zero
' instead.
Partial Public Class Frequenze
    Inherits System.Windows.Forms.Form

    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents SalvaAtt As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents ContributoArr As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Sets up the form on opening. Any error while opening ContrAttiv, such as a missing table,
    ''' jumps to l2 and then resumes the layout at l0.
    ''' </summary>
    Private Sub Frequenze_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Closing, opening and executing the query all fall under this handler, so any failure
        ' here counts as a missing table and leads to the create prompt.
        On Error GoTo l2
        ' The connection is closed before Open because opening an OleDbConnection that is already
        ' open raises an error, which would jump to l2 and prompt for no reason.
        ConnessioneS.Close()
        ' Na is set back to 0 on every load.
        Na = 0
        Dim Comando As New OleDb.OleDbCommand("SELECT * From ContrAttiv")
        ConnessioneS.Open()
        Comando.Connection = ConnessioneS
        rst1 = Comando.ExecuteReader
        ' Once the reader exists, errors go to l3 instead. That skips the create prompt and goes
        ' straight on to the layout.
        On Error GoTo l3
        ' Each row overwrites CodAtt, so it ends up holding the CodicAtt of the last row read.
        ' With no rows it keeps its earlier value.
        Do While rst1.Read
            CodAtt = rst1.Item("CodicAtt")
        Loop
        ConnessioneS.Close()
l0:
        ' From here any failure, such as an image file that cannot be loaded, is ignored and the
        ' next statement runs.
        On Error Resume Next

        Me.Enabled = True
        Me.Width = 1000
        Me.Height = 700
        ' Dir returns an empty string when no file exists at the path, so the built-in logo is
        ' used instead. Backslashes are swapped for the platform's separator before the file is
        ' loaded.
        If Dir(cartel, FileAttribute.Normal) <> "" Then
            Logo1.Image = Image.FromFile(Replace(cartel, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo1.Image = My.Resources.LogoCentro
        End If
        If Dir(carte1, FileAttribute.Normal) <> "" Then
            Logo2.Image = Image.FromFile(Replace(carte1, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo2.Image = My.Resources.LogoCentro
        End If
l1:
        Label41.Text = NomeCentro
        Label42.Text = Via_Ce
        Label43.Text = Citta_Ce

        Label76.Text = TipoAssoc
        Label36.Visible = False

        ' Stops normal flow from running on into the error handlers below.
        Exit Sub
l3:
        Resume l0
READ_ERR:
' Whether or not the user chooses to create the table, Resume l0 goes on with the layout. The new
' table is not read again during this load.
l2:
        risposta = MsgBox("TABELLA CONTRIBUTI ARRETR. NON ESISTE" & Chr(13) & _
                          "              VUOI CREARLA ADESSO ? ", _
                           vbYesNo, " TABELLA ATTIVITA' ")

        If risposta = vbYes Then
            Crea_DbAcces.aggiungiTabContrArretrato()
        End If

        Resume l0

    End Sub
    Sub START()

    End Sub

    ''' <summary>
    ''' Click is raised after a user click has already toggled the box, so Checked holds the new
    ''' state. When other handlers set CheckBox11.Checked in code, Click is not raised, so no
    ''' zeroing happens from here in that case.
    ''' </summary>
    Private Sub CheckBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.Click
        ' If CheckBox10 is unchecked, a click on CheckBox11 is undone at once and nothing is
        ' calculated.
        If CheckBox10.Checked = False Then
            CheckBox11.Checked = False
            Exit Sub
        End If
        If CheckBox11.Checked = True Then
            CheckBox6.Checked = False
            CheckBox7.Checked = False
            CheckBox5.Checked = False
            CheckBox9.Checked = False
            attivi = "BALLI GRUPPO"
            Call CercaAttivita()
            cifra = ContCent(Na)
            TextBox21.Text = Format(cifra, "##,##0.00")
            ' Format gives two decimals with group separators from the current culture. For
            ' example, 1234.5 is shown as 1,234.50 in an English culture.
            TextBox22.Text = Format(cifra, "##,##0.00")
        End If

        ' This runs when the user unchecks the box while its parent is still checked, so both
        ' amount boxes show zero.
        If CheckBox11.Checked = False And CheckBox10.Checked = True Then
            cifra = 0
            TextBox21.Text = Format(cifra, "##,##0.00")
            TextBox22.Text = Format(cifra, "##,##0.00")
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox4.Checked = False Then
            ' Setting Checked here raises CheckedChanged again with Checked False. Because
            ' CheckBox4 is still unchecked, that second call sets False again with no change, so
            ' no further event fires, and it exits.
            CheckBox5.Checked = False
            Exit Sub
        End If
        If CheckBox5.Checked = True Then
            ' Unchecking a sibling raises that sibling's CheckedChanged, which may set both text
            ' boxes to zero. Clearing the siblings first means the amount calculated below is what
            ' stays shown.
            CheckBox6.Checked = False
            CheckBox7.Checked = False
            CheckBox11.Checked = False
            CheckBox9.Checked = False
            attivi = "PISCINA"
            Call CercaAttivita()
            cifra = ContCent(Na)
            TextBox21.Text = Format(cifra, "##,##0.00")
            TextBox22.Text = Format(cifra, "##,##0.00")
        End If
        If CheckBox5.Checked = False And CheckBox4.Checked = True Then
            cifra = 0
            TextBox21.Text = Format(cifra, "##,##0.00")
            TextBox22.Text = Format(cifra, "##,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as CheckBox5, with CheckBox2 as the parent and PALESTRA as the activity name.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If CheckBox2.Checked = False Then
            CheckBox6.Checked = False
            Exit Sub
        End If
        If CheckBox6.Checked = True Then
            CheckBox5.Checked = False
            CheckBox7.Checked = False
            CheckBox11.Checked = False
            CheckBox9.Checked = False
            attivi = "PALESTRA"
            Call CercaAttivita()
            cifra = ContCent(Na)
            TextBox21.Text = Format(cifra, "##,##0.00")
            TextBox22.Text = Format(cifra, "##,##0.00")
        End If
        ' This also runs when another handler unchecks CheckBox6 in code, so the amounts are
        ' briefly zeroed before that handler writes its own amount.
        If CheckBox6.Checked = False And CheckBox2.Checked = True Then
            cifra = 0
            TextBox21.Text = Format(cifra, "##,##0.00")
            TextBox22.Text = Format(cifra, "##,##0.00")
        End If
    End Sub

End Class
