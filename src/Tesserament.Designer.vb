<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tesserament
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.ConAtt = New System.Windows.Forms.Label()
        Me.AffDive = New System.Windows.Forms.GroupBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.RegTess = New System.Windows.Forms.Button()
        Me.Modifica = New System.Windows.Forms.Button()
        Me.SALVACLI = New System.Windows.Forms.Button()
        Me.STASCHE = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.USCITA = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.AffDive.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12,9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(560,28)
        Me.Label1.Text = "Rinnovo  tesseramento"
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(590,9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150,20)
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(750,9)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40,20)
        Me.Label33.Text = "0"
        Me.Label33.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(12,45)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(240,420)
        Me.ListBox1.Sorted = True
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(262,45)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(300,21)
        Me.ComboBox1.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(262,45)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(300,20)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(262,71)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(300,20)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(262,97)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(60,20)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(328,97)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(234,20)
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(262,123)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(300,20)
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(262,149)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(300,20)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(262,175)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(90,20)
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(358,175)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(40,20)
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(404,175)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(60,20)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(262,201)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(60,20)
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(328,201)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120,20)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(580,43)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30,24)
        Me.Button1.Text = "<"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(612,45)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(50,20)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(664,43)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30,24)
        Me.Button2.Text = ">"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(580,71)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(90,20)
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(676,71)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(200,20)
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(580,97)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(90,20)
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(676,95)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120,24)
        Me.Button5.Text = "Cerca per tessera"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(580,123)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(150,20)
        Me.CheckBox4.Text = "Tessera rinnovata"
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(736,123)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(120,20)
        Me.CheckBox13.Text = "Prenotazione"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(580,149)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(150,20)
        Me.CheckBox10.Text = "Tessera gratuita"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(262,235)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(120,20)
        Me.CheckBox1.Text = "Piscina"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(386,235)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(60,20)
        Me.CheckBox5.Text = "2a"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(262,259)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(120,20)
        Me.CheckBox2.Text = "Palestra"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(386,259)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(60,20)
        Me.CheckBox6.Text = "2a"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(262,283)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(120,20)
        Me.CheckBox3.Text = "Ballo"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(386,283)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(60,20)
        Me.CheckBox7.Text = "2a"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(262,307)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(120,20)
        Me.CheckBox8.Text = "Ginnastica"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(386,307)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(60,20)
        Me.CheckBox9.Text = "2a"
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(262,331)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(120,20)
        Me.CheckBox12.Text = "Balli di gruppo"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(386,331)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(60,20)
        Me.CheckBox11.Text = "2a"
        '
        'ConAtt
        '
        Me.ConAtt.Location = New System.Drawing.Point(452,235)
        Me.ConAtt.Name = "ConAtt"
        Me.ConAtt.Size = New System.Drawing.Size(110,40)
        Me.ConAtt.Text = "Seconda attività"
        Me.ConAtt.Visible = False
        '
        'AffDive
        '
        Me.AffDive.Location = New System.Drawing.Point(580,175)
        Me.AffDive.Name = "AffDive"
        Me.AffDive.Size = New System.Drawing.Size(300,75)
        Me.AffDive.Text = "Tessera Affiliazione altro Comune"
        Me.AffDive.Visible = False
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(10,20)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(280,20)
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(10,46)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(80,20)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(580,260)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60,20)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(644,260)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(170,20)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(818,260)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70,20)
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(892,260)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(50,20)
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(580,284)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60,20)
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(644,284)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(170,20)
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(818,284)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70,20)
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(892,284)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(50,20)
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(580,308)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(60,20)
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(818,308)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(70,20)
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(580,334)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(362,20)
        '
        'RegTess
        '
        Me.RegTess.Location = New System.Drawing.Point(262,390)
        Me.RegTess.Name = "RegTess"
        Me.RegTess.Size = New System.Drawing.Size(120,30)
        Me.RegTess.Text = "Registra Tessera"
        Me.RegTess.Visible = False
        '
        'Modifica
        '
        Me.Modifica.Location = New System.Drawing.Point(388,390)
        Me.Modifica.Name = "Modifica"
        Me.Modifica.Size = New System.Drawing.Size(120,30)
        Me.Modifica.Text = "Modifica"
        Me.Modifica.Visible = False
        '
        'SALVACLI
        '
        Me.SALVACLI.Location = New System.Drawing.Point(514,390)
        Me.SALVACLI.Name = "SALVACLI"
        Me.SALVACLI.Size = New System.Drawing.Size(120,30)
        Me.SALVACLI.Text = "Salva"
        '
        'STASCHE
        '
        Me.STASCHE.Location = New System.Drawing.Point(640,390)
        Me.STASCHE.Name = "STASCHE"
        Me.STASCHE.Size = New System.Drawing.Size(120,30)
        Me.STASCHE.Text = "Stampa Scheda"
        Me.STASCHE.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(262,430)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120,30)
        Me.Button3.Text = "Nuovo"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(388,430)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120,30)
        Me.Button4.Text = "Elenco Tessere"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(514,430)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120,30)
        Me.Button6.Text = "Tess. Affiliazione"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(640,430)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(180,30)
        Me.Label34.Text = "Attendere, stampa in corso..."
        Me.Label34.Visible = False
        '
        'USCITA
        '
        Me.USCITA.Location = New System.Drawing.Point(826,430)
        Me.USCITA.Name = "USCITA"
        Me.USCITA.Size = New System.Drawing.Size(120,30)
        Me.USCITA.Text = "ESCI"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        Me.AffDive.Controls.Add(Me.TextBox26)
        Me.AffDive.Controls.Add(Me.TextBox27)
        '
        'Tesserament
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 500)
        Me.Controls.Add(Me.USCITA)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.STASCHE)
        Me.Controls.Add(Me.SALVACLI)
        Me.Controls.Add(Me.Modifica)
        Me.Controls.Add(Me.RegTess)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.AffDive)
        Me.Controls.Add(Me.ConAtt)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.CheckBox13)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Tesserament"
        Me.Text = "Rinnovo tesseramento"
        Me.AffDive.ResumeLayout(False)
        Me.AffDive.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents ConAtt As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents RegTess As System.Windows.Forms.Button
    Friend WithEvents SALVACLI As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents USCITA As System.Windows.Forms.Button
End Class
