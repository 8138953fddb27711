<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SITUBAR
    Inherits System.Windows.Forms.Form
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents DateDecurt As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents USCITA As System.Windows.Forms.Button

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SITUBAR))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Bianco = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.VisuRimb = New System.Windows.Forms.GroupBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Spettanze = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.DateDecurt = New System.Windows.Forms.GroupBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.SituFatt = New System.Windows.Forms.GroupBox
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Logo2 = New System.Windows.Forms.PictureBox
        Me.Logo1 = New System.Windows.Forms.PictureBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.VediElenco = New System.Windows.Forms.Button
        Me.SalvaRim = New System.Windows.Forms.Button
        Me.Stampa = New System.Windows.Forms.Button
        Me.USCITA = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Frame22 = New System.Windows.Forms.GroupBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Command4 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Periodo = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.VisuRimb.SuspendLayout()
        Me.Spettanze.SuspendLayout()
        Me.DateDecurt.SuspendLayout()
        Me.SituFatt.SuspendLayout()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame22.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Periodo.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightYellow
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 36.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(161, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(822, 55)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Conteggi Movimento Bar"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Bianco
        '
        Me.Bianco.BackColor = System.Drawing.Color.White
        Me.Bianco.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bianco.Location = New System.Drawing.Point(138, 96)
        Me.Bianco.Name = "Bianco"
        Me.Bianco.Size = New System.Drawing.Size(708, 33)
        Me.Bianco.TabIndex = 90
        Me.Bianco.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Monotype Corsiva", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(138, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(708, 26)
        Me.Label7.TabIndex = 89
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Cooper Black", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(138, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(708, 27)
        Me.Label6.TabIndex = 88
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Cooper Black", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(138, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(708, 45)
        Me.Label8.TabIndex = 87
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.TextBox21)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(251, 190)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 114)
        Me.GroupBox1.TabIndex = 92
        Me.GroupBox1.TabStop = False
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(168, 81)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(100, 20)
        Me.TextBox21.TabIndex = 7
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(82, 84)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(56, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "RESIDUO"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(231, 43)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox3.TabIndex = 5
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(115, 44)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 4
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(15, 42)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(82, 20)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "Annuale"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(243, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "USCITE"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(114, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "ENTRATE"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label2.Location = New System.Drawing.Point(63, 587)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 27)
        Me.Label2.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.TextBox20)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.TextBox5)
        Me.GroupBox4.Controls.Add(Me.TextBox6)
        Me.GroupBox4.Controls.Add(Me.RadioButton5)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Location = New System.Drawing.Point(621, 190)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(352, 114)
        Me.GroupBox4.TabIndex = 93
        Me.GroupBox4.TabStop = False
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(168, 81)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(100, 20)
        Me.TextBox20.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(82, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 13)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "RESIDUO"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(103, 42)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 20)
        Me.TextBox5.TabIndex = 5
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(220, 42)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 20)
        Me.TextBox6.TabIndex = 4
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton5.Location = New System.Drawing.Point(15, 42)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(80, 20)
        Me.RadioButton5.TabIndex = 3
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Mensile"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(243, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "USCITE"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(114, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "ENTRATE"
        '
        'VisuRimb
        '
        Me.VisuRimb.BackColor = System.Drawing.Color.Bisque
        Me.VisuRimb.Controls.Add(Me.TextBox17)
        Me.VisuRimb.Controls.Add(Me.Label21)
        Me.VisuRimb.Controls.Add(Me.RadioButton7)
        Me.VisuRimb.Controls.Add(Me.RadioButton6)
        Me.VisuRimb.Controls.Add(Me.ListBox2)
        Me.VisuRimb.Controls.Add(Me.Label25)
        Me.VisuRimb.Controls.Add(Me.Label24)
        Me.VisuRimb.Controls.Add(Me.Label23)
        Me.VisuRimb.Controls.Add(Me.Label22)
        Me.VisuRimb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisuRimb.Location = New System.Drawing.Point(251, 310)
        Me.VisuRimb.Name = "VisuRimb"
        Me.VisuRimb.Size = New System.Drawing.Size(722, 268)
        Me.VisuRimb.TabIndex = 94
        Me.VisuRimb.TabStop = False
        Me.VisuRimb.Text = "Visualizza Rimborsi"
        Me.VisuRimb.Visible = False
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(663, 238)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(100, 22)
        Me.TextBox17.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(458, 239)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(183, 16)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "TOTALE RIMBORSATO €"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton7.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton7.Location = New System.Drawing.Point(168, 238)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(107, 20)
        Me.RadioButton7.TabIndex = 13
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Tutto l'anno"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton6.ForeColor = System.Drawing.Color.Red
        Me.RadioButton6.Location = New System.Drawing.Point(27, 236)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(127, 20)
        Me.RadioButton6.TabIndex = 12
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Mese Corrente"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 18
        Me.ListBox2.Location = New System.Drawing.Point(13, 52)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(700, 184)
        Me.ListBox2.TabIndex = 11
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(474, 25)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 16)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Socio"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(322, 26)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 16)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Periodo"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(148, 25)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 16)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "Importo"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(24, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 16)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Data"
        '
        'Spettanze
        '
        Me.Spettanze.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spettanze.Controls.Add(Me.CheckBox1)
        Me.Spettanze.Controls.Add(Me.DateDecurt)
        Me.Spettanze.Controls.Add(Me.ComboBox1)
        Me.Spettanze.Controls.Add(Me.TextBox16)
        Me.Spettanze.Controls.Add(Me.Label28)
        Me.Spettanze.Controls.Add(Me.TextBox13)
        Me.Spettanze.Controls.Add(Me.Label15)
        Me.Spettanze.Controls.Add(Me.Button6)
        Me.Spettanze.Controls.Add(Me.TextBox12)
        Me.Spettanze.Controls.Add(Me.Label14)
        Me.Spettanze.Controls.Add(Me.Label13)
        Me.Spettanze.Controls.Add(Me.Label17)
        Me.Spettanze.Controls.Add(Me.TextBox11)
        Me.Spettanze.Controls.Add(Me.TextBox14)
        Me.Spettanze.Controls.Add(Me.Label19)
        Me.Spettanze.Controls.Add(Me.TextBox15)
        Me.Spettanze.Controls.Add(Me.Label18)
        Me.Spettanze.Controls.Add(Me.ShapeContainer1)
        Me.Spettanze.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Spettanze.Location = New System.Drawing.Point(251, 447)
        Me.Spettanze.Name = "Spettanze"
        Me.Spettanze.Size = New System.Drawing.Size(722, 135)
        Me.Spettanze.TabIndex = 95
        Me.Spettanze.TabStop = False
        Me.Spettanze.Text = "Spettanze"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(487, 9)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(121, 17)
        Me.CheckBox1.TabIndex = 11
        Me.CheckBox1.Text = "Periodi da decurtare"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'DateDecurt
        '
        Me.DateDecurt.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DateDecurt.Controls.Add(Me.DateTimePicker1)
        Me.DateDecurt.Controls.Add(Me.TextBox31)
        Me.DateDecurt.Controls.Add(Me.ListBox1)
        Me.DateDecurt.Location = New System.Drawing.Point(476, 33)
        Me.DateDecurt.Name = "DateDecurt"
        Me.DateDecurt.Size = New System.Drawing.Size(355, 75)
        Me.DateDecurt.TabIndex = 110
        Me.DateDecurt.TabStop = False
        Me.DateDecurt.Text = "Scegli le date da decurtare"
        Me.DateDecurt.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(323, 20)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(20, 22)
        Me.DateTimePicker1.TabIndex = 115
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(223, 20)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(100, 22)
        Me.TextBox31.TabIndex = 114
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(7, 20)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(213, 52)
        Me.ListBox1.TabIndex = 112
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.ItemHeight = 16
        Me.ComboBox1.Location = New System.Drawing.Point(6, 34)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(187, 24)
        Me.ComboBox1.TabIndex = 109
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(6, 34)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(185, 22)
        Me.TextBox16.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(128, 71)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(144, 62)
        Me.Label28.TabIndex = 19
        Me.Label28.Text = "Devi Inserire la" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Percentuale per il" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "servizio"
        Me.Label28.Visible = False
        '
        'TextBox13
        '
        Me.TextBox13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox13.Location = New System.Drawing.Point(366, 107)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(100, 22)
        Me.TextBox13.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(282, 109)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 16)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Contributo"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Red
        Me.Button6.Location = New System.Drawing.Point(433, 77)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(33, 23)
        Me.Button6.TabIndex = 16
        Me.Button6.UseVisualStyleBackColor = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(393, 78)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(35, 22)
        Me.TextBox12.TabIndex = 15
        Me.TextBox12.Text = "30"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(363, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 20)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "%"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(297, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 16)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Incasso"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(270, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 16)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Non Dovuto"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(365, 53)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(100, 22)
        Me.TextBox11.TabIndex = 10
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(365, 28)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(100, 22)
        Me.TextBox14.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(385, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 16)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Importi"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(199, 34)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(63, 22)
        Me.TextBox15.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(18, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 16)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "SOCIO"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 18)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(716, 114)
        Me.ShapeContainer1.TabIndex = 8
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 365
        Me.LineShape1.X2 = 454
        Me.LineShape1.Y1 = 5
        Me.LineShape1.Y2 = 5
        '
        'SituFatt
        '
        Me.SituFatt.BackColor = System.Drawing.Color.PeachPuff
        Me.SituFatt.Controls.Add(Me.ListBox3)
        Me.SituFatt.Controls.Add(Me.TextBox23)
        Me.SituFatt.Controls.Add(Me.Label30)
        Me.SituFatt.Controls.Add(Me.TextBox22)
        Me.SituFatt.Controls.Add(Me.Label29)
        Me.SituFatt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SituFatt.Location = New System.Drawing.Point(251, 446)
        Me.SituFatt.Name = "SituFatt"
        Me.SituFatt.Size = New System.Drawing.Size(722, 136)
        Me.SituFatt.TabIndex = 96
        Me.SituFatt.TabStop = False
        Me.SituFatt.Text = "Situazione Fatture da pagare"
        '
        'ListBox3
        '
        Me.ListBox3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 16
        Me.ListBox3.Location = New System.Drawing.Point(12, 18)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(700, 84)
        Me.ListBox3.TabIndex = 0
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(335, 106)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(100, 22)
        Me.TextBox23.TabIndex = 101
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(237, 109)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(92, 16)
        Me.Label30.TabIndex = 100
        Me.Label30.Text = "Totale Anno"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(115, 106)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(100, 22)
        Me.TextBox22.TabIndex = 99
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(19, 109)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 16)
        Me.Label29.TabIndex = 98
        Me.Label29.Text = "Totale Mese"
        '
        'Logo2
        '
        Me.Logo2.Location = New System.Drawing.Point(845, -1)
        Me.Logo2.Name = "Logo2"
        Me.Logo2.Size = New System.Drawing.Size(138, 131)
        Me.Logo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo2.TabIndex = 86
        Me.Logo2.TabStop = False
        '
        'Logo1
        '
        Me.Logo1.Location = New System.Drawing.Point(0, -1)
        Me.Logo1.Name = "Logo1"
        Me.Logo1.Size = New System.Drawing.Size(138, 131)
        Me.Logo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo1.TabIndex = 85
        Me.Logo1.TabStop = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label20.Location = New System.Drawing.Point(286, 613)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 23)
        Me.Label20.TabIndex = 101
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label11.Location = New System.Drawing.Point(63, 613)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(217, 23)
        Me.Label11.TabIndex = 102
        '
        'VediElenco
        '
        Me.VediElenco.BackColor = System.Drawing.Color.White
        Me.VediElenco.Image = CType(resources.GetObject("VediElenco.Image"), System.Drawing.Image)
        Me.VediElenco.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VediElenco.Location = New System.Drawing.Point(655, 590)
        Me.VediElenco.Name = "VediElenco"
        Me.VediElenco.Size = New System.Drawing.Size(50, 55)
        Me.VediElenco.TabIndex = 103
        Me.VediElenco.Text = "Vedi"
        Me.VediElenco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.VediElenco.UseVisualStyleBackColor = False
        '
        'SalvaRim
        '
        Me.SalvaRim.BackColor = System.Drawing.Color.White
        Me.SalvaRim.Image = CType(resources.GetObject("SalvaRim.Image"), System.Drawing.Image)
        Me.SalvaRim.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SalvaRim.Location = New System.Drawing.Point(718, 590)
        Me.SalvaRim.Name = "SalvaRim"
        Me.SalvaRim.Size = New System.Drawing.Size(50, 55)
        Me.SalvaRim.TabIndex = 104
        Me.SalvaRim.Text = "Salva"
        Me.SalvaRim.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalvaRim.UseVisualStyleBackColor = False
        '
        'Stampa
        '
        Me.Stampa.BackColor = System.Drawing.Color.White
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Stampa.Location = New System.Drawing.Point(787, 590)
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(50, 55)
        Me.Stampa.TabIndex = 105
        Me.Stampa.Text = "Stamp"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.UseVisualStyleBackColor = False
        '
        'USCITA
        '
        Me.USCITA.BackColor = System.Drawing.Color.White
        Me.USCITA.Image = CType(resources.GetObject("USCITA.Image"), System.Drawing.Image)
        Me.USCITA.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.USCITA.Location = New System.Drawing.Point(850, 590)
        Me.USCITA.Name = "USCITA"
        Me.USCITA.Size = New System.Drawing.Size(50, 55)
        Me.USCITA.TabIndex = 106
        Me.USCITA.Text = "Esci"
        Me.USCITA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.USCITA.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.Location = New System.Drawing.Point(655, 590)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 55)
        Me.Button5.TabIndex = 107
        Me.Button5.Text = "Annull"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(310, 588)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 108
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(77, 600)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 109
        '
        'Frame22
        '
        Me.Frame22.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Frame22.Controls.Add(Me.TextBox2)
        Me.Frame22.Controls.Add(Me.Command1)
        Me.Frame22.Controls.Add(Me.Command2)
        Me.Frame22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame22.Location = New System.Drawing.Point(18, 18)
        Me.Frame22.Name = "Frame22"
        Me.Frame22.Size = New System.Drawing.Size(141, 49)
        Me.Frame22.TabIndex = 110
        Me.Frame22.TabStop = False
        Me.Frame22.Text = "Anno"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(32, 17)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(79, 22)
        Me.TextBox2.TabIndex = 108
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.Yellow
        Me.Command1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Command1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Command1.Location = New System.Drawing.Point(113, 17)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(23, 23)
        Me.Command1.TabIndex = 109
        Me.Command1.Text = "+"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.Color.Yellow
        Me.Command2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Command2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.Location = New System.Drawing.Point(6, 17)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(23, 23)
        Me.Command2.TabIndex = 107
        Me.Command2.Text = "-"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Frame3.Controls.Add(Me.TextBox4)
        Me.Frame3.Controls.Add(Me.Command4)
        Me.Frame3.Controls.Add(Me.Command3)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.Location = New System.Drawing.Point(190, 18)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(141, 49)
        Me.Frame3.TabIndex = 111
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Mese"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(32, 17)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(79, 22)
        Me.TextBox4.TabIndex = 108
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.Color.Yellow
        Me.Command4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Command4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Command4.Location = New System.Drawing.Point(113, 17)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(23, 23)
        Me.Command4.TabIndex = 109
        Me.Command4.Text = "+"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.Color.Yellow
        Me.Command3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Command3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.Location = New System.Drawing.Point(6, 17)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(23, 23)
        Me.Command3.TabIndex = 107
        Me.Command3.Text = "-"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(52, 90)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(103, 20)
        Me.RadioButton3.TabIndex = 112
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Giornaliero"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(161, 89)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(87, 22)
        Me.TextBox30.TabIndex = 113
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(249, 89)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(20, 22)
        Me.DateTimePicker2.TabIndex = 114
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.Color.SkyBlue
        Me.Frame5.Controls.Add(Me.TextBox19)
        Me.Frame5.Controls.Add(Me.TextBox18)
        Me.Frame5.Controls.Add(Me.TextBox10)
        Me.Frame5.Controls.Add(Me.TextBox9)
        Me.Frame5.Controls.Add(Me.TextBox8)
        Me.Frame5.Controls.Add(Me.TextBox7)
        Me.Frame5.Controls.Add(Me.RadioButton2)
        Me.Frame5.Controls.Add(Me.Label12)
        Me.Frame5.Controls.Add(Me.Label16)
        Me.Frame5.Controls.Add(Me.RadioButton1)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.Location = New System.Drawing.Point(340, 14)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(368, 111)
        Me.Frame5.TabIndex = 115
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Quindicine"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(278, 69)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(80, 22)
        Me.TextBox19.TabIndex = 105
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(278, 32)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(80, 22)
        Me.TextBox18.TabIndex = 104
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(192, 70)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(80, 22)
        Me.TextBox10.TabIndex = 103
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(192, 33)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(80, 22)
        Me.TextBox9.TabIndex = 102
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(106, 70)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(80, 22)
        Me.TextBox8.TabIndex = 101
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(106, 33)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(80, 22)
        Me.TextBox7.TabIndex = 100
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(25, 70)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(81, 20)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Seconda"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(199, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(146, 19)
        Me.Label12.TabIndex = 97
        Me.Label12.Text = "USCITE"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(108, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 16)
        Me.Label16.TabIndex = 99
        Me.Label16.Text = "ENTRATE"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(24, 32)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(61, 20)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Prima"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Periodo
        '
        Me.Periodo.BackColor = System.Drawing.Color.PowderBlue
        Me.Periodo.Controls.Add(Me.Frame5)
        Me.Periodo.Controls.Add(Me.DateTimePicker2)
        Me.Periodo.Controls.Add(Me.TextBox30)
        Me.Periodo.Controls.Add(Me.RadioButton3)
        Me.Periodo.Controls.Add(Me.Frame3)
        Me.Periodo.Controls.Add(Me.Frame22)
        Me.Periodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Periodo.Location = New System.Drawing.Point(251, 310)
        Me.Periodo.Name = "Periodo"
        Me.Periodo.Size = New System.Drawing.Size(722, 136)
        Me.Periodo.TabIndex = 100
        Me.Periodo.TabStop = False
        Me.Periodo.Text = "PERIODO"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 132)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(282, 452)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 110
        Me.PictureBox1.TabStop = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(591, 590)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(50, 55)
        Me.Button7.TabIndex = 151
        Me.Button7.UseVisualStyleBackColor = False
        '
        'SITUBAR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(1184, 661)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Logo2)
        Me.Controls.Add(Me.Logo1)
        Me.Controls.Add(Me.SituFatt)
        Me.Controls.Add(Me.Spettanze)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.USCITA)
        Me.Controls.Add(Me.Stampa)
        Me.Controls.Add(Me.SalvaRim)
        Me.Controls.Add(Me.VediElenco)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Periodo)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Bianco)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.VisuRimb)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SITUBAR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SITUBAR"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.VisuRimb.ResumeLayout(False)
        Me.VisuRimb.PerformLayout()
        Me.Spettanze.ResumeLayout(False)
        Me.Spettanze.PerformLayout()
        Me.DateDecurt.ResumeLayout(False)
        Me.DateDecurt.PerformLayout()
        Me.SituFatt.ResumeLayout(False)
        Me.SituFatt.PerformLayout()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame22.ResumeLayout(False)
        Me.Frame22.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Periodo.ResumeLayout(False)
        Me.Periodo.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
