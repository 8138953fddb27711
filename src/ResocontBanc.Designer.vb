<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResocontBanc
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents STAMPA As System.Windows.Forms.Button
    Friend WithEvents USCITA As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.STAMPA = New System.Windows.Forms.Button()
        Me.USCITA = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Anno"
        Me.Controls.Add(Me.Label1)
        Me.TextBox1.Location = New System.Drawing.Point(80, 17)
        Me.TextBox1.Size = New System.Drawing.Size(60, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.Controls.Add(Me.TextBox1)
        Me.Label2.Location = New System.Drawing.Point(160, 20)
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Dal"
        Me.Controls.Add(Me.Label2)
        Me.TextBox2.Location = New System.Drawing.Point(200, 17)
        Me.TextBox2.Size = New System.Drawing.Size(90, 22)
        Me.TextBox2.Name = "TextBox2"
        Me.Controls.Add(Me.TextBox2)
        Me.Label3.Location = New System.Drawing.Point(310, 20)
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Al"
        Me.Controls.Add(Me.Label3)
        Me.TextBox3.Location = New System.Drawing.Point(350, 17)
        Me.TextBox3.Size = New System.Drawing.Size(90, 22)
        Me.TextBox3.Name = "TextBox3"
        Me.Controls.Add(Me.TextBox3)
        Me.Label4.Location = New System.Drawing.Point(460, 20)
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Saldo iniziale"
        Me.Controls.Add(Me.Label4)
        Me.TextBox4.Location = New System.Drawing.Point(570, 17)
        Me.TextBox4.Size = New System.Drawing.Size(110, 22)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox4)
        Me.Label5.Location = New System.Drawing.Point(700, 20)
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Movimenti"
        Me.Controls.Add(Me.Label5)
        Me.Label7.Location = New System.Drawing.Point(780, 20)
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.Name = "Label7"
        Me.Controls.Add(Me.Label7)
        Me.ListBox1.Location = New System.Drawing.Point(20, 55)
        Me.ListBox1.Size = New System.Drawing.Size(940, 500)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.Controls.Add(Me.ListBox1)
        Me.ListBox2.Location = New System.Drawing.Point(20, 55)
        Me.ListBox2.Size = New System.Drawing.Size(940, 500)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Sorted = True
        Me.ListBox2.Visible = False
        Me.Controls.Add(Me.ListBox2)
        Me.Command1.Location = New System.Drawing.Point(20, 570)
        Me.Command1.Size = New System.Drawing.Size(120, 40)
        Me.Command1.Name = "Command1"
        Me.Command1.Text = "Aggiorna"
        Me.Controls.Add(Me.Command1)
        Me.STAMPA.Location = New System.Drawing.Point(160, 570)
        Me.STAMPA.Size = New System.Drawing.Size(120, 40)
        Me.STAMPA.Name = "STAMPA"
        Me.STAMPA.Text = "Stampa"
        Me.Controls.Add(Me.STAMPA)
        Me.USCITA.Location = New System.Drawing.Point(300, 570)
        Me.USCITA.Size = New System.Drawing.Size(120, 40)
        Me.USCITA.Name = "USCITA"
        Me.USCITA.Text = "Esci"
        Me.Controls.Add(Me.USCITA)
        Me.ClientSize = New System.Drawing.Size(980, 630)
        Me.Name = "ResocontBanc"
        Me.Text = "Movimenti conto corrente"
        Me.ResumeLayout(False)
    End Sub
End Class
