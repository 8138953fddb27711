<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaricaLoghi
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CaricaLoghi))
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.Immag_EVE = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Gest_Logo4 = New System.Windows.Forms.CheckBox()
        Me.Gest_Logo3 = New System.Windows.Forms.CheckBox()
        Me.Gest_Logo2 = New System.Windows.Forms.CheckBox()
        Me.Gest_Logo1 = New System.Windows.Forms.CheckBox()
        Me.Gest_LogoB = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Logo2 = New System.Windows.Forms.CheckBox()
        Me.Logo1 = New System.Windows.Forms.CheckBox()
        Me.Loghi = New System.Windows.Forms.GroupBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Testata = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LogD = New System.Windows.Forms.PictureBox()
        Me.LogS = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DriveList = New System.Windows.Forms.ListBox()
        Me.FoldersList = New System.Windows.Forms.ListBox()
        Me.FilesList = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.ButtonStop = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.USCITA = New System.Windows.Forms.Button()
        Me.Frame4.SuspendLayout()
        Me.Loghi.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Testata.SuspendLayout()
        CType(Me.LogD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Frame4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Frame4.Controls.Add(Me.Immag_EVE)
        Me.Frame4.Controls.Add(Me.Label1)
        Me.Frame4.Controls.Add(Me.CheckBox3)
        Me.Frame4.Controls.Add(Me.CheckBox2)
        Me.Frame4.Controls.Add(Me.CheckBox1)
        Me.Frame4.Controls.Add(Me.Gest_Logo4)
        Me.Frame4.Controls.Add(Me.Gest_Logo3)
        Me.Frame4.Controls.Add(Me.Gest_Logo2)
        Me.Frame4.Controls.Add(Me.Gest_Logo1)
        Me.Frame4.Controls.Add(Me.Gest_LogoB)
        Me.Frame4.Controls.Add(Me.ShapeContainer1)
        Me.Frame4.Font = New System.Drawing.Font("Modern No. 20", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.Color.Green
        Me.Frame4.Location = New System.Drawing.Point(10, 17)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(278, 189)
        Me.Frame4.TabIndex = 0
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "SCEGLI OPERAZIONE"
        '
        'Immag_EVE
        '
        Me.Immag_EVE.AutoSize = True
        Me.Immag_EVE.Location = New System.Drawing.Point(143, 83)
        Me.Immag_EVE.Name = "Immag_EVE"
        Me.Immag_EVE.Size = New System.Drawing.Size(115, 21)
        Me.Immag_EVE.TabIndex = 10
        Me.Immag_EVE.Text = "Imm. Evento"
        Me.Immag_EVE.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Modern No. 20", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(236, 26)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "SCEGLI FORMATO"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox3.Location = New System.Drawing.Point(193, 153)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(47, 21)
        Me.CheckBox3.TabIndex = 7
        Me.CheckBox3.Text = "*.*"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox2.Location = New System.Drawing.Point(105, 153)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(72, 21)
        Me.CheckBox2.TabIndex = 6
        Me.CheckBox2.Text = "*. bmp"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(21, 153)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(68, 21)
        Me.CheckBox1.TabIndex = 5
        Me.CheckBox1.Text = "*. Jpg"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Gest_Logo4
        '
        Me.Gest_Logo4.AutoSize = True
        Me.Gest_Logo4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Gest_Logo4.Location = New System.Drawing.Point(19, 83)
        Me.Gest_Logo4.Name = "Gest_Logo4"
        Me.Gest_Logo4.Size = New System.Drawing.Size(117, 21)
        Me.Gest_Logo4.TabIndex = 4
        Me.Gest_Logo4.Text = "Icona Base 4"
        Me.Gest_Logo4.UseVisualStyleBackColor = True
        '
        'Gest_Logo3
        '
        Me.Gest_Logo3.AutoSize = True
        Me.Gest_Logo3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Gest_Logo3.Location = New System.Drawing.Point(143, 58)
        Me.Gest_Logo3.Name = "Gest_Logo3"
        Me.Gest_Logo3.Size = New System.Drawing.Size(117, 21)
        Me.Gest_Logo3.TabIndex = 3
        Me.Gest_Logo3.Text = "Icona Base 3"
        Me.Gest_Logo3.UseVisualStyleBackColor = True
        '
        'Gest_Logo2
        '
        Me.Gest_Logo2.AutoSize = True
        Me.Gest_Logo2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Gest_Logo2.Location = New System.Drawing.Point(19, 58)
        Me.Gest_Logo2.Name = "Gest_Logo2"
        Me.Gest_Logo2.Size = New System.Drawing.Size(117, 21)
        Me.Gest_Logo2.TabIndex = 2
        Me.Gest_Logo2.Text = "Icona Base 2"
        Me.Gest_Logo2.UseVisualStyleBackColor = True
        '
        'Gest_Logo1
        '
        Me.Gest_Logo1.AutoSize = True
        Me.Gest_Logo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Gest_Logo1.Location = New System.Drawing.Point(143, 34)
        Me.Gest_Logo1.Name = "Gest_Logo1"
        Me.Gest_Logo1.Size = New System.Drawing.Size(117, 21)
        Me.Gest_Logo1.TabIndex = 1
        Me.Gest_Logo1.Text = "Icona Base 1"
        Me.Gest_Logo1.UseVisualStyleBackColor = True
        '
        'Gest_LogoB
        '
        Me.Gest_LogoB.AutoSize = True
        Me.Gest_LogoB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Gest_LogoB.Location = New System.Drawing.Point(19, 34)
        Me.Gest_LogoB.Name = "Gest_LogoB"
        Me.Gest_LogoB.Size = New System.Drawing.Size(104, 21)
        Me.Gest_LogoB.TabIndex = 0
        Me.Gest_LogoB.Text = "Icona Base"
        Me.Gest_LogoB.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 20)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(272, 166)
        Me.ShapeContainer1.TabIndex = 8
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LineShape1.BorderWidth = 3
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 5
        Me.LineShape1.X2 = 260
        Me.LineShape1.Y1 = 93
        Me.LineShape1.Y2 = 93
        '
        'Logo2
        '
        Me.Logo2.AutoSize = True
        Me.Logo2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Logo2.Location = New System.Drawing.Point(182, 122)
        Me.Logo2.Name = "Logo2"
        Me.Logo2.Size = New System.Drawing.Size(68, 17)
        Me.Logo2.TabIndex = 1
        Me.Logo2.Text = "Logo DX"
        Me.Logo2.UseVisualStyleBackColor = True
        '
        'Logo1
        '
        Me.Logo1.AutoSize = True
        Me.Logo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Logo1.Location = New System.Drawing.Point(11, 122)
        Me.Logo1.Name = "Logo1"
        Me.Logo1.Size = New System.Drawing.Size(67, 17)
        Me.Logo1.TabIndex = 0
        Me.Logo1.Text = "Logo SX"
        Me.Logo1.UseVisualStyleBackColor = True
        '
        'Loghi
        '
        Me.Loghi.Controls.Add(Me.PictureBox5)
        Me.Loghi.Controls.Add(Me.PictureBox4)
        Me.Loghi.Controls.Add(Me.PictureBox1)
        Me.Loghi.Controls.Add(Me.PictureBox3)
        Me.Loghi.Controls.Add(Me.PictureBox2)
        Me.Loghi.Controls.Add(Me.Image1)
        Me.Loghi.Location = New System.Drawing.Point(314, 17)
        Me.Loghi.Name = "Loghi"
        Me.Loghi.Size = New System.Drawing.Size(233, 246)
        Me.Loghi.TabIndex = 1
        Me.Loghi.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.PapayaWhip
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox5.Location = New System.Drawing.Point(19, 170)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(57, 63)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 17
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PapayaWhip
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(93, 94)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(57, 63)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 16
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.PapayaWhip
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(19, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(57, 63)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.PapayaWhip
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(19, 94)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(57, 63)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PapayaWhip
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Location = New System.Drawing.Point(93, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(57, 63)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.White
        Me.Image1.Location = New System.Drawing.Point(7, 12)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(220, 228)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 0
        Me.Image1.TabStop = False
        '
        'Testata
        '
        Me.Testata.Controls.Add(Me.Logo2)
        Me.Testata.Controls.Add(Me.Label6)
        Me.Testata.Controls.Add(Me.Logo1)
        Me.Testata.Controls.Add(Me.Label4)
        Me.Testata.Controls.Add(Me.Label2)
        Me.Testata.Controls.Add(Me.LogD)
        Me.Testata.Controls.Add(Me.LogS)
        Me.Testata.Controls.Add(Me.Label7)
        Me.Testata.Location = New System.Drawing.Point(10, 377)
        Me.Testata.Name = "Testata"
        Me.Testata.Size = New System.Drawing.Size(267, 147)
        Me.Testata.TabIndex = 2
        Me.Testata.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(96, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "X-X-X-X-X-X"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(93, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "xxxxxxxxxxxx"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(86, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "VVVVVVVVVVV"
        '
        'LogD
        '
        Me.LogD.BackColor = System.Drawing.Color.White
        Me.LogD.Location = New System.Drawing.Point(189, 51)
        Me.LogD.Name = "LogD"
        Me.LogD.Size = New System.Drawing.Size(59, 65)
        Me.LogD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogD.TabIndex = 2
        Me.LogD.TabStop = False
        '
        'LogS
        '
        Me.LogS.BackColor = System.Drawing.Color.White
        Me.LogS.Location = New System.Drawing.Point(16, 51)
        Me.LogS.Name = "LogS"
        Me.LogS.Size = New System.Drawing.Size(59, 65)
        Me.LogS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogS.TabIndex = 1
        Me.LogS.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Modern No. 20", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(7, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(241, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "BANNER TESTATA"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DriveList
        '
        Me.DriveList.BackColor = System.Drawing.Color.Khaki
        Me.DriveList.Font = New System.Drawing.Font("Lucida Bright", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DriveList.FormattingEnabled = True
        Me.DriveList.ItemHeight = 18
        Me.DriveList.Location = New System.Drawing.Point(13, 201)
        Me.DriveList.Name = "DriveList"
        Me.DriveList.Size = New System.Drawing.Size(247, 22)
        Me.DriveList.TabIndex = 4
        '
        'FoldersList
        '
        Me.FoldersList.BackColor = System.Drawing.Color.Yellow
        Me.FoldersList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FoldersList.Font = New System.Drawing.Font("Lucida Bright", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FoldersList.FormattingEnabled = True
        Me.FoldersList.ItemHeight = 20
        Me.FoldersList.Location = New System.Drawing.Point(13, 229)
        Me.FoldersList.Name = "FoldersList"
        Me.FoldersList.Size = New System.Drawing.Size(248, 142)
        Me.FoldersList.TabIndex = 5
        '
        'FilesList
        '
        Me.FilesList.BackColor = System.Drawing.Color.Turquoise
        Me.FilesList.Font = New System.Drawing.Font("Lucida Bright", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilesList.FormattingEnabled = True
        Me.FilesList.ItemHeight = 20
        Me.FilesList.Location = New System.Drawing.Point(290, 358)
        Me.FilesList.Name = "FilesList"
        Me.FilesList.Size = New System.Drawing.Size(256, 164)
        Me.FilesList.TabIndex = 6
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(10, 530)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(516, 22)
        Me.TextBox1.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(10, 555)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(242, 47)
        Me.Label8.TabIndex = 8
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.White
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Command1.Location = New System.Drawing.Point(368, 558)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(55, 60)
        Me.Command1.TabIndex = 9
        Me.Command1.Text = "Conferm"
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command1.UseVisualStyleBackColor = False
        '
        'ButtonStop
        '
        Me.ButtonStop.BackColor = System.Drawing.Color.White
        Me.ButtonStop.Image = CType(resources.GetObject("ButtonStop.Image"), System.Drawing.Image)
        Me.ButtonStop.Location = New System.Drawing.Point(451, 558)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(55, 60)
        Me.ButtonStop.TabIndex = 10
        Me.ButtonStop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonStop.UseVisualStyleBackColor = False
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.Aquamarine
        Me.ListBox1.Font = New System.Drawing.Font("Lucida Bright", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 20
        Me.ListBox1.Location = New System.Drawing.Point(290, 270)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(256, 84)
        Me.ListBox1.TabIndex = 11
        '
        'USCITA
        '
        Me.USCITA.Image = CType(resources.GetObject("USCITA.Image"), System.Drawing.Image)
        Me.USCITA.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.USCITA.Location = New System.Drawing.Point(451, 558)
        Me.USCITA.Name = "USCITA"
        Me.USCITA.Size = New System.Drawing.Size(55, 60)
        Me.USCITA.TabIndex = 12
        Me.USCITA.Text = "USCITA"
        Me.USCITA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.USCITA.UseVisualStyleBackColor = True
        '
        'CaricaLoghi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Turquoise
        Me.ClientSize = New System.Drawing.Size(856, 661)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ButtonStop)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.FilesList)
        Me.Controls.Add(Me.FoldersList)
        Me.Controls.Add(Me.DriveList)
        Me.Controls.Add(Me.Testata)
        Me.Controls.Add(Me.Loghi)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.USCITA)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CaricaLoghi"
        Me.Text = "CaricaLoghi"
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Loghi.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Testata.ResumeLayout(False)
        Me.Testata.PerformLayout()
        CType(Me.LogD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents Logo2 As System.Windows.Forms.CheckBox
    Friend WithEvents Logo1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Gest_Logo4 As System.Windows.Forms.CheckBox
    Friend WithEvents Gest_Logo3 As System.Windows.Forms.CheckBox
    Friend WithEvents Gest_Logo2 As System.Windows.Forms.CheckBox
    Friend WithEvents Gest_Logo1 As System.Windows.Forms.CheckBox
    Friend WithEvents Gest_LogoB As System.Windows.Forms.CheckBox
    Friend WithEvents Loghi As System.Windows.Forms.GroupBox
    Friend WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents Testata As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LogD As System.Windows.Forms.PictureBox
    Friend WithEvents LogS As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DriveList As System.Windows.Forms.ListBox
    Friend WithEvents FoldersList As System.Windows.Forms.ListBox
    Friend WithEvents FilesList As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents ButtonStop As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents USCITA As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Immag_EVE As System.Windows.Forms.CheckBox
End Class
