<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Statistic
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(150,12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60,20)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(220,12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60,20)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(290,12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60,20)
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(360,12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60,20)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(430,12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60,20)
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(150,40)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(60,20)
        Me.TextBox14.ReadOnly = True
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(220,40)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(60,20)
        Me.TextBox15.ReadOnly = True
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(290,40)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(60,20)
        Me.TextBox16.ReadOnly = True
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(360,40)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(60,20)
        Me.TextBox17.ReadOnly = True
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(430,40)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(60,20)
        Me.TextBox18.ReadOnly = True
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(150,66)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(60,20)
        Me.TextBox20.ReadOnly = True
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(220,66)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(60,20)
        Me.TextBox21.ReadOnly = True
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(290,66)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(60,20)
        Me.TextBox22.ReadOnly = True
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(360,66)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(60,20)
        Me.TextBox23.ReadOnly = True
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(430,66)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(60,20)
        Me.TextBox24.ReadOnly = True
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(150,92)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(60,20)
        Me.TextBox25.ReadOnly = True
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(220,92)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(60,20)
        Me.TextBox26.ReadOnly = True
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(290,92)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(60,20)
        Me.TextBox27.ReadOnly = True
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(360,92)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(60,20)
        Me.TextBox28.ReadOnly = True
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(430,92)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(60,20)
        Me.TextBox29.ReadOnly = True
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(150,118)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(60,20)
        Me.TextBox39.ReadOnly = True
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(220,118)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(60,20)
        Me.TextBox40.ReadOnly = True
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(290,118)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(60,20)
        Me.TextBox41.ReadOnly = True
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(360,118)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(60,20)
        Me.TextBox42.ReadOnly = True
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(430,118)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(60,20)
        Me.TextBox43.ReadOnly = True
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(150,144)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(60,20)
        Me.TextBox45.ReadOnly = True
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(220,144)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(60,20)
        Me.TextBox46.ReadOnly = True
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(290,144)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(60,20)
        Me.TextBox47.ReadOnly = True
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(360,144)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(60,20)
        Me.TextBox48.ReadOnly = True
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(430,144)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(60,20)
        Me.TextBox49.ReadOnly = True
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(150,170)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(60,20)
        Me.TextBox51.ReadOnly = True
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(220,170)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(60,20)
        Me.TextBox52.ReadOnly = True
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(290,170)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(60,20)
        Me.TextBox53.ReadOnly = True
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(360,170)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(60,20)
        Me.TextBox54.ReadOnly = True
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(430,170)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(60,20)
        Me.TextBox55.ReadOnly = True
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(80,210)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(60,20)
        Me.TextBox19.ReadOnly = True
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(150,210)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(60,20)
        Me.TextBox38.ReadOnly = True
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(220,210)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(60,20)
        Me.TextBox50.ReadOnly = True
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(290,210)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(60,20)
        Me.TextBox56.ReadOnly = True
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(360,210)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(60,20)
        Me.TextBox57.ReadOnly = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(80,250)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(60,20)
        Me.TextBox1.ReadOnly = True
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(80,276)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(60,20)
        Me.TextBox6.ReadOnly = True
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(80,302)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(60,20)
        Me.TextBox10.ReadOnly = True
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(80,328)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(66,20)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(150,250)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(60,20)
        Me.TextBox3.ReadOnly = True
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(150,276)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(60,20)
        Me.TextBox7.ReadOnly = True
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(150,302)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(60,20)
        Me.TextBox11.ReadOnly = True
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(150,328)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(66,20)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(220,250)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(60,20)
        Me.TextBox4.ReadOnly = True
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(220,276)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(60,20)
        Me.TextBox8.ReadOnly = True
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(220,302)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(60,20)
        Me.TextBox12.ReadOnly = True
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(220,328)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(66,20)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(290,250)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(60,20)
        Me.TextBox5.ReadOnly = True
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(290,276)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(60,20)
        Me.TextBox9.ReadOnly = True
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(290,302)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(60,20)
        Me.TextBox13.ReadOnly = True
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(290,328)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(66,20)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(360,250)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(60,20)
        Me.TextBox2.ReadOnly = True
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(360,276)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(60,20)
        Me.TextBox36.ReadOnly = True
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(360,302)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(60,20)
        Me.TextBox37.ReadOnly = True
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(12,360)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(60,20)
        Me.TextBox30.Visible = False
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(82,360)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(60,20)
        Me.TextBox31.Visible = False
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(152,360)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(60,20)
        Me.TextBox32.Visible = False
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(222,360)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(60,20)
        Me.TextBox33.Visible = False
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(292,360)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(60,20)
        Me.TextBox34.Visible = False
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(362,360)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(60,20)
        Me.TextBox35.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(388,420)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120,30)
        Me.Button1.Text = "Esci"
        '
        'Statistic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 470)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox35)
        Me.Controls.Add(Me.TextBox34)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.TextBox37)
        Me.Controls.Add(Me.TextBox36)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox57)
        Me.Controls.Add(Me.TextBox56)
        Me.Controls.Add(Me.TextBox50)
        Me.Controls.Add(Me.TextBox38)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.TextBox55)
        Me.Controls.Add(Me.TextBox54)
        Me.Controls.Add(Me.TextBox53)
        Me.Controls.Add(Me.TextBox52)
        Me.Controls.Add(Me.TextBox51)
        Me.Controls.Add(Me.TextBox49)
        Me.Controls.Add(Me.TextBox48)
        Me.Controls.Add(Me.TextBox47)
        Me.Controls.Add(Me.TextBox46)
        Me.Controls.Add(Me.TextBox45)
        Me.Controls.Add(Me.TextBox43)
        Me.Controls.Add(Me.TextBox42)
        Me.Controls.Add(Me.TextBox41)
        Me.Controls.Add(Me.TextBox40)
        Me.Controls.Add(Me.TextBox39)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label3)
        Me.Name = "Statistic"
        Me.Text = "STATISTICHE ASSOCIATI"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
