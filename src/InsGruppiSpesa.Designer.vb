<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsGruppiSpesa
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents STAMPA As System.Windows.Forms.Button
    Friend WithEvents USCITA As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.STAMPA = New System.Windows.Forms.Button()
        Me.USCITA = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.ListBox1.Location = New System.Drawing.Point(20, 20)
        Me.ListBox1.Size = New System.Drawing.Size(400, 380)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.Controls.Add(Me.ListBox1)
        Me.Label3.Location = New System.Drawing.Point(440, 20)
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Numero gruppi"
        Me.Controls.Add(Me.Label3)
        Me.TextBox3.Location = New System.Drawing.Point(560, 17)
        Me.TextBox3.Size = New System.Drawing.Size(50, 22)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.Controls.Add(Me.TextBox3)
        Me.Label1.Location = New System.Drawing.Point(440, 60)
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Codice gruppo"
        Me.Controls.Add(Me.Label1)
        Me.TextBox1.Location = New System.Drawing.Point(560, 57)
        Me.TextBox1.Size = New System.Drawing.Size(50, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.Controls.Add(Me.TextBox1)
        Me.Label2.Location = New System.Drawing.Point(440, 100)
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Descrizione"
        Me.Controls.Add(Me.Label2)
        Me.TextBox2.Location = New System.Drawing.Point(440, 122)
        Me.TextBox2.Size = New System.Drawing.Size(300, 22)
        Me.TextBox2.Name = "TextBox2"
        Me.Controls.Add(Me.TextBox2)
        Me.Command1.Location = New System.Drawing.Point(440, 170)
        Me.Command1.Size = New System.Drawing.Size(90, 40)
        Me.Command1.Name = "Command1"
        Me.Command1.Text = "Salva"
        Me.Controls.Add(Me.Command1)
        Me.STAMPA.Location = New System.Drawing.Point(540, 170)
        Me.STAMPA.Size = New System.Drawing.Size(90, 40)
        Me.STAMPA.Name = "STAMPA"
        Me.STAMPA.Text = "Stampa"
        Me.Controls.Add(Me.STAMPA)
        Me.USCITA.Location = New System.Drawing.Point(640, 170)
        Me.USCITA.Size = New System.Drawing.Size(90, 40)
        Me.USCITA.Name = "USCITA"
        Me.USCITA.Text = "Esci"
        Me.Controls.Add(Me.USCITA)
        Me.ClientSize = New System.Drawing.Size(760, 420)
        Me.Name = "InsGruppiSpesa"
        Me.Text = "Gruppi movimenti"
        Me.ResumeLayout(False)
    End Sub
End Class
