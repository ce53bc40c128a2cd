<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.CheckBox53 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.CheckBox55 = New System.Windows.Forms.CheckBox()
        Me.CheckBox56 = New System.Windows.Forms.CheckBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.CheckBox59 = New System.Windows.Forms.CheckBox()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.CheckBox61 = New System.Windows.Forms.CheckBox()
        Me.CheckBox62 = New System.Windows.Forms.CheckBox()
        Me.CheckBox63 = New System.Windows.Forms.CheckBox()
        Me.CheckBox64 = New System.Windows.Forms.CheckBox()
        Me.CheckBox65 = New System.Windows.Forms.CheckBox()
        Me.CheckBox66 = New System.Windows.Forms.CheckBox()
        Me.CheckBox67 = New System.Windows.Forms.CheckBox()
        Me.CheckBox68 = New System.Windows.Forms.CheckBox()
        Me.CheckBox69 = New System.Windows.Forms.CheckBox()
        Me.CheckBox70 = New System.Windows.Forms.CheckBox()
        Me.CheckBox71 = New System.Windows.Forms.CheckBox()
        Me.CheckBox72 = New System.Windows.Forms.CheckBox()
        Me.CheckBox73 = New System.Windows.Forms.CheckBox()
        Me.CheckBox74 = New System.Windows.Forms.CheckBox()
        Me.CheckBox75 = New System.Windows.Forms.CheckBox()
        Me.CheckBox76 = New System.Windows.Forms.CheckBox()
        Me.CheckBox77 = New System.Windows.Forms.CheckBox()
        Me.CheckBox78 = New System.Windows.Forms.CheckBox()
        Me.CheckBox79 = New System.Windows.Forms.CheckBox()
        Me.CheckBox80 = New System.Windows.Forms.CheckBox()
        Me.CheckBox81 = New System.Windows.Forms.CheckBox()
        Me.CheckBox82 = New System.Windows.Forms.CheckBox()
        Me.CheckBox83 = New System.Windows.Forms.CheckBox()
        Me.CheckBox84 = New System.Windows.Forms.CheckBox()
        Me.CheckBox85 = New System.Windows.Forms.CheckBox()
        Me.CheckBox86 = New System.Windows.Forms.CheckBox()
        Me.CheckBox87 = New System.Windows.Forms.CheckBox()
        Me.CheckBox88 = New System.Windows.Forms.CheckBox()
        Me.CheckBox89 = New System.Windows.Forms.CheckBox()
        Me.CheckBox90 = New System.Windows.Forms.CheckBox()
        Me.CheckBox91 = New System.Windows.Forms.CheckBox()
        Me.CheckBox92 = New System.Windows.Forms.CheckBox()
        Me.CheckBox93 = New System.Windows.Forms.CheckBox()
        Me.CheckBox94 = New System.Windows.Forms.CheckBox()
        Me.CheckBox95 = New System.Windows.Forms.CheckBox()
        Me.CheckBox96 = New System.Windows.Forms.CheckBox()
        Me.CheckBox97 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(12, 478)
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(976, 210)
        Me.Text1.TabIndex = 7
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 448)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(976, 23)
        Me.ProgressBar1.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.CheckBox7)
        Me.Panel1.Controls.Add(Me.CheckBox8)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Controls.Add(Me.CheckBox10)
        Me.Panel1.Controls.Add(Me.CheckBox11)
        Me.Panel1.Controls.Add(Me.CheckBox12)
        Me.Panel1.Controls.Add(Me.CheckBox13)
        Me.Panel1.Controls.Add(Me.CheckBox14)
        Me.Panel1.Controls.Add(Me.CheckBox15)
        Me.Panel1.Controls.Add(Me.CheckBox16)
        Me.Panel1.Controls.Add(Me.CheckBox17)
        Me.Panel1.Controls.Add(Me.CheckBox18)
        Me.Panel1.Controls.Add(Me.CheckBox19)
        Me.Panel1.Controls.Add(Me.CheckBox20)
        Me.Panel1.Controls.Add(Me.CheckBox21)
        Me.Panel1.Controls.Add(Me.CheckBox22)
        Me.Panel1.Controls.Add(Me.CheckBox23)
        Me.Panel1.Controls.Add(Me.CheckBox24)
        Me.Panel1.Controls.Add(Me.CheckBox25)
        Me.Panel1.Controls.Add(Me.CheckBox26)
        Me.Panel1.Controls.Add(Me.CheckBox27)
        Me.Panel1.Controls.Add(Me.CheckBox28)
        Me.Panel1.Controls.Add(Me.CheckBox29)
        Me.Panel1.Controls.Add(Me.CheckBox30)
        Me.Panel1.Controls.Add(Me.CheckBox31)
        Me.Panel1.Controls.Add(Me.CheckBox32)
        Me.Panel1.Controls.Add(Me.CheckBox33)
        Me.Panel1.Controls.Add(Me.CheckBox34)
        Me.Panel1.Controls.Add(Me.CheckBox35)
        Me.Panel1.Controls.Add(Me.CheckBox36)
        Me.Panel1.Controls.Add(Me.CheckBox37)
        Me.Panel1.Controls.Add(Me.CheckBox38)
        Me.Panel1.Controls.Add(Me.CheckBox39)
        Me.Panel1.Controls.Add(Me.CheckBox40)
        Me.Panel1.Controls.Add(Me.CheckBox41)
        Me.Panel1.Controls.Add(Me.CheckBox42)
        Me.Panel1.Controls.Add(Me.CheckBox43)
        Me.Panel1.Controls.Add(Me.CheckBox44)
        Me.Panel1.Controls.Add(Me.CheckBox45)
        Me.Panel1.Controls.Add(Me.CheckBox46)
        Me.Panel1.Controls.Add(Me.CheckBox47)
        Me.Panel1.Controls.Add(Me.CheckBox48)
        Me.Panel1.Controls.Add(Me.CheckBox49)
        Me.Panel1.Controls.Add(Me.CheckBox50)
        Me.Panel1.Controls.Add(Me.CheckBox51)
        Me.Panel1.Controls.Add(Me.CheckBox52)
        Me.Panel1.Controls.Add(Me.CheckBox53)
        Me.Panel1.Controls.Add(Me.CheckBox54)
        Me.Panel1.Controls.Add(Me.CheckBox55)
        Me.Panel1.Controls.Add(Me.CheckBox56)
        Me.Panel1.Controls.Add(Me.CheckBox57)
        Me.Panel1.Controls.Add(Me.CheckBox58)
        Me.Panel1.Controls.Add(Me.CheckBox59)
        Me.Panel1.Controls.Add(Me.CheckBox60)
        Me.Panel1.Controls.Add(Me.CheckBox61)
        Me.Panel1.Controls.Add(Me.CheckBox62)
        Me.Panel1.Controls.Add(Me.CheckBox63)
        Me.Panel1.Controls.Add(Me.CheckBox64)
        Me.Panel1.Controls.Add(Me.CheckBox65)
        Me.Panel1.Controls.Add(Me.CheckBox66)
        Me.Panel1.Controls.Add(Me.CheckBox67)
        Me.Panel1.Controls.Add(Me.CheckBox68)
        Me.Panel1.Controls.Add(Me.CheckBox69)
        Me.Panel1.Controls.Add(Me.CheckBox70)
        Me.Panel1.Controls.Add(Me.CheckBox71)
        Me.Panel1.Controls.Add(Me.CheckBox72)
        Me.Panel1.Controls.Add(Me.CheckBox73)
        Me.Panel1.Controls.Add(Me.CheckBox74)
        Me.Panel1.Controls.Add(Me.CheckBox75)
        Me.Panel1.Controls.Add(Me.CheckBox76)
        Me.Panel1.Controls.Add(Me.CheckBox77)
        Me.Panel1.Controls.Add(Me.CheckBox78)
        Me.Panel1.Controls.Add(Me.CheckBox79)
        Me.Panel1.Controls.Add(Me.CheckBox80)
        Me.Panel1.Controls.Add(Me.CheckBox81)
        Me.Panel1.Controls.Add(Me.CheckBox82)
        Me.Panel1.Controls.Add(Me.CheckBox83)
        Me.Panel1.Controls.Add(Me.CheckBox84)
        Me.Panel1.Controls.Add(Me.CheckBox85)
        Me.Panel1.Controls.Add(Me.CheckBox86)
        Me.Panel1.Controls.Add(Me.CheckBox87)
        Me.Panel1.Controls.Add(Me.CheckBox88)
        Me.Panel1.Controls.Add(Me.CheckBox89)
        Me.Panel1.Controls.Add(Me.CheckBox90)
        Me.Panel1.Controls.Add(Me.CheckBox91)
        Me.Panel1.Controls.Add(Me.CheckBox92)
        Me.Panel1.Controls.Add(Me.CheckBox93)
        Me.Panel1.Controls.Add(Me.CheckBox94)
        Me.Panel1.Controls.Add(Me.CheckBox95)
        Me.Panel1.Controls.Add(Me.CheckBox96)
        Me.Panel1.Controls.Add(Me.CheckBox97)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 428)
        Me.Panel1.TabIndex = 0
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(3, 3)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox3.TabIndex = 0
        Me.CheckBox3.Text = "id dads (3)"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(3, 26)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox4.TabIndex = 1
        Me.CheckBox4.Text = "id banque mandatno (4)"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(3, 49)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox5.TabIndex = 2
        Me.CheckBox5.Text = "fin GUIChecx6ox11().Checkstate (5)"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(3, 72)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox6.TabIndex = 3
        Me.CheckBox6.Text = "fin GUIChecx6ox11().Checkstate (6)"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(3, 95)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox7.TabIndex = 4
        Me.CheckBox7.Text = "fin banque (7)"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(3, 118)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox8.TabIndex = 5
        Me.CheckBox8.Text = "version (8)"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(3, 141)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox9.TabIndex = 6
        Me.CheckBox9.Text = "entete (9)"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(3, 164)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox10.TabIndex = 7
        Me.CheckBox10.Text = "declaration (10)"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(3, 187)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox11.TabIndex = 8
        Me.CheckBox11.Text = "organisme (11)"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(3, 210)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox12.TabIndex = 9
        Me.CheckBox12.Text = "nom organisme (12)"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(3, 233)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox13.TabIndex = 10
        Me.CheckBox13.Text = "adresse (13)"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(3, 256)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox14.TabIndex = 11
        Me.CheckBox14.Text = "interlocuteur (14)"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(3, 279)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox15.TabIndex = 12
        Me.CheckBox15.Text = "CheckBox15"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(3, 302)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox16.TabIndex = 13
        Me.CheckBox16.Text = "CheckBox16"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(3, 325)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox17.TabIndex = 14
        Me.CheckBox17.Text = "lfin banque (17)"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(3, 348)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox18.TabIndex = 15
        Me.CheckBox18.Text = "siret entreprsie (18)"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(3, 371)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox19.TabIndex = 16
        Me.CheckBox19.Text = "version (19)"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(3, 394)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox20.TabIndex = 17
        Me.CheckBox20.Text = "contact (20)"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(3, 417)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox21.TabIndex = 18
        Me.CheckBox21.Text = "identite (21)"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(3, 440)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox22.TabIndex = 19
        Me.CheckBox22.Text = "CheckBox22"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.Location = New System.Drawing.Point(3, 463)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox23.TabIndex = 20
        Me.CheckBox23.Text = "CheckBox23"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(3, 486)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox24.TabIndex = 21
        Me.CheckBox24.Text = "adreese (24)"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.Location = New System.Drawing.Point(3, 509)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox25.TabIndex = 22
        Me.CheckBox25.Text = "CheckBox25"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(3, 532)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox26.TabIndex = 23
        Me.CheckBox26.Text = "CheckBox26"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.Location = New System.Drawing.Point(3, 555)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox27.TabIndex = 24
        Me.CheckBox27.Text = "CheckBox27"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.Location = New System.Drawing.Point(3, 578)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox28.TabIndex = 25
        Me.CheckBox28.Text = "CheckBox28"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.Location = New System.Drawing.Point(3, 601)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox29.TabIndex = 26
        Me.CheckBox29.Text = "CheckBox29"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.Location = New System.Drawing.Point(3, 624)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox30.TabIndex = 27
        Me.CheckBox30.Text = "CheckBox30"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.Location = New System.Drawing.Point(3, 647)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox31.TabIndex = 28
        Me.CheckBox31.Text = "CheckBox31"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.Location = New System.Drawing.Point(3, 670)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox32.TabIndex = 29
        Me.CheckBox32.Text = "CheckBox32"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.Location = New System.Drawing.Point(3, 693)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox33.TabIndex = 30
        Me.CheckBox33.Text = "CheckBox33"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        Me.CheckBox34.Location = New System.Drawing.Point(3, 716)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox34.TabIndex = 31
        Me.CheckBox34.Text = "CheckBox34"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.Location = New System.Drawing.Point(223, 3)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox35.TabIndex = 32
        Me.CheckBox35.Text = "CheckBox35"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox36
        '
        Me.CheckBox36.Location = New System.Drawing.Point(223, 26)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox36.TabIndex = 33
        Me.CheckBox36.Text = "CheckBox36"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'CheckBox37
        '
        Me.CheckBox37.Location = New System.Drawing.Point(223, 49)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox37.TabIndex = 34
        Me.CheckBox37.Text = "fin adresse (37)"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        Me.CheckBox38.Location = New System.Drawing.Point(223, 72)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox38.TabIndex = 35
        Me.CheckBox38.Text = "effectif (38)"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        Me.CheckBox39.Location = New System.Drawing.Point(223, 95)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox39.TabIndex = 36
        Me.CheckBox39.Text = "CheckBox39"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        Me.CheckBox40.Location = New System.Drawing.Point(223, 118)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox40.TabIndex = 37
        Me.CheckBox40.Text = "CheckBox40"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.Location = New System.Drawing.Point(223, 141)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox41.TabIndex = 38
        Me.CheckBox41.Text = "CheckBox41"
        Me.CheckBox41.UseVisualStyleBackColor = True
        '
        'CheckBox42
        '
        Me.CheckBox42.Location = New System.Drawing.Point(223, 164)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox42.TabIndex = 39
        Me.CheckBox42.Text = "CheckBox42"
        Me.CheckBox42.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        Me.CheckBox43.Location = New System.Drawing.Point(223, 187)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox43.TabIndex = 40
        Me.CheckBox43.Text = "CheckBox43"
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'CheckBox44
        '
        Me.CheckBox44.Location = New System.Drawing.Point(223, 210)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox44.TabIndex = 41
        Me.CheckBox44.Text = "CheckBox44"
        Me.CheckBox44.UseVisualStyleBackColor = True
        '
        'CheckBox45
        '
        Me.CheckBox45.Location = New System.Drawing.Point(223, 233)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox45.TabIndex = 42
        Me.CheckBox45.Text = "CheckBox45"
        Me.CheckBox45.UseVisualStyleBackColor = True
        '
        'CheckBox46
        '
        Me.CheckBox46.Location = New System.Drawing.Point(223, 256)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox46.TabIndex = 43
        Me.CheckBox46.Text = "CheckBox46"
        Me.CheckBox46.UseVisualStyleBackColor = True
        '
        'CheckBox47
        '
        Me.CheckBox47.Location = New System.Drawing.Point(223, 279)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox47.TabIndex = 44
        Me.CheckBox47.Text = "individu (47)"
        Me.CheckBox47.UseVisualStyleBackColor = True
        '
        'CheckBox48
        '
        Me.CheckBox48.Location = New System.Drawing.Point(223, 302)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox48.TabIndex = 45
        Me.CheckBox48.Text = "org senfice apr 011 (48)"
        Me.CheckBox48.UseVisualStyleBackColor = True
        '
        'CheckBox49
        '
        Me.CheckBox49.Location = New System.Drawing.Point(223, 325)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox49.TabIndex = 46
        Me.CheckBox49.Text = "ID (49)"
        Me.CheckBox49.UseVisualStyleBackColor = True
        '
        'CheckBox50
        '
        Me.CheckBox50.Location = New System.Drawing.Point(223, 348)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox50.TabIndex = 47
        Me.CheckBox50.Text = "code_org (50)"
        Me.CheckBox50.UseVisualStyleBackColor = True
        '
        'CheckBox51
        '
        Me.CheckBox51.Location = New System.Drawing.Point(223, 371)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox51.TabIndex = 48
        Me.CheckBox51.Text = "PeriodeVerse (51)"
        Me.CheckBox51.UseVisualStyleBackColor = True
        '
        'CheckBox52
        '
        Me.CheckBox52.Location = New System.Drawing.Point(223, 394)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox52.TabIndex = 49
        Me.CheckBox52.Text = "Arrordin (52)"
        Me.CheckBox52.UseVisualStyleBackColor = True
        '
        'CheckBox53
        '
        Me.CheckBox53.Location = New System.Drawing.Point(223, 417)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox53.TabIndex = 50
        Me.CheckBox53.Text = "ID Entreprise (53)"
        Me.CheckBox53.UseVisualStyleBackColor = True
        '
        'CheckBox54
        '
        Me.CheckBox54.Location = New System.Drawing.Point(223, 440)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox54.TabIndex = 51
        Me.CheckBox54.Text = "code Unique Entreprise (54)"
        Me.CheckBox54.UseVisualStyleBackColor = True
        '
        'CheckBox55
        '
        Me.CheckBox55.Location = New System.Drawing.Point(223, 463)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox55.TabIndex = 52
        Me.CheckBox55.Text = "ID Salarie() (55)"
        Me.CheckBox55.UseVisualStyleBackColor = True
        '
        'CheckBox56
        '
        Me.CheckBox56.Location = New System.Drawing.Point(223, 486)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox56.TabIndex = 53
        Me.CheckBox56.Text = "code Unique int (56)"
        Me.CheckBox56.UseVisualStyleBackColor = True
        '
        'CheckBox57
        '
        Me.CheckBox57.Location = New System.Drawing.Point(223, 509)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox57.TabIndex = 54
        Me.CheckBox57.Text = "Id RA (57)"
        Me.CheckBox57.UseVisualStyleBackColor = True
        '
        'CheckBox58
        '
        Me.CheckBox58.Location = New System.Drawing.Point(223, 532)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox58.TabIndex = 55
        Me.CheckBox58.Text = "Code unique Retraite (58)"
        Me.CheckBox58.UseVisualStyleBackColor = True
        '
        'CheckBox59
        '
        Me.CheckBox59.Location = New System.Drawing.Point(223, 555)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox59.TabIndex = 56
        Me.CheckBox59.Text = "acturial (59)"
        Me.CheckBox59.UseVisualStyleBackColor = True
        '
        'CheckBox60
        '
        Me.CheckBox60.Location = New System.Drawing.Point(223, 578)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox60.TabIndex = 57
        Me.CheckBox60.Text = "CheckBox60"
        Me.CheckBox60.UseVisualStyleBackColor = True
        '
        'CheckBox61
        '
        Me.CheckBox61.Location = New System.Drawing.Point(223, 601)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox61.TabIndex = 58
        Me.CheckBox61.Text = "CheckBox61"
        Me.CheckBox61.UseVisualStyleBackColor = True
        '
        'CheckBox62
        '
        Me.CheckBox62.Location = New System.Drawing.Point(223, 624)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox62.TabIndex = 59
        Me.CheckBox62.Text = "CheckBox62"
        Me.CheckBox62.UseVisualStyleBackColor = True
        '
        'CheckBox63
        '
        Me.CheckBox63.Location = New System.Drawing.Point(223, 647)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox63.TabIndex = 60
        Me.CheckBox63.Text = "CheckBox63"
        Me.CheckBox63.UseVisualStyleBackColor = True
        '
        'CheckBox64
        '
        Me.CheckBox64.Location = New System.Drawing.Point(223, 670)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox64.TabIndex = 61
        Me.CheckBox64.Text = "CheckBox64"
        Me.CheckBox64.UseVisualStyleBackColor = True
        '
        'CheckBox65
        '
        Me.CheckBox65.Location = New System.Drawing.Point(223, 693)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox65.TabIndex = 62
        Me.CheckBox65.Text = "CheckBox65"
        Me.CheckBox65.UseVisualStyleBackColor = True
        '
        'CheckBox66
        '
        Me.CheckBox66.Location = New System.Drawing.Point(223, 716)
        Me.CheckBox66.Name = "CheckBox66"
        Me.CheckBox66.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox66.TabIndex = 63
        Me.CheckBox66.Text = "CheckBox66"
        Me.CheckBox66.UseVisualStyleBackColor = True
        '
        'CheckBox67
        '
        Me.CheckBox67.Location = New System.Drawing.Point(443, 3)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox67.TabIndex = 64
        Me.CheckBox67.Text = "CheckBox67"
        Me.CheckBox67.UseVisualStyleBackColor = True
        '
        'CheckBox68
        '
        Me.CheckBox68.Location = New System.Drawing.Point(443, 26)
        Me.CheckBox68.Name = "CheckBox68"
        Me.CheckBox68.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox68.TabIndex = 65
        Me.CheckBox68.Text = "CheckBox68"
        Me.CheckBox68.UseVisualStyleBackColor = True
        '
        'CheckBox69
        '
        Me.CheckBox69.Location = New System.Drawing.Point(443, 49)
        Me.CheckBox69.Name = "CheckBox69"
        Me.CheckBox69.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox69.TabIndex = 66
        Me.CheckBox69.Text = "CheckBox69"
        Me.CheckBox69.UseVisualStyleBackColor = True
        '
        'CheckBox70
        '
        Me.CheckBox70.Location = New System.Drawing.Point(443, 72)
        Me.CheckBox70.Name = "CheckBox70"
        Me.CheckBox70.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox70.TabIndex = 67
        Me.CheckBox70.Text = "CheckBox70"
        Me.CheckBox70.UseVisualStyleBackColor = True
        '
        'CheckBox71
        '
        Me.CheckBox71.Location = New System.Drawing.Point(443, 95)
        Me.CheckBox71.Name = "CheckBox71"
        Me.CheckBox71.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox71.TabIndex = 68
        Me.CheckBox71.Text = "CheckBox71"
        Me.CheckBox71.UseVisualStyleBackColor = True
        '
        'CheckBox72
        '
        Me.CheckBox72.Location = New System.Drawing.Point(443, 118)
        Me.CheckBox72.Name = "CheckBox72"
        Me.CheckBox72.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox72.TabIndex = 69
        Me.CheckBox72.Text = "CheckBox72"
        Me.CheckBox72.UseVisualStyleBackColor = True
        '
        'CheckBox73
        '
        Me.CheckBox73.Location = New System.Drawing.Point(443, 141)
        Me.CheckBox73.Name = "CheckBox73"
        Me.CheckBox73.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox73.TabIndex = 70
        Me.CheckBox73.Text = "CheckBox73"
        Me.CheckBox73.UseVisualStyleBackColor = True
        '
        'CheckBox74
        '
        Me.CheckBox74.Location = New System.Drawing.Point(443, 164)
        Me.CheckBox74.Name = "CheckBox74"
        Me.CheckBox74.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox74.TabIndex = 71
        Me.CheckBox74.Text = "CheckBox74"
        Me.CheckBox74.UseVisualStyleBackColor = True
        '
        'CheckBox75
        '
        Me.CheckBox75.Location = New System.Drawing.Point(443, 187)
        Me.CheckBox75.Name = "CheckBox75"
        Me.CheckBox75.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox75.TabIndex = 72
        Me.CheckBox75.Text = "CheckBox75"
        Me.CheckBox75.UseVisualStyleBackColor = True
        '
        'CheckBox76
        '
        Me.CheckBox76.Location = New System.Drawing.Point(443, 210)
        Me.CheckBox76.Name = "CheckBox76"
        Me.CheckBox76.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox76.TabIndex = 73
        Me.CheckBox76.Text = "CheckBox76"
        Me.CheckBox76.UseVisualStyleBackColor = True
        '
        'CheckBox77
        '
        Me.CheckBox77.Location = New System.Drawing.Point(443, 233)
        Me.CheckBox77.Name = "CheckBox77"
        Me.CheckBox77.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox77.TabIndex = 74
        Me.CheckBox77.Text = "CheckBox77"
        Me.CheckBox77.UseVisualStyleBackColor = True
        '
        'CheckBox78
        '
        Me.CheckBox78.Location = New System.Drawing.Point(443, 256)
        Me.CheckBox78.Name = "CheckBox78"
        Me.CheckBox78.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox78.TabIndex = 75
        Me.CheckBox78.Text = "CheckBox78"
        Me.CheckBox78.UseVisualStyleBackColor = True
        '
        'CheckBox79
        '
        Me.CheckBox79.Location = New System.Drawing.Point(443, 279)
        Me.CheckBox79.Name = "CheckBox79"
        Me.CheckBox79.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox79.TabIndex = 76
        Me.CheckBox79.Text = "CheckBox79"
        Me.CheckBox79.UseVisualStyleBackColor = True
        '
        'CheckBox80
        '
        Me.CheckBox80.Location = New System.Drawing.Point(443, 302)
        Me.CheckBox80.Name = "CheckBox80"
        Me.CheckBox80.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox80.TabIndex = 77
        Me.CheckBox80.Text = "CheckBox80"
        Me.CheckBox80.UseVisualStyleBackColor = True
        '
        'CheckBox81
        '
        Me.CheckBox81.Location = New System.Drawing.Point(443, 325)
        Me.CheckBox81.Name = "CheckBox81"
        Me.CheckBox81.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox81.TabIndex = 78
        Me.CheckBox81.Text = "CheckBox81"
        Me.CheckBox81.UseVisualStyleBackColor = True
        '
        'CheckBox82
        '
        Me.CheckBox82.Location = New System.Drawing.Point(443, 348)
        Me.CheckBox82.Name = "CheckBox82"
        Me.CheckBox82.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox82.TabIndex = 79
        Me.CheckBox82.Text = "CheckBox82"
        Me.CheckBox82.UseVisualStyleBackColor = True
        '
        'CheckBox83
        '
        Me.CheckBox83.Location = New System.Drawing.Point(443, 371)
        Me.CheckBox83.Name = "CheckBox83"
        Me.CheckBox83.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox83.TabIndex = 80
        Me.CheckBox83.Text = "CheckBox83"
        Me.CheckBox83.UseVisualStyleBackColor = True
        '
        'CheckBox84
        '
        Me.CheckBox84.Location = New System.Drawing.Point(443, 394)
        Me.CheckBox84.Name = "CheckBox84"
        Me.CheckBox84.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox84.TabIndex = 81
        Me.CheckBox84.Text = "CheckBox84"
        Me.CheckBox84.UseVisualStyleBackColor = True
        '
        'CheckBox85
        '
        Me.CheckBox85.Location = New System.Drawing.Point(443, 417)
        Me.CheckBox85.Name = "CheckBox85"
        Me.CheckBox85.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox85.TabIndex = 82
        Me.CheckBox85.Text = "CheckBox85"
        Me.CheckBox85.UseVisualStyleBackColor = True
        '
        'CheckBox86
        '
        Me.CheckBox86.Location = New System.Drawing.Point(443, 440)
        Me.CheckBox86.Name = "CheckBox86"
        Me.CheckBox86.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox86.TabIndex = 83
        Me.CheckBox86.Text = "CheckBox86"
        Me.CheckBox86.UseVisualStyleBackColor = True
        '
        'CheckBox87
        '
        Me.CheckBox87.Location = New System.Drawing.Point(443, 463)
        Me.CheckBox87.Name = "CheckBox87"
        Me.CheckBox87.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox87.TabIndex = 84
        Me.CheckBox87.Text = "CheckBox87"
        Me.CheckBox87.UseVisualStyleBackColor = True
        '
        'CheckBox88
        '
        Me.CheckBox88.Location = New System.Drawing.Point(443, 486)
        Me.CheckBox88.Name = "CheckBox88"
        Me.CheckBox88.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox88.TabIndex = 85
        Me.CheckBox88.Text = "CheckBox88"
        Me.CheckBox88.UseVisualStyleBackColor = True
        '
        'CheckBox89
        '
        Me.CheckBox89.Location = New System.Drawing.Point(443, 509)
        Me.CheckBox89.Name = "CheckBox89"
        Me.CheckBox89.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox89.TabIndex = 86
        Me.CheckBox89.Text = "CheckBox89"
        Me.CheckBox89.UseVisualStyleBackColor = True
        '
        'CheckBox90
        '
        Me.CheckBox90.Location = New System.Drawing.Point(443, 532)
        Me.CheckBox90.Name = "CheckBox90"
        Me.CheckBox90.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox90.TabIndex = 87
        Me.CheckBox90.Text = "CheckBox90"
        Me.CheckBox90.UseVisualStyleBackColor = True
        '
        'CheckBox91
        '
        Me.CheckBox91.Location = New System.Drawing.Point(443, 555)
        Me.CheckBox91.Name = "CheckBox91"
        Me.CheckBox91.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox91.TabIndex = 88
        Me.CheckBox91.Text = "CheckBox91"
        Me.CheckBox91.UseVisualStyleBackColor = True
        '
        'CheckBox92
        '
        Me.CheckBox92.Location = New System.Drawing.Point(443, 578)
        Me.CheckBox92.Name = "CheckBox92"
        Me.CheckBox92.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox92.TabIndex = 89
        Me.CheckBox92.Text = "CheckBox92"
        Me.CheckBox92.UseVisualStyleBackColor = True
        '
        'CheckBox93
        '
        Me.CheckBox93.Location = New System.Drawing.Point(443, 601)
        Me.CheckBox93.Name = "CheckBox93"
        Me.CheckBox93.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox93.TabIndex = 90
        Me.CheckBox93.Text = "CheckBox93"
        Me.CheckBox93.UseVisualStyleBackColor = True
        '
        'CheckBox94
        '
        Me.CheckBox94.Location = New System.Drawing.Point(443, 624)
        Me.CheckBox94.Name = "CheckBox94"
        Me.CheckBox94.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox94.TabIndex = 91
        Me.CheckBox94.Text = "CheckBox94"
        Me.CheckBox94.UseVisualStyleBackColor = True
        '
        'CheckBox95
        '
        Me.CheckBox95.Location = New System.Drawing.Point(443, 647)
        Me.CheckBox95.Name = "CheckBox95"
        Me.CheckBox95.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox95.TabIndex = 92
        Me.CheckBox95.Text = "CheckBox95"
        Me.CheckBox95.UseVisualStyleBackColor = True
        '
        'CheckBox96
        '
        Me.CheckBox96.Location = New System.Drawing.Point(443, 670)
        Me.CheckBox96.Name = "CheckBox96"
        Me.CheckBox96.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox96.TabIndex = 93
        Me.CheckBox96.Text = "CheckBox96"
        Me.CheckBox96.UseVisualStyleBackColor = True
        '
        'CheckBox97
        '
        Me.CheckBox97.Location = New System.Drawing.Point(443, 693)
        Me.CheckBox97.Name = "CheckBox97"
        Me.CheckBox97.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox97.TabIndex = 94
        Me.CheckBox97.Text = "CheckBox97"
        Me.CheckBox97.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(704, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(284, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Vérifier les montants"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(704, 50)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(284, 30)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Corriger le fichier"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(704, 88)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(284, 30)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Compter les colonnes"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(704, 126)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(284, 30)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Enregistrer le journal"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(704, 170)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(137, 20)
        Me.TextBox1.TabIndex = 5
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(851, 170)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(137, 20)
        Me.TextBox2.TabIndex = 6
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Name = "Form1"
        Me.Text = "RALSANOR - DADS-U V01X06"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox44 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox47 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox48 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox49 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox50 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox51 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox52 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox53 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox54 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox55 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox56 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox57 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox58 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox59 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox60 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox61 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox62 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox63 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox64 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox65 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox66 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox67 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox68 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox69 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox70 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox71 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox72 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox73 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox74 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox75 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox76 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox77 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox78 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox79 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox80 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox81 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox82 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox83 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox84 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox85 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox86 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox87 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox88 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox89 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox90 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox91 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox92 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox93 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox94 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox95 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox96 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox97 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
