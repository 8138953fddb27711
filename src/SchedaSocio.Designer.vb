<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SchedaSocio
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12,12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(500,24)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12,44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70,20)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(86,44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90,20)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(180,44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(220,20)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(404,44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80,20)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12,70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(200,20)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(220,70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80,20)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(310,70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100,20)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12,96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(300,20)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(12,122)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60,20)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(76,122)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(236,20)
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(316,122)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50,20)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(12,148)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(200,20)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(220,148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(292,20)
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(12,174)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120,20)
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(136,174)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(376,20)
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(12,200)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(200,20)
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(220,200)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(292,20)
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(12,226)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(500,40)
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(530,12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100,120)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(640,12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100,120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12,272)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(50,20)
        Me.TextBox1.ReadOnly = True
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(12,298)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(300,160)
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(320,298)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(428,160)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(628,470)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120,30)
        Me.Button1.Text = "Chiudi"
        '
        'SchedaSocio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 520)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Name = "SchedaSocio"
        Me.Text = "SCHEDA SOCIO"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
