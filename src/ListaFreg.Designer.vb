<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListaFreg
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(12, 40)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(940, 290)
        Me.ListBox1.TabIndex = 0
        Me.ListBox1.HorizontalScrollbar = True
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(12, 12)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(300, 20)
        Me.Label51.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(320, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 345)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 22)
        Me.Label10.TabIndex = 3
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(98, 345)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 22)
        Me.Label11.TabIndex = 4
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(184, 345)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 22)
        Me.Label12.TabIndex = 5
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(270, 345)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 22)
        Me.Label13.TabIndex = 6
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(356, 345)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 22)
        Me.Label14.TabIndex = 7
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(442, 345)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 22)
        Me.Label15.TabIndex = 8
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(528, 345)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 22)
        Me.Label16.TabIndex = 9
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(614, 345)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(82, 22)
        Me.Label17.TabIndex = 10
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(700, 345)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(82, 22)
        Me.Label18.TabIndex = 11
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(786, 345)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 22)
        Me.Label19.TabIndex = 12
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(872, 345)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 22)
        Me.Label20.TabIndex = 13
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(184, 371)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 22)
        Me.Label21.TabIndex = 14
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(270, 371)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 22)
        Me.Label22.TabIndex = 15
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(356, 371)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 22)
        Me.Label23.TabIndex = 16
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(442, 371)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 22)
        Me.Label24.TabIndex = 17
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(528, 371)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 22)
        Me.Label25.TabIndex = 18
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(614, 371)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 22)
        Me.Label26.TabIndex = 19
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(700, 371)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 22)
        Me.Label27.TabIndex = 20
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(786, 371)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(82, 22)
        Me.Label28.TabIndex = 21
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(872, 371)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(82, 22)
        Me.Label29.TabIndex = 22
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(98, 397)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(82, 22)
        Me.Label30.TabIndex = 23
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(184, 397)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(82, 22)
        Me.Label31.TabIndex = 24
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(270, 397)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(82, 22)
        Me.Label32.TabIndex = 25
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(356, 397)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(82, 22)
        Me.Label33.TabIndex = 26
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(442, 397)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(82, 22)
        Me.Label34.TabIndex = 27
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(528, 397)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(82, 22)
        Me.Label35.TabIndex = 28
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(614, 397)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(82, 22)
        Me.Label36.TabIndex = 29
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(700, 397)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(82, 22)
        Me.Label37.TabIndex = 30
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(786, 397)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(82, 22)
        Me.Label38.TabIndex = 31
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(872, 397)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(82, 22)
        Me.Label39.TabIndex = 32
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(12, 423)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(82, 22)
        Me.Label54.TabIndex = 33
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(98, 423)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(82, 22)
        Me.Label55.TabIndex = 34
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(184, 423)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(82, 22)
        Me.Label56.TabIndex = 35
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(270, 423)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(82, 22)
        Me.Label57.TabIndex = 36
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(356, 423)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(82, 22)
        Me.Label58.TabIndex = 37
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(442, 423)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(82, 22)
        Me.Label59.TabIndex = 38
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(528, 423)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(82, 22)
        Me.Label60.TabIndex = 39
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(614, 423)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(82, 22)
        Me.Label61.TabIndex = 40
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(700, 423)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(82, 22)
        Me.Label62.TabIndex = 41
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(786, 423)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(82, 22)
        Me.Label63.TabIndex = 42
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(872, 423)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(82, 22)
        Me.Label64.TabIndex = 43
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(184, 449)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(82, 22)
        Me.Label65.TabIndex = 44
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(270, 449)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(82, 22)
        Me.Label66.TabIndex = 45
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(356, 449)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(82, 22)
        Me.Label67.TabIndex = 46
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(442, 449)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(82, 22)
        Me.Label68.TabIndex = 47
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(528, 449)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(82, 22)
        Me.Label69.TabIndex = 48
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(614, 449)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(82, 22)
        Me.Label70.TabIndex = 49
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(700, 449)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(82, 22)
        Me.Label71.TabIndex = 50
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(786, 449)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(82, 22)
        Me.Label72.TabIndex = 51
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(872, 449)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(82, 22)
        Me.Label73.TabIndex = 52
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(12, 485)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(200, 20)
        Me.TextBox5.TabIndex = 53
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(222, 485)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(90, 20)
        Me.TextBox1.TabIndex = 54
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(322, 485)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(60, 20)
        Me.TextBox14.TabIndex = 55
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(392, 485)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(90, 20)
        Me.TextBox8.TabIndex = 56
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(492, 485)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(90, 20)
        Me.TextBox13.TabIndex = 57
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(592, 485)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(90, 20)
        Me.TextBox24.TabIndex = 58
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 520)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(140, 28)
        Me.Button1.TabIndex = 59
        Me.Button1.Text = "Stampa Elenco"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(162, 520)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(140, 28)
        Me.Button2.TabIndex = 60
        Me.Button2.Text = "Ricevuta Istruttore"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(312, 520)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(140, 28)
        Me.Button3.TabIndex = 61
        Me.Button3.Text = "Ricevuta Società"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(862, 520)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 28)
        Me.Button4.TabIndex = 62
        Me.Button4.Text = "Esci"
        '
        'ListaFreg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(965, 560)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "ListaFreg"
        Me.Text = "LISTA FREQUENZE ATTIVITA'"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
