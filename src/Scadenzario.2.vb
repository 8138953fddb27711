Partial Public Class Scadenzario
    Inherits System.Windows.Forms.Form

    'NOTA BENE: L'istruzione che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scadenzario))
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ModiFR = New System.Windows.Forms.Button()
        Me.RifAnno = New System.Windows.Forms.GroupBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ModiGM = New System.Windows.Forms.Button()
        Me.ModiDS = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.FattInsol = New System.Windows.Forms.GroupBox()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.DatiPag = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.salva = New System.Windows.Forms.Label()
        Me.cancella = New System.Windows.Forms.Label()
        Me.LabPag = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Modifica = New System.Windows.Forms.PictureBox()
        Me.Cestino = New System.Windows.Forms.PictureBox()
        Me.SalvaPag = New System.Windows.Forms.PictureBox()
        Me.StopPag = New System.Windows.Forms.PictureBox()
        Me.Bonifico = New System.Windows.Forms.GroupBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.assegno = New System.Windows.Forms.GroupBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Option5 = New System.Windows.Forms.RadioButton()
        Me.Option4 = New System.Windows.Forms.RadioButton()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.scorre = New System.Windows.Forms.GroupBox()
        Me.avanti = New System.Windows.Forms.PictureBox()
        Me.indietro = New System.Windows.Forms.PictureBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Porta = New System.Windows.Forms.Button()
        Me.disco = New System.Windows.Forms.Button()
        Me.Pdf = New System.Windows.Forms.Button()
        Me.schermo = New System.Windows.Forms.Button()
        Me.MODDOC = New System.Windows.Forms.Button()
        Me.Spunta = New System.Windows.Forms.Button()
        Me.scrivi = New System.Windows.Forms.Button()
        Me.Command72 = New System.Windows.Forms.Button()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.Cerca = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Logo2 = New System.Windows.Forms.PictureBox()
        Me.Logo1 = New System.Windows.Forms.PictureBox()
        Me.Ferma = New System.Windows.Forms.Button()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.RifAnno.SuspendLayout()
        Me.FattInsol.SuspendLayout()
        Me.DatiPag.SuspendLayout()
        CType(Me.Modifica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cestino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalvaPag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StopPag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bonifico.SuspendLayout()
        Me.assegno.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.scorre.SuspendLayout()
        CType(Me.avanti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.indietro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(492, 328)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(234, 21)
        Me.ComboBox1.Sorted = True
        Me.ComboBox1.TabIndex = 0
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.White
        Me.Label76.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(136, 94)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(710, 33)
        Me.Label76.TabIndex = 82
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.White
        Me.Label42.Font = New System.Drawing.Font("Cooper Black", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(136, 43)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(710, 27)
        Me.Label42.TabIndex = 81
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.White
        Me.Label41.Font = New System.Drawing.Font("Cooper Black", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(136, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(710, 45)
        Me.Label41.TabIndex = 80
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.White
        Me.Label43.Font = New System.Drawing.Font("Monotype Corsiva", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(135, 70)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(710, 24)
        Me.Label43.TabIndex = 107
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox5
        '
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(446, 221)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(68, 22)
        Me.TextBox5.TabIndex = 108
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(309, 222)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 16)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "Documenti Inseriti"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(540, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = " Inserimento N°"
        '
        'TextBox8
        '
        Me.TextBox8.Enabled = False
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(658, 221)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(68, 22)
        Me.TextBox8.TabIndex = 111
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(18, 796)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(68, 22)
        Me.TextBox6.TabIndex = 112
        Me.TextBox6.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(92, 796)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(68, 22)
        Me.TextBox7.TabIndex = 113
        Me.TextBox7.Visible = False
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(166, 796)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(68, 22)
        Me.TextBox17.TabIndex = 114
        '
        'TextBox18
        '
        Me.TextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(240, 796)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(68, 22)
        Me.TextBox18.TabIndex = 115
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(314, 796)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(68, 22)
        Me.TextBox4.TabIndex = 116
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(502, 304)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "Data scadenza"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(623, 249)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(103, 22)
        Me.TextBox1.TabIndex = 118
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(706, 301)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(20, 20)
        Me.DateTimePicker1.TabIndex = 119
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(706, 275)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(20, 20)
        Me.DateTimePicker2.TabIndex = 120
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(509, 252)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 16)
        Me.Label4.TabIndex = 121
        Me.Label4.Text = "N° Documento"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(494, 279)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 16)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "Data Documento"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(419, 327)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.TabIndex = 123
        Me.Label5.Text = "Fornitore"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(732, 216)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(158, 134)
        Me.ListBox2.TabIndex = 127
        Me.ListBox2.Visible = False
        '
        'ModiFR
        '
        Me.ModiFR.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ModiFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModiFR.Location = New System.Drawing.Point(732, 325)
        Me.ModiFR.Name = "ModiFR"
        Me.ModiFR.Size = New System.Drawing.Size(25, 25)
        Me.ModiFR.TabIndex = 129
        Me.ModiFR.Text = "M"
        Me.ModiFR.UseVisualStyleBackColor = False
        '
        'RifAnno
        '
        Me.RifAnno.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RifAnno.Controls.Add(Me.TextBox14)
        Me.RifAnno.Controls.Add(Me.Command3)
        Me.RifAnno.Controls.Add(Me.Command2)
        Me.RifAnno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RifAnno.Location = New System.Drawing.Point(20, 373)
        Me.RifAnno.Name = "RifAnno"
        Me.RifAnno.Size = New System.Drawing.Size(147, 49)
        Me.RifAnno.TabIndex = 130
        Me.RifAnno.TabStop = False
        Me.RifAnno.Text = " Anno di Gestione"
        '
        'TextBox14
        '
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(32, 17)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(79, 22)
        Me.TextBox14.TabIndex = 108
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Command3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Command3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Command3.Location = New System.Drawing.Point(113, 17)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(23, 23)
        Me.Command3.TabIndex = 109
        Me.Command3.Text = "+"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(367, 351)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 16)
        Me.Label6.TabIndex = 131
        Me.Label6.Text = "Importo Tatt. €"
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(367, 371)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(103, 22)
        Me.TextBox2.TabIndex = 203
        '
        'TextBox15
        '
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(477, 370)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(68, 22)
        Me.TextBox15.TabIndex = 133
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(485, 351)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(361, 16)
        Me.Label10.TabIndex = 134
        Me.Label10.Text = "Codice   -    Descrizione Conto Imputazione"
        '
        'TextBox16
        '
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(551, 370)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(364, 22)
        Me.TextBox16.TabIndex = 135
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(551, 371)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(364, 21)
        Me.ComboBox2.Sorted = True
        Me.ComboBox2.TabIndex = 204
        '
        'ModiGM
        '
        Me.ModiGM.BackColor = System.Drawing.Color.Aqua
        Me.ModiGM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModiGM.Location = New System.Drawing.Point(921, 367)
        Me.ModiGM.Name = "ModiGM"
        Me.ModiGM.Size = New System.Drawing.Size(25, 25)
        Me.ModiGM.TabIndex = 137
        Me.ModiGM.Text = "M"
        Me.ModiGM.UseVisualStyleBackColor = False
        '
        'ModiDS
        '
        Me.ModiDS.BackColor = System.Drawing.Color.Yellow
        Me.ModiDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModiDS.Location = New System.Drawing.Point(921, 397)
        Me.ModiDS.Name = "ModiDS"
        Me.ModiDS.Size = New System.Drawing.Size(25, 25)
        Me.ModiDS.TabIndex = 138
        Me.ModiDS.Text = "M"
        Me.ModiDS.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(296, 399)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(169, 16)
        Me.Label13.TabIndex = 139
        Me.Label13.Text = "Descrizione Movimento"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(477, 397)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(68, 22)
        Me.TextBox3.TabIndex = 140
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(551, 397)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(364, 21)
        Me.ComboBox4.Sorted = True
        Me.ComboBox4.TabIndex = 205
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(551, 397)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(364, 22)
        Me.TextBox10.TabIndex = 141
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BackColor = System.Drawing.Color.GreenYellow
        Me.RectangleShape1.BorderColor = System.Drawing.Color.Red
        Me.RectangleShape1.BorderWidth = 3
        Me.RectangleShape1.Location = New System.Drawing.Point(-102, -134)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(929, 42)
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(437, 796)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(27, 20)
        Me.TextBox11.TabIndex = 152
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(476, 796)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(38, 20)
        Me.TextBox13.TabIndex = 153
        '
        'FattInsol
        '
        Me.FattInsol.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FattInsol.Controls.Add(Me.ShapeContainer2)
        Me.FattInsol.Controls.Add(Me.ListBox1)
        Me.FattInsol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FattInsol.ForeColor = System.Drawing.Color.Red
        Me.FattInsol.Location = New System.Drawing.Point(21, 460)
        Me.FattInsol.Name = "FattInsol"
        Me.FattInsol.Size = New System.Drawing.Size(468, 140)
        Me.FattInsol.TabIndex = 155
        Me.FattInsol.TabStop = False
        Me.FattInsol.Text = "IMPORTI FATTURE DA PAGARE"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 18)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(462, 119)
        Me.ShapeContainer2.TabIndex = 1
        Me.ShapeContainer2.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(12, 21)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(437, 100)
        Me.ListBox1.TabIndex = 0
        '
        'DatiPag
        '
        Me.DatiPag.Controls.Add(Me.Label12)
        Me.DatiPag.Controls.Add(Me.TextBox22)
        Me.DatiPag.Controls.Add(Me.salva)
        Me.DatiPag.Controls.Add(Me.cancella)
        Me.DatiPag.Controls.Add(Me.LabPag)
        Me.DatiPag.Controls.Add(Me.Label15)
        Me.DatiPag.Controls.Add(Me.DateTimePicker3)
        Me.DatiPag.Controls.Add(Me.CheckBox1)
        Me.DatiPag.Controls.Add(Me.Modifica)
        Me.DatiPag.Controls.Add(Me.Cestino)
        Me.DatiPag.Controls.Add(Me.SalvaPag)
        Me.DatiPag.Controls.Add(Me.StopPag)
        Me.DatiPag.Controls.Add(Me.Bonifico)
        Me.DatiPag.Controls.Add(Me.assegno)
        Me.DatiPag.Controls.Add(Me.GroupBox2)
        Me.DatiPag.Location = New System.Drawing.Point(21, 460)
        Me.DatiPag.Name = "DatiPag"
        Me.DatiPag.Size = New System.Drawing.Size(915, 140)
        Me.DatiPag.TabIndex = 156
        Me.DatiPag.TabStop = False
        Me.DatiPag.Text = "GroupBox1"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(593, 111)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 16)
        Me.Label12.TabIndex = 202
        Me.Label12.Text = "ANNULLA "
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(138, 33)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(87, 20)
        Me.TextBox22.TabIndex = 198
        Me.TextBox22.Visible = False
        '
        'salva
        '
        Me.salva.AutoSize = True
        Me.salva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salva.ForeColor = System.Drawing.Color.Black
        Me.salva.Location = New System.Drawing.Point(438, 111)
        Me.salva.Name = "salva"
        Me.salva.Size = New System.Drawing.Size(56, 16)
        Me.salva.TabIndex = 201
        Me.salva.Text = "SALVA"
        '
        'cancella
        '
        Me.cancella.AutoSize = True
        Me.cancella.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancella.ForeColor = System.Drawing.Color.Black
        Me.cancella.Location = New System.Drawing.Point(140, 73)
        Me.cancella.Name = "cancella"
        Me.cancella.Size = New System.Drawing.Size(85, 16)
        Me.cancella.TabIndex = 200
        Me.cancella.Text = "CANCELLA"
        '
        'LabPag
        '
        Me.LabPag.AutoSize = True
        Me.LabPag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabPag.ForeColor = System.Drawing.Color.Black
        Me.LabPag.Location = New System.Drawing.Point(51, 73)
        Me.LabPag.Name = "LabPag"
        Me.LabPag.Size = New System.Drawing.Size(79, 16)
        Me.LabPag.TabIndex = 199
        Me.LabPag.Text = "MODIFICA"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(135, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(107, 13)
        Me.Label15.TabIndex = 197
        Me.Label15.Text = "DATA PAGAMENTO"
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Location = New System.Drawing.Point(228, 33)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(20, 20)
        Me.DateTimePicker3.TabIndex = 196
        Me.DateTimePicker3.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(36, 33)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(77, 20)
        Me.CheckBox1.TabIndex = 195
        Me.CheckBox1.Text = "Pagato"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Modifica
        '
        Me.Modifica.Image = CType(resources.GetObject("Modifica.Image"), System.Drawing.Image)
        Me.Modifica.Location = New System.Drawing.Point(73, 94)
        Me.Modifica.Name = "Modifica"
        Me.Modifica.Size = New System.Drawing.Size(40, 40)
        Me.Modifica.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Modifica.TabIndex = 194
        Me.Modifica.TabStop = False
        '
        'Cestino
        '
        Me.Cestino.Image = CType(resources.GetObject("Cestino.Image"), System.Drawing.Image)
        Me.Cestino.Location = New System.Drawing.Point(163, 94)
        Me.Cestino.Name = "Cestino"
        Me.Cestino.Size = New System.Drawing.Size(40, 40)
        Me.Cestino.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Cestino.TabIndex = 193
        Me.Cestino.TabStop = False
        '
        'SalvaPag
        '
        Me.SalvaPag.Image = CType(resources.GetObject("SalvaPag.Image"), System.Drawing.Image)
        Me.SalvaPag.Location = New System.Drawing.Point(500, 100)
        Me.SalvaPag.Name = "SalvaPag"
        Me.SalvaPag.Size = New System.Drawing.Size(40, 40)
        Me.SalvaPag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SalvaPag.TabIndex = 192
        Me.SalvaPag.TabStop = False
        '
        'StopPag
        '
        Me.StopPag.Image = CType(resources.GetObject("StopPag.Image"), System.Drawing.Image)
        Me.StopPag.Location = New System.Drawing.Point(671, 97)
        Me.StopPag.Name = "StopPag"
        Me.StopPag.Size = New System.Drawing.Size(40, 40)
        Me.StopPag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.StopPag.TabIndex = 191
        Me.StopPag.TabStop = False
        '
        'Bonifico
        '
        Me.Bonifico.BackColor = System.Drawing.Color.Aqua
        Me.Bonifico.Controls.Add(Me.TextBox19)
        Me.Bonifico.Controls.Add(Me.Label11)
        Me.Bonifico.Location = New System.Drawing.Point(564, 33)
        Me.Bonifico.Name = "Bonifico"
        Me.Bonifico.Size = New System.Drawing.Size(182, 56)
        Me.Bonifico.TabIndex = 190
        Me.Bonifico.TabStop = False
        Me.Bonifico.Text = "Bonifico"
        Me.Bonifico.Visible = False
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(92, 18)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(72, 20)
        Me.TextBox19.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Costo Bonifico €"
        '
        'assegno
        '
        Me.assegno.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.assegno.Controls.Add(Me.TextBox24)
        Me.assegno.Controls.Add(Me.TextBox12)
        Me.assegno.Controls.Add(Me.Label1)
        Me.assegno.Controls.Add(Me.Label7)
        Me.assegno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assegno.Location = New System.Drawing.Point(447, 13)
        Me.assegno.Name = "assegno"
        Me.assegno.Size = New System.Drawing.Size(299, 73)
        Me.assegno.TabIndex = 189
        Me.assegno.TabStop = False
        Me.assegno.Text = "Assegni"
        Me.assegno.Visible = False
        '
        'TextBox24
        '
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(157, 42)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(125, 22)
        Me.TextBox24.TabIndex = 180
        '
        'TextBox12
        '
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(8, 42)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(145, 22)
        Me.TextBox12.TabIndex = 179
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(154, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 22)
        Me.Label1.TabIndex = 178
        Me.Label1.Text = "N° Blocchetto"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 17)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 22)
        Me.Label7.TabIndex = 177
        Me.Label7.Text = "N° Assegno"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox2.Controls.Add(Me.Option1)
        Me.GroupBox2.Controls.Add(Me.Option5)
        Me.GroupBox2.Controls.Add(Me.Option4)
        Me.GroupBox2.Controls.Add(Me.Option3)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(752, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(155, 124)
        Me.GroupBox2.TabIndex = 188
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Docum. Movim"
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.Location = New System.Drawing.Point(26, 100)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(99, 17)
        Me.Option1.TabIndex = 3
        Me.Option1.TabStop = True
        Me.Option1.Text = "Carta Credito"
        Me.Option1.UseVisualStyleBackColor = True
        '
        'Option5
        '
        Me.Option5.AutoSize = True
        Me.Option5.Location = New System.Drawing.Point(25, 72)
        Me.Option5.Name = "Option5"
        Me.Option5.Size = New System.Drawing.Size(71, 17)
        Me.Option5.TabIndex = 2
        Me.Option5.TabStop = True
        Me.Option5.Text = "Bonifico"
        Me.Option5.UseVisualStyleBackColor = True
        '
        'Option4
        '
        Me.Option4.AutoSize = True
        Me.Option4.Location = New System.Drawing.Point(25, 46)
        Me.Option4.Name = "Option4"
        Me.Option4.Size = New System.Drawing.Size(73, 17)
        Me.Option4.TabIndex = 1
        Me.Option4.TabStop = True
        Me.Option4.Text = "Assegno"
        Me.Option4.UseVisualStyleBackColor = True
        '
        'Option3
        '
        Me.Option3.AutoSize = True
        Me.Option3.Location = New System.Drawing.Point(25, 21)
        Me.Option3.Name = "Option3"
        Me.Option3.Size = New System.Drawing.Size(72, 17)
        Me.Option3.TabIndex = 0
        Me.Option3.TabStop = True
        Me.Option3.Text = "Contanti"
        Me.Option3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox4)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.ListBox3)
        Me.GroupBox1.Location = New System.Drawing.Point(166, 419)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 149)
        Me.GroupBox1.TabIndex = 203
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Periodo/Attivtà"
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Items.AddRange(New Object() {"ATTIVITA'", "1-PISCINA", "2-PALESTRA", "3-BALLO COPPIA", "4-GINNASTICA", "5-BALLI GRUPPO"})
        Me.ListBox4.Location = New System.Drawing.Point(160, 18)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(140, 95)
        Me.ListBox4.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(160, 123)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(136, 13)
        Me.Label17.TabIndex = 2
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Items.AddRange(New Object() {"MESE", "OTTOBRE", "NOVEMBRE", "DICEMBRE", "GENNAIO", "FEBBRAIO", "MARZO", "APRILE", "MAGGIO"})
        Me.ListBox3.Location = New System.Drawing.Point(6, 16)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(142, 121)
        Me.ListBox3.TabIndex = 0
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(623, 301)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(80, 20)
        Me.TextBox20.TabIndex = 157
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(625, 275)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(78, 20)
        Me.TextBox21.TabIndex = 158
        '
        'scorre
        '
        Me.scorre.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.scorre.Controls.Add(Me.avanti)
        Me.scorre.Controls.Add(Me.indietro)
        Me.scorre.Location = New System.Drawing.Point(776, 251)
        Me.scorre.Name = "scorre"
        Me.scorre.Size = New System.Drawing.Size(110, 64)
        Me.scorre.TabIndex = 159
        Me.scorre.TabStop = False
        Me.scorre.Visible = False
        '
        'avanti
        '
        Me.avanti.Image = CType(resources.GetObject("avanti.Image"), System.Drawing.Image)
        Me.avanti.Location = New System.Drawing.Point(12, 12)
        Me.avanti.Name = "avanti"
        Me.avanti.Size = New System.Drawing.Size(40, 40)
        Me.avanti.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.avanti.TabIndex = 128
        Me.avanti.TabStop = False
        '
        'indietro
        '
        Me.indietro.Image = CType(resources.GetObject("indietro.Image"), System.Drawing.Image)
        Me.indietro.Location = New System.Drawing.Point(58, 12)
        Me.indietro.Name = "indietro"
        Me.indietro.Size = New System.Drawing.Size(40, 40)
        Me.indietro.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.indietro.TabIndex = 127
        Me.indietro.TabStop = False
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(492, 328)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(234, 20)
        Me.TextBox9.TabIndex = 199
        '
        'Porta
        '
        Me.Porta.BackColor = System.Drawing.Color.White
        Me.Porta.ForeColor = System.Drawing.Color.Black
        Me.Porta.Image = CType(resources.GetObject("Porta.Image"), System.Drawing.Image)
        Me.Porta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Porta.Location = New System.Drawing.Point(909, 600)
        Me.Porta.Name = "Porta"
        Me.Porta.Size = New System.Drawing.Size(55, 60)
        Me.Porta.TabIndex = 151
        Me.Porta.Text = "USCITA"
        Me.Porta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Porta.UseVisualStyleBackColor = False
        '
        'disco
        '
        Me.disco.BackColor = System.Drawing.Color.White
        Me.disco.ForeColor = System.Drawing.Color.Black
        Me.disco.Image = CType(resources.GetObject("disco.Image"), System.Drawing.Image)
        Me.disco.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.disco.Location = New System.Drawing.Point(835, 600)
        Me.disco.Name = "disco"
        Me.disco.Size = New System.Drawing.Size(55, 60)
        Me.disco.TabIndex = 150
        Me.disco.Text = "Salva"
        Me.disco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.disco.UseVisualStyleBackColor = False
        '
        'Pdf
        '
        Me.Pdf.BackColor = System.Drawing.Color.White
        Me.Pdf.ForeColor = System.Drawing.Color.Black
        Me.Pdf.Image = CType(resources.GetObject("Pdf.Image"), System.Drawing.Image)
        Me.Pdf.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Pdf.Location = New System.Drawing.Point(773, 600)
        Me.Pdf.Name = "Pdf"
        Me.Pdf.Size = New System.Drawing.Size(55, 60)
        Me.Pdf.TabIndex = 149
        Me.Pdf.Text = "PDF"
        Me.Pdf.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Pdf.UseVisualStyleBackColor = False
        '
        'schermo
        '
        Me.schermo.BackColor = System.Drawing.Color.White
        Me.schermo.ForeColor = System.Drawing.Color.Black
        Me.schermo.Image = CType(resources.GetObject("schermo.Image"), System.Drawing.Image)
        Me.schermo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.schermo.Location = New System.Drawing.Point(681, 600)
        Me.schermo.Name = "schermo"
        Me.schermo.Size = New System.Drawing.Size(55, 60)
        Me.schermo.TabIndex = 148
        Me.schermo.Text = "Vedi"
        Me.schermo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.schermo.UseVisualStyleBackColor = False
        '
        'MODDOC
        '
        Me.MODDOC.BackColor = System.Drawing.Color.White
        Me.MODDOC.ForeColor = System.Drawing.Color.Black
        Me.MODDOC.Image = CType(resources.GetObject("MODDOC.Image"), System.Drawing.Image)
        Me.MODDOC.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MODDOC.Location = New System.Drawing.Point(620, 600)
        Me.MODDOC.Name = "MODDOC"
        Me.MODDOC.Size = New System.Drawing.Size(55, 60)
        Me.MODDOC.TabIndex = 147
        Me.MODDOC.Text = "Modifica"
        Me.MODDOC.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MODDOC.UseVisualStyleBackColor = False
        '
        'Spunta
        '
        Me.Spunta.BackColor = System.Drawing.Color.White
        Me.Spunta.ForeColor = System.Drawing.Color.Black
        Me.Spunta.Image = CType(resources.GetObject("Spunta.Image"), System.Drawing.Image)
        Me.Spunta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Spunta.Location = New System.Drawing.Point(434, 600)
        Me.Spunta.Name = "Spunta"
        Me.Spunta.Size = New System.Drawing.Size(55, 60)
        Me.Spunta.TabIndex = 146
        Me.Spunta.Text = "Paga"
        Me.Spunta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Spunta.UseVisualStyleBackColor = False
        '
        'scrivi
        '
        Me.scrivi.BackColor = System.Drawing.Color.White
        Me.scrivi.ForeColor = System.Drawing.Color.Black
        Me.scrivi.Image = CType(resources.GetObject("scrivi.Image"), System.Drawing.Image)
        Me.scrivi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.scrivi.Location = New System.Drawing.Point(367, 600)
        Me.scrivi.Name = "scrivi"
        Me.scrivi.Size = New System.Drawing.Size(55, 60)
        Me.scrivi.TabIndex = 145
        Me.scrivi.Text = "Nuovo"
        Me.scrivi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.scrivi.UseVisualStyleBackColor = False
        '
        'Command72
        '
        Me.Command72.BackColor = System.Drawing.Color.White
        Me.Command72.ForeColor = System.Drawing.Color.Black
        Me.Command72.Image = CType(resources.GetObject("Command72.Image"), System.Drawing.Image)
        Me.Command72.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Command72.Location = New System.Drawing.Point(58, 600)
        Me.Command72.Name = "Command72"
        Me.Command72.Size = New System.Drawing.Size(55, 60)
        Me.Command72.TabIndex = 144
        Me.Command72.Text = "Info"
        Me.Command72.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command72.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.Image = CType(resources.GetObject("Command7.Image"), System.Drawing.Image)
        Me.Command7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command7.Location = New System.Drawing.Point(422, 263)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(55, 60)
        Me.Command7.TabIndex = 128
        Me.Command7.Text = "Forntori"
        Me.Command7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command7.UseVisualStyleBackColor = True
        '
        'Cerca
        '
        Me.Cerca.Image = CType(resources.GetObject("Cerca.Image"), System.Drawing.Image)
        Me.Cerca.Location = New System.Drawing.Point(732, 264)
        Me.Cerca.Name = "Cerca"
        Me.Cerca.Size = New System.Drawing.Size(40, 40)
        Me.Cerca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Cerca.TabIndex = 124
        Me.Cerca.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(787, 142)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 86
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(134, 142)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 85
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(18, 221)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(176, 149)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 84
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(18, 130)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(946, 85)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 83
        Me.PictureBox1.TabStop = False
        '
        'Logo2
        '
        Me.Logo2.Location = New System.Drawing.Point(846, -3)
        Me.Logo2.Name = "Logo2"
        Me.Logo2.Size = New System.Drawing.Size(138, 131)
        Me.Logo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo2.TabIndex = 79
        Me.Logo2.TabStop = False
        '
        'Logo1
        '
        Me.Logo1.Location = New System.Drawing.Point(0, -4)
        Me.Logo1.Name = "Logo1"
        Me.Logo1.Size = New System.Drawing.Size(138, 131)
        Me.Logo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo1.TabIndex = 78
        Me.Logo1.TabStop = False
        '
        'Ferma
        '
        Me.Ferma.BackColor = System.Drawing.Color.White
        Me.Ferma.ForeColor = System.Drawing.Color.Black
        Me.Ferma.Image = CType(resources.GetObject("Ferma.Image"), System.Drawing.Image)
        Me.Ferma.Location = New System.Drawing.Point(910, 598)
        Me.Ferma.Name = "Ferma"
        Me.Ferma.Size = New System.Drawing.Size(55, 60)
        Me.Ferma.TabIndex = 154
        Me.Ferma.Text = "STOP"
        Me.Ferma.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Ferma.UseVisualStyleBackColor = False
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(293, 372)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(68, 20)
        Me.TextBox23.TabIndex = 202
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(195, 373)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(82, 20)
        Me.TextBox25.TabIndex = 201
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(299, 351)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 16)
        Me.Label14.TabIndex = 202
        Me.Label14.Text = "Imp. Iva" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(181, 350)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 16)
        Me.Label16.TabIndex = 203
        Me.Label16.Text = "Impompon. €"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(227, 396)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(63, 20)
        Me.Button1.TabIndex = 210
        Me.Button1.Text = "NUOVO"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox26
        '
        Me.TextBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.Location = New System.Drawing.Point(477, 424)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(68, 22)
        Me.TextBox26.TabIndex = 205
        '
        'TextBox27
        '
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(551, 424)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(364, 22)
        Me.TextBox27.TabIndex = 206
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(28, 435)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(66, 20)
        Me.TextBox28.TabIndex = 207
        '
        'Scadenzario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PaleGreen
        Me.ClientSize = New System.Drawing.Size(984, 749)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.Logo2)
        Me.Controls.Add(Me.Logo1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.Porta)
        Me.Controls.Add(Me.disco)
        Me.Controls.Add(Me.Pdf)
        Me.Controls.Add(Me.schermo)
        Me.Controls.Add(Me.MODDOC)
        Me.Controls.Add(Me.Spunta)
        Me.Controls.Add(Me.scrivi)
        Me.Controls.Add(Me.Command72)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ModiDS)
        Me.Controls.Add(Me.ModiGM)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.RifAnno)
        Me.Controls.Add(Me.ModiFR)
        Me.Controls.Add(Me.Command7)
        Me.Controls.Add(Me.Cerca)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Ferma)
        Me.Controls.Add(Me.scorre)
        Me.Controls.Add(Me.FattInsol)
        Me.Controls.Add(Me.DatiPag)
        Me.ForeColor = System.Drawing.Color.Red
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Scadenzario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SCADENZARIO FATTURE"
        Me.RifAnno.ResumeLayout(False)
        Me.RifAnno.PerformLayout()
        Me.FattInsol.ResumeLayout(False)
        Me.DatiPag.ResumeLayout(False)
        Me.DatiPag.PerformLayout()
        CType(Me.Modifica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cestino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalvaPag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StopPag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bonifico.ResumeLayout(False)
        Me.Bonifico.PerformLayout()
        Me.assegno.ResumeLayout(False)
        Me.assegno.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.scorre.ResumeLayout(False)
        CType(Me.avanti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.indietro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cerca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
