Partial Class Contr_Soci
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Contr_Soci))
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Anagraf = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.AccVers = New System.Windows.Forms.GroupBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Residenza = New System.Windows.Forms.GroupBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.Compagno = New System.Windows.Forms.GroupBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Bianco = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.TitoloEvent = New System.Windows.Forms.Panel
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.AnnullaEvento = New System.Windows.Forms.GroupBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.CmdEsci = New System.Windows.Forms.Button
        Me.ModEve = New System.Windows.Forms.Button
        Me.AnnIns = New System.Windows.Forms.Button
        Me.Salvaeve = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.CONFERMA = New System.Windows.Forms.Button
        Me.NUOVOEVE = New System.Windows.Forms.Button
        Me.EVENTOSCELTO = New System.Windows.Forms.PictureBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.BoxPos = New System.Windows.Forms.GroupBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.ListBox6 = New System.Windows.Forms.ListBox
        Me.TipoMov = New System.Windows.Forms.GroupBox
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.Label26 = New System.Windows.Forms.Label
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.Label36 = New System.Windows.Forms.Label
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Revoc = New System.Windows.Forms.GroupBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Assegno = New System.Windows.Forms.GroupBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.MezzoSpost = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Label49 = New System.Windows.Forms.Label
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.CamSing = New System.Windows.Forms.GroupBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Modifica = New System.Windows.Forms.Button
        Me.SALVACLI = New System.Windows.Forms.Button
        Me.USCITA = New System.Windows.Forms.Button
        Me.Stampa = New System.Windows.Forms.Button
        Me.AnnStra = New System.Windows.Forms.Button
        Me.VediElenco = New System.Windows.Forms.Button
        Me.NonSoc = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Logo2 = New System.Windows.Forms.PictureBox
        Me.Logo1 = New System.Windows.Forms.PictureBox
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.Anagraf.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.AccVers.SuspendLayout()
        Me.Residenza.SuspendLayout()
        Me.Compagno.SuspendLayout()
        Me.TitoloEvent.SuspendLayout()
        Me.AnnullaEvento.SuspendLayout()
        CType(Me.EVENTOSCELTO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.BoxPos.SuspendLayout()
        Me.TipoMov.SuspendLayout()
        Me.Revoc.SuspendLayout()
        Me.Assegno.SuspendLayout()
        Me.MezzoSpost.SuspendLayout()
        Me.CamSing.SuspendLayout()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(55, 849)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(20, 20)
        Me.TextBox12.TabIndex = 1
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(81, 849)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(20, 20)
        Me.TextBox14.TabIndex = 2
        '
        'TextBox16
        '
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(21, 38)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(273, 26)
        Me.TextBox16.TabIndex = 3
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(156, 849)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(20, 20)
        Me.TextBox18.TabIndex = 4
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(133, 849)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(20, 20)
        Me.TextBox15.TabIndex = 5
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(132, 747)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(53, 20)
        Me.TextBox19.TabIndex = 6
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(107, 849)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(20, 20)
        Me.TextBox11.TabIndex = 7
        '
        'Anagraf
        '
        Me.Anagraf.BackColor = System.Drawing.Color.Yellow
        Me.Anagraf.Controls.Add(Me.GroupBox1)
        Me.Anagraf.Controls.Add(Me.ListBox1)
        Me.Anagraf.Controls.Add(Me.Label29)
        Me.Anagraf.Controls.Add(Me.TextBox30)
        Me.Anagraf.Controls.Add(Me.AccVers)
        Me.Anagraf.Controls.Add(Me.Residenza)
        Me.Anagraf.Controls.Add(Me.Compagno)
        Me.Anagraf.Controls.Add(Me.ListBox2)
        Me.Anagraf.Controls.Add(Me.Button3)
        Me.Anagraf.Controls.Add(Me.Label33)
        Me.Anagraf.Controls.Add(Me.TextBox42)
        Me.Anagraf.Controls.Add(Me.Label51)
        Me.Anagraf.Controls.Add(Me.TextBox31)
        Me.Anagraf.Controls.Add(Me.Label32)
        Me.Anagraf.Controls.Add(Me.TextBox35)
        Me.Anagraf.Controls.Add(Me.Label8)
        Me.Anagraf.Controls.Add(Me.TextBox39)
        Me.Anagraf.Controls.Add(Me.TextBox1)
        Me.Anagraf.Controls.Add(Me.ComboBox1)
        Me.Anagraf.Controls.Add(Me.Label27)
        Me.Anagraf.Controls.Add(Me.Label18)
        Me.Anagraf.Controls.Add(Me.Label50)
        Me.Anagraf.Controls.Add(Me.TextBox29)
        Me.Anagraf.Controls.Add(Me.Label3)
        Me.Anagraf.Controls.Add(Me.TextBox21)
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
        Me.Anagraf.Location = New System.Drawing.Point(11, 175)
        Me.Anagraf.Name = "Anagraf"
        Me.Anagraf.Size = New System.Drawing.Size(956, 199)
        Me.Anagraf.TabIndex = 100
        Me.Anagraf.TabStop = False
        Me.Anagraf.Text = "ANAGRAFICA SOCIO"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.TextBox48)
        Me.GroupBox1.Controls.Add(Me.TextBox47)
        Me.GroupBox1.Location = New System.Drawing.Point(618, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(315, 57)
        Me.GroupBox1.TabIndex = 119
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(147, 13)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(138, 16)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "Centro di provenienza"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(15, 13)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 16)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "Tessera"
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(117, 32)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(187, 22)
        Me.TextBox48.TabIndex = 1
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(6, 32)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(105, 22)
        Me.TextBox47.TabIndex = 0
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(578, 58)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(279, 84)
        Me.ListBox1.TabIndex = 116
        Me.ListBox1.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(862, 14)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(72, 16)
        Me.Label29.TabIndex = 118
        Me.Label29.Text = "N° Ricev."
        '
        'TextBox30
        '
        Me.TextBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.Location = New System.Drawing.Point(865, 33)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(68, 26)
        Me.TextBox30.TabIndex = 117
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AccVers
        '
        Me.AccVers.Controls.Add(Me.Label47)
        Me.AccVers.Controls.Add(Me.Label46)
        Me.AccVers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccVers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AccVers.Location = New System.Drawing.Point(657, 147)
        Me.AccVers.Name = "AccVers"
        Me.AccVers.Size = New System.Drawing.Size(200, 47)
        Me.AccVers.TabIndex = 103
        Me.AccVers.TabStop = False
        Me.AccVers.Text = "AccVers"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(31, 15)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(145, 23)
        Me.Label47.TabIndex = 104
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(6, 18)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(19, 20)
        Me.Label46.TabIndex = 104
        Me.Label46.Text = "€"
        '
        'Residenza
        '
        Me.Residenza.Controls.Add(Me.CheckBox7)
        Me.Residenza.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residenza.ForeColor = System.Drawing.Color.Red
        Me.Residenza.Location = New System.Drawing.Point(441, 143)
        Me.Residenza.Name = "Residenza"
        Me.Residenza.Size = New System.Drawing.Size(199, 51)
        Me.Residenza.TabIndex = 113
        Me.Residenza.TabStop = False
        Me.Residenza.Text = "SOCIO NON RESIDENTE"
        Me.Residenza.Visible = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox7.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(156, 20)
        Me.CheckBox7.TabIndex = 103
        Me.CheckBox7.Text = "APPLICA SCONTO"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Compagno
        '
        Me.Compagno.Controls.Add(Me.CheckBox6)
        Me.Compagno.Controls.Add(Me.Label45)
        Me.Compagno.Controls.Add(Me.Label44)
        Me.Compagno.Location = New System.Drawing.Point(29, 142)
        Me.Compagno.Name = "Compagno"
        Me.Compagno.Size = New System.Drawing.Size(408, 53)
        Me.Compagno.TabIndex = 112
        Me.Compagno.TabStop = False
        Me.Compagno.Text = "Coniuge o Compagno/a"
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(318, 10)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(85, 36)
        Me.CheckBox6.TabIndex = 110
        Me.CheckBox6.Text = "Conferma" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ricevuta"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(79, 18)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(223, 24)
        Me.Label45.TabIndex = 109
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Location = New System.Drawing.Point(6, 18)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(67, 24)
        Me.Label44.TabIndex = 109
        '
        'ListBox2
        '
        Me.ListBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 16
        Me.ListBox2.Location = New System.Drawing.Point(28, 63)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(283, 84)
        Me.ListBox2.TabIndex = 99
        Me.ListBox2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.Location = New System.Drawing.Point(860, 61)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(73, 50)
        Me.Button3.TabIndex = 111
        Me.Button3.Text = "Revoca"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(507, 112)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(103, 24)
        Me.Label33.TabIndex = 108
        '
        'TextBox42
        '
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(270, 117)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(231, 22)
        Me.TextBox42.TabIndex = 107
        Me.TextBox42.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(180, 121)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(84, 16)
        Me.Label51.TabIndex = 106
        Me.Label51.Text = "Centro Prv."
        Me.Label51.Visible = False
        '
        'TextBox31
        '
        Me.TextBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.Location = New System.Drawing.Point(100, 117)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(74, 22)
        Me.TextBox31.TabIndex = 105
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(25, 121)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(74, 16)
        Me.Label32.TabIndex = 104
        Me.Label32.Text = "N° Non S."
        '
        'TextBox35
        '
        Me.TextBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(118, 80)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(104, 22)
        Me.TextBox35.TabIndex = 103
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(118, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 16)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "Tessera N°"
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.Color.Yellow
        Me.TextBox39.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.Location = New System.Drawing.Point(183, 11)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(33, 19)
        Me.TextBox39.TabIndex = 103
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(28, 35)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(285, 22)
        Me.TextBox1.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(28, 34)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(285, 24)
        Me.ComboBox1.TabIndex = 100
        Me.ComboBox1.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(773, 61)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 16)
        Me.Label27.TabIndex = 97
        Me.Label27.Text = "ETA'"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(622, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 16)
        Me.Label18.TabIndex = 97
        Me.Label18.Text = "Telefono"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(25, 61)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(87, 16)
        Me.Label50.TabIndex = 97
        Me.Label50.Text = "N° Registro"
        '
        'TextBox29
        '
        Me.TextBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(768, 80)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(52, 22)
        Me.TextBox29.TabIndex = 98
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(374, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Codice Fiscale"
        '
        'TextBox21
        '
        Me.TextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(576, 80)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(178, 22)
        Me.TextBox21.TabIndex = 97
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(237, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 16)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Data di Nascita"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(367, 80)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(203, 22)
        Me.TextBox6.TabIndex = 96
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(28, 80)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(74, 22)
        Me.TextBox7.TabIndex = 96
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(237, 80)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(115, 22)
        Me.TextBox5.TabIndex = 95
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(670, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 95
        Me.Label7.Text = "CITTA'"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(588, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "C.A.P."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(346, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 16)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "RESIDENZA :   Via"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(29, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "NOMINATIVO"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(653, 34)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(206, 22)
        Me.TextBox4.TabIndex = 3
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(578, 34)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(68, 22)
        Me.TextBox3.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(339, 34)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(231, 22)
        Me.TextBox2.TabIndex = 1
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.Location = New System.Drawing.Point(207, 808)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(131, 26)
        Me.TextBox33.TabIndex = 110
        Me.TextBox33.Visible = False
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.Location = New System.Drawing.Point(23, 808)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(178, 26)
        Me.TextBox32.TabIndex = 109
        Me.TextBox32.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(981, 39)
        Me.Label1.TabIndex = 99
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Bianco
        '
        Me.Bianco.BackColor = System.Drawing.Color.White
        Me.Bianco.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bianco.Location = New System.Drawing.Point(141, 94)
        Me.Bianco.Name = "Bianco"
        Me.Bianco.Size = New System.Drawing.Size(703, 33)
        Me.Bianco.TabIndex = 98
        Me.Bianco.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.White
        Me.Label43.Font = New System.Drawing.Font("Monotype Corsiva", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(140, 69)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(704, 26)
        Me.Label43.TabIndex = 97
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.White
        Me.Label42.Font = New System.Drawing.Font("Cooper Black", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(140, 43)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(704, 27)
        Me.Label42.TabIndex = 96
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.White
        Me.Label41.Font = New System.Drawing.Font("Cooper Black", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(140, -1)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(704, 45)
        Me.Label41.TabIndex = 95
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TitoloEvent
        '
        Me.TitoloEvent.AutoSize = True
        Me.TitoloEvent.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TitoloEvent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TitoloEvent.Controls.Add(Me.TextBox49)
        Me.TitoloEvent.Controls.Add(Me.Label56)
        Me.TitoloEvent.Controls.Add(Me.ComboBox4)
        Me.TitoloEvent.Controls.Add(Me.ComboBox3)
        Me.TitoloEvent.Controls.Add(Me.Button9)
        Me.TitoloEvent.Controls.Add(Me.TextBox17)
        Me.TitoloEvent.Controls.Add(Me.Label28)
        Me.TitoloEvent.Controls.Add(Me.AnnullaEvento)
        Me.TitoloEvent.Controls.Add(Me.CmdEsci)
        Me.TitoloEvent.Controls.Add(Me.ModEve)
        Me.TitoloEvent.Controls.Add(Me.AnnIns)
        Me.TitoloEvent.Controls.Add(Me.Salvaeve)
        Me.TitoloEvent.Controls.Add(Me.Button6)
        Me.TitoloEvent.Controls.Add(Me.CONFERMA)
        Me.TitoloEvent.Controls.Add(Me.NUOVOEVE)
        Me.TitoloEvent.Controls.Add(Me.EVENTOSCELTO)
        Me.TitoloEvent.Controls.Add(Me.Label48)
        Me.TitoloEvent.Controls.Add(Me.TextBox40)
        Me.TitoloEvent.Controls.Add(Me.CheckBox3)
        Me.TitoloEvent.Controls.Add(Me.CheckBox2)
        Me.TitoloEvent.Controls.Add(Me.TextBox28)
        Me.TitoloEvent.Controls.Add(Me.TextBox27)
        Me.TitoloEvent.Controls.Add(Me.Label25)
        Me.TitoloEvent.Controls.Add(Me.TextBox26)
        Me.TitoloEvent.Controls.Add(Me.Label24)
        Me.TitoloEvent.Controls.Add(Me.TextBox38)
        Me.TitoloEvent.Controls.Add(Me.TextBox37)
        Me.TitoloEvent.Controls.Add(Me.Label39)
        Me.TitoloEvent.Controls.Add(Me.Label35)
        Me.TitoloEvent.Controls.Add(Me.TextBox25)
        Me.TitoloEvent.Controls.Add(Me.Label23)
        Me.TitoloEvent.Controls.Add(Me.Label14)
        Me.TitoloEvent.Controls.Add(Me.Label34)
        Me.TitoloEvent.Controls.Add(Me.Label16)
        Me.TitoloEvent.Controls.Add(Me.TextBox20)
        Me.TitoloEvent.Controls.Add(Me.Button8)
        Me.TitoloEvent.Controls.Add(Me.TextBox34)
        Me.TitoloEvent.Controls.Add(Me.Button7)
        Me.TitoloEvent.Controls.Add(Me.ComboBox2)
        Me.TitoloEvent.Controls.Add(Me.Label15)
        Me.TitoloEvent.Controls.Add(Me.TextBox16)
        Me.TitoloEvent.Location = New System.Drawing.Point(11, 175)
        Me.TitoloEvent.Name = "TitoloEvent"
        Me.TitoloEvent.Size = New System.Drawing.Size(974, 402)
        Me.TitoloEvent.TabIndex = 101
        '
        'TextBox49
        '
        Me.TextBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox49.Location = New System.Drawing.Point(711, 115)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(260, 26)
        Me.TextBox49.TabIndex = 110
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(714, 86)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(227, 25)
        Me.Label56.TabIndex = 109
        Me.Label56.Text = " - IBAN - "
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(22, 115)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(273, 28)
        Me.ComboBox4.Sorted = True
        Me.ComboBox4.TabIndex = 16
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(326, 39)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(447, 24)
        Me.ComboBox3.Sorted = True
        Me.ComboBox3.TabIndex = 5
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(699, 146)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(239, 27)
        Me.Button9.TabIndex = 106
        Me.Button9.Text = "ANNULLA L'ATTIVITA'"
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(326, 41)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(447, 22)
        Me.TextBox17.TabIndex = 6
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(21, 200)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(273, 23)
        Me.Label28.TabIndex = 108
        Me.Label28.Visible = False
        '
        'AnnullaEvento
        '
        Me.AnnullaEvento.BackColor = System.Drawing.Color.Lime
        Me.AnnullaEvento.Controls.Add(Me.Label54)
        Me.AnnullaEvento.Location = New System.Drawing.Point(539, 160)
        Me.AnnullaEvento.Name = "AnnullaEvento"
        Me.AnnullaEvento.Size = New System.Drawing.Size(385, 166)
        Me.AnnullaEvento.TabIndex = 107
        Me.AnnullaEvento.TabStop = False
        Me.AnnullaEvento.Text = "ANNULLA EVENTO"
        Me.AnnullaEvento.Visible = False
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(12, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(361, 135)
        Me.Label54.TabIndex = 0
        '
        'CmdEsci
        '
        Me.CmdEsci.BackColor = System.Drawing.Color.White
        Me.CmdEsci.Image = CType(resources.GetObject("CmdEsci.Image"), System.Drawing.Image)
        Me.CmdEsci.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdEsci.Location = New System.Drawing.Point(881, 339)
        Me.CmdEsci.Name = "CmdEsci"
        Me.CmdEsci.Size = New System.Drawing.Size(70, 60)
        Me.CmdEsci.TabIndex = 31
        Me.CmdEsci.Text = "Chiudi"
        Me.CmdEsci.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdEsci.UseVisualStyleBackColor = False
        Me.CmdEsci.Visible = False
        '
        'ModEve
        '
        Me.ModEve.BackColor = System.Drawing.Color.White
        Me.ModEve.Image = CType(resources.GetObject("ModEve.Image"), System.Drawing.Image)
        Me.ModEve.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ModEve.Location = New System.Drawing.Point(729, 338)
        Me.ModEve.Name = "ModEve"
        Me.ModEve.Size = New System.Drawing.Size(70, 60)
        Me.ModEve.TabIndex = 34
        Me.ModEve.Text = "Modifica "
        Me.ModEve.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ModEve.UseVisualStyleBackColor = False
        Me.ModEve.Visible = False
        '
        'AnnIns
        '
        Me.AnnIns.BackColor = System.Drawing.Color.White
        Me.AnnIns.Image = CType(resources.GetObject("AnnIns.Image"), System.Drawing.Image)
        Me.AnnIns.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnnIns.Location = New System.Drawing.Point(500, 337)
        Me.AnnIns.Name = "AnnIns"
        Me.AnnIns.Size = New System.Drawing.Size(70, 60)
        Me.AnnIns.TabIndex = 105
        Me.AnnIns.Text = "Cambia Ev"
        Me.AnnIns.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnnIns.UseVisualStyleBackColor = False
        Me.AnnIns.Visible = False
        '
        'Salvaeve
        '
        Me.Salvaeve.BackColor = System.Drawing.Color.White
        Me.Salvaeve.Image = CType(resources.GetObject("Salvaeve.Image"), System.Drawing.Image)
        Me.Salvaeve.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Salvaeve.Location = New System.Drawing.Point(805, 339)
        Me.Salvaeve.Name = "Salvaeve"
        Me.Salvaeve.Size = New System.Drawing.Size(70, 60)
        Me.Salvaeve.TabIndex = 104
        Me.Salvaeve.Text = "Salva Eve"
        Me.Salvaeve.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Salvaeve.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Yellow
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(24, 171)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(270, 23)
        Me.Button6.TabIndex = 103
        Me.Button6.Text = "CREA NUOVO GRUPPO"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'CONFERMA
        '
        Me.CONFERMA.BackColor = System.Drawing.Color.White
        Me.CONFERMA.Image = CType(resources.GetObject("CONFERMA.Image"), System.Drawing.Image)
        Me.CONFERMA.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CONFERMA.Location = New System.Drawing.Point(657, 337)
        Me.CONFERMA.Name = "CONFERMA"
        Me.CONFERMA.Size = New System.Drawing.Size(70, 60)
        Me.CONFERMA.TabIndex = 33
        Me.CONFERMA.Text = "Conferma"
        Me.CONFERMA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CONFERMA.UseVisualStyleBackColor = False
        '
        'NUOVOEVE
        '
        Me.NUOVOEVE.BackColor = System.Drawing.Color.White
        Me.NUOVOEVE.Image = CType(resources.GetObject("NUOVOEVE.Image"), System.Drawing.Image)
        Me.NUOVOEVE.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.NUOVOEVE.Location = New System.Drawing.Point(576, 338)
        Me.NUOVOEVE.Name = "NUOVOEVE"
        Me.NUOVOEVE.Size = New System.Drawing.Size(70, 60)
        Me.NUOVOEVE.TabIndex = 32
        Me.NUOVOEVE.Text = "Nuovo Eve"
        Me.NUOVOEVE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.NUOVOEVE.UseVisualStyleBackColor = False
        '
        'EVENTOSCELTO
        '
        Me.EVENTOSCELTO.Location = New System.Drawing.Point(310, 160)
        Me.EVENTOSCELTO.Name = "EVENTOSCELTO"
        Me.EVENTOSCELTO.Size = New System.Drawing.Size(181, 235)
        Me.EVENTOSCELTO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EVENTOSCELTO.TabIndex = 30
        Me.EVENTOSCELTO.TabStop = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(32, 232)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(126, 16)
        Me.Label48.TabIndex = 29
        Me.Label48.Text = "MAX Partecipanti"
        '
        'TextBox40
        '
        Me.TextBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.Location = New System.Drawing.Point(70, 254)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(44, 26)
        Me.TextBox40.TabIndex = 28
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox40.Visible = False
        Me.TextBox40.WordWrap = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(200, 228)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox3.TabIndex = 27
        Me.CheckBox3.Text = "Obligatorio"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(49, 260)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 26
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'TextBox28
        '
        Me.TextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(870, 115)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(65, 26)
        Me.TextBox28.TabIndex = 24
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox28.Visible = False
        '
        'TextBox27
        '
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(812, 115)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(44, 26)
        Me.TextBox27.TabIndex = 23
        Me.TextBox27.Visible = False
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(781, 86)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(164, 57)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "Età per ulteri. Sconto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "€"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox26
        '
        Me.TextBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.Location = New System.Drawing.Point(609, 114)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(100, 26)
        Me.TextBox26.TabIndex = 22
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(620, 78)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(78, 33)
        Me.Label24.TabIndex = 21
        Me.Label24.Text = "Sconto socio €"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox38
        '
        Me.TextBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.Location = New System.Drawing.Point(507, 114)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(100, 26)
        Me.TextBox38.TabIndex = 20
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox37
        '
        Me.TextBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.Location = New System.Drawing.Point(404, 114)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(100, 26)
        Me.TextBox37.TabIndex = 19
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(509, 79)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(94, 41)
        Me.Label39.TabIndex = 18
        Me.Label39.Text = "Quota Cam. sing. €"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(406, 76)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(85, 38)
        Me.Label35.TabIndex = 17
        Me.Label35.Text = "Quota Acconto €"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox25
        '
        Me.TextBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(22, 115)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(273, 26)
        Me.TextBox25.TabIndex = 15
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(22, 77)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(126, 16)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Gruppo Addebito"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(306, 77)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 34)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Quota Partec. €"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(807, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(111, 16)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "Anno Esercizio"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(332, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 16)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Nota di accredito"
        '
        'TextBox20
        '
        Me.TextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(300, 114)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(100, 26)
        Me.TextBox20.TabIndex = 10
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button8.Location = New System.Drawing.Point(901, 38)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(23, 23)
        Me.Button8.TabIndex = 9
        Me.Button8.Text = "+"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'TextBox34
        '
        Me.TextBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.Location = New System.Drawing.Point(830, 35)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(65, 26)
        Me.TextBox34.TabIndex = 8
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(801, 38)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(23, 23)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "-"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(22, 39)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(273, 24)
        Me.ComboBox2.Sorted = True
        Me.ComboBox2.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(20, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Evento"
        '
        'ListBox5
        '
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.Location = New System.Drawing.Point(537, 736)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(120, 95)
        Me.ListBox5.TabIndex = 111
        Me.ListBox5.Visible = False
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(20, 699)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(182, 21)
        Me.ComboBox5.TabIndex = 102
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(21, 20)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(111, 16)
        Me.Label61.TabIndex = 106
        Me.Label61.Text = "Anno Esercizio"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Lime
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(115, 42)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 23)
        Me.Button4.TabIndex = 105
        Me.Button4.Text = "+"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'TextBox23
        '
        Me.TextBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(44, 39)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(65, 26)
        Me.TextBox23.TabIndex = 104
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Lime
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(15, 42)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 23)
        Me.Button5.TabIndex = 103
        Me.Button5.Text = "-"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Yellow
        Me.GroupBox2.Controls.Add(Me.ListBox3)
        Me.GroupBox2.Controls.Add(Me.BoxPos)
        Me.GroupBox2.Controls.Add(Me.ListBox6)
        Me.GroupBox2.Controls.Add(Me.TipoMov)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.CheckBox9)
        Me.GroupBox2.Controls.Add(Me.CheckBox8)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.TextBox10)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Revoc)
        Me.GroupBox2.Controls.Add(Me.Assegno)
        Me.GroupBox2.Controls.Add(Me.MezzoSpost)
        Me.GroupBox2.Controls.Add(Me.CamSing)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TextBox13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TextBox24)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.TextBox23)
        Me.GroupBox2.Controls.Add(Me.Label61)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 380)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(955, 200)
        Me.GroupBox2.TabIndex = 102
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "INSERIMENTO CONTRIBUTO O DONAZIONI"
        '
        'ListBox3
        '
        Me.ListBox3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 16
        Me.ListBox3.Location = New System.Drawing.Point(382, 105)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(283, 116)
        Me.ListBox3.TabIndex = 128
        Me.ListBox3.Visible = False
        '
        'BoxPos
        '
        Me.BoxPos.Controls.Add(Me.Label59)
        Me.BoxPos.Controls.Add(Me.Label58)
        Me.BoxPos.Controls.Add(Me.Label57)
        Me.BoxPos.Location = New System.Drawing.Point(306, 68)
        Me.BoxPos.Name = "BoxPos"
        Me.BoxPos.Size = New System.Drawing.Size(359, 31)
        Me.BoxPos.TabIndex = 120
        Me.BoxPos.TabStop = False
        Me.BoxPos.Text = "Spesa POS"
        Me.BoxPos.Visible = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(216, 11)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(47, 16)
        Me.Label59.TabIndex = 133
        Me.Label59.Text = "Totale"
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Location = New System.Drawing.Point(269, 11)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(80, 17)
        Me.Label58.TabIndex = 132
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Location = New System.Drawing.Point(103, 11)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(63, 17)
        Me.Label57.TabIndex = 131
        '
        'ListBox6
        '
        Me.ListBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox6.FormattingEnabled = True
        Me.ListBox6.ItemHeight = 15
        Me.ListBox6.Items.AddRange(New Object() {"RP03 per Rimborso eventi interni", "RP04 Per rimborso Viaggi"})
        Me.ListBox6.Location = New System.Drawing.Point(17, 131)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(218, 49)
        Me.ListBox6.TabIndex = 120
        Me.ListBox6.Visible = False
        '
        'TipoMov
        '
        Me.TipoMov.BackColor = System.Drawing.Color.Yellow
        Me.TipoMov.Controls.Add(Me.RadioButton6)
        Me.TipoMov.Controls.Add(Me.Label26)
        Me.TipoMov.Controls.Add(Me.RadioButton5)
        Me.TipoMov.Controls.Add(Me.RadioButton4)
        Me.TipoMov.Controls.Add(Me.RadioButton3)
        Me.TipoMov.Controls.Add(Me.ShapeContainer1)
        Me.TipoMov.Location = New System.Drawing.Point(815, 52)
        Me.TipoMov.Name = "TipoMov"
        Me.TipoMov.Size = New System.Drawing.Size(125, 146)
        Me.TipoMov.TabIndex = 117
        Me.TipoMov.TabStop = False
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(19, 103)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(57, 20)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "POS"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(17, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(93, 16)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Tipo Movim."
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(19, 84)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(82, 20)
        Me.RadioButton5.TabIndex = 2
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Bonifico"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(19, 66)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(87, 20)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Assegno"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(19, 48)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(82, 20)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Contanti"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 18)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(119, 125)
        Me.ShapeContainer1.TabIndex = 3
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.Color.Red
        Me.RectangleShape1.BorderWidth = 3
        Me.RectangleShape1.FillGradientColor = System.Drawing.Color.DarkRed
        Me.RectangleShape1.Location = New System.Drawing.Point(7, 1)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(107, 116)
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(414, 171)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(251, 23)
        Me.Label36.TabIndex = 129
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(198, 170)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(162, 21)
        Me.CheckBox9.TabIndex = 127
        Me.CheckBox9.Text = "Rimborso Quota Parte"
        Me.CheckBox9.UseCompatibleTextRendering = True
        Me.CheckBox9.UseVisualStyleBackColor = True
        Me.CheckBox9.Visible = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(21, 169)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(145, 20)
        Me.CheckBox8.TabIndex = 126
        Me.CheckBox8.Text = "Stampa Ricevuta"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(19, 137)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(646, 28)
        Me.Label37.TabIndex = 125
        Me.Label37.Text = "Doppio Clik sull'Importo per il Saldo o nuovo Acconto"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(148, 105)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(517, 26)
        Me.TextBox10.TabIndex = 124
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(17, 105)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(97, 26)
        Me.TextBox9.TabIndex = 123
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(145, 83)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(126, 16)
        Me.Label11.TabIndex = 122
        Me.Label11.Text = "Cod. Descrizione"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 16)
        Me.Label10.TabIndex = 121
        Me.Label10.Text = "Cod. Descrizione"
        '
        'Revoc
        '
        Me.Revoc.BackColor = System.Drawing.Color.Gold
        Me.Revoc.Controls.Add(Me.TextBox44)
        Me.Revoc.Controls.Add(Me.TextBox43)
        Me.Revoc.Controls.Add(Me.TextBox22)
        Me.Revoc.Controls.Add(Me.Label53)
        Me.Revoc.Controls.Add(Me.Label21)
        Me.Revoc.Controls.Add(Me.Label52)
        Me.Revoc.Location = New System.Drawing.Point(731, 73)
        Me.Revoc.Name = "Revoc"
        Me.Revoc.Size = New System.Drawing.Size(189, 113)
        Me.Revoc.TabIndex = 120
        Me.Revoc.TabStop = False
        Me.Revoc.Text = "REVOCATO"
        Me.Revoc.Visible = False
        '
        'TextBox44
        '
        Me.TextBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.Location = New System.Drawing.Point(86, 81)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(97, 26)
        Me.TextBox44.TabIndex = 121
        '
        'TextBox43
        '
        Me.TextBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.Location = New System.Drawing.Point(86, 49)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(97, 26)
        Me.TextBox43.TabIndex = 121
        '
        'TextBox22
        '
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(86, 19)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(97, 26)
        Me.TextBox22.TabIndex = 121
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(6, 79)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(74, 26)
        Me.Label53.TabIndex = 123
        Me.Label53.Text = "Imp. Restituito" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o Addebbitato" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(63, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(16, 13)
        Me.Label21.TabIndex = 121
        Me.Label21.Text = "IL"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(6, 56)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(72, 13)
        Me.Label52.TabIndex = 122
        Me.Label52.Text = "Imp. Penale €"
        '
        'Assegno
        '
        Me.Assegno.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Assegno.Controls.Add(Me.TextBox46)
        Me.Assegno.Controls.Add(Me.Label55)
        Me.Assegno.Location = New System.Drawing.Point(677, 117)
        Me.Assegno.Name = "Assegno"
        Me.Assegno.Size = New System.Drawing.Size(129, 67)
        Me.Assegno.TabIndex = 119
        Me.Assegno.TabStop = False
        Me.Assegno.Text = "Assegni"
        Me.Assegno.Visible = False
        '
        'TextBox46
        '
        Me.TextBox46.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.Location = New System.Drawing.Point(8, 35)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(115, 26)
        Me.TextBox46.TabIndex = 120
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(22, 18)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(89, 16)
        Me.Label55.TabIndex = 120
        Me.Label55.Text = "N° Assegno"
        '
        'MezzoSpost
        '
        Me.MezzoSpost.BackColor = System.Drawing.Color.Khaki
        Me.MezzoSpost.Controls.Add(Me.RadioButton2)
        Me.MezzoSpost.Controls.Add(Me.Label49)
        Me.MezzoSpost.Controls.Add(Me.TextBox41)
        Me.MezzoSpost.Controls.Add(Me.RadioButton1)
        Me.MezzoSpost.Location = New System.Drawing.Point(685, 105)
        Me.MezzoSpost.Name = "MezzoSpost"
        Me.MezzoSpost.Size = New System.Drawing.Size(235, 79)
        Me.MezzoSpost.TabIndex = 118
        Me.MezzoSpost.TabStop = False
        Me.MezzoSpost.Text = "MEZZO PER SPOSTAMENTO"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(14, 46)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(147, 20)
        Me.RadioButton2.TabIndex = 120
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "MEZZO PRIVATO"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(167, 21)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(57, 16)
        Me.Label49.TabIndex = 119
        Me.Label49.Text = "Prenot."
        '
        'TextBox41
        '
        Me.TextBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(119, 15)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(42, 26)
        Me.TextBox41.TabIndex = 119
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(14, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(99, 20)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "AUTOBUS"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'CamSing
        '
        Me.CamSing.BackColor = System.Drawing.Color.Gold
        Me.CamSing.Controls.Add(Me.CheckBox4)
        Me.CamSing.Location = New System.Drawing.Point(794, 5)
        Me.CamSing.Name = "CamSing"
        Me.CamSing.Size = New System.Drawing.Size(155, 45)
        Me.CamSing.TabIndex = 116
        Me.CamSing.TabStop = False
        Me.CamSing.Text = "Camer. Sing."
        Me.CamSing.Visible = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(14, 21)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox4.TabIndex = 113
        Me.CheckBox4.Text = "SI"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Yellow
        Me.Label13.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(360, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(346, 26)
        Me.Label13.TabIndex = 115
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(257, 39)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(97, 26)
        Me.TextBox13.TabIndex = 114
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(261, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 16)
        Me.Label12.TabIndex = 113
        Me.Label12.Text = "Importo €"
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(147, 39)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(97, 26)
        Me.TextBox8.TabIndex = 112
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(145, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 16)
        Me.Label9.TabIndex = 111
        Me.Label9.Text = "Data inserim."
        '
        'TextBox24
        '
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox24.Location = New System.Drawing.Point(718, 7)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(65, 26)
        Me.TextBox24.TabIndex = 110
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(598, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(119, 16)
        Me.Label22.TabIndex = 109
        Me.Label22.Text = "Cod. Movimento"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(478, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(114, 23)
        Me.Label20.TabIndex = 108
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(334, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(138, 16)
        Me.Label19.TabIndex = 107
        Me.Label19.Text = "Importo Raccolto €"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(358, 852)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(36, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "SI"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox36
        '
        Me.TextBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.Location = New System.Drawing.Point(20, 742)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(65, 26)
        Me.TextBox36.TabIndex = 103
        Me.TextBox36.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(17, 723)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(128, 16)
        Me.Label31.TabIndex = 104
        Me.Label31.Text = "Archivio non Soci"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(243, 848)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 115
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(157, 578)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 23)
        Me.Label30.TabIndex = 116
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(17, 582)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 34)
        Me.Label17.TabIndex = 117
        '
        'Modifica
        '
        Me.Modifica.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Modifica.Image = CType(resources.GetObject("Modifica.Image"), System.Drawing.Image)
        Me.Modifica.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Modifica.Location = New System.Drawing.Point(816, 590)
        Me.Modifica.Name = "Modifica"
        Me.Modifica.Size = New System.Drawing.Size(70, 60)
        Me.Modifica.TabIndex = 111
        Me.Modifica.Text = "Modifica"
        Me.Modifica.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Modifica.UseVisualStyleBackColor = False
        Me.Modifica.Visible = False
        '
        'SALVACLI
        '
        Me.SALVACLI.BackColor = System.Drawing.Color.White
        Me.SALVACLI.Image = CType(resources.GetObject("SALVACLI.Image"), System.Drawing.Image)
        Me.SALVACLI.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SALVACLI.Location = New System.Drawing.Point(816, 594)
        Me.SALVACLI.Name = "SALVACLI"
        Me.SALVACLI.Size = New System.Drawing.Size(70, 56)
        Me.SALVACLI.TabIndex = 114
        Me.SALVACLI.Text = "Salva Ric"
        Me.SALVACLI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SALVACLI.UseVisualStyleBackColor = False
        Me.SALVACLI.Visible = False
        '
        'USCITA
        '
        Me.USCITA.BackColor = System.Drawing.Color.White
        Me.USCITA.Image = CType(resources.GetObject("USCITA.Image"), System.Drawing.Image)
        Me.USCITA.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.USCITA.Location = New System.Drawing.Point(897, 590)
        Me.USCITA.Name = "USCITA"
        Me.USCITA.Size = New System.Drawing.Size(70, 60)
        Me.USCITA.TabIndex = 112
        Me.USCITA.Text = "ESCI"
        Me.USCITA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.USCITA.UseVisualStyleBackColor = False
        Me.USCITA.Visible = False
        '
        'Stampa
        '
        Me.Stampa.BackColor = System.Drawing.Color.White
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Stampa.Location = New System.Drawing.Point(735, 590)
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(70, 60)
        Me.Stampa.TabIndex = 110
        Me.Stampa.Text = "Ristam Ric"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.UseVisualStyleBackColor = False
        Me.Stampa.Visible = False
        '
        'AnnStra
        '
        Me.AnnStra.BackColor = System.Drawing.Color.White
        Me.AnnStra.Image = CType(resources.GetObject("AnnStra.Image"), System.Drawing.Image)
        Me.AnnStra.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnnStra.Location = New System.Drawing.Point(427, 590)
        Me.AnnStra.Name = "AnnStra"
        Me.AnnStra.Size = New System.Drawing.Size(70, 60)
        Me.AnnStra.TabIndex = 109
        Me.AnnStra.Text = "Annulla Ev"
        Me.AnnStra.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnnStra.UseVisualStyleBackColor = False
        Me.AnnStra.Visible = False
        '
        'VediElenco
        '
        Me.VediElenco.BackColor = System.Drawing.Color.White
        Me.VediElenco.Image = CType(resources.GetObject("VediElenco.Image"), System.Drawing.Image)
        Me.VediElenco.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VediElenco.Location = New System.Drawing.Point(354, 590)
        Me.VediElenco.Name = "VediElenco"
        Me.VediElenco.Size = New System.Drawing.Size(70, 60)
        Me.VediElenco.TabIndex = 108
        Me.VediElenco.Text = "Liste"
        Me.VediElenco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.VediElenco.UseVisualStyleBackColor = False
        Me.VediElenco.Visible = False
        '
        'NonSoc
        '
        Me.NonSoc.BackColor = System.Drawing.Color.White
        Me.NonSoc.Image = CType(resources.GetObject("NonSoc.Image"), System.Drawing.Image)
        Me.NonSoc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.NonSoc.Location = New System.Drawing.Point(503, 590)
        Me.NonSoc.Name = "NonSoc"
        Me.NonSoc.Size = New System.Drawing.Size(70, 60)
        Me.NonSoc.TabIndex = 107
        Me.NonSoc.Text = "No Soci"
        Me.NonSoc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.NonSoc.UseVisualStyleBackColor = False
        Me.NonSoc.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(583, 590)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 60)
        Me.Button2.TabIndex = 106
        Me.Button2.Text = "Cambia Ev"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(659, 590)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 60)
        Me.Button1.TabIndex = 105
        Me.Button1.Text = "Nuovo Soc"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Logo2
        '
        Me.Logo2.Location = New System.Drawing.Point(844, -1)
        Me.Logo2.Name = "Logo2"
        Me.Logo2.Size = New System.Drawing.Size(138, 131)
        Me.Logo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo2.TabIndex = 94
        Me.Logo2.TabStop = False
        '
        'Logo1
        '
        Me.Logo1.Location = New System.Drawing.Point(1, -1)
        Me.Logo1.Name = "Logo1"
        Me.Logo1.Size = New System.Drawing.Size(138, 131)
        Me.Logo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo1.TabIndex = 93
        Me.Logo1.TabStop = False
        '
        'ListBox4
        '
        Me.ListBox4.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.ItemHeight = 18
        Me.ListBox4.Location = New System.Drawing.Point(11, 175)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(956, 184)
        Me.ListBox4.TabIndex = 118
        Me.ListBox4.Visible = False
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(312, 861)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(8, 20)
        Me.TextBox45.TabIndex = 119
        '
        'Contr_Soci
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1023, 653)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.TextBox45)
        Me.Controls.Add(Me.TitoloEvent)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.Modifica)
        Me.Controls.Add(Me.SALVACLI)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.USCITA)
        Me.Controls.Add(Me.Stampa)
        Me.Controls.Add(Me.AnnStra)
        Me.Controls.Add(Me.VediElenco)
        Me.Controls.Add(Me.NonSoc)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TextBox36)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.Anagraf)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Bianco)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Logo2)
        Me.Controls.Add(Me.Logo1)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Contr_Soci"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONTRIBUTI DEI SOCI"
        Me.Anagraf.ResumeLayout(False)
        Me.Anagraf.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.AccVers.ResumeLayout(False)
        Me.AccVers.PerformLayout()
        Me.Residenza.ResumeLayout(False)
        Me.Residenza.PerformLayout()
        Me.Compagno.ResumeLayout(False)
        Me.Compagno.PerformLayout()
        Me.TitoloEvent.ResumeLayout(False)
        Me.TitoloEvent.PerformLayout()
        Me.AnnullaEvento.ResumeLayout(False)
        CType(Me.EVENTOSCELTO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.BoxPos.ResumeLayout(False)
        Me.BoxPos.PerformLayout()
        Me.TipoMov.ResumeLayout(False)
        Me.TipoMov.PerformLayout()
        Me.Revoc.ResumeLayout(False)
        Me.Revoc.PerformLayout()
        Me.Assegno.ResumeLayout(False)
        Me.Assegno.PerformLayout()
        Me.MezzoSpost.ResumeLayout(False)
        Me.MezzoSpost.PerformLayout()
        Me.CamSing.ResumeLayout(False)
        Me.CamSing.PerformLayout()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
