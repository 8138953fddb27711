<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frequenze
    Inherits System.Windows.Forms.Form
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Anagraf As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AttivitàSport As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Piu As System.Windows.Forms.Button
    Friend WithEvents Meno As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ListaIscritti As System.Windows.Forms.Button
    Friend WithEvents Uscita As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Logo2 As System.Windows.Forms.PictureBox
    Friend WithEvents Logo1 As System.Windows.Forms.PictureBox

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frequenze))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Anagraf = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ATTIVIT = New System.Windows.Forms.GroupBox()
        Me.SalvaAtt = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.AttivitàSport = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Piu = New System.Windows.Forms.Button()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Meno = New System.Windows.Forms.Button()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ContributoArr = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Modifica = New System.Windows.Forms.Button()
        Me.ListaIscritti = New System.Windows.Forms.Button()
        Me.SalvaCli = New System.Windows.Forms.Button()
        Me.Stampa = New System.Windows.Forms.Button()
        Me.Uscita = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Logo2 = New System.Windows.Forms.PictureBox()
        Me.Logo1 = New System.Windows.Forms.PictureBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Anagraf.SuspendLayout()
        Me.ATTIVIT.SuspendLayout()
        Me.AttivitàSport.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContributoArr.SuspendLayout()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 39.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(955, 54)
        Me.Label1.TabIndex = 106
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label76
        Me.Label76.BackColor = System.Drawing.Color.White
        Me.Label76.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(137, 96)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(716, 33)
        Me.Label76.TabIndex = 105
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label43
        Me.Label43.BackColor = System.Drawing.Color.White
        Me.Label43.Font = New System.Drawing.Font("Monotype Corsiva", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(137, 71)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(716, 26)
        Me.Label43.TabIndex = 104
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label42
        Me.Label42.BackColor = System.Drawing.Color.White
        Me.Label42.Font = New System.Drawing.Font("Cooper Black", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(137, 45)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(716, 27)
        Me.Label42.TabIndex = 103
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label41
        Me.Label41.BackColor = System.Drawing.Color.White
        Me.Label41.Font = New System.Drawing.Font("Cooper Black", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(137, 1)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(716, 45)
        Me.Label41.TabIndex = 102
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Anagraf
        Me.Anagraf.BackColor = System.Drawing.Color.Yellow
        Me.Anagraf.Controls.Add(Me.Label15)
        Me.Anagraf.Controls.Add(Me.TextBox14)
        Me.Anagraf.Controls.Add(Me.TextBox1)
        Me.Anagraf.Controls.Add(Me.ComboBox1)
        Me.Anagraf.Controls.Add(Me.Label14)
        Me.Anagraf.Controls.Add(Me.Label13)
        Me.Anagraf.Controls.Add(Me.Label8)
        Me.Anagraf.Controls.Add(Me.TextBox13)
        Me.Anagraf.Controls.Add(Me.Label3)
        Me.Anagraf.Controls.Add(Me.TextBox12)
        Me.Anagraf.Controls.Add(Me.Label2)
        Me.Anagraf.Controls.Add(Me.TextBox6)
        Me.Anagraf.Controls.Add(Me.TextBox7)
        Me.Anagraf.Controls.Add(Me.TextBox5)
        Me.Anagraf.Controls.Add(Me.Label7)
        Me.Anagraf.Controls.Add(Me.Label6)
        Me.Anagraf.Controls.Add(Me.Label5)
        Me.Anagraf.Controls.Add(Me.Label4)
        Me.Anagraf.Controls.Add(Me.TextBox4)
        Me.Anagraf.Controls.Add(Me.TextBox3)
        Me.Anagraf.Controls.Add(Me.TextBox2)
        Me.Anagraf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anagraf.Location = New System.Drawing.Point(14, 190)
        Me.Anagraf.Name = "Anagraf"
        Me.Anagraf.Size = New System.Drawing.Size(956, 153)
        Me.Anagraf.TabIndex = 107
        Me.Anagraf.TabStop = False
        Me.Anagraf.Text = "ANAGRAFICA SOCIO"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(145, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(117, 16)
        Me.Label15.TabIndex = 108
        Me.Label15.Text = "Tessera Affiliaz. n°"
        'TextBox14
        Me.TextBox14.Location = New System.Drawing.Point(144, 105)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(128, 22)
        Me.TextBox14.TabIndex = 108
        'TextBox1
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(11, 40)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(285, 22)
        Me.TextBox1.TabIndex = 0
        'ComboBox1
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(12, 39)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(284, 24)
        Me.ComboBox1.TabIndex = 100
        Me.ComboBox1.Visible = False
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(418, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 16)
        Me.Label14.TabIndex = 97
        Me.Label14.Text = "Età"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(726, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 16)
        Me.Label13.TabIndex = 97
        Me.Label13.Text = "Telefono"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "Num Registro Soci"
        'TextBox13
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(421, 105)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(52, 22)
        Me.TextBox13.TabIndex = 98
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(486, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 16)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Codice Fiscale"
        'TextBox12
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(716, 105)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(225, 22)
        Me.TextBox12.TabIndex = 97
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(292, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Data di Nascita"
        'TextBox6
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(479, 105)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(231, 22)
        Me.TextBox6.TabIndex = 96
        'TextBox7
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(32, 105)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(72, 22)
        Me.TextBox7.TabIndex = 96
        'TextBox5
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(295, 107)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(115, 22)
        Me.TextBox5.TabIndex = 95
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(713, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 16)
        Me.Label7.TabIndex = 95
        Me.Label7.Text = "CITTA'"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(600, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 16)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "C.A.P."
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(344, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "RESIDENZA :   Via"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "NOMINATIVO"
        'TextBox4
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(696, 41)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(206, 22)
        Me.TextBox4.TabIndex = 3
        'TextBox3
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(603, 41)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(68, 22)
        Me.TextBox3.TabIndex = 2
        'TextBox2
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(339, 41)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(231, 22)
        Me.TextBox2.TabIndex = 1
        'ListBox2
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(26, 255)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(283, 134)
        Me.ListBox2.TabIndex = 99
        Me.ListBox2.Visible = False
        'ATTIVIT
        Me.ATTIVIT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ATTIVIT.Controls.Add(Me.SalvaAtt)
        Me.ATTIVIT.Controls.Add(Me.Button4)
        Me.ATTIVIT.Controls.Add(Me.TextBox22)
        Me.ATTIVIT.Controls.Add(Me.Label29)
        Me.ATTIVIT.Controls.Add(Me.CheckBox11)
        Me.ATTIVIT.Controls.Add(Me.CheckBox3)
        Me.ATTIVIT.Controls.Add(Me.CheckBox7)
        Me.ATTIVIT.Controls.Add(Me.CheckBox4)
        Me.ATTIVIT.Controls.Add(Me.CheckBox9)
        Me.ATTIVIT.Controls.Add(Me.CheckBox2)
        Me.ATTIVIT.Controls.Add(Me.CheckBox6)
        Me.ATTIVIT.Controls.Add(Me.CheckBox8)
        Me.ATTIVIT.Controls.Add(Me.CheckBox5)
        Me.ATTIVIT.Controls.Add(Me.CheckBox10)
        Me.ATTIVIT.Controls.Add(Me.Label28)
        Me.ATTIVIT.Controls.Add(Me.ShapeContainer1)
        Me.ATTIVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATTIVIT.Location = New System.Drawing.Point(729, 193)
        Me.ATTIVIT.Name = "ATTIVIT"
        Me.ATTIVIT.Size = New System.Drawing.Size(239, 251)
        Me.ATTIVIT.TabIndex = 126
        Me.ATTIVIT.TabStop = False
        Me.ATTIVIT.Text = "SCELTA ATTIVITA"
        Me.ATTIVIT.Visible = False
        'SalvaAtt
        Me.SalvaAtt.BackColor = System.Drawing.Color.Yellow
        Me.SalvaAtt.Location = New System.Drawing.Point(115, 213)
        Me.SalvaAtt.Name = "SalvaAtt"
        Me.SalvaAtt.Size = New System.Drawing.Size(88, 25)
        Me.SalvaAtt.TabIndex = 140
        Me.SalvaAtt.Text = "SALVA"
        Me.SalvaAtt.UseVisualStyleBackColor = False
        'Button4
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button4.Location = New System.Drawing.Point(13, 214)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 25)
        Me.Button4.TabIndex = 139
        Me.Button4.Text = "ANNULLA"
        Me.Button4.UseVisualStyleBackColor = False
        'TextBox22
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(151, 183)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(72, 22)
        Me.TextBox22.TabIndex = 127
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(6, 186)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(139, 16)
        Me.Label29.TabIndex = 138
        Me.Label29.Text = "Contributo Centro €"
        'CheckBox11
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(175, 152)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 136
        Me.CheckBox11.UseVisualStyleBackColor = True
        'CheckBox3
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(40, 126)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(123, 20)
        Me.CheckBox3.TabIndex = 130
        Me.CheckBox3.Text = "BALLO COPP."
        Me.CheckBox3.UseVisualStyleBackColor = True
        'CheckBox7
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(175, 129)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 135
        Me.CheckBox7.UseVisualStyleBackColor = True
        'CheckBox4
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(40, 55)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox4.TabIndex = 127
        Me.CheckBox4.Text = "PISCINA"
        Me.CheckBox4.UseVisualStyleBackColor = True
        'CheckBox9
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(175, 105)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 134
        Me.CheckBox9.UseVisualStyleBackColor = True
        'CheckBox2
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(40, 79)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(106, 20)
        Me.CheckBox2.TabIndex = 128
        Me.CheckBox2.Text = "PALESTRA"
        Me.CheckBox2.UseVisualStyleBackColor = True
        'CheckBox6
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(175, 82)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 133
        Me.CheckBox6.UseVisualStyleBackColor = True
        'CheckBox8
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(40, 102)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(118, 20)
        Me.CheckBox8.TabIndex = 129
        Me.CheckBox8.Text = "GINNASTICA"
        Me.CheckBox8.UseVisualStyleBackColor = True
        'CheckBox5
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(175, 58)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 132
        Me.CheckBox5.UseVisualStyleBackColor = True
        'CheckBox10
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(40, 149)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(118, 20)
        Me.CheckBox10.TabIndex = 131
        Me.CheckBox10.Text = "BALLI GRUP."
        Me.CheckBox10.UseVisualStyleBackColor = True
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(34, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(156, 16)
        Me.Label28.TabIndex = 137
        Me.Label28.Text = "Attività  ---  Contributo"
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 18)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(233, 230)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        'RectangleShape1
        Me.RectangleShape1.BorderColor = System.Drawing.Color.Red
        Me.RectangleShape1.Location = New System.Drawing.Point(28, 31)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(168, 128)
        'AttivitàSport
        Me.AttivitàSport.BackColor = System.Drawing.Color.Cyan
        Me.AttivitàSport.Controls.Add(Me.Label39)
        Me.AttivitàSport.Controls.Add(Me.TextBox25)
        Me.AttivitàSport.Controls.Add(Me.CheckBox13)
        Me.AttivitàSport.Controls.Add(Me.Label36)
        Me.AttivitàSport.Controls.Add(Me.DateTimePicker1)
        Me.AttivitàSport.Controls.Add(Me.Label19)
        Me.AttivitàSport.Controls.Add(Me.Label17)
        Me.AttivitàSport.Controls.Add(Me.TextBox18)
        Me.AttivitàSport.Controls.Add(Me.TextBox17)
        Me.AttivitàSport.Controls.Add(Me.TextBox16)
        Me.AttivitàSport.Controls.Add(Me.TextBox15)
        Me.AttivitàSport.Controls.Add(Me.Panel1)
        Me.AttivitàSport.Controls.Add(Me.Label9)
        Me.AttivitàSport.Controls.Add(Me.ComboBox2)
        Me.AttivitàSport.Controls.Add(Me.Label12)
        Me.AttivitàSport.Controls.Add(Me.Piu)
        Me.AttivitàSport.Controls.Add(Me.TextBox8)
        Me.AttivitàSport.Controls.Add(Me.Meno)
        Me.AttivitàSport.Controls.Add(Me.TextBox11)
        Me.AttivitàSport.Controls.Add(Me.Label10)
        Me.AttivitàSport.Controls.Add(Me.TextBox21)
        Me.AttivitàSport.Controls.Add(Me.Label18)
        Me.AttivitàSport.Controls.Add(Me.TextBox19)
        Me.AttivitàSport.Controls.Add(Me.Label16)
        Me.AttivitàSport.Controls.Add(Me.TextBox26)
        Me.AttivitàSport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivitàSport.Location = New System.Drawing.Point(17, 349)
        Me.AttivitàSport.Name = "AttivitàSport"
        Me.AttivitàSport.Size = New System.Drawing.Size(955, 198)
        Me.AttivitàSport.TabIndex = 108
        Me.AttivitàSport.TabStop = False
        Me.AttivitàSport.Text = "ATTIVITA'"
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(3, 162)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 16)
        Me.Label39.TabIndex = 134
        Me.Label39.Text = "Cod. Cassa"
        'TextBox25
        Me.TextBox25.Location = New System.Drawing.Point(94, 160)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(79, 22)
        Me.TextBox25.TabIndex = 133
        'CheckBox13
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(9, 134)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(145, 20)
        Me.CheckBox13.TabIndex = 132
        Me.CheckBox13.Text = "Stampa Ricevuta"
        Me.CheckBox13.UseVisualStyleBackColor = True
        'Label36
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(108, 4)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(636, 24)
        Me.Label36.TabIndex = 131
        Me.Label36.Visible = False
        'DateTimePicker1
        Me.DateTimePicker1.Location = New System.Drawing.Point(178, 36)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(20, 22)
        Me.DateTimePicker1.TabIndex = 130
        'Label19
        Me.Label19.Location = New System.Drawing.Point(364, 61)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(217, 20)
        Me.Label19.TabIndex = 129
        'Label17
        Me.Label17.Location = New System.Drawing.Point(610, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(321, 20)
        Me.Label17.TabIndex = 128
        'TextBox18
        Me.TextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(626, 160)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(285, 22)
        Me.TextBox18.TabIndex = 114
        'TextBox17
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(548, 160)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(72, 22)
        Me.TextBox17.TabIndex = 113
        'TextBox16
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(257, 160)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(285, 22)
        Me.TextBox16.TabIndex = 112
        'TextBox15
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(179, 160)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(72, 22)
        Me.TextBox15.TabIndex = 111
        'Panel1
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.TextBox27)
        Me.Panel1.Controls.Add(Me.TextBox23)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.RadioButton5)
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton4)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Controls.Add(Me.ShapeContainer2)
        Me.Panel1.Location = New System.Drawing.Point(281, 84)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(650, 70)
        Me.Panel1.TabIndex = 110
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(343, 34)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(21, 16)
        Me.Label40.TabIndex = 135
        Me.Label40.Text = "%"
        'TextBox27
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(293, 33)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(40, 21)
        Me.TextBox27.TabIndex = 134
        'TextBox23
        Me.TextBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(182, 32)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(88, 22)
        Me.TextBox23.TabIndex = 133
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(22, 35)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(154, 16)
        Me.Label38.TabIndex = 133
        Me.Label38.Text = "Costo Attivita €/mese"
        'RadioButton5
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(512, 12)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(117, 20)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "BALLI GRUP."
        Me.RadioButton5.UseVisualStyleBackColor = True
        'RadioButton3
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(368, 12)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(132, 20)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "BALLO COPPIA"
        Me.RadioButton3.UseVisualStyleBackColor = True
        'RadioButton4
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(232, 12)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(117, 20)
        Me.RadioButton4.TabIndex = 2
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "GINNASTICA"
        Me.RadioButton4.UseVisualStyleBackColor = True
        'RadioButton2
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(119, 12)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(105, 20)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "PALESTRA"
        Me.RadioButton2.UseVisualStyleBackColor = True
        'RadioButton1
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(25, 12)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(85, 20)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "PISCINA"
        Me.RadioButton1.UseVisualStyleBackColor = True
        'ShapeContainer2
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape3})
        Me.ShapeContainer2.Size = New System.Drawing.Size(646, 66)
        Me.ShapeContainer2.TabIndex = 5
        Me.ShapeContainer2.TabStop = False
        'RectangleShape3
        Me.RectangleShape3.BorderColor = System.Drawing.Color.Red
        Me.RectangleShape3.BorderWidth = 3
        Me.RectangleShape3.Location = New System.Drawing.Point(3, 3)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(636, 58)
        Me.RectangleShape3.Visible = False
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(173, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 16)
        Me.Label9.TabIndex = 109
        Me.Label9.Text = "MESE"
        'ComboBox2
        Me.ComboBox2.AutoCompleteCustomSource.AddRange(New String() {"OTTOBRE", "NOVEMBRE", "DICEMBRE", "GENNAIO", "FEBBRAIO", "MARZO", "APRILE", "MAGGIO", "GIUGNO"})
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"OTTOBRE", "NOVEMBRE", "DICEMBRE", "GENNAIO", "FEBBRAIO", "MARZO", "APRILE", "MAGGIO", "GIUGNO"})
        Me.ComboBox2.Location = New System.Drawing.Point(149, 94)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox2.TabIndex = 108
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(48, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 16)
        Me.Label12.TabIndex = 107
        Me.Label12.Text = "ANNO"
        'Piu
        Me.Piu.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Piu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Piu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Piu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Piu.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Piu.Location = New System.Drawing.Point(120, 94)
        Me.Piu.Name = "Piu"
        Me.Piu.Size = New System.Drawing.Size(23, 23)
        Me.Piu.TabIndex = 106
        Me.Piu.Text = "+"
        Me.Piu.UseVisualStyleBackColor = False
        'TextBox8
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(39, 94)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(79, 22)
        Me.TextBox8.TabIndex = 105
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Meno
        Me.Meno.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Meno.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Meno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Meno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Meno.Location = New System.Drawing.Point(10, 94)
        Me.Meno.Name = "Meno"
        Me.Meno.Size = New System.Drawing.Size(23, 23)
        Me.Meno.TabIndex = 104
        Me.Meno.Text = "-"
        Me.Meno.UseVisualStyleBackColor = False
        'TextBox11
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(696, 36)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(115, 22)
        Me.TextBox11.TabIndex = 103
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(613, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 16)
        Me.Label10.TabIndex = 102
        Me.Label10.Text = "IMPORTO"
        'TextBox21
        Me.TextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(438, 36)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(115, 22)
        Me.TextBox21.TabIndex = 101
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(250, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(182, 16)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "Contributo Centro €/mese"
        'TextBox19
        Me.TextBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox19.Location = New System.Drawing.Point(94, 36)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(83, 22)
        Me.TextBox19.TabIndex = 99
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 16)
        Me.Label16.TabIndex = 98
        Me.Label16.Text = "Data Mov."
        'TextBox26
        Me.TextBox26.Location = New System.Drawing.Point(149, 95)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(120, 22)
        Me.TextBox26.TabIndex = 135
        Me.TextBox26.Visible = False
        'TextBox9
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(75, 573)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(72, 22)
        Me.TextBox9.TabIndex = 112
        Me.TextBox9.Visible = False
        'TextBox10
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(92, 573)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(72, 22)
        Me.TextBox10.TabIndex = 113
        Me.TextBox10.Visible = False
        'TextBox20
        Me.TextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(141, 573)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(72, 22)
        Me.TextBox20.TabIndex = 114
        Me.TextBox20.Visible = False
        'ListBox1
        Me.ListBox1.BackColor = System.Drawing.Color.White
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(17, 556)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(503, 68)
        Me.ListBox1.TabIndex = 115
        'Button5
        Me.Button5.BackColor = System.Drawing.Color.Cyan
        Me.Button5.Location = New System.Drawing.Point(710, 556)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(95, 23)
        Me.Button5.TabIndex = 123
        Me.Button5.Text = "Modifica Attività"
        Me.Button5.UseVisualStyleBackColor = False
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.Cyan
        Me.Button2.Location = New System.Drawing.Point(840, 556)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(94, 23)
        Me.Button2.TabIndex = 124
        Me.Button2.Text = "Aggiungi Attività"
        Me.Button2.UseVisualStyleBackColor = False
        'Button6
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button6.Location = New System.Drawing.Point(536, 556)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(168, 23)
        Me.Button6.TabIndex = 125
        Me.Button6.Text = "Inserisci Importo Contrib Arretrati"
        Me.Button6.UseVisualStyleBackColor = False
        'ContributoArr
        Me.ContributoArr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ContributoArr.Controls.Add(Me.Label30)
        Me.ContributoArr.Controls.Add(Me.Label27)
        Me.ContributoArr.Controls.Add(Me.Label21)
        Me.ContributoArr.Controls.Add(Me.Label26)
        Me.ContributoArr.Controls.Add(Me.Label24)
        Me.ContributoArr.Controls.Add(Me.Label23)
        Me.ContributoArr.Controls.Add(Me.Label25)
        Me.ContributoArr.Controls.Add(Me.Label20)
        Me.ContributoArr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContributoArr.Location = New System.Drawing.Point(17, 553)
        Me.ContributoArr.Name = "ContributoArr"
        Me.ContributoArr.Size = New System.Drawing.Size(512, 103)
        Me.ContributoArr.TabIndex = 127
        Me.ContributoArr.TabStop = False
        Me.ContributoArr.Text = "Contributo a Rimborso"
        Me.ContributoArr.Visible = False
        'Label30
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(413, 73)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(45, 15)
        Me.Label30.TabIndex = 135
        Me.Label30.Text = "0.00"
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(272, 73)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(135, 13)
        Me.Label27.TabIndex = 134
        Me.Label27.Text = "Residuo a Rimborso  €"
        'Label21
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(182, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 15)
        Me.Label21.TabIndex = 133
        Me.Label21.Text = "0.00"
        'Label26
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(182, 49)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 15)
        Me.Label26.TabIndex = 132
        Me.Label26.Text = "0.00"
        'Label24
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(182, 71)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 15)
        Me.Label24.TabIndex = 131
        Me.Label24.Text = "0.00"
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(6, 71)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(170, 13)
        Me.Label23.TabIndex = 130
        Me.Label23.Text = "Quota residua da pagare    €"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(7, 49)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(169, 13)
        Me.Label25.TabIndex = 129
        Me.Label25.Text = "Quota Mensile per Attività  €"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(7, 27)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(169, 13)
        Me.Label20.TabIndex = 128
        Me.Label20.Text = "Importo da Rimborsare       €"
        'Label11
        Me.Label11.Location = New System.Drawing.Point(18, 659)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 23)
        Me.Label11.TabIndex = 128
        'CheckBox1
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(816, 624)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 129
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        'Label22
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(14, 708)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 130
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(32, 618)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(572, 25)
        Me.Label31.TabIndex = 133
        Me.Label31.Text = "ATTENDI ..  CONTROLLO PRESENSE E PAGAMENTI"
        Me.Label31.Visible = False
        'Modifica
        Me.Modifica.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Modifica.Image = CType(resources.GetObject("Modifica.Image"), System.Drawing.Image)
        Me.Modifica.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Modifica.Location = New System.Drawing.Point(812, 594)
        Me.Modifica.Name = "Modifica"
        Me.Modifica.Size = New System.Drawing.Size(50, 55)
        Me.Modifica.TabIndex = 122
        Me.Modifica.Text = "Modific"
        Me.Modifica.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Modifica.UseVisualStyleBackColor = False
        Me.Modifica.Visible = False
        'ListaIscritti
        Me.ListaIscritti.BackColor = System.Drawing.Color.White
        Me.ListaIscritti.Image = CType(resources.GetObject("ListaIscritti.Image"), System.Drawing.Image)
        Me.ListaIscritti.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ListaIscritti.Location = New System.Drawing.Point(617, 594)
        Me.ListaIscritti.Name = "ListaIscritti"
        Me.ListaIscritti.Size = New System.Drawing.Size(50, 55)
        Me.ListaIscritti.TabIndex = 117
        Me.ListaIscritti.Text = "Lista"
        Me.ListaIscritti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ListaIscritti.UseVisualStyleBackColor = False
        'SalvaCli
        Me.SalvaCli.BackColor = System.Drawing.Color.White
        Me.SalvaCli.Image = CType(resources.GetObject("SalvaCli.Image"), System.Drawing.Image)
        Me.SalvaCli.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SalvaCli.Location = New System.Drawing.Point(812, 594)
        Me.SalvaCli.Name = "SalvaCli"
        Me.SalvaCli.Size = New System.Drawing.Size(50, 55)
        Me.SalvaCli.TabIndex = 121
        Me.SalvaCli.Text = "Salva"
        Me.SalvaCli.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalvaCli.UseVisualStyleBackColor = False
        'Stampa
        Me.Stampa.BackColor = System.Drawing.Color.White
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Stampa.Location = New System.Drawing.Point(617, 594)
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(50, 55)
        Me.Stampa.TabIndex = 120
        Me.Stampa.Text = "Stamp"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.UseVisualStyleBackColor = False
        Me.Stampa.Visible = False
        'Uscita
        Me.Uscita.BackColor = System.Drawing.Color.White
        Me.Uscita.Image = CType(resources.GetObject("Uscita.Image"), System.Drawing.Image)
        Me.Uscita.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Uscita.Location = New System.Drawing.Point(875, 594)
        Me.Uscita.Name = "Uscita"
        Me.Uscita.Size = New System.Drawing.Size(50, 55)
        Me.Uscita.TabIndex = 119
        Me.Uscita.Text = "Esci"
        Me.Uscita.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Uscita.UseVisualStyleBackColor = False
        'Button3
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(677, 594)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(50, 55)
        Me.Button3.TabIndex = 118
        Me.Button3.Text = "Vedi"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = False
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(743, 594)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 55)
        Me.Button1.TabIndex = 116
        Me.Button1.Text = "Cambia"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        'Logo2
        Me.Logo2.Location = New System.Drawing.Point(846, 0)
        Me.Logo2.Name = "Logo2"
        Me.Logo2.Size = New System.Drawing.Size(138, 129)
        Me.Logo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo2.TabIndex = 101
        Me.Logo2.TabStop = False
        'Logo1
        Me.Logo1.Location = New System.Drawing.Point(1, 0)
        Me.Logo1.Name = "Logo1"
        Me.Logo1.Size = New System.Drawing.Size(138, 129)
        Me.Logo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo1.TabIndex = 100
        Me.Logo1.TabStop = False
        'CheckBox12
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.ForeColor = System.Drawing.Color.Red
        Me.CheckBox12.Location = New System.Drawing.Point(21, 626)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(408, 20)
        Me.CheckBox12.TabIndex = 134
        Me.CheckBox12.Text = "PER RIMBORSARE LA QUOTA PAGATA  CLICCA QUI..."
        Me.CheckBox12.UseVisualStyleBackColor = True
        Me.CheckBox12.Visible = False
        'Label32
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(21, 737)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(45, 13)
        Me.Label32.TabIndex = 135
        'Label33
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Location = New System.Drawing.Point(76, 739)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(45, 13)
        Me.Label33.TabIndex = 136
        'Label34
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Location = New System.Drawing.Point(132, 745)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 23)
        Me.Label34.TabIndex = 137
        'Label35
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(195, 745)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(37, 23)
        Me.Label35.TabIndex = 138
        'Timer1
        Me.Timer1.Interval = 500
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(18, 870)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(0, 13)
        Me.Label37.TabIndex = 139
        'TextBox24
        Me.TextBox24.Location = New System.Drawing.Point(295, 728)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(100, 20)
        Me.TextBox24.TabIndex = 140
        'Frequenze
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 749)
        Me.ControlBox = False
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.Logo2)
        Me.Controls.Add(Me.Logo1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ContributoArr)
        Me.Controls.Add(Me.ATTIVIT)
        Me.Controls.Add(Me.Anagraf)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Modifica)
        Me.Controls.Add(Me.ListaIscritti)
        Me.Controls.Add(Me.SalvaCli)
        Me.Controls.Add(Me.Stampa)
        Me.Controls.Add(Me.Uscita)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.AttivitàSport)
        Me.Controls.Add(Me.CheckBox1)
        Me.Enabled = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frequenze"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FREGUENZE"
        Me.Anagraf.ResumeLayout(False)
        Me.Anagraf.PerformLayout()
        Me.ATTIVIT.ResumeLayout(False)
        Me.ATTIVIT.PerformLayout()
        Me.AttivitàSport.ResumeLayout(False)
        Me.AttivitàSport.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContributoArr.ResumeLayout(False)
        Me.ContributoArr.PerformLayout()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
