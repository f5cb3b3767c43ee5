Partial Class Form2
	Inherits System.Windows.Forms.Form

	'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	' Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox05 As System.Windows.Forms.TextBox
	Friend WithEvents Button02 As System.Windows.Forms.Button
	Friend WithEvents Button01 As System.Windows.Forms.Button
	Friend WithEvents GroupBox01 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBox04 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox03 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox01 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox02 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents RadioButton03 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton01 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton02 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton04 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton05 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton06 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton08 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton09 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton07 As System.Windows.Forms.RadioButton
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
	Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
	Friend WithEvents Button04 As System.Windows.Forms.Button
	Friend WithEvents Button03 As System.Windows.Forms.Button
	Friend WithEvents GroupBox02 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBox09 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox08 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox06 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox07 As System.Windows.Forms.TextBox
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton28 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton30 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
	Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
	Friend WithEvents Button06 As System.Windows.Forms.Button
	Friend WithEvents Button05 As System.Windows.Forms.Button
	Friend WithEvents GroupBox03 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form2))
		Me.TabControl1 = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.TextBox1 = New System.Windows.Forms.TextBox()
		Me.TextBox05 = New System.Windows.Forms.TextBox()
		Me.Button02 = New System.Windows.Forms.Button()
		Me.Button01 = New System.Windows.Forms.Button()
		Me.GroupBox01 = New System.Windows.Forms.GroupBox()
		Me.TextBox04 = New System.Windows.Forms.TextBox()
		Me.TextBox03 = New System.Windows.Forms.TextBox()
		Me.TextBox01 = New System.Windows.Forms.TextBox()
		Me.TextBox02 = New System.Windows.Forms.TextBox()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.RadioButton03 = New System.Windows.Forms.RadioButton()
		Me.RadioButton01 = New System.Windows.Forms.RadioButton()
		Me.RadioButton02 = New System.Windows.Forms.RadioButton()
		Me.RadioButton10 = New System.Windows.Forms.RadioButton()
		Me.RadioButton04 = New System.Windows.Forms.RadioButton()
		Me.RadioButton05 = New System.Windows.Forms.RadioButton()
		Me.RadioButton06 = New System.Windows.Forms.RadioButton()
		Me.RadioButton08 = New System.Windows.Forms.RadioButton()
		Me.RadioButton09 = New System.Windows.Forms.RadioButton()
		Me.RadioButton07 = New System.Windows.Forms.RadioButton()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.TextBox2 = New System.Windows.Forms.TextBox()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.RadioButton18 = New System.Windows.Forms.RadioButton()
		Me.RadioButton17 = New System.Windows.Forms.RadioButton()
		Me.RadioButton14 = New System.Windows.Forms.RadioButton()
		Me.RadioButton13 = New System.Windows.Forms.RadioButton()
		Me.RadioButton20 = New System.Windows.Forms.RadioButton()
		Me.RadioButton16 = New System.Windows.Forms.RadioButton()
		Me.RadioButton19 = New System.Windows.Forms.RadioButton()
		Me.RadioButton12 = New System.Windows.Forms.RadioButton()
		Me.RadioButton15 = New System.Windows.Forms.RadioButton()
		Me.RadioButton11 = New System.Windows.Forms.RadioButton()
		Me.TextBox10 = New System.Windows.Forms.TextBox()
		Me.Button04 = New System.Windows.Forms.Button()
		Me.Button03 = New System.Windows.Forms.Button()
		Me.GroupBox02 = New System.Windows.Forms.GroupBox()
		Me.TextBox09 = New System.Windows.Forms.TextBox()
		Me.TextBox08 = New System.Windows.Forms.TextBox()
		Me.TextBox06 = New System.Windows.Forms.TextBox()
		Me.TextBox07 = New System.Windows.Forms.TextBox()
		Me.TabPage3 = New System.Windows.Forms.TabPage()
		Me.TextBox3 = New System.Windows.Forms.TextBox()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.RadioButton23 = New System.Windows.Forms.RadioButton()
		Me.RadioButton28 = New System.Windows.Forms.RadioButton()
		Me.RadioButton26 = New System.Windows.Forms.RadioButton()
		Me.RadioButton27 = New System.Windows.Forms.RadioButton()
		Me.RadioButton22 = New System.Windows.Forms.RadioButton()
		Me.RadioButton29 = New System.Windows.Forms.RadioButton()
		Me.RadioButton30 = New System.Windows.Forms.RadioButton()
		Me.RadioButton25 = New System.Windows.Forms.RadioButton()
		Me.RadioButton24 = New System.Windows.Forms.RadioButton()
		Me.RadioButton21 = New System.Windows.Forms.RadioButton()
		Me.TextBox15 = New System.Windows.Forms.TextBox()
		Me.Button06 = New System.Windows.Forms.Button()
		Me.Button05 = New System.Windows.Forms.Button()
		Me.GroupBox03 = New System.Windows.Forms.GroupBox()
		Me.TextBox14 = New System.Windows.Forms.TextBox()
		Me.TextBox13 = New System.Windows.Forms.TextBox()
		Me.TextBox11 = New System.Windows.Forms.TextBox()
		Me.TextBox12 = New System.Windows.Forms.TextBox()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.GroupBox01.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox02.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox03.SuspendLayout()
		Me.SuspendLayout()
		'
		'TabControl1
		'
		Me.TabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage1, Me.TabPage2, Me.TabPage3})
		Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TabControl1.ItemSize = New System.Drawing.Size(193, 17)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(583, 383)
		Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
		Me.TabControl1.TabIndex = 13
		'
		'TabPage1
		'
		Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox1, Me.TextBox05, Me.Button02, Me.Button01, Me.GroupBox01, Me.GroupBox1})
		Me.TabPage1.Location = New System.Drawing.Point(4, 21)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Size = New System.Drawing.Size(575, 358)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Page1"
		'
		'TextBox1
		'
		Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox1.Location = New System.Drawing.Point(128, 328)
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.ReadOnly = True
		Me.TextBox1.Size = New System.Drawing.Size(184, 22)
		Me.TextBox1.TabIndex = 31
		Me.TextBox1.Text = ""
		'
		'TextBox05
		'
		Me.TextBox05.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TextBox05.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox05.Location = New System.Drawing.Point(128, 304)
		Me.TextBox05.Name = "TextBox05"
		Me.TextBox05.ReadOnly = True
		Me.TextBox05.Size = New System.Drawing.Size(440, 22)
		Me.TextBox05.TabIndex = 14
		Me.TextBox05.Text = ""
		'
		'Button02
		'
		Me.Button02.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Button02.Location = New System.Drawing.Point(448, 328)
		Me.Button02.Name = "Button02"
		Me.Button02.Size = New System.Drawing.Size(120, 24)
		Me.Button02.TabIndex = 13
		Me.Button02.Text = "CANCEL"
		'
		'Button01
		'
		Me.Button01.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Button01.Location = New System.Drawing.Point(320, 328)
		Me.Button01.Name = "Button01"
		Me.Button01.Size = New System.Drawing.Size(120, 24)
		Me.Button01.TabIndex = 12
		Me.Button01.Text = "SAVE"
		'
		'GroupBox01
		'
		Me.GroupBox01.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox04, Me.TextBox03, Me.TextBox01, Me.TextBox02})
		Me.GroupBox01.Location = New System.Drawing.Point(128, 0)
		Me.GroupBox01.Name = "GroupBox01"
		Me.GroupBox01.Size = New System.Drawing.Size(440, 304)
		Me.GroupBox01.TabIndex = 11
		Me.GroupBox01.TabStop = False
		'
		'TextBox04
		'
		Me.TextBox04.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox04.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox04.Location = New System.Drawing.Point(376, 8)
		Me.TextBox04.Multiline = True
		Me.TextBox04.Name = "TextBox04"
		Me.TextBox04.ReadOnly = True
		Me.TextBox04.Size = New System.Drawing.Size(56, 288)
		Me.TextBox04.TabIndex = 3
		Me.TextBox04.Text = ""
		'
		'TextBox03
		'
		Me.TextBox03.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox03.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox03.Location = New System.Drawing.Point(312, 8)
		Me.TextBox03.Multiline = True
		Me.TextBox03.Name = "TextBox03"
		Me.TextBox03.ReadOnly = True
		Me.TextBox03.Size = New System.Drawing.Size(64, 288)
		Me.TextBox03.TabIndex = 2
		Me.TextBox03.Text = ""
		Me.TextBox03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TextBox01
		'
		Me.TextBox01.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox01.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox01.Location = New System.Drawing.Point(8, 8)
		Me.TextBox01.Multiline = True
		Me.TextBox01.Name = "TextBox01"
		Me.TextBox01.ReadOnly = True
		Me.TextBox01.Size = New System.Drawing.Size(264, 288)
		Me.TextBox01.TabIndex = 0
		Me.TextBox01.Text = ""
		Me.TextBox01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'TextBox02
		'
		Me.TextBox02.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox02.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox02.Location = New System.Drawing.Point(272, 8)
		Me.TextBox02.Multiline = True
		Me.TextBox02.Name = "TextBox02"
		Me.TextBox02.ReadOnly = True
		Me.TextBox02.Size = New System.Drawing.Size(40, 288)
		Me.TextBox02.TabIndex = 1
		Me.TextBox02.Text = ""
		Me.TextBox02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton03, Me.RadioButton01, Me.RadioButton02, Me.RadioButton10, Me.RadioButton04, Me.RadioButton05, Me.RadioButton06, Me.RadioButton08, Me.RadioButton09, Me.RadioButton07})
		Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(120, 352)
		Me.GroupBox1.TabIndex = 4
		Me.GroupBox1.TabStop = False
		'
		'RadioButton03
		'
		Me.RadioButton03.Location = New System.Drawing.Point(16, 88)
		Me.RadioButton03.Name = "RadioButton03"
		Me.RadioButton03.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton03.TabIndex = 2
		Me.RadioButton03.Text = "Data 03"
		'
		'RadioButton01
		'
		Me.RadioButton01.Location = New System.Drawing.Point(16, 24)
		Me.RadioButton01.Name = "RadioButton01"
		Me.RadioButton01.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton01.TabIndex = 0
		Me.RadioButton01.Text = "Data 01"
		'
		'RadioButton02
		'
		Me.RadioButton02.Location = New System.Drawing.Point(16, 56)
		Me.RadioButton02.Name = "RadioButton02"
		Me.RadioButton02.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton02.TabIndex = 1
		Me.RadioButton02.Text = "Data 02"
		'
		'RadioButton10
		'
		Me.RadioButton10.Location = New System.Drawing.Point(16, 312)
		Me.RadioButton10.Name = "RadioButton10"
		Me.RadioButton10.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton10.TabIndex = 10
		Me.RadioButton10.Text = "Data 10"
		'
		'RadioButton04
		'
		Me.RadioButton04.Location = New System.Drawing.Point(16, 120)
		Me.RadioButton04.Name = "RadioButton04"
		Me.RadioButton04.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton04.TabIndex = 3
		Me.RadioButton04.Text = "Data 04"
		'
		'RadioButton05
		'
		Me.RadioButton05.Location = New System.Drawing.Point(16, 152)
		Me.RadioButton05.Name = "RadioButton05"
		Me.RadioButton05.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton05.TabIndex = 7
		Me.RadioButton05.Text = "Data 05"
		'
		'RadioButton06
		'
		Me.RadioButton06.Location = New System.Drawing.Point(16, 184)
		Me.RadioButton06.Name = "RadioButton06"
		Me.RadioButton06.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton06.TabIndex = 5
		Me.RadioButton06.Text = "Data 06"
		'
		'RadioButton08
		'
		Me.RadioButton08.Location = New System.Drawing.Point(16, 248)
		Me.RadioButton08.Name = "RadioButton08"
		Me.RadioButton08.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton08.TabIndex = 8
		Me.RadioButton08.Text = "Data 08"
		'
		'RadioButton09
		'
		Me.RadioButton09.Location = New System.Drawing.Point(16, 280)
		Me.RadioButton09.Name = "RadioButton09"
		Me.RadioButton09.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton09.TabIndex = 9
		Me.RadioButton09.Text = "Data 09"
		'
		'RadioButton07
		'
		Me.RadioButton07.Location = New System.Drawing.Point(16, 216)
		Me.RadioButton07.Name = "RadioButton07"
		Me.RadioButton07.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton07.TabIndex = 6
		Me.RadioButton07.Text = "Data 07"
		'
		'TabPage2
		'
		Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox2, Me.GroupBox2, Me.TextBox10, Me.Button04, Me.Button03, Me.GroupBox02})
		Me.TabPage2.Location = New System.Drawing.Point(4, 21)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Size = New System.Drawing.Size(575, 358)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Page2"
		Me.TabPage2.Visible = False
		'
		'TextBox2
		'
		Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TextBox2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox2.Location = New System.Drawing.Point(128, 328)
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.ReadOnly = True
		Me.TextBox2.Size = New System.Drawing.Size(184, 22)
		Me.TextBox2.TabIndex = 31
		Me.TextBox2.Text = ""
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton18, Me.RadioButton17, Me.RadioButton14, Me.RadioButton13, Me.RadioButton20, Me.RadioButton16, Me.RadioButton19, Me.RadioButton12, Me.RadioButton15, Me.RadioButton11})
		Me.GroupBox2.Location = New System.Drawing.Point(8, 0)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(120, 352)
		Me.GroupBox2.TabIndex = 29
		Me.GroupBox2.TabStop = False
		'
		'RadioButton18
		'
		Me.RadioButton18.Location = New System.Drawing.Point(16, 248)
		Me.RadioButton18.Name = "RadioButton18"
		Me.RadioButton18.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton18.TabIndex = 22
		Me.RadioButton18.Text = "Data 18"
		'
		'RadioButton17
		'
		Me.RadioButton17.Location = New System.Drawing.Point(16, 216)
		Me.RadioButton17.Name = "RadioButton17"
		Me.RadioButton17.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton17.TabIndex = 20
		Me.RadioButton17.Text = "Data 17"
		'
		'RadioButton14
		'
		Me.RadioButton14.Location = New System.Drawing.Point(16, 120)
		Me.RadioButton14.Name = "RadioButton14"
		Me.RadioButton14.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton14.TabIndex = 18
		Me.RadioButton14.Text = "Data 14"
		'
		'RadioButton13
		'
		Me.RadioButton13.Location = New System.Drawing.Point(16, 88)
		Me.RadioButton13.Name = "RadioButton13"
		Me.RadioButton13.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton13.TabIndex = 17
		Me.RadioButton13.Text = "Data 13"
		'
		'RadioButton20
		'
		Me.RadioButton20.Location = New System.Drawing.Point(16, 312)
		Me.RadioButton20.Name = "RadioButton20"
		Me.RadioButton20.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton20.TabIndex = 24
		Me.RadioButton20.Text = "Data 20"
		'
		'RadioButton16
		'
		Me.RadioButton16.Location = New System.Drawing.Point(16, 184)
		Me.RadioButton16.Name = "RadioButton16"
		Me.RadioButton16.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton16.TabIndex = 19
		Me.RadioButton16.Text = "Data 16"
		'
		'RadioButton19
		'
		Me.RadioButton19.Location = New System.Drawing.Point(16, 280)
		Me.RadioButton19.Name = "RadioButton19"
		Me.RadioButton19.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton19.TabIndex = 23
		Me.RadioButton19.Text = "Data 19"
		'
		'RadioButton12
		'
		Me.RadioButton12.Location = New System.Drawing.Point(16, 56)
		Me.RadioButton12.Name = "RadioButton12"
		Me.RadioButton12.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton12.TabIndex = 16
		Me.RadioButton12.Text = "Data 12"
		'
		'RadioButton15
		'
		Me.RadioButton15.Location = New System.Drawing.Point(16, 152)
		Me.RadioButton15.Name = "RadioButton15"
		Me.RadioButton15.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton15.TabIndex = 21
		Me.RadioButton15.Text = "Data 15"
		'
		'RadioButton11
		'
		Me.RadioButton11.Location = New System.Drawing.Point(16, 24)
		Me.RadioButton11.Name = "RadioButton11"
		Me.RadioButton11.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton11.TabIndex = 15
		Me.RadioButton11.Text = "Data 11"
		'
		'TextBox10
		'
		Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TextBox10.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox10.Location = New System.Drawing.Point(128, 304)
		Me.TextBox10.Name = "TextBox10"
		Me.TextBox10.ReadOnly = True
		Me.TextBox10.Size = New System.Drawing.Size(440, 22)
		Me.TextBox10.TabIndex = 28
		Me.TextBox10.Text = ""
		'
		'Button04
		'
		Me.Button04.Location = New System.Drawing.Point(448, 328)
		Me.Button04.Name = "Button04"
		Me.Button04.Size = New System.Drawing.Size(120, 24)
		Me.Button04.TabIndex = 27
		Me.Button04.Text = "CANCEL"
		'
		'Button03
		'
		Me.Button03.Location = New System.Drawing.Point(320, 328)
		Me.Button03.Name = "Button03"
		Me.Button03.Size = New System.Drawing.Size(120, 24)
		Me.Button03.TabIndex = 26
		Me.Button03.Text = "SAVE"
		'
		'GroupBox02
		'
		Me.GroupBox02.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox09, Me.TextBox08, Me.TextBox06, Me.TextBox07})
		Me.GroupBox02.Location = New System.Drawing.Point(128, 0)
		Me.GroupBox02.Name = "GroupBox02"
		Me.GroupBox02.Size = New System.Drawing.Size(440, 304)
		Me.GroupBox02.TabIndex = 25
		Me.GroupBox02.TabStop = False
		'
		'TextBox09
		'
		Me.TextBox09.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox09.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox09.Location = New System.Drawing.Point(376, 8)
		Me.TextBox09.Multiline = True
		Me.TextBox09.Name = "TextBox09"
		Me.TextBox09.ReadOnly = True
		Me.TextBox09.Size = New System.Drawing.Size(56, 288)
		Me.TextBox09.TabIndex = 3
		Me.TextBox09.Text = ""
		'
		'TextBox08
		'
		Me.TextBox08.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox08.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox08.Location = New System.Drawing.Point(312, 8)
		Me.TextBox08.Multiline = True
		Me.TextBox08.Name = "TextBox08"
		Me.TextBox08.ReadOnly = True
		Me.TextBox08.Size = New System.Drawing.Size(64, 288)
		Me.TextBox08.TabIndex = 2
		Me.TextBox08.Text = ""
		Me.TextBox08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TextBox06
		'
		Me.TextBox06.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox06.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox06.Location = New System.Drawing.Point(8, 8)
		Me.TextBox06.Multiline = True
		Me.TextBox06.Name = "TextBox06"
		Me.TextBox06.ReadOnly = True
		Me.TextBox06.Size = New System.Drawing.Size(264, 288)
		Me.TextBox06.TabIndex = 0
		Me.TextBox06.Text = ""
		Me.TextBox06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'TextBox07
		'
		Me.TextBox07.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox07.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox07.Location = New System.Drawing.Point(272, 8)
		Me.TextBox07.Multiline = True
		Me.TextBox07.Name = "TextBox07"
		Me.TextBox07.ReadOnly = True
		Me.TextBox07.Size = New System.Drawing.Size(40, 288)
		Me.TextBox07.TabIndex = 1
		Me.TextBox07.Text = ""
		Me.TextBox07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TabPage3
		'
		Me.TabPage3.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox3, Me.GroupBox3, Me.TextBox15, Me.Button06, Me.Button05, Me.GroupBox03})
		Me.TabPage3.Location = New System.Drawing.Point(4, 21)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(575, 358)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.Text = "Page3"
		Me.TabPage3.Visible = False
		'
		'TextBox3
		'
		Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TextBox3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox3.Location = New System.Drawing.Point(128, 328)
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.ReadOnly = True
		Me.TextBox3.Size = New System.Drawing.Size(184, 22)
		Me.TextBox3.TabIndex = 30
		Me.TextBox3.Text = ""
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton23, Me.RadioButton28, Me.RadioButton26, Me.RadioButton27, Me.RadioButton22, Me.RadioButton29, Me.RadioButton30, Me.RadioButton25, Me.RadioButton24, Me.RadioButton21})
		Me.GroupBox3.Location = New System.Drawing.Point(8, 0)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(120, 352)
		Me.GroupBox3.TabIndex = 29
		Me.GroupBox3.TabStop = False
		'
		'RadioButton23
		'
		Me.RadioButton23.Location = New System.Drawing.Point(16, 88)
		Me.RadioButton23.Name = "RadioButton23"
		Me.RadioButton23.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton23.TabIndex = 17
		Me.RadioButton23.Text = "Data 23"
		'
		'RadioButton28
		'
		Me.RadioButton28.Location = New System.Drawing.Point(16, 248)
		Me.RadioButton28.Name = "RadioButton28"
		Me.RadioButton28.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton28.TabIndex = 22
		Me.RadioButton28.Text = "Data 28"
		'
		'RadioButton26
		'
		Me.RadioButton26.Location = New System.Drawing.Point(16, 184)
		Me.RadioButton26.Name = "RadioButton26"
		Me.RadioButton26.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton26.TabIndex = 19
		Me.RadioButton26.Text = "Data 26"
		'
		'RadioButton27
		'
		Me.RadioButton27.Location = New System.Drawing.Point(16, 216)
		Me.RadioButton27.Name = "RadioButton27"
		Me.RadioButton27.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton27.TabIndex = 20
		Me.RadioButton27.Text = "Data 27"
		'
		'RadioButton22
		'
		Me.RadioButton22.Location = New System.Drawing.Point(16, 56)
		Me.RadioButton22.Name = "RadioButton22"
		Me.RadioButton22.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton22.TabIndex = 16
		Me.RadioButton22.Text = "Data 22"
		'
		'RadioButton29
		'
		Me.RadioButton29.Location = New System.Drawing.Point(16, 280)
		Me.RadioButton29.Name = "RadioButton29"
		Me.RadioButton29.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton29.TabIndex = 23
		Me.RadioButton29.Text = "Data 29"
		'
		'RadioButton30
		'
		Me.RadioButton30.Location = New System.Drawing.Point(16, 312)
		Me.RadioButton30.Name = "RadioButton30"
		Me.RadioButton30.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton30.TabIndex = 24
		Me.RadioButton30.Text = "Data 30"
		'
		'RadioButton25
		'
		Me.RadioButton25.Location = New System.Drawing.Point(16, 152)
		Me.RadioButton25.Name = "RadioButton25"
		Me.RadioButton25.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton25.TabIndex = 21
		Me.RadioButton25.Text = "Data 25"
		'
		'RadioButton24
		'
		Me.RadioButton24.Location = New System.Drawing.Point(16, 120)
		Me.RadioButton24.Name = "RadioButton24"
		Me.RadioButton24.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton24.TabIndex = 18
		Me.RadioButton24.Text = "Data 24"
		'
		'RadioButton21
		'
		Me.RadioButton21.Location = New System.Drawing.Point(16, 24)
		Me.RadioButton21.Name = "RadioButton21"
		Me.RadioButton21.Size = New System.Drawing.Size(96, 24)
		Me.RadioButton21.TabIndex = 15
		Me.RadioButton21.Text = "Data 21"
		'
		'TextBox15
		'
		Me.TextBox15.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TextBox15.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox15.Location = New System.Drawing.Point(128, 304)
		Me.TextBox15.Name = "TextBox15"
		Me.TextBox15.ReadOnly = True
		Me.TextBox15.Size = New System.Drawing.Size(440, 22)
		Me.TextBox15.TabIndex = 28
		Me.TextBox15.Text = ""
		'
		'Button06
		'
		Me.Button06.Location = New System.Drawing.Point(448, 328)
		Me.Button06.Name = "Button06"
		Me.Button06.Size = New System.Drawing.Size(120, 24)
		Me.Button06.TabIndex = 27
		Me.Button06.Text = "CANCEL"
		'
		'Button05
		'
		Me.Button05.Location = New System.Drawing.Point(320, 328)
		Me.Button05.Name = "Button05"
		Me.Button05.Size = New System.Drawing.Size(120, 24)
		Me.Button05.TabIndex = 26
		Me.Button05.Text = "SAVE"
		'
		'GroupBox03
		'
		Me.GroupBox03.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox14, Me.TextBox13, Me.TextBox11, Me.TextBox12})
		Me.GroupBox03.Location = New System.Drawing.Point(128, 0)
		Me.GroupBox03.Name = "GroupBox03"
		Me.GroupBox03.Size = New System.Drawing.Size(440, 304)
		Me.GroupBox03.TabIndex = 25
		Me.GroupBox03.TabStop = False
		'
		'TextBox14
		'
		Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox14.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox14.Location = New System.Drawing.Point(376, 8)
		Me.TextBox14.Multiline = True
		Me.TextBox14.Name = "TextBox14"
		Me.TextBox14.ReadOnly = True
		Me.TextBox14.Size = New System.Drawing.Size(56, 288)
		Me.TextBox14.TabIndex = 3
		Me.TextBox14.Text = ""
		'
		'TextBox13
		'
		Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox13.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox13.Location = New System.Drawing.Point(312, 8)
		Me.TextBox13.Multiline = True
		Me.TextBox13.Name = "TextBox13"
		Me.TextBox13.ReadOnly = True
		Me.TextBox13.Size = New System.Drawing.Size(64, 288)
		Me.TextBox13.TabIndex = 2
		Me.TextBox13.Text = ""
		Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TextBox11
		'
		Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox11.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox11.Location = New System.Drawing.Point(8, 8)
		Me.TextBox11.Multiline = True
		Me.TextBox11.Name = "TextBox11"
		Me.TextBox11.ReadOnly = True
		Me.TextBox11.Size = New System.Drawing.Size(264, 288)
		Me.TextBox11.TabIndex = 0
		Me.TextBox11.Text = ""
		Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'TextBox12
		'
		Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox12.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox12.Location = New System.Drawing.Point(272, 8)
		Me.TextBox12.Multiline = True
		Me.TextBox12.Name = "TextBox12"
		Me.TextBox12.ReadOnly = True
		Me.TextBox12.Size = New System.Drawing.Size(40, 288)
		Me.TextBox12.TabIndex = 1
		Me.TextBox12.Text = ""
		Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		'
		'Form2
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.ClientSize = New System.Drawing.Size(583, 383)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabControl1})
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "Form2"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "データセーブ"
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.GroupBox01.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox02.ResumeLayout(False)
		Me.TabPage3.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox03.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
