<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Comun_Soci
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
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.modifica = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(12,12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(240,21)
        Me.ComboBox1.Items.AddRange(New Object() {"SINGOLO SOCIO", "SOCI DELLA RICERCA", "TUTTI I SOCI"})
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(12,40)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(240,21)
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(12,68)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(240,368)
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(12,444)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(50,20)
        Me.TextBox11.ReadOnly = True
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(264,12)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(380,20)
        '
        'modifica
        '
        Me.modifica.Location = New System.Drawing.Point(650,10)
        Me.modifica.Name = "modifica"
        Me.modifica.Size = New System.Drawing.Size(98,24)
        Me.modifica.Text = "NUOVO"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(264,40)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(484,300)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(264,350)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(150,20)
        Me.RadioButton9.Text = "Registra protocollo"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(420,350)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(70,20)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(496,350)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(50,20)
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(552,350)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(90,20)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(264,376)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(60,20)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(330,376)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(312,20)
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(264,402)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(150,20)
        Me.CheckBox2.Text = "Interrompi stampa"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(264,444)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(140,30)
        Me.Button1.Text = "Stampa lettere"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(410,444)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(140,30)
        Me.Button2.Text = "Stampa elenco"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(628,444)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120,30)
        Me.Button3.Text = "Esci"
        '
        'Comun_Soci
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 520)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.RadioButton9)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.modifica)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Name = "Comun_Soci"
        Me.Text = "COMUNICAZIONI AI SOCI"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents modifica As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
