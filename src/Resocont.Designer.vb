<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Resocont
    Inherits System.Windows.Forms.Form

    Friend WithEvents RifAnno As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Datario As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Command13 As System.Windows.Forms.Button
    Friend WithEvents Command12 As System.Windows.Forms.Button
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents SCEGLI As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Scelta As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents voci As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents evento As System.Windows.Forms.GroupBox
    Friend WithEvents Mese As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents STAMPA As System.Windows.Forms.Button
    Friend WithEvents Chiudigestione As System.Windows.Forms.Button
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Command4 As System.Windows.Forms.Button
    Friend WithEvents Command5 As System.Windows.Forms.Button
    Friend WithEvents Command6 As System.Windows.Forms.Button
    Friend WithEvents Command7 As System.Windows.Forms.Button
    Friend WithEvents Command8 As System.Windows.Forms.Button
    Friend WithEvents Command9 As System.Windows.Forms.Button
    Friend WithEvents Command10 As System.Windows.Forms.Button
    Friend WithEvents Command11 As System.Windows.Forms.Button
    Friend WithEvents USCITA As System.Windows.Forms.Button
    Friend WithEvents TRIMESTR As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Command14 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.RifAnno = New System.Windows.Forms.GroupBox()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Datario = New System.Windows.Forms.GroupBox()
        Me.Command12 = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Command13 = New System.Windows.Forms.Button()
        Me.Cancella = New System.Windows.Forms.Button()
        Me.Scelta = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.Mese = New System.Windows.Forms.GroupBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.TRIMESTR = New System.Windows.Forms.GroupBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.voci = New System.Windows.Forms.GroupBox()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.evento = New System.Windows.Forms.GroupBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Liguidita = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SCEGLI = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Command8 = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command11 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.Command14 = New System.Windows.Forms.Button()
        Me.Command10 = New System.Windows.Forms.Button()
        Me.Command9 = New System.Windows.Forms.Button()
        Me.STAMPA = New System.Windows.Forms.Button()
        Me.Chiudigestione = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.USCITA = New System.Windows.Forms.Button()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label7.Location = New System.Drawing.Point(10, 5)
        Me.Label7.Size = New System.Drawing.Size(200, 20)
        Me.Label7.Name = "Label7"
        Me.Controls.Add(Me.Label7)
        Me.Label2.Location = New System.Drawing.Point(220, 5)
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Righe"
        Me.Controls.Add(Me.Label2)
        Me.Label3.Location = New System.Drawing.Point(260, 5)
        Me.Label3.Size = New System.Drawing.Size(50, 20)
        Me.Label3.Name = "Label3"
        Me.Controls.Add(Me.Label3)
        Me.TextBox3.Location = New System.Drawing.Point(320, 3)
        Me.TextBox3.Size = New System.Drawing.Size(50, 20)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.Controls.Add(Me.TextBox3)
        Me.TextBox4.Location = New System.Drawing.Point(380, 3)
        Me.TextBox4.Size = New System.Drawing.Size(50, 20)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.Controls.Add(Me.TextBox4)
        Me.Label4.Location = New System.Drawing.Point(10, 28)
        Me.Label4.Size = New System.Drawing.Size(100, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "N. Movim."
        Me.Label4.Visible = False
        Me.Controls.Add(Me.Label4)
        Me.Label6.Location = New System.Drawing.Point(10, 28)
        Me.Label6.Size = New System.Drawing.Size(100, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Data"
        Me.Controls.Add(Me.Label6)
        Me.Label5.Location = New System.Drawing.Point(640, 28)
        Me.Label5.Size = New System.Drawing.Size(100, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "ENTRATE"
        Me.Controls.Add(Me.Label5)
        Me.Label8.Location = New System.Drawing.Point(760, 28)
        Me.Label8.Size = New System.Drawing.Size(100, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "USCITE"
        Me.Controls.Add(Me.Label8)
        Me.ListBox1.Location = New System.Drawing.Point(10, 48)
        Me.ListBox1.Size = New System.Drawing.Size(970, 360)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.ListBox2.Location = New System.Drawing.Point(530, 40)
        Me.ListBox2.Size = New System.Drawing.Size(430, 370)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.ListBox2.Visible = False
        Me.Controls.Add(Me.ListBox2)
        Me.ListBox3.Location = New System.Drawing.Point(10, 410)
        Me.ListBox3.Size = New System.Drawing.Size(330, 30)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.ListBox3.Visible = False
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox1)
        Me.RifAnno.Location = New System.Drawing.Point(10, 410)
        Me.RifAnno.Size = New System.Drawing.Size(230, 60)
        Me.RifAnno.Name = "RifAnno"
        Me.RifAnno.Text = "Anno"
        Me.Controls.Add(Me.RifAnno)
        Me.Command2.Location = New System.Drawing.Point(10, 22)
        Me.Command2.Size = New System.Drawing.Size(30, 25)
        Me.Command2.Name = "Command2"
        Me.Command2.Text = "-"
        Me.RifAnno.Controls.Add(Me.Command2)
        Me.TextBox2.Location = New System.Drawing.Point(45, 23)
        Me.TextBox2.Size = New System.Drawing.Size(60, 22)
        Me.TextBox2.Name = "TextBox2"
        Me.RifAnno.Controls.Add(Me.TextBox2)
        Me.Command1.Location = New System.Drawing.Point(110, 22)
        Me.Command1.Size = New System.Drawing.Size(30, 25)
        Me.Command1.Name = "Command1"
        Me.Command1.Text = "+"
        Me.RifAnno.Controls.Add(Me.Command1)
        Me.CheckBox1.Location = New System.Drawing.Point(150, 24)
        Me.CheckBox1.Size = New System.Drawing.Size(75, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "Data"
        Me.RifAnno.Controls.Add(Me.CheckBox1)
        Me.Datario.Location = New System.Drawing.Point(10, 410)
        Me.Datario.Size = New System.Drawing.Size(330, 60)
        Me.Datario.Name = "Datario"
        Me.Datario.Text = "Giorno"
        Me.Datario.Visible = False
        Me.Controls.Add(Me.Datario)
        Me.Command12.Location = New System.Drawing.Point(10, 22)
        Me.Command12.Size = New System.Drawing.Size(30, 25)
        Me.Command12.Name = "Command12"
        Me.Command12.Text = "<"
        Me.Datario.Controls.Add(Me.Command12)
        Me.TextBox5.Location = New System.Drawing.Point(45, 23)
        Me.TextBox5.Size = New System.Drawing.Size(90, 22)
        Me.TextBox5.Name = "TextBox5"
        Me.Datario.Controls.Add(Me.TextBox5)
        Me.DateTimePicker1.Location = New System.Drawing.Point(137, 23)
        Me.DateTimePicker1.Size = New System.Drawing.Size(20, 22)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.Datario.Controls.Add(Me.DateTimePicker1)
        Me.Command13.Location = New System.Drawing.Point(160, 22)
        Me.Command13.Size = New System.Drawing.Size(30, 25)
        Me.Command13.Name = "Command13"
        Me.Command13.Text = ">"
        Me.Datario.Controls.Add(Me.Command13)
        Me.Cancella.Location = New System.Drawing.Point(200, 18)
        Me.Cancella.Size = New System.Drawing.Size(120, 32)
        Me.Cancella.Name = "Cancella"
        Me.Cancella.Text = "Cancella movim."
        Me.Cancella.BackColor = System.Drawing.Color.Red
        Me.Datario.Controls.Add(Me.Cancella)
        Me.Scelta.Location = New System.Drawing.Point(350, 410)
        Me.Scelta.Size = New System.Drawing.Size(300, 60)
        Me.Scelta.Name = "Scelta"
        Me.Scelta.Text = "Movimenti"
        Me.Scelta.Visible = False
        Me.Controls.Add(Me.Scelta)
        Me.RadioButton1.Location = New System.Drawing.Point(5, 25)
        Me.RadioButton1.Size = New System.Drawing.Size(75, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "Dettaglio"
        Me.Scelta.Controls.Add(Me.RadioButton1)
        Me.RadioButton2.Location = New System.Drawing.Point(78, 25)
        Me.RadioButton2.Size = New System.Drawing.Size(70, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "Entrate"
        Me.Scelta.Controls.Add(Me.RadioButton2)
        Me.RadioButton3.Location = New System.Drawing.Point(150, 25)
        Me.RadioButton3.Size = New System.Drawing.Size(65, 20)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Text = "Uscite"
        Me.Scelta.Controls.Add(Me.RadioButton3)
        Me.RadioButton7.Location = New System.Drawing.Point(218, 25)
        Me.RadioButton7.Size = New System.Drawing.Size(75, 20)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Text = "Fatture"
        Me.Scelta.Controls.Add(Me.RadioButton7)
        Me.Mese.Location = New System.Drawing.Point(660, 410)
        Me.Mese.Size = New System.Drawing.Size(320, 60)
        Me.Mese.Name = "Mese"
        Me.Mese.Text = "Mese"
        Me.Mese.Visible = False
        Me.Controls.Add(Me.Mese)
        Me.Button15.Location = New System.Drawing.Point(10, 22)
        Me.Button15.Size = New System.Drawing.Size(30, 25)
        Me.Button15.Name = "Button15"
        Me.Button15.Text = "-"
        Me.Mese.Controls.Add(Me.Button15)
        Me.TextBox6.Location = New System.Drawing.Point(45, 23)
        Me.TextBox6.Size = New System.Drawing.Size(110, 22)
        Me.TextBox6.Name = "TextBox6"
        Me.Mese.Controls.Add(Me.TextBox6)
        Me.Button16.Location = New System.Drawing.Point(160, 22)
        Me.Button16.Size = New System.Drawing.Size(30, 25)
        Me.Button16.Name = "Button16"
        Me.Button16.Text = "+"
        Me.Mese.Controls.Add(Me.Button16)
        Me.TRIMESTR.Location = New System.Drawing.Point(350, 472)
        Me.TRIMESTR.Size = New System.Drawing.Size(300, 55)
        Me.TRIMESTR.Name = "TRIMESTR"
        Me.TRIMESTR.Text = "Trimestre"
        Me.TRIMESTR.Visible = False
        Me.Controls.Add(Me.TRIMESTR)
        Me.RadioButton8.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton8.Size = New System.Drawing.Size(65, 20)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Text = "1°"
        Me.TRIMESTR.Controls.Add(Me.RadioButton8)
        Me.RadioButton9.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton9.Size = New System.Drawing.Size(65, 20)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Text = "2°"
        Me.TRIMESTR.Controls.Add(Me.RadioButton9)
        Me.RadioButton10.Location = New System.Drawing.Point(150, 22)
        Me.RadioButton10.Size = New System.Drawing.Size(65, 20)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Text = "3°"
        Me.TRIMESTR.Controls.Add(Me.RadioButton10)
        Me.RadioButton11.Location = New System.Drawing.Point(220, 22)
        Me.RadioButton11.Size = New System.Drawing.Size(65, 20)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Text = "4°"
        Me.TRIMESTR.Controls.Add(Me.RadioButton11)
        Me.voci.Location = New System.Drawing.Point(660, 472)
        Me.voci.Size = New System.Drawing.Size(320, 55)
        Me.voci.Name = "voci"
        Me.voci.Text = "Voce"
        Me.voci.Visible = False
        Me.Controls.Add(Me.voci)
        Me.Button19.Location = New System.Drawing.Point(10, 20)
        Me.Button19.Size = New System.Drawing.Size(30, 25)
        Me.Button19.Name = "Button19"
        Me.Button19.Text = "<"
        Me.voci.Controls.Add(Me.Button19)
        Me.TextBox9.Location = New System.Drawing.Point(45, 21)
        Me.TextBox9.Size = New System.Drawing.Size(40, 22)
        Me.TextBox9.Name = "TextBox9"
        Me.voci.Controls.Add(Me.TextBox9)
        Me.Button20.Location = New System.Drawing.Point(90, 20)
        Me.Button20.Size = New System.Drawing.Size(30, 25)
        Me.Button20.Name = "Button20"
        Me.Button20.Text = ">"
        Me.voci.Controls.Add(Me.Button20)
        Me.TextBox8.Location = New System.Drawing.Point(125, 21)
        Me.TextBox8.Size = New System.Drawing.Size(185, 22)
        Me.TextBox8.Name = "TextBox8"
        Me.voci.Controls.Add(Me.TextBox8)
        Me.evento.Location = New System.Drawing.Point(10, 472)
        Me.evento.Size = New System.Drawing.Size(330, 55)
        Me.evento.Name = "evento"
        Me.evento.Text = "Gruppo"
        Me.evento.Visible = False
        Me.Controls.Add(Me.evento)
        Me.ComboBox4.Location = New System.Drawing.Point(10, 21)
        Me.ComboBox4.Size = New System.Drawing.Size(200, 22)
        Me.ComboBox4.Name = "ComboBox4"
        Me.evento.Controls.Add(Me.ComboBox4)
        Me.TextBox7.Location = New System.Drawing.Point(215, 21)
        Me.TextBox7.Size = New System.Drawing.Size(105, 22)
        Me.TextBox7.Name = "TextBox7"
        Me.evento.Controls.Add(Me.TextBox7)
        Me.ComboBox1.Location = New System.Drawing.Point(350, 480)
        Me.ComboBox1.Size = New System.Drawing.Size(400, 22)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Visible = False
        Me.Controls.Add(Me.ComboBox1)
        Me.ComboBox3.Location = New System.Drawing.Point(760, 480)
        Me.ComboBox3.Size = New System.Drawing.Size(100, 22)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Visible = False
        Me.Controls.Add(Me.ComboBox3)
        Me.Liguidita.Location = New System.Drawing.Point(10, 528)
        Me.Liguidita.Size = New System.Drawing.Size(560, 90)
        Me.Liguidita.Name = "Liguidita"
        Me.Liguidita.Text = "Liquidita'"
        Me.Controls.Add(Me.Liguidita)
        Me.Label12.Location = New System.Drawing.Point(10, 20)
        Me.Label12.Size = New System.Drawing.Size(110, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Saldo precedente"
        Me.Liguidita.Controls.Add(Me.Label12)
        Me.TextBox12.Location = New System.Drawing.Point(120, 18)
        Me.TextBox12.Size = New System.Drawing.Size(100, 20)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Liguidita.Controls.Add(Me.TextBox12)
        Me.Label13.Location = New System.Drawing.Point(10, 42)
        Me.Label13.Size = New System.Drawing.Size(110, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Saldo periodo"
        Me.Liguidita.Controls.Add(Me.Label13)
        Me.TextBox13.Location = New System.Drawing.Point(120, 40)
        Me.TextBox13.Size = New System.Drawing.Size(100, 20)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Liguidita.Controls.Add(Me.TextBox13)
        Me.Label11.Location = New System.Drawing.Point(10, 64)
        Me.Label11.Size = New System.Drawing.Size(110, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Differenza"
        Me.Liguidita.Controls.Add(Me.Label11)
        Me.TextBox14.Location = New System.Drawing.Point(120, 62)
        Me.TextBox14.Size = New System.Drawing.Size(100, 20)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Liguidita.Controls.Add(Me.TextBox14)
        Me.Label1.Location = New System.Drawing.Point(240, 20)
        Me.Label1.Size = New System.Drawing.Size(120, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Avanzo/disavanzo"
        Me.Liguidita.Controls.Add(Me.Label1)
        Me.TextBox1.Location = New System.Drawing.Point(360, 18)
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Liguidita.Controls.Add(Me.TextBox1)
        Me.Label9.Location = New System.Drawing.Point(240, 42)
        Me.Label9.Size = New System.Drawing.Size(120, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Liquidita' cassa"
        Me.Liguidita.Controls.Add(Me.Label9)
        Me.TextBox10.Location = New System.Drawing.Point(360, 40)
        Me.TextBox10.Size = New System.Drawing.Size(100, 20)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Liguidita.Controls.Add(Me.TextBox10)
        Me.Label10.Location = New System.Drawing.Point(240, 64)
        Me.Label10.Size = New System.Drawing.Size(120, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Disponibilita' C.C."
        Me.Liguidita.Controls.Add(Me.Label10)
        Me.TextBox11.Location = New System.Drawing.Point(360, 62)
        Me.TextBox11.Size = New System.Drawing.Size(100, 20)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Liguidita.Controls.Add(Me.TextBox11)
        Me.TextBox15.Location = New System.Drawing.Point(470, 18)
        Me.TextBox15.Size = New System.Drawing.Size(80, 20)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Liguidita.Controls.Add(Me.TextBox15)
        Me.CheckBox2.Location = New System.Drawing.Point(470, 42)
        Me.CheckBox2.Size = New System.Drawing.Size(85, 18)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "Anni prec."
        Me.Liguidita.Controls.Add(Me.CheckBox2)
        Me.TextBox16.Location = New System.Drawing.Point(470, 40)
        Me.TextBox16.Size = New System.Drawing.Size(80, 20)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Visible = False
        Me.Liguidita.Controls.Add(Me.TextBox16)
        Me.TextBox17.Location = New System.Drawing.Point(470, 62)
        Me.TextBox17.Size = New System.Drawing.Size(80, 20)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Visible = False
        Me.Liguidita.Controls.Add(Me.TextBox17)
        Me.ComboBox2.Location = New System.Drawing.Point(580, 533)
        Me.ComboBox2.Size = New System.Drawing.Size(110, 22)
        Me.ComboBox2.Name = "ComboBox2"
        Me.Controls.Add(Me.ComboBox2)
        Me.TextBox18.Location = New System.Drawing.Point(580, 533)
        Me.TextBox18.Size = New System.Drawing.Size(110, 22)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Visible = False
        Me.Controls.Add(Me.TextBox18)
        Me.Label14.Location = New System.Drawing.Point(695, 536)
        Me.Label14.Size = New System.Drawing.Size(60, 18)
        Me.Label14.Name = "Label14"
        Me.Controls.Add(Me.Label14)
        Me.TextBox19.Location = New System.Drawing.Point(760, 533)
        Me.TextBox19.Size = New System.Drawing.Size(100, 22)
        Me.TextBox19.Name = "TextBox19"
        Me.Controls.Add(Me.TextBox19)
        Me.Button1.Location = New System.Drawing.Point(870, 530)
        Me.Button1.Size = New System.Drawing.Size(110, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Rendiconto cassa"
        Me.Controls.Add(Me.Button1)
        Me.SCEGLI.Location = New System.Drawing.Point(580, 568)
        Me.SCEGLI.Size = New System.Drawing.Size(300, 45)
        Me.SCEGLI.Name = "SCEGLI"
        Me.SCEGLI.Text = "Stampa su"
        Me.SCEGLI.Visible = False
        Me.Controls.Add(Me.SCEGLI)
        Me.RadioButton4.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton4.Size = New System.Drawing.Size(80, 20)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Text = "Excel"
        Me.SCEGLI.Controls.Add(Me.RadioButton4)
        Me.RadioButton5.Location = New System.Drawing.Point(100, 18)
        Me.RadioButton5.Size = New System.Drawing.Size(80, 20)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Text = "Pdf"
        Me.SCEGLI.Controls.Add(Me.RadioButton5)
        Me.RadioButton6.Location = New System.Drawing.Point(190, 18)
        Me.RadioButton6.Size = New System.Drawing.Size(100, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Text = "Stampante"
        Me.SCEGLI.Controls.Add(Me.RadioButton6)
        Me.Command8.Location = New System.Drawing.Point(5, 624)
        Me.Command8.Size = New System.Drawing.Size(73, 32)
        Me.Command8.Name = "Command8"
        Me.Command8.Text = "Cassa"
        Me.Controls.Add(Me.Command8)
        Me.Command3.Location = New System.Drawing.Point(80, 624)
        Me.Command3.Size = New System.Drawing.Size(73, 32)
        Me.Command3.Name = "Command3"
        Me.Command3.Text = "Gruppi"
        Me.Controls.Add(Me.Command3)
        Me.Command11.Location = New System.Drawing.Point(155, 624)
        Me.Command11.Size = New System.Drawing.Size(73, 32)
        Me.Command11.Name = "Command11"
        Me.Command11.Text = "Sing. gruppo"
        Me.Controls.Add(Me.Command11)
        Me.Command4.Location = New System.Drawing.Point(230, 624)
        Me.Command4.Size = New System.Drawing.Size(73, 32)
        Me.Command4.Name = "Command4"
        Me.Command4.Text = "Mensile"
        Me.Controls.Add(Me.Command4)
        Me.Command5.Location = New System.Drawing.Point(305, 624)
        Me.Command5.Size = New System.Drawing.Size(73, 32)
        Me.Command5.Name = "Command5"
        Me.Command5.Text = "Trimestri"
        Me.Controls.Add(Me.Command5)
        Me.Command6.Location = New System.Drawing.Point(380, 624)
        Me.Command6.Size = New System.Drawing.Size(73, 32)
        Me.Command6.Name = "Command6"
        Me.Command6.Text = "Note"
        Me.Controls.Add(Me.Command6)
        Me.Command14.Location = New System.Drawing.Point(455, 624)
        Me.Command14.Size = New System.Drawing.Size(73, 32)
        Me.Command14.Name = "Command14"
        Me.Command14.Text = "Voce"
        Me.Controls.Add(Me.Command14)
        Me.Command10.Location = New System.Drawing.Point(530, 624)
        Me.Command10.Size = New System.Drawing.Size(73, 32)
        Me.Command10.Name = "Command10"
        Me.Command10.Text = "Mov. gruppi"
        Me.Controls.Add(Me.Command10)
        Me.Command9.Location = New System.Drawing.Point(605, 624)
        Me.Command9.Size = New System.Drawing.Size(73, 32)
        Me.Command9.Name = "Command9"
        Me.Command9.Text = "Chiudi dett."
        Me.Controls.Add(Me.Command9)
        Me.STAMPA.Location = New System.Drawing.Point(680, 624)
        Me.STAMPA.Size = New System.Drawing.Size(73, 32)
        Me.STAMPA.Name = "STAMPA"
        Me.STAMPA.Text = "Stampa"
        Me.Controls.Add(Me.STAMPA)
        Me.Chiudigestione.Location = New System.Drawing.Point(755, 624)
        Me.Chiudigestione.Size = New System.Drawing.Size(73, 32)
        Me.Chiudigestione.Name = "Chiudigestione"
        Me.Chiudigestione.Text = "Chiudi gest."
        Me.Controls.Add(Me.Chiudigestione)
        Me.Button7.Location = New System.Drawing.Point(830, 624)
        Me.Button7.Size = New System.Drawing.Size(73, 32)
        Me.Button7.Name = "Button7"
        Me.Button7.Text = "?"
        Me.Controls.Add(Me.Button7)
        Me.USCITA.Location = New System.Drawing.Point(905, 624)
        Me.USCITA.Size = New System.Drawing.Size(73, 32)
        Me.USCITA.Name = "USCITA"
        Me.USCITA.Text = "Esci"
        Me.Controls.Add(Me.USCITA)
        Me.Command7.Location = New System.Drawing.Point(0, 0)
        Me.Command7.Size = New System.Drawing.Size(10, 10)
        Me.Command7.Name = "Command7"
        Me.Command7.Visible = False
        Me.Controls.Add(Me.Command7)
        Me.Button17.Location = New System.Drawing.Point(0, 0)
        Me.Button17.Size = New System.Drawing.Size(10, 10)
        Me.Button17.Name = "Button17"
        Me.Button17.Visible = False
        Me.Controls.Add(Me.Button17)
        Me.Button18.Location = New System.Drawing.Point(0, 0)
        Me.Button18.Size = New System.Drawing.Size(10, 10)
        Me.Button18.Name = "Button18"
        Me.Button18.Visible = False
        Me.Controls.Add(Me.Button18)
        Me.ClientSize = New System.Drawing.Size(990, 695)
        Me.Name = "Resocont"
        Me.Text = "Resoconti"
        Me.ResumeLayout(False)
    End Sub
End Class
