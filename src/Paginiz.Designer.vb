Partial Class Paginiz
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Paginiz))
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Indirizzi = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ACCESSO = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.MenuSoci = New System.Windows.Forms.Panel()
        Me.Ricerca = New System.Windows.Forms.Button()
        Me.FineRic = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Statistiche = New System.Windows.Forms.Button()
        Me.RinnovoTess = New System.Windows.Forms.Button()
        Me.EventiSTRA = New System.Windows.Forms.Button()
        Me.GestAttivita = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.MenuContabilita = New System.Windows.Forms.Panel()
        Me.Scadensario = New System.Windows.Forms.Button()
        Me.Consuntivi = New System.Windows.Forms.Button()
        Me.ConteggiBil = New System.Windows.Forms.Button()
        Me.MovimentiBar = New System.Windows.Forms.Button()
        Me.PrimaNota = New System.Windows.Forms.Button()
        Me.ResocontoGior = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MENUPrincipale = New System.Windows.Forms.Panel()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.AnnGest = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.USCITA = New System.Windows.Forms.Button()
        Me.Documenti = New System.Windows.Forms.Button()
        Me.Utilita = New System.Windows.Forms.Button()
        Me.Soci = New System.Windows.Forms.Button()
        Me.Contabil = New System.Windows.Forms.Button()
        Me.MenuUtilita = New System.Windows.Forms.Panel()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.COPIAARCHIVI = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.ScegliCartella = New System.Windows.Forms.Button()
        Me.DescrizMovim = New System.Windows.Forms.Button()
        Me.CreaMovim = New System.Windows.Forms.Button()
        Me.PERSONALIZZA = New System.Windows.Forms.Button()
        Me.GestioneTess = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.MenuDocumenti = New System.Windows.Forms.Panel()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.GestProtocollo = New System.Windows.Forms.Button()
        Me.Bilanci = New System.Windows.Forms.Button()
        Me.FattureSpesa = New System.Windows.Forms.Button()
        Me.VerbaliCom = New System.Windows.Forms.Button()
        Me.VerbaliAss = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.AccessoMod = New System.Windows.Forms.Panel()
        Me.Button68 = New System.Windows.Forms.Button()
        Me.Button67 = New System.Windows.Forms.Button()
        Me.Button66 = New System.Windows.Forms.Button()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ACCESSOPRIMO = New System.Windows.Forms.Panel()
        Me.InfPass = New System.Windows.Forms.GroupBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PannelloEventi = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.EventoPross = New System.Windows.Forms.PictureBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Compleanni = New System.Windows.Forms.Panel()
        Me.TITOLO = New System.Windows.Forms.Label()
        Me.ComplGiorno = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Tessera = New System.Windows.Forms.Label()
        Me.Button70 = New System.Windows.Forms.Button()
        Me.Button73 = New System.Windows.Forms.Button()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Stampa = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.label28 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Cercasoci = New System.Windows.Forms.Panel()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.OP_SCELTA = New System.Windows.Forms.GroupBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.OP_STAMPA = New System.Windows.Forms.GroupBox()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.TitoloRicerca = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button72 = New System.Windows.Forms.Button()
        Me.Button69 = New System.Windows.Forms.Button()
        Me.Stampelen = New System.Windows.Forms.Button()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Logo3 = New System.Windows.Forms.PictureBox()
        Me.Logo2 = New System.Windows.Forms.PictureBox()
        Me.Logo1 = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Crediti = New System.Windows.Forms.GroupBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Indirizzi.SuspendLayout()
        Me.ACCESSO.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuSoci.SuspendLayout()
        Me.MenuContabilita.SuspendLayout()
        Me.MENUPrincipale.SuspendLayout()
        Me.MenuUtilita.SuspendLayout()
        Me.MenuDocumenti.SuspendLayout()
        Me.AccessoMod.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ACCESSOPRIMO.SuspendLayout()
        Me.InfPass.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PannelloEventi.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EventoPross, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Compleanni.SuspendLayout()
        Me.Cercasoci.SuspendLayout()
        Me.OP_SCELTA.SuspendLayout()
        Me.OP_STAMPA.SuspendLayout()
        CType(Me.Logo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Crediti.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 15)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "Dati"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(75, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(350, 16)
        Me.Label26.TabIndex = 27
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.White
        Me.Label41.Font = New System.Drawing.Font("Cooper Black", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(136, -1)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(713, 45)
        Me.Label41.TabIndex = 42
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.White
        Me.Label42.Font = New System.Drawing.Font("Cooper Black", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(136, 43)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(713, 27)
        Me.Label42.TabIndex = 43
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.White
        Me.Label43.Font = New System.Drawing.Font("Monotype Corsiva", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(136, 69)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(713, 26)
        Me.Label43.TabIndex = 44
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(7, 51)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(32, 15)
        Me.Label47.TabIndex = 48
        Me.Label47.Text = "Foto"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.White
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Location = New System.Drawing.Point(75, 34)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(350, 16)
        Me.Label48.TabIndex = 49
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(7, 32)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(45, 15)
        Me.Label49.TabIndex = 50
        Me.Label49.Text = "Fatture"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.White
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Location = New System.Drawing.Point(75, 51)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(350, 16)
        Me.Label50.TabIndex = 51
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(7, 68)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(58, 15)
        Me.Label51.TabIndex = 52
        Me.Label51.Text = "Protocolli"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.White
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Location = New System.Drawing.Point(75, 68)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(350, 16)
        Me.Label52.TabIndex = 53
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(7, 85)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(43, 15)
        Me.Label60.TabIndex = 61
        Me.Label60.Text = "Verbali"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.White
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(75, 85)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(350, 16)
        Me.Label61.TabIndex = 62
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(7, 102)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(43, 15)
        Me.Label65.TabIndex = 66
        Me.Label65.Text = "Bilanci"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.White
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Location = New System.Drawing.Point(75, 102)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(350, 16)
        Me.Label66.TabIndex = 67
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.White
        Me.Label76.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(136, 94)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(713, 35)
        Me.Label76.TabIndex = 77
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Indirizzi
        '
        Me.Indirizzi.AutoSize = True
        Me.Indirizzi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Indirizzi.Controls.Add(Me.Label21)
        Me.Indirizzi.Controls.Add(Me.Label22)
        Me.Indirizzi.Controls.Add(Me.Label92)
        Me.Indirizzi.Controls.Add(Me.Label23)
        Me.Indirizzi.Controls.Add(Me.Label19)
        Me.Indirizzi.Controls.Add(Me.Label93)
        Me.Indirizzi.Controls.Add(Me.Label27)
        Me.Indirizzi.Controls.Add(Me.Label25)
        Me.Indirizzi.Controls.Add(Me.Label26)
        Me.Indirizzi.Controls.Add(Me.Label49)
        Me.Indirizzi.Controls.Add(Me.Label48)
        Me.Indirizzi.Controls.Add(Me.Label47)
        Me.Indirizzi.Controls.Add(Me.Label50)
        Me.Indirizzi.Controls.Add(Me.Label51)
        Me.Indirizzi.Controls.Add(Me.Label60)
        Me.Indirizzi.Controls.Add(Me.Label65)
        Me.Indirizzi.Controls.Add(Me.Label52)
        Me.Indirizzi.Controls.Add(Me.Label61)
        Me.Indirizzi.Controls.Add(Me.Label66)
        Me.Indirizzi.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indirizzi.Location = New System.Drawing.Point(7, 469)
        Me.Indirizzi.Name = "Indirizzi"
        Me.Indirizzi.Size = New System.Drawing.Size(432, 207)
        Me.Indirizzi.TabIndex = 81
        Me.Indirizzi.TabStop = False
        Me.Indirizzi.Text = "Indirizzi Archivi"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(75, 136)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(350, 16)
        Me.Label21.TabIndex = 96
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 136)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 15)
        Me.Label22.TabIndex = 97
        Me.Label22.Text = "Elaborati"
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.White
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Location = New System.Drawing.Point(75, 119)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(350, 16)
        Me.Label92.TabIndex = 94
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(131, -1)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(0, 13)
        Me.Label23.TabIndex = 114
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(178, 177)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(240, 14)
        Me.Label19.TabIndex = 116
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(5, 119)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(57, 15)
        Me.Label93.TabIndex = 95
        Me.Label93.Text = "Comunic."
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(178, 163)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(240, 14)
        Me.Label27.TabIndex = 98
        '
        'ACCESSO
        '
        Me.ACCESSO.BackColor = System.Drawing.Color.PaleGreen
        Me.ACCESSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ACCESSO.Controls.Add(Me.Label20)
        Me.ACCESSO.Controls.Add(Me.Button2)
        Me.ACCESSO.Controls.Add(Me.Label88)
        Me.ACCESSO.Controls.Add(Me.Label13)
        Me.ACCESSO.Controls.Add(Me.Button60)
        Me.ACCESSO.Controls.Add(Me.Button61)
        Me.ACCESSO.Controls.Add(Me.Label15)
        Me.ACCESSO.Controls.Add(Me.Label16)
        Me.ACCESSO.Controls.Add(Me.TextBox15)
        Me.ACCESSO.Controls.Add(Me.TextBox16)
        Me.ACCESSO.Controls.Add(Me.PictureBox3)
        Me.ACCESSO.Controls.Add(Me.Label17)
        Me.ACCESSO.Location = New System.Drawing.Point(281, 140)
        Me.ACCESSO.Name = "ACCESSO"
        Me.ACCESSO.Size = New System.Drawing.Size(318, 320)
        Me.ACCESSO.TabIndex = 110
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(69, 172)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(186, 13)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Tieni premuto per leggere la password"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Green
        Me.Button2.Location = New System.Drawing.Point(270, 168)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 20)
        Me.Button2.TabIndex = 12
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(69, 269)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(112, 15)
        Me.Label88.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(27, 269)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Master:"
        '
        'Button60
        '
        Me.Button60.BackColor = System.Drawing.Color.PaleGreen
        Me.Button60.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button60.Location = New System.Drawing.Point(179, 207)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(85, 30)
        Me.Button60.TabIndex = 9
        Me.Button60.Text = "Annulla"
        Me.Button60.UseVisualStyleBackColor = False
        Me.Button60.Visible = False
        '
        'Button61
        '
        Me.Button61.BackColor = System.Drawing.Color.PaleGreen
        Me.Button61.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button61.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button61.Location = New System.Drawing.Point(58, 207)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(85, 30)
        Me.Button61.TabIndex = 8
        Me.Button61.Text = "Conferma"
        Me.Button61.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 141)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "PassWord"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 104)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 16)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "User"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(132, 140)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox15.Size = New System.Drawing.Size(159, 20)
        Me.TextBox15.TabIndex = 3
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(132, 103)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(159, 20)
        Me.TextBox16.TabIndex = 2
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(244, 27)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(55, 50)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Monotype Corsiva", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(1, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(218, 39)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Login Operatore"
        '
        'MenuSoci
        '
        Me.MenuSoci.BackColor = System.Drawing.Color.PaleGreen
        Me.MenuSoci.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MenuSoci.Controls.Add(Me.Ricerca)
        Me.MenuSoci.Controls.Add(Me.FineRic)
        Me.MenuSoci.Controls.Add(Me.Label2)
        Me.MenuSoci.Controls.Add(Me.Statistiche)
        Me.MenuSoci.Controls.Add(Me.RinnovoTess)
        Me.MenuSoci.Controls.Add(Me.EventiSTRA)
        Me.MenuSoci.Controls.Add(Me.GestAttivita)
        Me.MenuSoci.Controls.Add(Me.Button1)
        Me.MenuSoci.Controls.Add(Me.ShapeContainer2)
        Me.MenuSoci.Location = New System.Drawing.Point(281, 140)
        Me.MenuSoci.Name = "MenuSoci"
        Me.MenuSoci.Size = New System.Drawing.Size(318, 320)
        Me.MenuSoci.TabIndex = 98
        '
        'Ricerca
        '
        Me.Ricerca.BackColor = System.Drawing.Color.White
        Me.Ricerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ricerca.Image = CType(resources.GetObject("Ricerca.Image"), System.Drawing.Image)
        Me.Ricerca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Ricerca.Location = New System.Drawing.Point(11, 268)
        Me.Ricerca.Name = "Ricerca"
        Me.Ricerca.Size = New System.Drawing.Size(300, 45)
        Me.Ricerca.TabIndex = 16
        Me.Ricerca.Text = "      RICERCA e COMUNIC.  AI SOCI"
        Me.Ricerca.UseVisualStyleBackColor = False
        '
        'FineRic
        '
        Me.FineRic.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FineRic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FineRic.Image = CType(resources.GetObject("FineRic.Image"), System.Drawing.Image)
        Me.FineRic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FineRic.Location = New System.Drawing.Point(11, 268)
        Me.FineRic.Name = "FineRic"
        Me.FineRic.Size = New System.Drawing.Size(300, 45)
        Me.FineRic.TabIndex = 19
        Me.FineRic.Text = "FINE RICERCA SOCI"
        Me.FineRic.UseVisualStyleBackColor = False
        Me.FineRic.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Stencil", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(63, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(195, 23)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "GESTIONE SOCI"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Statistiche
        '
        Me.Statistiche.BackColor = System.Drawing.Color.White
        Me.Statistiche.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Statistiche.Image = CType(resources.GetObject("Statistiche.Image"), System.Drawing.Image)
        Me.Statistiche.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Statistiche.Location = New System.Drawing.Point(11, 221)
        Me.Statistiche.Name = "Statistiche"
        Me.Statistiche.Size = New System.Drawing.Size(300, 45)
        Me.Statistiche.TabIndex = 15
        Me.Statistiche.Text = "     STATISTICHE ASSOCIATI"
        Me.Statistiche.UseVisualStyleBackColor = False
        '
        'RinnovoTess
        '
        Me.RinnovoTess.BackColor = System.Drawing.Color.White
        Me.RinnovoTess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RinnovoTess.Image = CType(resources.GetObject("RinnovoTess.Image"), System.Drawing.Image)
        Me.RinnovoTess.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RinnovoTess.Location = New System.Drawing.Point(11, 172)
        Me.RinnovoTess.Name = "RinnovoTess"
        Me.RinnovoTess.Size = New System.Drawing.Size(300, 45)
        Me.RinnovoTess.TabIndex = 14
        Me.RinnovoTess.Text = "        RINNOVO TESSERAMENTO"
        Me.RinnovoTess.UseVisualStyleBackColor = False
        '
        'EventiSTRA
        '
        Me.EventiSTRA.BackColor = System.Drawing.Color.White
        Me.EventiSTRA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EventiSTRA.Image = CType(resources.GetObject("EventiSTRA.Image"), System.Drawing.Image)
        Me.EventiSTRA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EventiSTRA.Location = New System.Drawing.Point(11, 125)
        Me.EventiSTRA.Name = "EventiSTRA"
        Me.EventiSTRA.Size = New System.Drawing.Size(300, 45)
        Me.EventiSTRA.TabIndex = 13
        Me.EventiSTRA.Text = "    EVENTI STRAORDINARI"
        Me.EventiSTRA.UseVisualStyleBackColor = False
        '
        'GestAttivita
        '
        Me.GestAttivita.BackColor = System.Drawing.Color.White
        Me.GestAttivita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GestAttivita.Image = CType(resources.GetObject("GestAttivita.Image"), System.Drawing.Image)
        Me.GestAttivita.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GestAttivita.Location = New System.Drawing.Point(10, 78)
        Me.GestAttivita.Name = "GestAttivita"
        Me.GestAttivita.Size = New System.Drawing.Size(300, 45)
        Me.GestAttivita.TabIndex = 12
        Me.GestAttivita.Text = "GESTIONE ATTIVITA'"
        Me.GestAttivita.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(10, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(300, 45)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "    INSERIMENTO / MODIFICA SOCI"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(314, 316)
        Me.ShapeContainer2.TabIndex = 18
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -5
        Me.LineShape1.X2 = -5
        Me.LineShape1.Y1 = -73
        Me.LineShape1.Y2 = 300
        '
        'MenuContabilita
        '
        Me.MenuContabilita.BackColor = System.Drawing.Color.PaleGreen
        Me.MenuContabilita.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MenuContabilita.Controls.Add(Me.Scadensario)
        Me.MenuContabilita.Controls.Add(Me.Consuntivi)
        Me.MenuContabilita.Controls.Add(Me.ConteggiBil)
        Me.MenuContabilita.Controls.Add(Me.MovimentiBar)
        Me.MenuContabilita.Controls.Add(Me.PrimaNota)
        Me.MenuContabilita.Controls.Add(Me.ResocontoGior)
        Me.MenuContabilita.Controls.Add(Me.Label1)
        Me.MenuContabilita.Location = New System.Drawing.Point(281, 140)
        Me.MenuContabilita.Name = "MenuContabilita"
        Me.MenuContabilita.Size = New System.Drawing.Size(319, 320)
        Me.MenuContabilita.TabIndex = 99
        '
        'Scadensario
        '
        Me.Scadensario.BackColor = System.Drawing.Color.White
        Me.Scadensario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scadensario.ForeColor = System.Drawing.Color.Blue
        Me.Scadensario.Image = CType(resources.GetObject("Scadensario.Image"), System.Drawing.Image)
        Me.Scadensario.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Scadensario.Location = New System.Drawing.Point(9, 269)
        Me.Scadensario.Name = "Scadensario"
        Me.Scadensario.Size = New System.Drawing.Size(300, 45)
        Me.Scadensario.TabIndex = 97
        Me.Scadensario.Text = "    SCADENSARIO FATTURE"
        Me.Scadensario.UseVisualStyleBackColor = False
        '
        'Consuntivi
        '
        Me.Consuntivi.BackColor = System.Drawing.Color.White
        Me.Consuntivi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Consuntivi.ForeColor = System.Drawing.Color.Blue
        Me.Consuntivi.Image = CType(resources.GetObject("Consuntivi.Image"), System.Drawing.Image)
        Me.Consuntivi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Consuntivi.Location = New System.Drawing.Point(9, 220)
        Me.Consuntivi.Name = "Consuntivi"
        Me.Consuntivi.Size = New System.Drawing.Size(300, 45)
        Me.Consuntivi.TabIndex = 96
        Me.Consuntivi.Text = "   CONSUNTIVI"
        Me.Consuntivi.UseVisualStyleBackColor = False
        '
        'ConteggiBil
        '
        Me.ConteggiBil.BackColor = System.Drawing.Color.White
        Me.ConteggiBil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConteggiBil.ForeColor = System.Drawing.Color.Blue
        Me.ConteggiBil.Image = CType(resources.GetObject("ConteggiBil.Image"), System.Drawing.Image)
        Me.ConteggiBil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ConteggiBil.Location = New System.Drawing.Point(9, 169)
        Me.ConteggiBil.Name = "ConteggiBil"
        Me.ConteggiBil.Size = New System.Drawing.Size(300, 45)
        Me.ConteggiBil.TabIndex = 94
        Me.ConteggiBil.Text = "CONTEGGI BILIARDO"
        Me.ConteggiBil.UseVisualStyleBackColor = False
        '
        'MovimentiBar
        '
        Me.MovimentiBar.BackColor = System.Drawing.Color.White
        Me.MovimentiBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MovimentiBar.ForeColor = System.Drawing.Color.Blue
        Me.MovimentiBar.Image = CType(resources.GetObject("MovimentiBar.Image"), System.Drawing.Image)
        Me.MovimentiBar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MovimentiBar.Location = New System.Drawing.Point(9, 121)
        Me.MovimentiBar.Name = "MovimentiBar"
        Me.MovimentiBar.Size = New System.Drawing.Size(300, 45)
        Me.MovimentiBar.TabIndex = 93
        Me.MovimentiBar.Text = "MOVIMENTI BAR"
        Me.MovimentiBar.UseVisualStyleBackColor = False
        '
        'PrimaNota
        '
        Me.PrimaNota.BackColor = System.Drawing.Color.White
        Me.PrimaNota.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaNota.ForeColor = System.Drawing.Color.Blue
        Me.PrimaNota.Image = CType(resources.GetObject("PrimaNota.Image"), System.Drawing.Image)
        Me.PrimaNota.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrimaNota.Location = New System.Drawing.Point(9, 27)
        Me.PrimaNota.Name = "PrimaNota"
        Me.PrimaNota.Size = New System.Drawing.Size(300, 45)
        Me.PrimaNota.TabIndex = 92
        Me.PrimaNota.Text = "PRIMA NOTA "
        Me.PrimaNota.UseVisualStyleBackColor = False
        '
        'ResocontoGior
        '
        Me.ResocontoGior.BackColor = System.Drawing.Color.White
        Me.ResocontoGior.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResocontoGior.ForeColor = System.Drawing.Color.Blue
        Me.ResocontoGior.Image = CType(resources.GetObject("ResocontoGior.Image"), System.Drawing.Image)
        Me.ResocontoGior.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ResocontoGior.Location = New System.Drawing.Point(9, 74)
        Me.ResocontoGior.Name = "ResocontoGior"
        Me.ResocontoGior.Size = New System.Drawing.Size(300, 45)
        Me.ResocontoGior.TabIndex = 91
        Me.ResocontoGior.Text = "       RESOCONTO GIORNALIERO"
        Me.ResocontoGior.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.PaleGreen
        Me.Label1.Font = New System.Drawing.Font("Stencil", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label1.Location = New System.Drawing.Point(77, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 23)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "CONTABILITA'"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MENUPrincipale
        '
        Me.MENUPrincipale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MENUPrincipale.Controls.Add(Me.Label90)
        Me.MENUPrincipale.Controls.Add(Me.Label18)
        Me.MENUPrincipale.Controls.Add(Me.Label8)
        Me.MENUPrincipale.Controls.Add(Me.AnnGest)
        Me.MENUPrincipale.Controls.Add(Me.Label3)
        Me.MENUPrincipale.Controls.Add(Me.USCITA)
        Me.MENUPrincipale.Controls.Add(Me.Documenti)
        Me.MENUPrincipale.Controls.Add(Me.Utilita)
        Me.MENUPrincipale.Controls.Add(Me.Soci)
        Me.MENUPrincipale.Controls.Add(Me.Contabil)
        Me.MENUPrincipale.Location = New System.Drawing.Point(7, 140)
        Me.MENUPrincipale.Name = "MENUPrincipale"
        Me.MENUPrincipale.Size = New System.Drawing.Size(270, 320)
        Me.MENUPrincipale.TabIndex = 100
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(52, 56)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(206, 17)
        Me.Label90.TabIndex = 112
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(2, 56)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 13)
        Me.Label18.TabIndex = 111
        Me.Label18.Text = "Utente :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 13)
        Me.Label8.TabIndex = 110
        Me.Label8.Text = "Anno di Gestione"
        '
        'AnnGest
        '
        Me.AnnGest.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AnnGest.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AnnGest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnGest.Location = New System.Drawing.Point(99, 29)
        Me.AnnGest.Name = "AnnGest"
        Me.AnnGest.Size = New System.Drawing.Size(66, 15)
        Me.AnnGest.TabIndex = 109
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(3, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(299, 23)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "MENU PRINCIPALE"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USCITA
        '
        Me.USCITA.BackColor = System.Drawing.Color.PaleGreen
        Me.USCITA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USCITA.Image = CType(resources.GetObject("USCITA.Image"), System.Drawing.Image)
        Me.USCITA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.USCITA.Location = New System.Drawing.Point(8, 268)
        Me.USCITA.Name = "USCITA"
        Me.USCITA.Size = New System.Drawing.Size(250, 45)
        Me.USCITA.TabIndex = 9
        Me.USCITA.Text = "USCITA"
        Me.USCITA.UseVisualStyleBackColor = False
        '
        'Documenti
        '
        Me.Documenti.BackColor = System.Drawing.Color.PaleGreen
        Me.Documenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Documenti.Image = CType(resources.GetObject("Documenti.Image"), System.Drawing.Image)
        Me.Documenti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Documenti.Location = New System.Drawing.Point(7, 221)
        Me.Documenti.Name = "Documenti"
        Me.Documenti.Size = New System.Drawing.Size(250, 45)
        Me.Documenti.TabIndex = 8
        Me.Documenti.Text = "        DOCUMENTI"
        Me.Documenti.UseVisualStyleBackColor = False
        '
        'Utilita
        '
        Me.Utilita.BackColor = System.Drawing.Color.PaleGreen
        Me.Utilita.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Utilita.Image = CType(resources.GetObject("Utilita.Image"), System.Drawing.Image)
        Me.Utilita.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Utilita.Location = New System.Drawing.Point(7, 174)
        Me.Utilita.Name = "Utilita"
        Me.Utilita.Size = New System.Drawing.Size(250, 45)
        Me.Utilita.TabIndex = 7
        Me.Utilita.Text = "UTILITA'"
        Me.Utilita.UseVisualStyleBackColor = False
        '
        'Soci
        '
        Me.Soci.BackColor = System.Drawing.Color.PaleGreen
        Me.Soci.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Soci.Image = CType(resources.GetObject("Soci.Image"), System.Drawing.Image)
        Me.Soci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Soci.Location = New System.Drawing.Point(7, 128)
        Me.Soci.Name = "Soci"
        Me.Soci.Size = New System.Drawing.Size(250, 45)
        Me.Soci.TabIndex = 6
        Me.Soci.Text = "SOCI"
        Me.Soci.UseVisualStyleBackColor = False
        '
        'Contabil
        '
        Me.Contabil.BackColor = System.Drawing.Color.PaleGreen
        Me.Contabil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contabil.Image = CType(resources.GetObject("Contabil.Image"), System.Drawing.Image)
        Me.Contabil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Contabil.Location = New System.Drawing.Point(7, 82)
        Me.Contabil.Name = "Contabil"
        Me.Contabil.Size = New System.Drawing.Size(250, 45)
        Me.Contabil.TabIndex = 5
        Me.Contabil.Text = "CONTABILITA'"
        Me.Contabil.UseVisualStyleBackColor = False
        '
        'MenuUtilita
        '
        Me.MenuUtilita.BackColor = System.Drawing.Color.PaleGreen
        Me.MenuUtilita.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MenuUtilita.Controls.Add(Me.Button57)
        Me.MenuUtilita.Controls.Add(Me.Button56)
        Me.MenuUtilita.Controls.Add(Me.Button52)
        Me.MenuUtilita.Controls.Add(Me.COPIAARCHIVI)
        Me.MenuUtilita.Controls.Add(Me.Button39)
        Me.MenuUtilita.Controls.Add(Me.ScegliCartella)
        Me.MenuUtilita.Controls.Add(Me.DescrizMovim)
        Me.MenuUtilita.Controls.Add(Me.CreaMovim)
        Me.MenuUtilita.Controls.Add(Me.PERSONALIZZA)
        Me.MenuUtilita.Controls.Add(Me.GestioneTess)
        Me.MenuUtilita.Controls.Add(Me.Label4)
        Me.MenuUtilita.Controls.Add(Me.ShapeContainer1)
        Me.MenuUtilita.Location = New System.Drawing.Point(281, 140)
        Me.MenuUtilita.Name = "MenuUtilita"
        Me.MenuUtilita.Size = New System.Drawing.Size(690, 320)
        Me.MenuUtilita.TabIndex = 101
        '
        'Button57
        '
        Me.Button57.BackColor = System.Drawing.Color.White
        Me.Button57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button57.Image = CType(resources.GetObject("Button57.Image"), System.Drawing.Image)
        Me.Button57.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button57.Location = New System.Drawing.Point(352, 257)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(300, 50)
        Me.Button57.TabIndex = 13
        Me.Button57.Text = "GESTIONE OPERATORI"
        Me.Button57.UseVisualStyleBackColor = False
        '
        'Button56
        '
        Me.Button56.BackColor = System.Drawing.Color.White
        Me.Button56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button56.Image = CType(resources.GetObject("Button56.Image"), System.Drawing.Image)
        Me.Button56.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button56.Location = New System.Drawing.Point(352, 202)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(300, 50)
        Me.Button56.TabIndex = 12
        Me.Button56.Text = "CREA LOGO STAMPA"
        Me.Button56.UseVisualStyleBackColor = False
        '
        'Button52
        '
        Me.Button52.BackColor = System.Drawing.Color.White
        Me.Button52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.Image = CType(resources.GetObject("Button52.Image"), System.Drawing.Image)
        Me.Button52.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button52.Location = New System.Drawing.Point(352, 145)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(300, 50)
        Me.Button52.TabIndex = 11
        Me.Button52.Text = "SCELTA ICONE DI MBASE"
        Me.Button52.UseVisualStyleBackColor = False
        '
        'COPIAARCHIVI
        '
        Me.COPIAARCHIVI.BackColor = System.Drawing.Color.White
        Me.COPIAARCHIVI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COPIAARCHIVI.Image = CType(resources.GetObject("COPIAARCHIVI.Image"), System.Drawing.Image)
        Me.COPIAARCHIVI.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.COPIAARCHIVI.Location = New System.Drawing.Point(352, 90)
        Me.COPIAARCHIVI.Name = "COPIAARCHIVI"
        Me.COPIAARCHIVI.Size = New System.Drawing.Size(300, 50)
        Me.COPIAARCHIVI.TabIndex = 9
        Me.COPIAARCHIVI.Text = "COPIA L'ARCHIVIO DATI"
        Me.COPIAARCHIVI.UseVisualStyleBackColor = False
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.White
        Me.Button39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button39.Image = CType(resources.GetObject("Button39.Image"), System.Drawing.Image)
        Me.Button39.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button39.Location = New System.Drawing.Point(352, 35)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(300, 50)
        Me.Button39.TabIndex = 8
        Me.Button39.Text = "GESTIONE NON SOCI"
        Me.Button39.UseVisualStyleBackColor = False
        '
        'ScegliCartella
        '
        Me.ScegliCartella.BackColor = System.Drawing.Color.White
        Me.ScegliCartella.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScegliCartella.Image = CType(resources.GetObject("ScegliCartella.Image"), System.Drawing.Image)
        Me.ScegliCartella.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ScegliCartella.Location = New System.Drawing.Point(10, 202)
        Me.ScegliCartella.Name = "ScegliCartella"
        Me.ScegliCartella.Size = New System.Drawing.Size(300, 50)
        Me.ScegliCartella.TabIndex = 5
        Me.ScegliCartella.Text = "    SCEGLI CARTELLA DATI"
        Me.ScegliCartella.UseVisualStyleBackColor = False
        '
        'DescrizMovim
        '
        Me.DescrizMovim.BackColor = System.Drawing.Color.White
        Me.DescrizMovim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizMovim.Image = CType(resources.GetObject("DescrizMovim.Image"), System.Drawing.Image)
        Me.DescrizMovim.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DescrizMovim.Location = New System.Drawing.Point(10, 145)
        Me.DescrizMovim.Name = "DescrizMovim"
        Me.DescrizMovim.Size = New System.Drawing.Size(300, 50)
        Me.DescrizMovim.TabIndex = 4
        Me.DescrizMovim.Text = "     DESCRIZIONI MOVIMENTI"
        Me.DescrizMovim.UseVisualStyleBackColor = False
        '
        'CreaMovim
        '
        Me.CreaMovim.BackColor = System.Drawing.Color.White
        Me.CreaMovim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaMovim.Image = CType(resources.GetObject("CreaMovim.Image"), System.Drawing.Image)
        Me.CreaMovim.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CreaMovim.Location = New System.Drawing.Point(10, 90)
        Me.CreaMovim.Name = "CreaMovim"
        Me.CreaMovim.Size = New System.Drawing.Size(300, 50)
        Me.CreaMovim.TabIndex = 3
        Me.CreaMovim.Text = "     CREA GRUPPO MOVIMENTI"
        Me.CreaMovim.UseVisualStyleBackColor = False
        '
        'PERSONALIZZA
        '
        Me.PERSONALIZZA.BackColor = System.Drawing.Color.White
        Me.PERSONALIZZA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PERSONALIZZA.Image = CType(resources.GetObject("PERSONALIZZA.Image"), System.Drawing.Image)
        Me.PERSONALIZZA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PERSONALIZZA.Location = New System.Drawing.Point(10, 35)
        Me.PERSONALIZZA.Name = "PERSONALIZZA"
        Me.PERSONALIZZA.Size = New System.Drawing.Size(300, 50)
        Me.PERSONALIZZA.TabIndex = 2
        Me.PERSONALIZZA.Text = "     PERSONALIZZA IL CENTRO"
        Me.PERSONALIZZA.UseVisualStyleBackColor = False
        '
        'GestioneTess
        '
        Me.GestioneTess.BackColor = System.Drawing.Color.White
        Me.GestioneTess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GestioneTess.Image = CType(resources.GetObject("GestioneTess.Image"), System.Drawing.Image)
        Me.GestioneTess.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GestioneTess.Location = New System.Drawing.Point(10, 257)
        Me.GestioneTess.Name = "GestioneTess"
        Me.GestioneTess.Size = New System.Drawing.Size(300, 50)
        Me.GestioneTess.TabIndex = 1
        Me.GestioneTess.Text = "     GESTIONE TESS. AFFILIAZ."
        Me.GestioneTess.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Stencil", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label4.Location = New System.Drawing.Point(96, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "UTILITA'"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(686, 316)
        Me.ShapeContainer1.TabIndex = 7
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.Location = New System.Drawing.Point(322, 1)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(12, 330)
        '
        'MenuDocumenti
        '
        Me.MenuDocumenti.BackColor = System.Drawing.Color.PaleGreen
        Me.MenuDocumenti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MenuDocumenti.Controls.Add(Me.Label62)
        Me.MenuDocumenti.Controls.Add(Me.TextBox7)
        Me.MenuDocumenti.Controls.Add(Me.TextBox8)
        Me.MenuDocumenti.Controls.Add(Me.TextBox6)
        Me.MenuDocumenti.Controls.Add(Me.Button49)
        Me.MenuDocumenti.Controls.Add(Me.Button48)
        Me.MenuDocumenti.Controls.Add(Me.ListBox2)
        Me.MenuDocumenti.Controls.Add(Me.GestProtocollo)
        Me.MenuDocumenti.Controls.Add(Me.Bilanci)
        Me.MenuDocumenti.Controls.Add(Me.FattureSpesa)
        Me.MenuDocumenti.Controls.Add(Me.VerbaliCom)
        Me.MenuDocumenti.Controls.Add(Me.VerbaliAss)
        Me.MenuDocumenti.Controls.Add(Me.Label5)
        Me.MenuDocumenti.Controls.Add(Me.ShapeContainer3)
        Me.MenuDocumenti.Location = New System.Drawing.Point(281, 140)
        Me.MenuDocumenti.Name = "MenuDocumenti"
        Me.MenuDocumenti.Size = New System.Drawing.Size(690, 320)
        Me.MenuDocumenti.TabIndex = 102
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Red
        Me.Label62.Location = New System.Drawing.Point(365, 2)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(302, 24)
        Me.Label62.TabIndex = 116
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(503, 267)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(32, 20)
        Me.TextBox7.TabIndex = 114
        Me.TextBox7.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(502, 288)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(167, 20)
        Me.TextBox8.TabIndex = 115
        Me.TextBox8.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(397, 283)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(61, 20)
        Me.TextBox6.TabIndex = 11
        '
        'Button49
        '
        Me.Button49.BackColor = System.Drawing.Color.Yellow
        Me.Button49.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button49.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button49.Location = New System.Drawing.Point(462, 282)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(23, 23)
        Me.Button49.TabIndex = 10
        Me.Button49.Text = "+"
        Me.Button49.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button49.UseVisualStyleBackColor = False
        '
        'Button48
        '
        Me.Button48.BackColor = System.Drawing.Color.Yellow
        Me.Button48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.Location = New System.Drawing.Point(369, 282)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(23, 23)
        Me.Button48.TabIndex = 9
        Me.Button48.Text = "-"
        Me.Button48.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button48.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 16
        Me.ListBox2.Location = New System.Drawing.Point(368, 33)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(302, 228)
        Me.ListBox2.TabIndex = 8
        '
        'GestProtocollo
        '
        Me.GestProtocollo.BackColor = System.Drawing.Color.White
        Me.GestProtocollo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GestProtocollo.Image = CType(resources.GetObject("GestProtocollo.Image"), System.Drawing.Image)
        Me.GestProtocollo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GestProtocollo.Location = New System.Drawing.Point(10, 259)
        Me.GestProtocollo.Name = "GestProtocollo"
        Me.GestProtocollo.Size = New System.Drawing.Size(300, 50)
        Me.GestProtocollo.TabIndex = 5
        Me.GestProtocollo.Text = "GESTIONE PROTOCOLLO"
        Me.GestProtocollo.UseVisualStyleBackColor = False
        '
        'Bilanci
        '
        Me.Bilanci.BackColor = System.Drawing.Color.White
        Me.Bilanci.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bilanci.Image = CType(resources.GetObject("Bilanci.Image"), System.Drawing.Image)
        Me.Bilanci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Bilanci.Location = New System.Drawing.Point(10, 202)
        Me.Bilanci.Name = "Bilanci"
        Me.Bilanci.Size = New System.Drawing.Size(300, 50)
        Me.Bilanci.TabIndex = 4
        Me.Bilanci.Text = "BILANCI"
        Me.Bilanci.UseVisualStyleBackColor = False
        '
        'FattureSpesa
        '
        Me.FattureSpesa.BackColor = System.Drawing.Color.White
        Me.FattureSpesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FattureSpesa.Image = CType(resources.GetObject("FattureSpesa.Image"), System.Drawing.Image)
        Me.FattureSpesa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FattureSpesa.Location = New System.Drawing.Point(10, 144)
        Me.FattureSpesa.Name = "FattureSpesa"
        Me.FattureSpesa.Size = New System.Drawing.Size(300, 50)
        Me.FattureSpesa.TabIndex = 3
        Me.FattureSpesa.Text = "FATTURE DI SPESA"
        Me.FattureSpesa.UseVisualStyleBackColor = False
        '
        'VerbaliCom
        '
        Me.VerbaliCom.BackColor = System.Drawing.Color.White
        Me.VerbaliCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VerbaliCom.Image = CType(resources.GetObject("VerbaliCom.Image"), System.Drawing.Image)
        Me.VerbaliCom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VerbaliCom.Location = New System.Drawing.Point(10, 87)
        Me.VerbaliCom.Name = "VerbaliCom"
        Me.VerbaliCom.Size = New System.Drawing.Size(300, 50)
        Me.VerbaliCom.TabIndex = 2
        Me.VerbaliCom.Text = "       VERBALI COMITATO GESTIONE"
        Me.VerbaliCom.UseVisualStyleBackColor = False
        '
        'VerbaliAss
        '
        Me.VerbaliAss.BackColor = System.Drawing.Color.White
        Me.VerbaliAss.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VerbaliAss.Image = CType(resources.GetObject("VerbaliAss.Image"), System.Drawing.Image)
        Me.VerbaliAss.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VerbaliAss.Location = New System.Drawing.Point(10, 30)
        Me.VerbaliAss.Name = "VerbaliAss"
        Me.VerbaliAss.Size = New System.Drawing.Size(300, 50)
        Me.VerbaliAss.TabIndex = 1
        Me.VerbaliAss.Text = "VERBALI ASSEMBLEA SOCI"
        Me.VerbaliAss.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Stencil", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label5.Location = New System.Drawing.Point(63, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(193, 27)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "DOCUMENTAZIONE"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2})
        Me.ShapeContainer3.Size = New System.Drawing.Size(686, 316)
        Me.ShapeContainer3.TabIndex = 7
        Me.ShapeContainer3.TabStop = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackColor = System.Drawing.Color.Yellow
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.Location = New System.Drawing.Point(326, -1)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(22, 334)
        '
        'AccessoMod
        '
        Me.AccessoMod.BackColor = System.Drawing.Color.PaleGreen
        Me.AccessoMod.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AccessoMod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AccessoMod.Controls.Add(Me.Button68)
        Me.AccessoMod.Controls.Add(Me.Button67)
        Me.AccessoMod.Controls.Add(Me.Button66)
        Me.AccessoMod.Controls.Add(Me.Button65)
        Me.AccessoMod.Controls.Add(Me.Button64)
        Me.AccessoMod.Controls.Add(Me.PictureBox4)
        Me.AccessoMod.Controls.Add(Me.Label14)
        Me.AccessoMod.Cursor = System.Windows.Forms.Cursors.Default
        Me.AccessoMod.Location = New System.Drawing.Point(281, 140)
        Me.AccessoMod.Name = "AccessoMod"
        Me.AccessoMod.Size = New System.Drawing.Size(318, 320)
        Me.AccessoMod.TabIndex = 111
        '
        'Button68
        '
        Me.Button68.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button68.ForeColor = System.Drawing.Color.Black
        Me.Button68.Location = New System.Drawing.Point(78, 237)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(160, 30)
        Me.Button68.TabIndex = 7
        Me.Button68.Text = "FINE PROCEDURA"
        Me.Button68.UseVisualStyleBackColor = False
        '
        'Button67
        '
        Me.Button67.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button67.ForeColor = System.Drawing.Color.Black
        Me.Button67.Location = New System.Drawing.Point(78, 202)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(160, 30)
        Me.Button67.TabIndex = 6
        Me.Button67.Text = "CAMBIA PASSWORD"
        Me.Button67.UseVisualStyleBackColor = False
        '
        'Button66
        '
        Me.Button66.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button66.ForeColor = System.Drawing.Color.Black
        Me.Button66.Location = New System.Drawing.Point(78, 168)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(160, 30)
        Me.Button66.TabIndex = 5
        Me.Button66.Text = "AMMINISTRA OPERATORE"
        Me.Button66.UseVisualStyleBackColor = False
        '
        'Button65
        '
        Me.Button65.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button65.ForeColor = System.Drawing.Color.Black
        Me.Button65.Location = New System.Drawing.Point(78, 134)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(160, 30)
        Me.Button65.TabIndex = 4
        Me.Button65.Text = "CREA OPERATORE"
        Me.Button65.UseVisualStyleBackColor = False
        '
        'Button64
        '
        Me.Button64.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button64.ForeColor = System.Drawing.Color.Black
        Me.Button64.Location = New System.Drawing.Point(78, 100)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(160, 30)
        Me.Button64.TabIndex = 3
        Me.Button64.Text = "CAMBIO OPERATORE"
        Me.Button64.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(244, 24)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(55, 50)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 2
        Me.PictureBox4.TabStop = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Monotype Corsiva", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(23, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(218, 91)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Manutenzione Operatore"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ACCESSOPRIMO
        '
        Me.ACCESSOPRIMO.BackColor = System.Drawing.Color.PaleGreen
        Me.ACCESSOPRIMO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ACCESSOPRIMO.Controls.Add(Me.InfPass)
        Me.ACCESSOPRIMO.Controls.Add(Me.Button58)
        Me.ACCESSOPRIMO.Controls.Add(Me.Button59)
        Me.ACCESSOPRIMO.Controls.Add(Me.Label12)
        Me.ACCESSOPRIMO.Controls.Add(Me.Label11)
        Me.ACCESSOPRIMO.Controls.Add(Me.Label10)
        Me.ACCESSOPRIMO.Controls.Add(Me.TextBox12)
        Me.ACCESSOPRIMO.Controls.Add(Me.TextBox13)
        Me.ACCESSOPRIMO.Controls.Add(Me.TextBox14)
        Me.ACCESSOPRIMO.Controls.Add(Me.PictureBox1)
        Me.ACCESSOPRIMO.Controls.Add(Me.Label9)
        Me.ACCESSOPRIMO.Location = New System.Drawing.Point(281, 140)
        Me.ACCESSOPRIMO.Name = "ACCESSOPRIMO"
        Me.ACCESSOPRIMO.Size = New System.Drawing.Size(318, 320)
        Me.ACCESSOPRIMO.TabIndex = 109
        '
        'InfPass
        '
        Me.InfPass.Controls.Add(Me.Label85)
        Me.InfPass.Location = New System.Drawing.Point(18, 242)
        Me.InfPass.Name = "InfPass"
        Me.InfPass.Size = New System.Drawing.Size(285, 59)
        Me.InfPass.TabIndex = 10
        Me.InfPass.TabStop = False
        Me.InfPass.Text = "NOTE"
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(11, 19)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(262, 33)
        Me.Label85.TabIndex = 0
        Me.Label85.Text = "La Password deve essere formata da otto caratteri di cui Numeri e Lettere"
        '
        'Button58
        '
        Me.Button58.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button58.Location = New System.Drawing.Point(190, 202)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(85, 30)
        Me.Button58.TabIndex = 9
        Me.Button58.Text = "Annulla"
        Me.Button58.UseVisualStyleBackColor = True
        '
        'Button59
        '
        Me.Button59.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button59.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button59.Location = New System.Drawing.Point(58, 203)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(85, 30)
        Me.Button59.TabIndex = 8
        Me.Button59.Text = "Conferma"
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 166)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 16)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Conferma Pass"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 128)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 16)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "PassWord"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 91)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "User"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(131, 161)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(159, 20)
        Me.TextBox12.TabIndex = 4
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(132, 127)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(159, 20)
        Me.TextBox13.TabIndex = 3
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(132, 90)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(159, 20)
        Me.TextBox14.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(231, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(55, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Monotype Corsiva", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(24, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(191, 39)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Primo Accesso"
        '
        'PannelloEventi
        '
        Me.PannelloEventi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PannelloEventi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PannelloEventi.Controls.Add(Me.Label7)
        Me.PannelloEventi.Controls.Add(Me.Label6)
        Me.PannelloEventi.Controls.Add(Me.PictureBox2)
        Me.PannelloEventi.Controls.Add(Me.EventoPross)
        Me.PannelloEventi.Location = New System.Drawing.Point(605, 140)
        Me.PannelloEventi.Name = "PannelloEventi"
        Me.PannelloEventi.Size = New System.Drawing.Size(367, 470)
        Me.PannelloEventi.TabIndex = 103
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(44, 428)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(142, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Clicca Quì per cambiarla ---->"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(40, 401)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(215, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Clicca sopra l'immagine per aprirla"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(277, 401)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(54, 49)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'EventoPross
        '
        Me.EventoPross.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EventoPross.Location = New System.Drawing.Point(43, 14)
        Me.EventoPross.Name = "EventoPross"
        Me.EventoPross.Size = New System.Drawing.Size(285, 379)
        Me.EventoPross.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EventoPross.TabIndex = 0
        Me.EventoPross.TabStop = False
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox18.Location = New System.Drawing.Point(276, 262)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(13, 22)
        Me.TextBox18.TabIndex = 104
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(211, 231)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(52, 22)
        Me.TextBox2.TabIndex = 105
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(263, 231)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(46, 22)
        Me.TextBox3.TabIndex = 106
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(135, 232)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(43, 22)
        Me.TextBox4.TabIndex = 107
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(177, 774)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 20)
        Me.TextBox5.TabIndex = 108
        Me.TextBox5.Text = "txt5"
        '
        'Compleanni
        '
        Me.Compleanni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Compleanni.Controls.Add(Me.TITOLO)
        Me.Compleanni.Controls.Add(Me.ComplGiorno)
        Me.Compleanni.Controls.Add(Me.Label40)
        Me.Compleanni.Controls.Add(Me.Label33)
        Me.Compleanni.Controls.Add(Me.Label32)
        Me.Compleanni.Controls.Add(Me.Tessera)
        Me.Compleanni.Controls.Add(Me.Button70)
        Me.Compleanni.Controls.Add(Me.Button73)
        Me.Compleanni.Controls.Add(Me.TextBox17)
        Me.Compleanni.Controls.Add(Me.Label94)
        Me.Compleanni.Controls.Add(Me.Label38)
        Me.Compleanni.Controls.Add(Me.Label39)
        Me.Compleanni.Controls.Add(Me.Label31)
        Me.Compleanni.Controls.Add(Me.Label37)
        Me.Compleanni.Controls.Add(Me.Label30)
        Me.Compleanni.Controls.Add(Me.CheckBox5)
        Me.Compleanni.Controls.Add(Me.Label35)
        Me.Compleanni.Controls.Add(Me.Button37)
        Me.Compleanni.Controls.Add(Me.Button38)
        Me.Compleanni.Controls.Add(Me.Stampa)
        Me.Compleanni.Controls.Add(Me.Button35)
        Me.Compleanni.Controls.Add(Me.Button41)
        Me.Compleanni.Controls.Add(Me.Button40)
        Me.Compleanni.Controls.Add(Me.TextBox18)
        Me.Compleanni.Controls.Add(Me.Label54)
        Me.Compleanni.Controls.Add(Me.TextBox3)
        Me.Compleanni.Controls.Add(Me.Label53)
        Me.Compleanni.Controls.Add(Me.TextBox2)
        Me.Compleanni.Controls.Add(Me.ListBox1)
        Me.Compleanni.Controls.Add(Me.TextBox4)
        Me.Compleanni.Controls.Add(Me.Label36)
        Me.Compleanni.Controls.Add(Me.Label29)
        Me.Compleanni.Controls.Add(Me.label28)
        Me.Compleanni.Controls.Add(Me.Label46)
        Me.Compleanni.Controls.Add(Me.Label45)
        Me.Compleanni.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compleanni.Location = New System.Drawing.Point(605, 140)
        Me.Compleanni.Name = "Compleanni"
        Me.Compleanni.Size = New System.Drawing.Size(366, 320)
        Me.Compleanni.TabIndex = 111
        '
        'TITOLO
        '
        Me.TITOLO.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TITOLO.Location = New System.Drawing.Point(15, 4)
        Me.TITOLO.Name = "TITOLO"
        Me.TITOLO.Size = New System.Drawing.Size(327, 25)
        Me.TITOLO.TabIndex = 119
        Me.TITOLO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComplGiorno
        '
        Me.ComplGiorno.Image = CType(resources.GetObject("ComplGiorno.Image"), System.Drawing.Image)
        Me.ComplGiorno.Location = New System.Drawing.Point(294, 261)
        Me.ComplGiorno.Name = "ComplGiorno"
        Me.ComplGiorno.Size = New System.Drawing.Size(50, 50)
        Me.ComplGiorno.TabIndex = 112
        Me.ComplGiorno.UseVisualStyleBackColor = True
        Me.ComplGiorno.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(810, 31)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(104, 15)
        Me.Label40.TabIndex = 114
        Me.Label40.Text = "Data invio Lettera"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(875, 29)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 15)
        Me.Label33.TabIndex = 114
        Me.Label33.Text = "Città"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(814, 28)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(28, 15)
        Me.Label32.TabIndex = 114
        Me.Label32.Text = "Cap"
        '
        'Tessera
        '
        Me.Tessera.AutoSize = True
        Me.Tessera.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tessera.Location = New System.Drawing.Point(740, 29)
        Me.Tessera.Name = "Tessera"
        Me.Tessera.Size = New System.Drawing.Size(50, 15)
        Me.Tessera.TabIndex = 114
        Me.Tessera.Text = "Tessera"
        '
        'Button70
        '
        Me.Button70.BackColor = System.Drawing.Color.White
        Me.Button70.Image = CType(resources.GetObject("Button70.Image"), System.Drawing.Image)
        Me.Button70.Location = New System.Drawing.Point(831, 244)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(60, 60)
        Me.Button70.TabIndex = 118
        Me.Button70.Text = "Elenco"
        Me.Button70.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button70.UseVisualStyleBackColor = False
        '
        'Button73
        '
        Me.Button73.BackColor = System.Drawing.Color.White
        Me.Button73.ForeColor = System.Drawing.Color.Black
        Me.Button73.Location = New System.Drawing.Point(712, 269)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(75, 38)
        Me.Button73.TabIndex = 117
        Me.Button73.Text = "Cancella stampe"
        Me.Button73.UseVisualStyleBackColor = False
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(411, 278)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(244, 23)
        Me.TextBox17.TabIndex = 116
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Location = New System.Drawing.Point(412, 231)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(208, 38)
        Me.Label94.TabIndex = 114
        Me.Label94.Text = "CERCA  - NOMINATIVO                      - DATA STAMPA "
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(661, 31)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 15)
        Me.Label38.TabIndex = 114
        Me.Label38.Text = "Città"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(516, 30)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(28, 15)
        Me.Label39.TabIndex = 114
        Me.Label39.Text = "Cap"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(556, 30)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(98, 15)
        Me.Label31.TabIndex = 114
        Me.Label31.Text = "Via di Residenza"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(453, 30)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(50, 15)
        Me.Label37.TabIndex = 115
        Me.Label37.Text = "Tessera"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(527, 30)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(24, 15)
        Me.Label30.TabIndex = 114
        Me.Label30.Text = "Età"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(680, 279)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 114
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(13, 30)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(101, 15)
        Me.Label35.TabIndex = 114
        Me.Label35.Text = "Nominativo Socio"
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.White
        Me.Button37.Image = CType(resources.GetObject("Button37.Image"), System.Drawing.Image)
        Me.Button37.Location = New System.Drawing.Point(112, 263)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(50, 50)
        Me.Button37.TabIndex = 112
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.Color.White
        Me.Button38.Image = CType(resources.GetObject("Button38.Image"), System.Drawing.Image)
        Me.Button38.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button38.Location = New System.Drawing.Point(168, 262)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(50, 50)
        Me.Button38.TabIndex = 112
        Me.Button38.Text = "Ritor."
        Me.Button38.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button38.UseVisualStyleBackColor = False
        '
        'Stampa
        '
        Me.Stampa.BackColor = System.Drawing.Color.White
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.Location = New System.Drawing.Point(221, 262)
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(50, 50)
        Me.Stampa.TabIndex = 111
        Me.Stampa.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.White
        Me.Button35.Image = CType(resources.GetObject("Button35.Image"), System.Drawing.Image)
        Me.Button35.Location = New System.Drawing.Point(293, 260)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(50, 50)
        Me.Button35.TabIndex = 110
        Me.Button35.UseVisualStyleBackColor = False
        '
        'Button41
        '
        Me.Button41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button41.Font = New System.Drawing.Font("MS Reference Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button41.Location = New System.Drawing.Point(184, 226)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(22, 30)
        Me.Button41.TabIndex = 109
        Me.Button41.Text = "+"
        Me.Button41.UseVisualStyleBackColor = False
        '
        'Button40
        '
        Me.Button40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button40.Font = New System.Drawing.Font("MS Reference Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button40.Location = New System.Drawing.Point(109, 227)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(22, 30)
        Me.Button40.TabIndex = 108
        Me.Button40.Text = "-"
        Me.Button40.UseVisualStyleBackColor = False
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label54.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(10, 261)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(96, 19)
        Me.Label54.TabIndex = 5
        '
        'Label53
        '
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label53.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(10, 234)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(96, 19)
        Me.Label53.TabIndex = 4
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(14, 47)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(350, 164)
        Me.ListBox1.TabIndex = 3
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(274, 31)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(95, 15)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Via di residenza"
        Me.Label36.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(137, 30)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(102, 15)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Nominativo Socio"
        '
        'label28
        '
        Me.label28.AutoSize = True
        Me.label28.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label28.Location = New System.Drawing.Point(12, 29)
        Me.label28.Name = "label28"
        Me.label28.Size = New System.Drawing.Size(76, 15)
        Me.label28.TabIndex = 0
        Me.label28.Text = "Data Nascita"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(564, 219)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(45, 13)
        Me.Label46.TabIndex = 112
        Me.Label46.Visible = False
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(410, 209)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(45, 13)
        Me.Label45.TabIndex = 96
        Me.Label45.Visible = False
        '
        'Cercasoci
        '
        Me.Cercasoci.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cercasoci.Controls.Add(Me.TextBox9)
        Me.Cercasoci.Controls.Add(Me.OP_SCELTA)
        Me.Cercasoci.Controls.Add(Me.TextBox10)
        Me.Cercasoci.Controls.Add(Me.OP_STAMPA)
        Me.Cercasoci.Controls.Add(Me.TitoloRicerca)
        Me.Cercasoci.Controls.Add(Me.TextBox11)
        Me.Cercasoci.Controls.Add(Me.Label74)
        Me.Cercasoci.Controls.Add(Me.ComboBox2)
        Me.Cercasoci.Controls.Add(Me.ComboBox1)
        Me.Cercasoci.Controls.Add(Me.Button72)
        Me.Cercasoci.Controls.Add(Me.Button69)
        Me.Cercasoci.Controls.Add(Me.Stampelen)
        Me.Cercasoci.Controls.Add(Me.Label70)
        Me.Cercasoci.Controls.Add(Me.ListBox3)
        Me.Cercasoci.Controls.Add(Me.Label73)
        Me.Cercasoci.Controls.Add(Me.Label72)
        Me.Cercasoci.Controls.Add(Me.Label71)
        Me.Cercasoci.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cercasoci.Location = New System.Drawing.Point(605, 140)
        Me.Cercasoci.Name = "Cercasoci"
        Me.Cercasoci.Size = New System.Drawing.Size(367, 320)
        Me.Cercasoci.TabIndex = 113
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(16, 225)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(97, 22)
        Me.TextBox9.TabIndex = 11
        '
        'OP_SCELTA
        '
        Me.OP_SCELTA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OP_SCELTA.Controls.Add(Me.RadioButton7)
        Me.OP_SCELTA.Controls.Add(Me.RadioButton8)
        Me.OP_SCELTA.Controls.Add(Me.RadioButton4)
        Me.OP_SCELTA.Controls.Add(Me.RadioButton3)
        Me.OP_SCELTA.Controls.Add(Me.RadioButton2)
        Me.OP_SCELTA.Controls.Add(Me.RadioButton1)
        Me.OP_SCELTA.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OP_SCELTA.Location = New System.Drawing.Point(10, 199)
        Me.OP_SCELTA.Name = "OP_SCELTA"
        Me.OP_SCELTA.Size = New System.Drawing.Size(282, 114)
        Me.OP_SCELTA.TabIndex = 4
        Me.OP_SCELTA.TabStop = False
        Me.OP_SCELTA.Text = "RICERCA PER"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton7.Location = New System.Drawing.Point(4, 85)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(151, 18)
        Me.RadioButton7.TabIndex = 5
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "COMUNICAZIONI VARIE"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton8.Location = New System.Drawing.Point(175, 85)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(99, 18)
        Me.RadioButton8.TabIndex = 4
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "COMPL. MESE"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(175, 55)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(102, 18)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "SITUAZ.ANAG."
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(175, 25)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(49, 18)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "ETA'"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(3, 55)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(125, 18)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "CITTA' RESIDENZA"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(4, 25)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(146, 18)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "INDIRIZZO RESIDENZA"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(16, 253)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(100, 22)
        Me.TextBox10.TabIndex = 114
        Me.TextBox10.Visible = False
        '
        'OP_STAMPA
        '
        Me.OP_STAMPA.BackColor = System.Drawing.Color.Yellow
        Me.OP_STAMPA.Controls.Add(Me.RadioButton6)
        Me.OP_STAMPA.Controls.Add(Me.RadioButton5)
        Me.OP_STAMPA.Location = New System.Drawing.Point(11, 246)
        Me.OP_STAMPA.Name = "OP_STAMPA"
        Me.OP_STAMPA.Size = New System.Drawing.Size(221, 64)
        Me.OP_STAMPA.TabIndex = 114
        Me.OP_STAMPA.TabStop = False
        Me.OP_STAMPA.Text = "SCEGLI AZIONE"
        Me.OP_STAMPA.Visible = False
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(15, 44)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(168, 19)
        Me.RadioButton6.TabIndex = 1
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "LETTERA INVITO FESTA"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(15, 23)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(114, 19)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "ELENCO LISTA"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'TitoloRicerca
        '
        Me.TitoloRicerca.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitoloRicerca.Location = New System.Drawing.Point(11, 1)
        Me.TitoloRicerca.Name = "TitoloRicerca"
        Me.TitoloRicerca.Size = New System.Drawing.Size(325, 23)
        Me.TitoloRicerca.TabIndex = 115
        Me.TitoloRicerca.Text = "RICERCA PERSONE"
        Me.TitoloRicerca.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(212, 224)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(78, 22)
        Me.TextBox11.TabIndex = 13
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label74.Location = New System.Drawing.Point(119, 225)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(83, 15)
        Me.Label74.TabIndex = 12
        Me.Label74.Text = "Giorno Evento"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"DECEDUTI", "CONIUGATI", "VEDOVI", "-"})
        Me.ComboBox2.Location = New System.Drawing.Point(17, 224)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(272, 23)
        Me.ComboBox2.TabIndex = 10
        Me.ComboBox2.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"SCEGLI IL MESE", "GENNAIO", "FEBBRAIO", "MARZO", "APRILE", "MAGGIO", "GIUGNO", "LUGLIO", "AGOSTO", "SETTEMBRE", "OTTOBRE", "NOVEMBRE", "DICEMBRE"})
        Me.ComboBox1.Location = New System.Drawing.Point(20, 277)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(201, 23)
        Me.ComboBox1.TabIndex = 9
        Me.ComboBox1.Visible = False
        '
        'Button72
        '
        Me.Button72.Image = CType(resources.GetObject("Button72.Image"), System.Drawing.Image)
        Me.Button72.Location = New System.Drawing.Point(299, 209)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(50, 50)
        Me.Button72.TabIndex = 8
        Me.Button72.UseVisualStyleBackColor = True
        '
        'Button69
        '
        Me.Button69.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button69.Image = CType(resources.GetObject("Button69.Image"), System.Drawing.Image)
        Me.Button69.Location = New System.Drawing.Point(237, 264)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(50, 50)
        Me.Button69.TabIndex = 7
        Me.Button69.Text = "Opzion"
        Me.Button69.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button69.UseVisualStyleBackColor = True
        '
        'Stampelen
        '
        Me.Stampelen.BackColor = System.Drawing.Color.White
        Me.Stampelen.Image = CType(resources.GetObject("Stampelen.Image"), System.Drawing.Image)
        Me.Stampelen.Location = New System.Drawing.Point(299, 264)
        Me.Stampelen.Name = "Stampelen"
        Me.Stampelen.Size = New System.Drawing.Size(50, 50)
        Me.Stampelen.TabIndex = 6
        Me.Stampelen.UseVisualStyleBackColor = False
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(11, 177)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(335, 19)
        Me.Label70.TabIndex = 5
        '
        'ListBox3
        '
        Me.ListBox3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 16
        Me.ListBox3.Location = New System.Drawing.Point(9, 41)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(336, 132)
        Me.ListBox3.Sorted = True
        Me.ListBox3.TabIndex = 3
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(261, 25)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(24, 15)
        Me.Label73.TabIndex = 2
        Me.Label73.Text = "Età"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(65, 25)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(68, 15)
        Me.Label72.TabIndex = 1
        Me.Label72.Text = "Nominativo"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(8, 25)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(32, 15)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Tess"
        '
        'Logo3
        '
        Me.Logo3.Location = New System.Drawing.Point(452, 481)
        Me.Logo3.Name = "Logo3"
        Me.Logo3.Size = New System.Drawing.Size(148, 131)
        Me.Logo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo3.TabIndex = 95
        Me.Logo3.TabStop = False
        '
        'Logo2
        '
        Me.Logo2.Location = New System.Drawing.Point(848, -1)
        Me.Logo2.Name = "Logo2"
        Me.Logo2.Size = New System.Drawing.Size(138, 131)
        Me.Logo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo2.TabIndex = 1
        Me.Logo2.TabStop = False
        '
        'Logo1
        '
        Me.Logo1.Location = New System.Drawing.Point(-1, -1)
        Me.Logo1.Name = "Logo1"
        Me.Logo1.Size = New System.Drawing.Size(138, 131)
        Me.Logo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo1.TabIndex = 0
        Me.Logo1.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(675, 653)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(274, 13)
        Me.Label24.TabIndex = 115
        Me.Label24.Text = "Copyright © 2020 - Tutti i diritti sono riservati-   Paolo Verdi"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(446, 615)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(154, 22)
        Me.Button3.TabIndex = 115
        Me.Button3.Text = "Clicca quì  per Info"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Crediti
        '
        Me.Crediti.Controls.Add(Me.Label57)
        Me.Crediti.Controls.Add(Me.Button7)
        Me.Crediti.Controls.Add(Me.Button6)
        Me.Crediti.Controls.Add(Me.Label56)
        Me.Crediti.Controls.Add(Me.Label55)
        Me.Crediti.Controls.Add(Me.Button4)
        Me.Crediti.Controls.Add(Me.Label44)
        Me.Crediti.Controls.Add(Me.Label34)
        Me.Crediti.Controls.Add(Me.ListBox4)
        Me.Crediti.ForeColor = System.Drawing.Color.DarkGreen
        Me.Crediti.Location = New System.Drawing.Point(605, 463)
        Me.Crediti.Name = "Crediti"
        Me.Crediti.Size = New System.Drawing.Size(366, 188)
        Me.Crediti.TabIndex = 117
        Me.Crediti.TabStop = False
        Me.Crediti.Text = "ELENCO CREDITORI"
        Me.Crediti.Visible = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(303, 164)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(0, 13)
        Me.Label57.TabIndex = 9
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Courier New", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(165, 161)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(128, 21)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "LISTA RIMBORSATI"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Courier New", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(9, 161)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(128, 21)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "LISTA RIMBORSI"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(262, 137)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(87, 13)
        Me.Label56.TabIndex = 5
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(163, 136)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(92, 13)
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "CREDITO TOT. €"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(6, 134)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(132, 19)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "INSERIM. MANUALE"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(283, 14)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(42, 13)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "Importo"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(65, 13)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(60, 13)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Nominativo"
        '
        'ListBox4
        '
        Me.ListBox4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.HorizontalScrollbar = True
        Me.ListBox4.ItemHeight = 16
        Me.ListBox4.Location = New System.Drawing.Point(6, 31)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(354, 100)
        Me.ListBox4.Sorted = True
        Me.ListBox4.TabIndex = 0
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.DarkSalmon
        Me.Button5.Location = New System.Drawing.Point(446, 641)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(154, 22)
        Me.Button5.TabIndex = 118
        Me.Button5.Text = "Apri Inserim Crediti"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Paginiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(990, 755)
        Me.ControlBox = False
        Me.Controls.Add(Me.MenuUtilita)
        Me.Controls.Add(Me.Crediti)
        Me.Controls.Add(Me.MenuContabilita)
        Me.Controls.Add(Me.ACCESSO)
        Me.Controls.Add(Me.MenuDocumenti)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Logo1)
        Me.Controls.Add(Me.Logo2)
        Me.Controls.Add(Me.PannelloEventi)
        Me.Controls.Add(Me.Compleanni)
        Me.Controls.Add(Me.Cercasoci)
        Me.Controls.Add(Me.AccessoMod)
        Me.Controls.Add(Me.ACCESSOPRIMO)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.MENUPrincipale)
        Me.Controls.Add(Me.Logo3)
        Me.Controls.Add(Me.Indirizzi)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.MenuSoci)
        Me.ForeColor = System.Drawing.Color.Blue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(250, 70)
        Me.Name = "Paginiz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "    CENTRO ANZIANI"
        Me.Indirizzi.ResumeLayout(False)
        Me.Indirizzi.PerformLayout()
        Me.ACCESSO.ResumeLayout(False)
        Me.ACCESSO.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuSoci.ResumeLayout(False)
        Me.MenuContabilita.ResumeLayout(False)
        Me.MENUPrincipale.ResumeLayout(False)
        Me.MENUPrincipale.PerformLayout()
        Me.MenuUtilita.ResumeLayout(False)
        Me.MenuDocumenti.ResumeLayout(False)
        Me.MenuDocumenti.PerformLayout()
        Me.AccessoMod.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ACCESSOPRIMO.ResumeLayout(False)
        Me.ACCESSOPRIMO.PerformLayout()
        Me.InfPass.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PannelloEventi.ResumeLayout(False)
        Me.PannelloEventi.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EventoPross, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Compleanni.ResumeLayout(False)
        Me.Compleanni.PerformLayout()
        Me.Cercasoci.ResumeLayout(False)
        Me.Cercasoci.PerformLayout()
        Me.OP_SCELTA.ResumeLayout(False)
        Me.OP_SCELTA.PerformLayout()
        Me.OP_STAMPA.ResumeLayout(False)
        Me.OP_STAMPA.PerformLayout()
        CType(Me.Logo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Crediti.ResumeLayout(False)
        Me.Crediti.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
