<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtInputFile = New System.Windows.Forms.TextBox()
        Me.txtInputSheet = New System.Windows.Forms.TextBox()
        Me.btnSelect1 = New System.Windows.Forms.Button()
        Me.btnSelect2 = New System.Windows.Forms.Button()
        Me.txtOutputFile = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnHelp1 = New System.Windows.Forms.Button()
        Me.btnHelp2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk_s = New System.Windows.Forms.CheckBox()
        Me.chk_e = New System.Windows.Forms.CheckBox()
        Me.chk_x = New System.Windows.Forms.CheckBox()
        Me.chk_n = New System.Windows.Forms.CheckBox()
        Me.chk_v = New System.Windows.Forms.CheckBox()
        Me.chk_l = New System.Windows.Forms.CheckBox()
        Me.chk_k = New System.Windows.Forms.CheckBox()
        Me.chk_b = New System.Windows.Forms.CheckBox()
        Me.chk_m = New System.Windows.Forms.CheckBox()
        Me.chk_p = New System.Windows.Forms.CheckBox()
        Me.chk_w = New System.Windows.Forms.CheckBox()
        Me.chk_t = New System.Windows.Forms.CheckBox()
        Me.txt_v = New System.Windows.Forms.TextBox()
        Me.txt_w = New WindowsApplication1.MyTextBox()
        Me.txt_l = New WindowsApplication1.MyTextBox()
        Me.txt_e = New WindowsApplication1.MyTextBox()
        Me.txt_m = New WindowsApplication1.MyTextBox()
        Me.txt_s = New WindowsApplication1.MyTextBox()
        Me.txt_b = New WindowsApplication1.MyTextBox()
        Me.txt_k = New WindowsApplication1.MyTextBox()
        Me.txt_n = New System.Windows.Forms.TextBox()
        Me.txt_x = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtInputFile
        '
        Me.txtInputFile.Location = New System.Drawing.Point(99, 141)
        Me.txtInputFile.Name = "txtInputFile"
        Me.txtInputFile.Size = New System.Drawing.Size(278, 19)
        Me.txtInputFile.TabIndex = 0
        '
        'txtInputSheet
        '
        Me.txtInputSheet.Location = New System.Drawing.Point(383, 141)
        Me.txtInputSheet.Name = "txtInputSheet"
        Me.txtInputSheet.Size = New System.Drawing.Size(122, 19)
        Me.txtInputSheet.TabIndex = 1
        '
        'btnSelect1
        '
        Me.btnSelect1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSelect1.Location = New System.Drawing.Point(511, 141)
        Me.btnSelect1.Name = "btnSelect1"
        Me.btnSelect1.Size = New System.Drawing.Size(69, 21)
        Me.btnSelect1.TabIndex = 2
        Me.btnSelect1.Text = "Select"
        Me.btnSelect1.UseVisualStyleBackColor = True
        '
        'btnSelect2
        '
        Me.btnSelect2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSelect2.Location = New System.Drawing.Point(386, 208)
        Me.btnSelect2.Name = "btnSelect2"
        Me.btnSelect2.Size = New System.Drawing.Size(69, 21)
        Me.btnSelect2.TabIndex = 4
        Me.btnSelect2.Text = "Select"
        Me.btnSelect2.UseVisualStyleBackColor = True
        '
        'txtOutputFile
        '
        Me.txtOutputFile.Location = New System.Drawing.Point(99, 208)
        Me.txtOutputFile.Name = "txtOutputFile"
        Me.txtOutputFile.Size = New System.Drawing.Size(278, 19)
        Me.txtOutputFile.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Input Data"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Output Data"
        '
        'btnGo
        '
        Me.btnGo.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnGo.Location = New System.Drawing.Point(297, 523)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(104, 46)
        Me.btnGo.TabIndex = 19
        Me.btnGo.Text = "GO"
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExit.Location = New System.Drawing.Point(450, 523)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(104, 46)
        Me.btnExit.TabIndex = 20
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(204, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "File Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(409, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Sheet Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(204, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "File Name"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.MinimalMarker3
        Me.PictureBox1.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(613, 102)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'btnHelp1
        '
        Me.btnHelp1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHelp1.Location = New System.Drawing.Point(15, 15)
        Me.btnHelp1.Name = "btnHelp1"
        Me.btnHelp1.Size = New System.Drawing.Size(76, 34)
        Me.btnHelp1.TabIndex = 17
        Me.btnHelp1.Text = "English"
        Me.btnHelp1.UseVisualStyleBackColor = True
        '
        'btnHelp2
        '
        Me.btnHelp2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHelp2.Location = New System.Drawing.Point(106, 15)
        Me.btnHelp2.Name = "btnHelp2"
        Me.btnHelp2.Size = New System.Drawing.Size(76, 34)
        Me.btnHelp2.TabIndex = 18
        Me.btnHelp2.Text = "Japanese"
        Me.btnHelp2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.txt_x)
        Me.GroupBox1.Controls.Add(Me.txt_n)
        Me.GroupBox1.Controls.Add(Me.txt_v)
        Me.GroupBox1.Controls.Add(Me.txt_w)
        Me.GroupBox1.Controls.Add(Me.txt_l)
        Me.GroupBox1.Controls.Add(Me.txt_e)
        Me.GroupBox1.Controls.Add(Me.txt_m)
        Me.GroupBox1.Controls.Add(Me.txt_s)
        Me.GroupBox1.Controls.Add(Me.txt_b)
        Me.GroupBox1.Controls.Add(Me.txt_k)
        Me.GroupBox1.Controls.Add(Me.Label83)
        Me.GroupBox1.Controls.Add(Me.Label82)
        Me.GroupBox1.Controls.Add(Me.Label81)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.chk_s)
        Me.GroupBox1.Controls.Add(Me.chk_e)
        Me.GroupBox1.Controls.Add(Me.chk_x)
        Me.GroupBox1.Controls.Add(Me.chk_n)
        Me.GroupBox1.Controls.Add(Me.chk_v)
        Me.GroupBox1.Controls.Add(Me.chk_l)
        Me.GroupBox1.Controls.Add(Me.chk_k)
        Me.GroupBox1.Controls.Add(Me.chk_b)
        Me.GroupBox1.Controls.Add(Me.chk_m)
        Me.GroupBox1.Controls.Add(Me.chk_p)
        Me.GroupBox1.Controls.Add(Me.chk_w)
        Me.GroupBox1.Controls.Add(Me.chk_t)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(27, 254)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(572, 246)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Option"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label83.Location = New System.Drawing.Point(87, 187)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(104, 15)
        Me.Label83.TabIndex = 84
        Me.Label83.Text = "(e.g.  -x1  -x2)"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label82.Location = New System.Drawing.Point(87, 136)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(106, 15)
        Me.Label82.TabIndex = 83
        Me.Label82.Text = "(e.g.  -n1  -n2)"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label81.Location = New System.Drawing.Point(89, 87)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(104, 15)
        Me.Label81.TabIndex = 82
        Me.Label81.Text = "(e.g.  -v1  -v2)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnHelp2)
        Me.GroupBox2.Controls.Add(Me.btnHelp1)
        Me.GroupBox2.Location = New System.Drawing.Point(367, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(193, 59)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "OptionHelp"
        '
        'chk_s
        '
        Me.chk_s.AutoSize = True
        Me.chk_s.Location = New System.Drawing.Point(359, 53)
        Me.chk_s.Name = "chk_s"
        Me.chk_s.Size = New System.Drawing.Size(39, 17)
        Me.chk_s.TabIndex = 13
        Me.chk_s.Text = "-s"
        Me.chk_s.UseVisualStyleBackColor = True
        '
        'chk_e
        '
        Me.chk_e.AutoSize = True
        Me.chk_e.Location = New System.Drawing.Point(252, 52)
        Me.chk_e.Name = "chk_e"
        Me.chk_e.Size = New System.Drawing.Size(40, 17)
        Me.chk_e.TabIndex = 12
        Me.chk_e.Text = "-e"
        Me.chk_e.UseVisualStyleBackColor = True
        '
        'chk_x
        '
        Me.chk_x.AutoSize = True
        Me.chk_x.Location = New System.Drawing.Point(33, 207)
        Me.chk_x.Name = "chk_x"
        Me.chk_x.Size = New System.Drawing.Size(39, 17)
        Me.chk_x.TabIndex = 16
        Me.chk_x.Text = "-x"
        Me.chk_x.UseVisualStyleBackColor = True
        '
        'chk_n
        '
        Me.chk_n.AutoSize = True
        Me.chk_n.Location = New System.Drawing.Point(33, 157)
        Me.chk_n.Name = "chk_n"
        Me.chk_n.Size = New System.Drawing.Size(40, 17)
        Me.chk_n.TabIndex = 15
        Me.chk_n.Text = "-n"
        Me.chk_n.UseVisualStyleBackColor = True
        '
        'chk_v
        '
        Me.chk_v.AutoSize = True
        Me.chk_v.Location = New System.Drawing.Point(32, 108)
        Me.chk_v.Name = "chk_v"
        Me.chk_v.Size = New System.Drawing.Size(39, 17)
        Me.chk_v.TabIndex = 14
        Me.chk_v.Text = "-v"
        Me.chk_v.UseVisualStyleBackColor = True
        '
        'chk_l
        '
        Me.chk_l.AutoSize = True
        Me.chk_l.Location = New System.Drawing.Point(137, 52)
        Me.chk_l.Name = "chk_l"
        Me.chk_l.Size = New System.Drawing.Size(36, 17)
        Me.chk_l.TabIndex = 11
        Me.chk_l.Text = "-l"
        Me.chk_l.UseVisualStyleBackColor = True
        '
        'chk_k
        '
        Me.chk_k.AutoSize = True
        Me.chk_k.Location = New System.Drawing.Point(33, 53)
        Me.chk_k.Name = "chk_k"
        Me.chk_k.Size = New System.Drawing.Size(39, 17)
        Me.chk_k.TabIndex = 10
        Me.chk_k.Text = "-k"
        Me.chk_k.UseVisualStyleBackColor = True
        '
        'chk_b
        '
        Me.chk_b.AutoSize = True
        Me.chk_b.Location = New System.Drawing.Point(463, 23)
        Me.chk_b.Name = "chk_b"
        Me.chk_b.Size = New System.Drawing.Size(39, 17)
        Me.chk_b.TabIndex = 9
        Me.chk_b.Text = "-b"
        Me.chk_b.UseVisualStyleBackColor = True
        '
        'chk_m
        '
        Me.chk_m.AutoSize = True
        Me.chk_m.Location = New System.Drawing.Point(359, 22)
        Me.chk_m.Name = "chk_m"
        Me.chk_m.Size = New System.Drawing.Size(43, 17)
        Me.chk_m.TabIndex = 8
        Me.chk_m.Text = "-m"
        Me.chk_m.UseVisualStyleBackColor = True
        '
        'chk_p
        '
        Me.chk_p.AutoSize = True
        Me.chk_p.Location = New System.Drawing.Point(253, 22)
        Me.chk_p.Name = "chk_p"
        Me.chk_p.Size = New System.Drawing.Size(39, 17)
        Me.chk_p.TabIndex = 7
        Me.chk_p.Text = "-p"
        Me.chk_p.UseVisualStyleBackColor = True
        '
        'chk_w
        '
        Me.chk_w.AutoSize = True
        Me.chk_w.Location = New System.Drawing.Point(137, 22)
        Me.chk_w.Name = "chk_w"
        Me.chk_w.Size = New System.Drawing.Size(41, 17)
        Me.chk_w.TabIndex = 6
        Me.chk_w.Text = "-w"
        Me.chk_w.UseVisualStyleBackColor = True
        '
        'chk_t
        '
        Me.chk_t.AutoSize = True
        Me.chk_t.Location = New System.Drawing.Point(33, 22)
        Me.chk_t.Name = "chk_t"
        Me.chk_t.Size = New System.Drawing.Size(38, 17)
        Me.chk_t.TabIndex = 5
        Me.chk_t.Text = "-t"
        Me.chk_t.UseVisualStyleBackColor = True
        '
        'txt_v
        '
        Me.txt_v.Enabled = False
        Me.txt_v.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_v.Location = New System.Drawing.Point(78, 105)
        Me.txt_v.Name = "txt_v"
        Me.txt_v.Size = New System.Drawing.Size(263, 20)
        Me.txt_v.TabIndex = 28
        '
        'txt_w
        '
        Me.txt_w.Enabled = False
        Me.txt_w.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_w.Location = New System.Drawing.Point(184, 20)
        Me.txt_w.MaxLength = 2
        Me.txt_w.Name = "txt_w"
        Me.txt_w.Size = New System.Drawing.Size(28, 20)
        Me.txt_w.TabIndex = 21
        '
        'txt_l
        '
        Me.txt_l.Enabled = False
        Me.txt_l.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_l.Location = New System.Drawing.Point(185, 49)
        Me.txt_l.MaxLength = 2
        Me.txt_l.Name = "txt_l"
        Me.txt_l.Size = New System.Drawing.Size(28, 20)
        Me.txt_l.TabIndex = 25
        '
        'txt_e
        '
        Me.txt_e.Enabled = False
        Me.txt_e.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_e.Location = New System.Drawing.Point(298, 49)
        Me.txt_e.MaxLength = 2
        Me.txt_e.Name = "txt_e"
        Me.txt_e.Size = New System.Drawing.Size(28, 20)
        Me.txt_e.TabIndex = 26
        '
        'txt_m
        '
        Me.txt_m.Enabled = False
        Me.txt_m.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_m.Location = New System.Drawing.Point(408, 20)
        Me.txt_m.MaxLength = 2
        Me.txt_m.Name = "txt_m"
        Me.txt_m.Size = New System.Drawing.Size(28, 20)
        Me.txt_m.TabIndex = 22
        '
        'txt_s
        '
        Me.txt_s.Enabled = False
        Me.txt_s.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_s.Location = New System.Drawing.Point(408, 50)
        Me.txt_s.MaxLength = 2
        Me.txt_s.Name = "txt_s"
        Me.txt_s.Size = New System.Drawing.Size(28, 20)
        Me.txt_s.TabIndex = 27
        '
        'txt_b
        '
        Me.txt_b.Enabled = False
        Me.txt_b.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_b.Location = New System.Drawing.Point(508, 20)
        Me.txt_b.MaxLength = 1
        Me.txt_b.Name = "txt_b"
        Me.txt_b.Size = New System.Drawing.Size(28, 20)
        Me.txt_b.TabIndex = 23
        '
        'txt_k
        '
        Me.txt_k.Enabled = False
        Me.txt_k.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_k.Location = New System.Drawing.Point(79, 49)
        Me.txt_k.MaxLength = 1
        Me.txt_k.Name = "txt_k"
        Me.txt_k.Size = New System.Drawing.Size(28, 20)
        Me.txt_k.TabIndex = 24
        '
        'txt_n
        '
        Me.txt_n.Enabled = False
        Me.txt_n.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_n.Location = New System.Drawing.Point(79, 155)
        Me.txt_n.Name = "txt_n"
        Me.txt_n.Size = New System.Drawing.Size(263, 20)
        Me.txt_n.TabIndex = 29
        '
        'txt_x
        '
        Me.txt_x.Enabled = False
        Me.txt_x.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_x.Location = New System.Drawing.Point(79, 205)
        Me.txt_x.Name = "txt_x"
        Me.txt_x.Size = New System.Drawing.Size(263, 20)
        Me.txt_x.TabIndex = 30
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 591)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSelect2)
        Me.Controls.Add(Me.txtOutputFile)
        Me.Controls.Add(Me.btnSelect1)
        Me.Controls.Add(Me.txtInputSheet)
        Me.Controls.Add(Me.txtInputFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Minimal Marker"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtInputFile As System.Windows.Forms.TextBox
    Friend WithEvents txtInputSheet As System.Windows.Forms.TextBox
    Friend WithEvents btnSelect1 As System.Windows.Forms.Button
    Friend WithEvents btnSelect2 As System.Windows.Forms.Button
    Friend WithEvents txtOutputFile As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp1 As System.Windows.Forms.Button
    Friend WithEvents btnHelp2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_s As System.Windows.Forms.CheckBox
    Friend WithEvents chk_e As System.Windows.Forms.CheckBox
    Friend WithEvents chk_x As System.Windows.Forms.CheckBox
    Friend WithEvents chk_n As System.Windows.Forms.CheckBox
    Friend WithEvents chk_v As System.Windows.Forms.CheckBox
    Friend WithEvents chk_l As System.Windows.Forms.CheckBox
    Friend WithEvents chk_k As System.Windows.Forms.CheckBox
    Friend WithEvents chk_b As System.Windows.Forms.CheckBox
    Friend WithEvents chk_m As System.Windows.Forms.CheckBox
    Friend WithEvents chk_p As System.Windows.Forms.CheckBox
    Friend WithEvents chk_w As System.Windows.Forms.CheckBox
    Friend WithEvents chk_t As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txt_k As WindowsApplication1.MyTextBox
    Friend WithEvents txt_b As WindowsApplication1.MyTextBox
    Friend WithEvents txt_s As WindowsApplication1.MyTextBox
    Friend WithEvents txt_w As WindowsApplication1.MyTextBox
    Friend WithEvents txt_l As WindowsApplication1.MyTextBox
    Friend WithEvents txt_e As WindowsApplication1.MyTextBox
    Friend WithEvents txt_m As WindowsApplication1.MyTextBox
    Friend WithEvents txt_v As System.Windows.Forms.TextBox
    Friend WithEvents txt_x As System.Windows.Forms.TextBox
    Friend WithEvents txt_n As System.Windows.Forms.TextBox

End Class
