<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrasfPrimNota
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents USCITA As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.USCITA = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Anno da chiudere"
        Me.Controls.Add(Me.Label1)
        Me.TextBox1.Location = New System.Drawing.Point(150, 17)
        Me.TextBox1.Size = New System.Drawing.Size(60, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.Controls.Add(Me.TextBox1)
        Me.Label2.Location = New System.Drawing.Point(150, 55)
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Entrate"
        Me.Controls.Add(Me.Label2)
        Me.Label3.Location = New System.Drawing.Point(270, 55)
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Uscite"
        Me.Controls.Add(Me.Label3)
        Me.Label4.Location = New System.Drawing.Point(390, 55)
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Differenza"
        Me.Controls.Add(Me.Label4)
        Me.Label5.Location = New System.Drawing.Point(20, 83)
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Cassa"
        Me.Controls.Add(Me.Label5)
        Me.TextBox2.Location = New System.Drawing.Point(150, 80)
        Me.TextBox2.Size = New System.Drawing.Size(110, 22)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox2)
        Me.TextBox3.Location = New System.Drawing.Point(270, 80)
        Me.TextBox3.Size = New System.Drawing.Size(110, 22)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox3)
        Me.Label6.Location = New System.Drawing.Point(20, 113)
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Altro"
        Me.Controls.Add(Me.Label6)
        Me.TextBox4.Location = New System.Drawing.Point(150, 110)
        Me.TextBox4.Size = New System.Drawing.Size(110, 22)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox4)
        Me.TextBox5.Location = New System.Drawing.Point(270, 110)
        Me.TextBox5.Size = New System.Drawing.Size(110, 22)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox5)
        Me.Label7.Location = New System.Drawing.Point(20, 143)
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Totale"
        Me.Controls.Add(Me.Label7)
        Me.TextBox6.Location = New System.Drawing.Point(150, 140)
        Me.TextBox6.Size = New System.Drawing.Size(110, 22)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox6)
        Me.TextBox7.Location = New System.Drawing.Point(270, 140)
        Me.TextBox7.Size = New System.Drawing.Size(110, 22)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox7)
        Me.Label8.Location = New System.Drawing.Point(20, 173)
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Banca"
        Me.Controls.Add(Me.Label8)
        Me.TextBox8.Location = New System.Drawing.Point(150, 170)
        Me.TextBox8.Size = New System.Drawing.Size(110, 22)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox8)
        Me.TextBox9.Location = New System.Drawing.Point(270, 170)
        Me.TextBox9.Size = New System.Drawing.Size(110, 22)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox9)
        Me.TextBox10.Location = New System.Drawing.Point(390, 170)
        Me.TextBox10.Size = New System.Drawing.Size(110, 22)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox10)
        Me.Label9.Location = New System.Drawing.Point(20, 203)
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Voce 1"
        Me.Controls.Add(Me.Label9)
        Me.TextBox18.Location = New System.Drawing.Point(150, 200)
        Me.TextBox18.Size = New System.Drawing.Size(110, 22)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox18)
        Me.TextBox19.Location = New System.Drawing.Point(270, 200)
        Me.TextBox19.Size = New System.Drawing.Size(110, 22)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox19)
        Me.TextBox28.Location = New System.Drawing.Point(390, 200)
        Me.TextBox28.Size = New System.Drawing.Size(110, 22)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox28)
        Me.Label10.Location = New System.Drawing.Point(20, 233)
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Voce 2"
        Me.Controls.Add(Me.Label10)
        Me.TextBox20.Location = New System.Drawing.Point(150, 230)
        Me.TextBox20.Size = New System.Drawing.Size(110, 22)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox20)
        Me.TextBox21.Location = New System.Drawing.Point(270, 230)
        Me.TextBox21.Size = New System.Drawing.Size(110, 22)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox21)
        Me.TextBox29.Location = New System.Drawing.Point(390, 230)
        Me.TextBox29.Size = New System.Drawing.Size(110, 22)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox29)
        Me.Label11.Location = New System.Drawing.Point(20, 263)
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Voce 3"
        Me.Controls.Add(Me.Label11)
        Me.TextBox22.Location = New System.Drawing.Point(150, 260)
        Me.TextBox22.Size = New System.Drawing.Size(110, 22)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox22)
        Me.TextBox23.Location = New System.Drawing.Point(270, 260)
        Me.TextBox23.Size = New System.Drawing.Size(110, 22)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox23)
        Me.TextBox30.Location = New System.Drawing.Point(390, 260)
        Me.TextBox30.Size = New System.Drawing.Size(110, 22)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox30)
        Me.Label12.Location = New System.Drawing.Point(20, 293)
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Voce 4"
        Me.Controls.Add(Me.Label12)
        Me.TextBox24.Location = New System.Drawing.Point(150, 290)
        Me.TextBox24.Size = New System.Drawing.Size(110, 22)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox24)
        Me.TextBox25.Location = New System.Drawing.Point(270, 290)
        Me.TextBox25.Size = New System.Drawing.Size(110, 22)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox25)
        Me.TextBox31.Location = New System.Drawing.Point(390, 290)
        Me.TextBox31.Size = New System.Drawing.Size(110, 22)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox31)
        Me.Label13.Location = New System.Drawing.Point(20, 323)
        Me.Label13.Size = New System.Drawing.Size(120, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Voce 5"
        Me.Controls.Add(Me.Label13)
        Me.TextBox26.Location = New System.Drawing.Point(150, 320)
        Me.TextBox26.Size = New System.Drawing.Size(110, 22)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox26)
        Me.TextBox27.Location = New System.Drawing.Point(270, 320)
        Me.TextBox27.Size = New System.Drawing.Size(110, 22)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox27)
        Me.TextBox32.Location = New System.Drawing.Point(390, 320)
        Me.TextBox32.Size = New System.Drawing.Size(110, 22)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox32)
        Me.Label14.Location = New System.Drawing.Point(540, 55)
        Me.Label14.Size = New System.Drawing.Size(130, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Entrate"
        Me.Controls.Add(Me.Label14)
        Me.Label15.Location = New System.Drawing.Point(680, 55)
        Me.Label15.Size = New System.Drawing.Size(130, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Uscite"
        Me.Controls.Add(Me.Label15)
        Me.TextBox11.Location = New System.Drawing.Point(540, 80)
        Me.TextBox11.Size = New System.Drawing.Size(110, 22)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox11)
        Me.TextBox14.Location = New System.Drawing.Point(680, 80)
        Me.TextBox14.Size = New System.Drawing.Size(110, 22)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox14)
        Me.Label16.Location = New System.Drawing.Point(800, 83)
        Me.Label16.Size = New System.Drawing.Size(140, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Contanti / Contanti"
        Me.Controls.Add(Me.Label16)
        Me.TextBox12.Location = New System.Drawing.Point(540, 110)
        Me.TextBox12.Size = New System.Drawing.Size(110, 22)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox12)
        Me.TextBox15.Location = New System.Drawing.Point(680, 110)
        Me.TextBox15.Size = New System.Drawing.Size(110, 22)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox15)
        Me.Label17.Location = New System.Drawing.Point(800, 113)
        Me.Label17.Size = New System.Drawing.Size(140, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Bonifico / Bonifico"
        Me.Controls.Add(Me.Label17)
        Me.TextBox13.Location = New System.Drawing.Point(540, 140)
        Me.TextBox13.Size = New System.Drawing.Size(110, 22)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox13)
        Me.TextBox16.Location = New System.Drawing.Point(680, 140)
        Me.TextBox16.Size = New System.Drawing.Size(110, 22)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox16)
        Me.Label18.Location = New System.Drawing.Point(800, 143)
        Me.Label18.Size = New System.Drawing.Size(140, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Vers. contanti / Assegno"
        Me.Controls.Add(Me.Label18)
        Me.Label19.Location = New System.Drawing.Point(540, 173)
        Me.Label19.Size = New System.Drawing.Size(130, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Saldo"
        Me.Controls.Add(Me.Label19)
        Me.TextBox17.Location = New System.Drawing.Point(680, 170)
        Me.TextBox17.Size = New System.Drawing.Size(110, 22)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox17)
        Me.Command2.Location = New System.Drawing.Point(150, 370)
        Me.Command2.Size = New System.Drawing.Size(120, 40)
        Me.Command2.Name = "Command2"
        Me.Command2.Text = "Resoconto anno"
        Me.Controls.Add(Me.Command2)
        Me.Command1.Location = New System.Drawing.Point(290, 370)
        Me.Command1.Size = New System.Drawing.Size(120, 40)
        Me.Command1.Name = "Command1"
        Me.Command1.Text = "Trasferisci archivio"
        Me.Controls.Add(Me.Command1)
        Me.USCITA.Location = New System.Drawing.Point(430, 370)
        Me.USCITA.Size = New System.Drawing.Size(120, 40)
        Me.USCITA.Name = "USCITA"
        Me.USCITA.Text = "Esci"
        Me.Controls.Add(Me.USCITA)
        Me.ClientSize = New System.Drawing.Size(940, 440)
        Me.Name = "TrasfPrimNota"
        Me.Text = "Chiusura gestione - trasferimento prima nota"
        Me.ResumeLayout(False)
    End Sub
End Class
