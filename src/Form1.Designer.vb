<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(12, 12)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox2.TabIndex = 0
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(118, 12)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(160, 20)
        Me.ComboBox8.TabIndex = 1
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(12, 39)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox3.TabIndex = 2
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(118, 39)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(160, 20)
        Me.ComboBox9.TabIndex = 3
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(12, 66)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox4.TabIndex = 4
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(118, 66)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(160, 20)
        Me.ComboBox10.TabIndex = 5
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(12, 93)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox5.TabIndex = 6
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(118, 93)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(160, 20)
        Me.ComboBox11.TabIndex = 7
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(12, 120)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox6.TabIndex = 8
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(118, 120)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(160, 20)
        Me.ComboBox12.TabIndex = 9
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(12, 147)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox7.TabIndex = 10
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(118, 147)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(160, 20)
        Me.ComboBox13.TabIndex = 11
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(290, 12)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(40, 19)
        Me.TextBox6.TabIndex = 12
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(290, 39)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(40, 19)
        Me.TextBox7.TabIndex = 13
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(290, 66)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(40, 19)
        Me.TextBox8.TabIndex = 14
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(290, 93)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(40, 19)
        Me.TextBox9.TabIndex = 15
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(290, 120)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(40, 19)
        Me.TextBox10.TabIndex = 16
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(290, 147)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(40, 19)
        Me.TextBox11.TabIndex = 17
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(336, 12)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(40, 19)
        Me.TextBox12.TabIndex = 18
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(336, 39)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(40, 19)
        Me.TextBox13.TabIndex = 19
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(336, 66)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(40, 19)
        Me.TextBox14.TabIndex = 20
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(336, 93)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(40, 19)
        Me.TextBox15.TabIndex = 21
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(336, 120)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(40, 19)
        Me.TextBox17.TabIndex = 22
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(336, 147)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(40, 19)
        Me.TextBox18.TabIndex = 23
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(382, 12)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(40, 19)
        Me.TextBox19.TabIndex = 24
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(382, 39)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(40, 19)
        Me.TextBox21.TabIndex = 25
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(382, 66)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(40, 19)
        Me.TextBox23.TabIndex = 26
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(382, 93)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(40, 19)
        Me.TextBox25.TabIndex = 27
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(12, 174)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(410, 19)
        Me.TextBox16.TabIndex = 28
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(12, 201)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(200, 19)
        Me.TextBox20.TabIndex = 29
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(218, 201)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(204, 19)
        Me.TextBox22.TabIndex = 30
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(434, 232)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox8)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox9)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox10)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox11)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.ComboBox12)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.ComboBox13)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.TextBox22)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
End Class
