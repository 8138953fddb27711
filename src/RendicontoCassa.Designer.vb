<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RendicontoCassa
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label249 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents USCITA As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.USCITA = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "RENDICONTO PER CASSA ANNO"
        Me.Controls.Add(Me.Label1)
        Me.Label249.Location = New System.Drawing.Point(220, 15)
        Me.Label249.Size = New System.Drawing.Size(60, 20)
        Me.Label249.Name = "Label249"
        Me.Controls.Add(Me.Label249)
        Me.Label2.Location = New System.Drawing.Point(20, 45)
        Me.Label2.Size = New System.Drawing.Size(940, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Codice Descrizione                                                  Anno corrente Anno precedente"
        Me.Label2.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.Controls.Add(Me.Label2)
        Me.ListBox1.Location = New System.Drawing.Point(20, 65)
        Me.ListBox1.Size = New System.Drawing.Size(940, 520)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.Controls.Add(Me.ListBox1)
        Me.USCITA.Location = New System.Drawing.Point(20, 600)
        Me.USCITA.Size = New System.Drawing.Size(120, 40)
        Me.USCITA.Name = "USCITA"
        Me.USCITA.Text = "Esci"
        Me.Controls.Add(Me.USCITA)
        Me.ClientSize = New System.Drawing.Size(980, 660)
        Me.Name = "RendicontoCassa"
        Me.Text = "Rendiconto per cassa"
        Me.ResumeLayout(False)
    End Sub
End Class
