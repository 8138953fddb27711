' Part of a Windows Forms form that holds two list boxes and groups of filter radio buttons, check
' boxes and text boxes, with logo and header labels above them. The Load handler sizes the window,
' loads both logos and fills the header labels. inizio resets every filter to a default state, but
' only when the shared values provenienza and Azione allow it. It ends by calling carica_lista and
' then CaricaTessere, so the shared values Tesseram and AttivitaTes are set before either runs.
Imports System.Int32
Imports System.String
Imports System.Drawing
Imports System.Drawing.Color


Partial Public Class ElencoTessere
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Logo2 As System.Windows.Forms.PictureBox
    Friend WithEvents Logo1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TESS As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents ORDINVISU As System.Windows.Forms.GroupBox
    Friend WithEvents ATTIVI As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents AFFI As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Stampa As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

#Region "variabili"
    ''' <summary>
    ''' The reset runs only when provenienza is none of the listed values and Azione is not
    ''' "FREGUENZE". For "ATTIVITA" the empty branch also leaves everything untouched, so those
    ''' callers keep the current control state.
    ''' </summary>
    Public Sub inizio()
        If provenienza = "ATTIVITA" Then
        ElseIf provenienza = "stamparicerca" Then
            Exit Sub
        ElseIf provenienza = "COMUNICAZIONI" Then
            Exit Sub
        ElseIf provenienza = "COMPLEANNI" Then
            Exit Sub
        ElseIf Azione = "FREGUENZE" Then
            Exit Sub
        Else


            ' Azione holds "INIZIO" until it is cleared just before the lists reload, so any
            ' handler that runs during the Checked and Visible changes below sees that value.
            Azione = "INIZIO"

            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            Label5.Text = ""
            ' d is set to Now by the Load handler, so the year shown depends on that handler
            ' having run first.
            TextBox1.Text = d.Year
            Button1.Text = d.Year
            RadioButton4.Checked = True ' tessere del centro
            RadioButton10.Checked = True ' data di rinnovo
            RadioButton8.Checked = True ' tutte le attivita
            RadioButton13.Checked = False 'per il periodo
            RadioButton14.Checked = True ' tutti i periodi dal combo sattitiv
            RadioButton17.Checked = True 'incomboattit
            RadioButton5.Visible = False ' anno corrente
            CheckBox1.Checked = False
            AFFI.Visible = False
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Enabled = True
            RadioButton20.Checked = False
            RadioButton21.Checked = False
            RadioButton22.Checked = False
            ' All six filter text boxes are emptied together, so no earlier filter value carries
            ' into the reload.
            TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = "" : TextBox5.Text = "" : TextBox6.Text = "" : TextBox7.Text = ""
            AttivitaTes = "TUTTE"
            ATTIVI.Visible = True
            TESS.Visible = True
            ORDINVISU.Visible = True
            ' AFFI was hidden a few lines earlier; this later assignment wins, so the group ends
            ' up visible.
            AFFI.Visible = True
            Azione = ""
            Button5.Visible = False

            ' These shared values must be in place before carica_lista and CaricaTessere run,
            ' since both are called only after the reset has finished.
            Tesseram = "RINNOVATE"
            Timer1.Stop()

            ' The list is filled before CaricaTessere, matching the order of the two calls here.
            carica_lista()
            CaricaTessere()
        End If

    End Sub

#End Region

#Region "CarcaMesi"

    Private Sub ElencoTessere_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If loading either logo fails, control jumps to label 1. For example, when Logo1's file
        ' exists but cannot be read, Logo2 is never assigned and the header labels are still
        ' filled.
        On Error GoTo 1
        ' dd keeps only the date part of d, with the time of day dropped.
        d = Now
        dd = d.Date
        Me.Width = 1000
        Me.Height = 730
        ' Dir returns an empty string when the file is missing, which selects the embedded
        ' LogoCentro resource. Before loading, backslashes are replaced with the platform's
        ' directory separator.
        If Dir(cartel, vbNormal) <> "" Then Logo1.Image = Image.FromFile(Strings.Replace(cartel, "\", IO.Path.DirectorySeparatorChar)) Else Logo1.Image = My.Resources.LogoCentro
        If Dir(carte1, vbNormal) <> "" Then
            Logo2.Image = Image.FromFile(Strings.Replace(carte1, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo2.Image = My.Resources.LogoCentro
        End If

1:      Label41.Text = NomeCentro
        Label42.Text = Via_Ce
        Label43.Text = Citta_Ce
        ' Stampa is disabled only for "NOATTIVA". For any other value its Enabled state is left as
        ' it was.
        If StatoLice = "NOATTIVA" Then Stampa.Enabled = False
    End Sub

#End Region

End Class
