<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GestNSoci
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(12,12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(250,316)
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(272,12)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(50,20)
        Me.TextBox8.ReadOnly = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(272,38)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(350,20)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(272,64)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(350,20)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(272,90)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(60,20)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(338,90)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(284,20)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(272,116)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(200,20)
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(272,142)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(200,20)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(478,142)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(90,20)
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(272,168)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(250,20)
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(528,168)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(40,20)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(272,298)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80,30)
        Me.Button3.Text = "Nuovo"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(358,298)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80,30)
        Me.Button1.Text = "Salva"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(444,298)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80,30)
        Me.Button2.Text = "Cancella"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(542,298)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80,30)
        Me.Button4.Text = "Esci"
        '
        'GestNSoci
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 380)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "GestNSoci"
        Me.Text = "GESTIONE NON SOCI"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
