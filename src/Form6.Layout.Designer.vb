Partial Class Form6
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form6))
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FontDialogA = New System.Windows.Forms.FontDialog
        Me.FontDialogB = New System.Windows.Forms.FontDialog
        Me.FontDialogC = New System.Windows.Forms.FontDialog
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.ButtonFA = New System.Windows.Forms.Button
        Me.ButtonFC = New System.Windows.Forms.Button
        Me.ButtonFB = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBoxC2 = New System.Windows.Forms.GroupBox
        Me.CheckBoxCS = New System.Windows.Forms.CheckBox
        Me.NumericUpDownCY = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownCX = New System.Windows.Forms.NumericUpDown
        Me.LabelC2 = New System.Windows.Forms.Label
        Me.LabelC1 = New System.Windows.Forms.Label
        Me.GroupBoxB2 = New System.Windows.Forms.GroupBox
        Me.CheckBoxBS = New System.Windows.Forms.CheckBox
        Me.NumericUpDownBY = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownBX = New System.Windows.Forms.NumericUpDown
        Me.LabelB2 = New System.Windows.Forms.Label
        Me.LabelB1 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.GroupBoxS1 = New System.Windows.Forms.GroupBox
        Me.GroupBoxC = New System.Windows.Forms.GroupBox
        Me.CheckBoxCB = New System.Windows.Forms.CheckBox
        Me.TextBoxC = New System.Windows.Forms.TextBox
        Me.CheckBoxCU = New System.Windows.Forms.CheckBox
        Me.ButtonC = New System.Windows.Forms.Button
        Me.ComboBoxC = New System.Windows.Forms.ComboBox
        Me.CheckBoxC = New System.Windows.Forms.CheckBox
        Me.GroupBoxB = New System.Windows.Forms.GroupBox
        Me.CheckBoxBB = New System.Windows.Forms.CheckBox
        Me.CheckBoxBU = New System.Windows.Forms.CheckBox
        Me.ButtonB = New System.Windows.Forms.Button
        Me.ComboBoxB2 = New System.Windows.Forms.ComboBox
        Me.ComboBoxB1 = New System.Windows.Forms.ComboBox
        Me.CheckBoxB = New System.Windows.Forms.CheckBox
        Me.GroupBoxA = New System.Windows.Forms.GroupBox
        Me.CheckBoxAB = New System.Windows.Forms.CheckBox
        Me.CheckBoxAU = New System.Windows.Forms.CheckBox
        Me.ButtonA = New System.Windows.Forms.Button
        Me.ComboBoxA2 = New System.Windows.Forms.ComboBox
        Me.ComboBoxA1 = New System.Windows.Forms.ComboBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox0001 = New System.Windows.Forms.TextBox
        Me.CheckBoxA = New System.Windows.Forms.CheckBox
        Me.GroupBoxA2 = New System.Windows.Forms.GroupBox
        Me.CheckBoxAS = New System.Windows.Forms.CheckBox
        Me.NumericUpDownAY = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownAX = New System.Windows.Forms.NumericUpDown
        Me.LabelA2 = New System.Windows.Forms.Label
        Me.LabelA1 = New System.Windows.Forms.Label
        Me.DateTimePickerA = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.NumericUpDownLeftM = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownUpM = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.NumericUpDownRightM = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownBottomM = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.PrintDocument3 = New System.Drawing.Printing.PrintDocument
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FontDialog2 = New System.Windows.Forms.FontDialog
        Me.GroupBoxC2.SuspendLayout()
        CType(Me.NumericUpDownCY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownCX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxB2.SuspendLayout()
        CType(Me.NumericUpDownBY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownBX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxC.SuspendLayout()
        Me.GroupBoxB.SuspendLayout()
        Me.GroupBoxA.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxA2.SuspendLayout()
        CType(Me.NumericUpDownAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDownLeftM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUpM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRightM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownBottomM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'PrintPreviewControl1
        Me.PrintPreviewControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintPreviewControl1.AutoZoom = False
        Me.PrintPreviewControl1.Columns = 1
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(526, 633)
        Me.PrintPreviewControl1.TabIndex = 0
        Me.PrintPreviewControl1.Zoom = 0.4576561152935028
        'PageSetupDialog1
        Me.PageSetupDialog1.AllowOrientation = False
        Me.PageSetupDialog1.AllowPaper = False
        Me.PageSetupDialog1.AllowPrinter = False
        'FontDialog1
        Me.FontDialog1.AllowVerticalFonts = False
        Me.FontDialog1.ShowEffects = False
        'Timer1
        Me.Timer1.Enabled = True
        'FontDialogA
        Me.FontDialogA.AllowVerticalFonts = False
        Me.FontDialogA.ShowEffects = False
        'FontDialogB
        Me.FontDialogB.AllowVerticalFonts = False
        Me.FontDialogB.ShowEffects = False
        'FontDialogC
        Me.FontDialogC.AllowVerticalFonts = False
        Me.FontDialogC.ShowEffects = False
        'Button8
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Location = New System.Drawing.Point(8, 80)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(112, 22)
        Me.Button8.TabIndex = 63
        Me.Button8.Text = "印刷設定の読込"
        'Button7
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Location = New System.Drawing.Point(120, 80)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(112, 22)
        Me.Button7.TabIndex = 62
        Me.Button7.Text = "印刷設定の保存"
        'Button6
        Me.Button6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Location = New System.Drawing.Point(136, 56)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(84, 22)
        Me.Button6.TabIndex = 58
        Me.Button6.Text = "入   力"
        'Button4
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(8, 56)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(128, 22)
        Me.Button4.TabIndex = 57
        Me.Button4.Text = "グラフィック設定"
        'ButtonFA
        Me.ButtonFA.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonFA.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonFA.Location = New System.Drawing.Point(152, 280)
        Me.ButtonFA.Name = "ButtonFA"
        Me.ButtonFA.Size = New System.Drawing.Size(83, 20)
        Me.ButtonFA.TabIndex = 60
        Me.ButtonFA.Text = "フォント設定"
        'ButtonFC
        Me.ButtonFC.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonFC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonFC.Location = New System.Drawing.Point(152, 516)
        Me.ButtonFC.Name = "ButtonFC"
        Me.ButtonFC.Size = New System.Drawing.Size(83, 20)
        Me.ButtonFC.TabIndex = 59
        Me.ButtonFC.Text = "フォント設定"
        'ButtonFB
        Me.ButtonFB.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonFB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonFB.Location = New System.Drawing.Point(152, 399)
        Me.ButtonFB.Name = "ButtonFB"
        Me.ButtonFB.Size = New System.Drawing.Size(83, 20)
        Me.ButtonFB.TabIndex = 58
        Me.ButtonFB.Text = "フォント設定"
        'TextBox1
        Me.TextBox1.AutoSize = False
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.No
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(8, 56)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(56, 20)
        Me.TextBox1.TabIndex = 56
        Me.TextBox1.Text = "倍　率"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Button3
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(120, 56)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 22)
        Me.Button3.TabIndex = 55
        Me.Button3.Text = "フォント設定"
        'GroupBoxC2
        Me.GroupBoxC2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBoxC2.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBoxCS, Me.NumericUpDownCY, Me.NumericUpDownCX, Me.LabelC2, Me.LabelC1})
        Me.GroupBoxC2.Location = New System.Drawing.Point(152, 532)
        Me.GroupBoxC2.Name = "GroupBoxC2"
        Me.GroupBoxC2.Size = New System.Drawing.Size(84, 98)
        Me.GroupBoxC2.TabIndex = 54
        Me.GroupBoxC2.TabStop = False
        'CheckBoxCS
        Me.CheckBoxCS.Location = New System.Drawing.Point(5, 12)
        Me.CheckBoxCS.Name = "CheckBoxCS"
        Me.CheckBoxCS.Size = New System.Drawing.Size(73, 37)
        Me.CheckBoxCS.TabIndex = 48
        Me.CheckBoxCS.Text = "配置変更(端から)"
        'NumericUpDownCY
        Me.NumericUpDownCY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDownCY.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownCY.Location = New System.Drawing.Point(16, 72)
        Me.NumericUpDownCY.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownCY.Name = "NumericUpDownCY"
        Me.NumericUpDownCY.Size = New System.Drawing.Size(64, 19)
        Me.NumericUpDownCY.TabIndex = 6
        Me.NumericUpDownCY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'NumericUpDownCX
        Me.NumericUpDownCX.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDownCX.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownCX.Location = New System.Drawing.Point(16, 56)
        Me.NumericUpDownCX.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownCX.Name = "NumericUpDownCX"
        Me.NumericUpDownCX.Size = New System.Drawing.Size(64, 19)
        Me.NumericUpDownCX.TabIndex = 5
        Me.NumericUpDownCX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelC2
        Me.LabelC2.Location = New System.Drawing.Point(6, 72)
        Me.LabelC2.Name = "LabelC2"
        Me.LabelC2.Size = New System.Drawing.Size(8, 16)
        Me.LabelC2.TabIndex = 54
        Me.LabelC2.Text = "Y"
        Me.LabelC2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LabelC1
        Me.LabelC1.Location = New System.Drawing.Point(6, 56)
        Me.LabelC1.Name = "LabelC1"
        Me.LabelC1.Size = New System.Drawing.Size(8, 16)
        Me.LabelC1.TabIndex = 53
        Me.LabelC1.Text = "X"
        Me.LabelC1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'GroupBoxB2
        Me.GroupBoxB2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBoxB2.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBoxBS, Me.NumericUpDownBY, Me.NumericUpDownBX, Me.LabelB2, Me.LabelB1})
        Me.GroupBoxB2.Location = New System.Drawing.Point(152, 416)
        Me.GroupBoxB2.Name = "GroupBoxB2"
        Me.GroupBoxB2.Size = New System.Drawing.Size(84, 98)
        Me.GroupBoxB2.TabIndex = 53
        Me.GroupBoxB2.TabStop = False
        'CheckBoxBS
        Me.CheckBoxBS.Location = New System.Drawing.Point(5, 12)
        Me.CheckBoxBS.Name = "CheckBoxBS"
        Me.CheckBoxBS.Size = New System.Drawing.Size(73, 37)
        Me.CheckBoxBS.TabIndex = 48
        Me.CheckBoxBS.Text = "配置変更(端から)"
        'NumericUpDownBY
        Me.NumericUpDownBY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDownBY.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownBY.Location = New System.Drawing.Point(16, 72)
        Me.NumericUpDownBY.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownBY.Name = "NumericUpDownBY"
        Me.NumericUpDownBY.Size = New System.Drawing.Size(64, 19)
        Me.NumericUpDownBY.TabIndex = 6
        Me.NumericUpDownBY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'NumericUpDownBX
        Me.NumericUpDownBX.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDownBX.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownBX.Location = New System.Drawing.Point(16, 56)
        Me.NumericUpDownBX.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownBX.Name = "NumericUpDownBX"
        Me.NumericUpDownBX.Size = New System.Drawing.Size(64, 19)
        Me.NumericUpDownBX.TabIndex = 5
        Me.NumericUpDownBX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelB2
        Me.LabelB2.Location = New System.Drawing.Point(6, 72)
        Me.LabelB2.Name = "LabelB2"
        Me.LabelB2.Size = New System.Drawing.Size(8, 16)
        Me.LabelB2.TabIndex = 54
        Me.LabelB2.Text = "Y"
        Me.LabelB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LabelB1
        Me.LabelB1.Location = New System.Drawing.Point(6, 56)
        Me.LabelB1.Name = "LabelB1"
        Me.LabelB1.Size = New System.Drawing.Size(8, 16)
        Me.LabelB1.TabIndex = 53
        Me.LabelB1.Text = "X"
        Me.LabelB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Button2
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(8, 104)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(224, 22)
        Me.Button2.TabIndex = 52
        Me.Button2.Text = "終 了"
        'Button5
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Location = New System.Drawing.Point(120, 32)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(112, 22)
        Me.Button5.TabIndex = 51
        Me.Button5.Text = "マージン設定"
        'ComboBox6
        Me.ComboBox6.ItemHeight = 12
        Me.ComboBox6.Items.AddRange(New Object() {"自動", "500%", "200%", "150%", "100%", " 75%", " 50%", " 25%", " 10%"})
        Me.ComboBox6.Location = New System.Drawing.Point(64, 56)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(56, 20)
        Me.ComboBox6.TabIndex = 50
        Me.ComboBox6.Text = "自動"
        'GroupBoxS1
        Me.GroupBoxS1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBoxS1.Location = New System.Drawing.Point(8, 256)
        Me.GroupBoxS1.Name = "GroupBoxS1"
        Me.GroupBoxS1.Size = New System.Drawing.Size(224, 3)
        Me.GroupBoxS1.TabIndex = 49
        Me.GroupBoxS1.TabStop = False
        'GroupBoxC
        Me.GroupBoxC.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBoxC.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBoxCB, Me.TextBoxC, Me.CheckBoxCU, Me.ButtonC, Me.ComboBoxC})
        Me.GroupBoxC.Location = New System.Drawing.Point(6, 532)
        Me.GroupBoxC.Name = "GroupBoxC"
        Me.GroupBoxC.Size = New System.Drawing.Size(144, 98)
        Me.GroupBoxC.TabIndex = 48
        Me.GroupBoxC.TabStop = False
        'CheckBoxCB
        Me.CheckBoxCB.Location = New System.Drawing.Point(72, 52)
        Me.CheckBoxCB.Name = "CheckBoxCB"
        Me.CheckBoxCB.Size = New System.Drawing.Size(64, 16)
        Me.CheckBoxCB.TabIndex = 50
        Me.CheckBoxCB.Text = "囲い線"
        'TextBoxC
        Me.TextBoxC.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxC.Location = New System.Drawing.Point(8, 8)
        Me.TextBoxC.Name = "TextBoxC"
        Me.TextBoxC.Size = New System.Drawing.Size(128, 21)
        Me.TextBoxC.TabIndex = 49
        Me.TextBoxC.Text = ""
        'CheckBoxCU
        Me.CheckBoxCU.Location = New System.Drawing.Point(8, 52)
        Me.CheckBoxCU.Name = "CheckBoxCU"
        Me.CheckBoxCU.Size = New System.Drawing.Size(64, 16)
        Me.CheckBoxCU.TabIndex = 48
        Me.CheckBoxCU.Text = "下線"
        'ButtonC
        Me.ButtonC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonC.Location = New System.Drawing.Point(8, 70)
        Me.ButtonC.Name = "ButtonC"
        Me.ButtonC.Size = New System.Drawing.Size(128, 24)
        Me.ButtonC.TabIndex = 46
        Me.ButtonC.Text = "入　　力"
        'ComboBoxC
        Me.ComboBoxC.ItemHeight = 12
        Me.ComboBoxC.Items.AddRange(New Object() {"右端", "中央", "左端"})
        Me.ComboBoxC.Location = New System.Drawing.Point(8, 30)
        Me.ComboBoxC.Name = "ComboBoxC"
        Me.ComboBoxC.Size = New System.Drawing.Size(128, 20)
        Me.ComboBoxC.TabIndex = 2
        'CheckBoxC
        Me.CheckBoxC.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CheckBoxC.Location = New System.Drawing.Point(8, 518)
        Me.CheckBoxC.Name = "CheckBoxC"
        Me.CheckBoxC.Size = New System.Drawing.Size(144, 16)
        Me.CheckBoxC.TabIndex = 47
        Me.CheckBoxC.Text = "ページフッターを入れる"
        'GroupBoxB
        Me.GroupBoxB.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBoxB.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBoxBB, Me.CheckBoxBU, Me.ButtonB, Me.ComboBoxB2, Me.ComboBoxB1})
        Me.GroupBoxB.Location = New System.Drawing.Point(8, 416)
        Me.GroupBoxB.Name = "GroupBoxB"
        Me.GroupBoxB.Size = New System.Drawing.Size(144, 98)
        Me.GroupBoxB.TabIndex = 46
        Me.GroupBoxB.TabStop = False
        'CheckBoxBB
        Me.CheckBoxBB.Location = New System.Drawing.Point(72, 52)
        Me.CheckBoxBB.Name = "CheckBoxBB"
        Me.CheckBoxBB.Size = New System.Drawing.Size(64, 16)
        Me.CheckBoxBB.TabIndex = 49
        Me.CheckBoxBB.Text = "囲い線"
        'CheckBoxBU
        Me.CheckBoxBU.Location = New System.Drawing.Point(8, 52)
        Me.CheckBoxBU.Name = "CheckBoxBU"
        Me.CheckBoxBU.Size = New System.Drawing.Size(64, 16)
        Me.CheckBoxBU.TabIndex = 48
        Me.CheckBoxBU.Text = "下線"
        'ButtonB
        Me.ButtonB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB.Location = New System.Drawing.Point(8, 70)
        Me.ButtonB.Name = "ButtonB"
        Me.ButtonB.Size = New System.Drawing.Size(128, 24)
        Me.ButtonB.TabIndex = 46
        Me.ButtonB.Text = "入　　力"
        'ComboBoxB2
        Me.ComboBoxB2.ItemHeight = 12
        Me.ComboBoxB2.Items.AddRange(New Object() {"右上", "左上", "右下", "左下"})
        Me.ComboBoxB2.Location = New System.Drawing.Point(8, 30)
        Me.ComboBoxB2.Name = "ComboBoxB2"
        Me.ComboBoxB2.Size = New System.Drawing.Size(128, 20)
        Me.ComboBoxB2.TabIndex = 2
        'ComboBoxB1
        Me.ComboBoxB1.ItemHeight = 12
        Me.ComboBoxB1.Items.AddRange(New Object() {"No.  XX", "XX/TT"})
        Me.ComboBoxB1.Location = New System.Drawing.Point(8, 8)
        Me.ComboBoxB1.Name = "ComboBoxB1"
        Me.ComboBoxB1.Size = New System.Drawing.Size(128, 20)
        Me.ComboBoxB1.TabIndex = 45
        'CheckBoxB
        Me.CheckBoxB.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CheckBoxB.Location = New System.Drawing.Point(8, 402)
        Me.CheckBoxB.Name = "CheckBoxB"
        Me.CheckBoxB.Size = New System.Drawing.Size(128, 16)
        Me.CheckBoxB.TabIndex = 45
        Me.CheckBoxB.Text = "ページ番号を入れる"
        'GroupBoxA
        Me.GroupBoxA.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBoxA.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBoxAB, Me.CheckBoxAU, Me.ButtonA, Me.ComboBoxA2, Me.ComboBoxA1})
        Me.GroupBoxA.Location = New System.Drawing.Point(8, 300)
        Me.GroupBoxA.Name = "GroupBoxA"
        Me.GroupBoxA.Size = New System.Drawing.Size(144, 98)
        Me.GroupBoxA.TabIndex = 44
        Me.GroupBoxA.TabStop = False
        'CheckBoxAB
        Me.CheckBoxAB.Location = New System.Drawing.Point(72, 52)
        Me.CheckBoxAB.Name = "CheckBoxAB"
        Me.CheckBoxAB.Size = New System.Drawing.Size(64, 16)
        Me.CheckBoxAB.TabIndex = 48
        Me.CheckBoxAB.Text = "囲い線"
        'CheckBoxAU
        Me.CheckBoxAU.Location = New System.Drawing.Point(8, 52)
        Me.CheckBoxAU.Name = "CheckBoxAU"
        Me.CheckBoxAU.Size = New System.Drawing.Size(64, 16)
        Me.CheckBoxAU.TabIndex = 47
        Me.CheckBoxAU.Text = "下線"
        'ButtonA
        Me.ButtonA.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonA.Location = New System.Drawing.Point(8, 70)
        Me.ButtonA.Name = "ButtonA"
        Me.ButtonA.Size = New System.Drawing.Size(128, 24)
        Me.ButtonA.TabIndex = 46
        Me.ButtonA.Text = "入　　力"
        'ComboBoxA2
        Me.ComboBoxA2.ItemHeight = 12
        Me.ComboBoxA2.Items.AddRange(New Object() {"右上", "左上", "右下", "左下"})
        Me.ComboBoxA2.Location = New System.Drawing.Point(8, 30)
        Me.ComboBoxA2.Name = "ComboBoxA2"
        Me.ComboBoxA2.Size = New System.Drawing.Size(128, 20)
        Me.ComboBoxA2.TabIndex = 2
        'ComboBoxA1
        Me.ComboBoxA1.ItemHeight = 12
        Me.ComboBoxA1.Items.AddRange(New Object() {"yyyy年M月dd日", "yyyy/M/dd"})
        Me.ComboBoxA1.Location = New System.Drawing.Point(8, 8)
        Me.ComboBoxA1.Name = "ComboBoxA1"
        Me.ComboBoxA1.Size = New System.Drawing.Size(128, 20)
        Me.ComboBoxA1.TabIndex = 45
        'NumericUpDown1
        Me.NumericUpDown1.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDown1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(64, 32)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(56, 21)
        Me.NumericUpDown1.TabIndex = 4
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Button1
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(224, 22)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "印　刷"
        'TextBox0001
        Me.TextBox0001.AutoSize = False
        Me.TextBox0001.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.TextBox0001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox0001.Cursor = System.Windows.Forms.Cursors.No
        Me.TextBox0001.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox0001.Location = New System.Drawing.Point(8, 32)
        Me.TextBox0001.Name = "TextBox0001"
        Me.TextBox0001.ReadOnly = True
        Me.TextBox0001.Size = New System.Drawing.Size(56, 20)
        Me.TextBox0001.TabIndex = 43
        Me.TextBox0001.Text = "ページ"
        Me.TextBox0001.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'CheckBoxA
        Me.CheckBoxA.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CheckBoxA.Location = New System.Drawing.Point(8, 260)
        Me.CheckBoxA.Name = "CheckBoxA"
        Me.CheckBoxA.Size = New System.Drawing.Size(136, 20)
        Me.CheckBoxA.TabIndex = 0
        Me.CheckBoxA.Text = "日付を入れる"
        'GroupBoxA2
        Me.GroupBoxA2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBoxA2.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBoxAS, Me.NumericUpDownAY, Me.NumericUpDownAX, Me.LabelA2, Me.LabelA1})
        Me.GroupBoxA2.Location = New System.Drawing.Point(152, 300)
        Me.GroupBoxA2.Name = "GroupBoxA2"
        Me.GroupBoxA2.Size = New System.Drawing.Size(84, 98)
        Me.GroupBoxA2.TabIndex = 49
        Me.GroupBoxA2.TabStop = False
        'CheckBoxAS
        Me.CheckBoxAS.Location = New System.Drawing.Point(5, 12)
        Me.CheckBoxAS.Name = "CheckBoxAS"
        Me.CheckBoxAS.Size = New System.Drawing.Size(73, 37)
        Me.CheckBoxAS.TabIndex = 48
        Me.CheckBoxAS.Text = "配置変更(端から)"
        'NumericUpDownAY
        Me.NumericUpDownAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDownAY.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownAY.Location = New System.Drawing.Point(16, 72)
        Me.NumericUpDownAY.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownAY.Name = "NumericUpDownAY"
        Me.NumericUpDownAY.Size = New System.Drawing.Size(64, 19)
        Me.NumericUpDownAY.TabIndex = 6
        Me.NumericUpDownAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'NumericUpDownAX
        Me.NumericUpDownAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDownAX.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownAX.Location = New System.Drawing.Point(16, 56)
        Me.NumericUpDownAX.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownAX.Name = "NumericUpDownAX"
        Me.NumericUpDownAX.Size = New System.Drawing.Size(64, 19)
        Me.NumericUpDownAX.TabIndex = 5
        Me.NumericUpDownAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelA2
        Me.LabelA2.Location = New System.Drawing.Point(6, 72)
        Me.LabelA2.Name = "LabelA2"
        Me.LabelA2.Size = New System.Drawing.Size(8, 16)
        Me.LabelA2.TabIndex = 54
        Me.LabelA2.Text = "Y"
        Me.LabelA2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LabelA1
        Me.LabelA1.Location = New System.Drawing.Point(6, 56)
        Me.LabelA1.Name = "LabelA1"
        Me.LabelA1.Size = New System.Drawing.Size(8, 16)
        Me.LabelA1.TabIndex = 53
        Me.LabelA1.Text = "X"
        Me.LabelA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'DateTimePickerA
        Me.DateTimePickerA.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.DateTimePickerA.Location = New System.Drawing.Point(8, 280)
        Me.DateTimePickerA.Name = "DateTimePickerA"
        Me.DateTimePickerA.Size = New System.Drawing.Size(144, 19)
        Me.DateTimePickerA.TabIndex = 1
        Me.DateTimePickerA.Value = New Date(2003, 5, 14, 0, 0, 0, 0)
        'GroupBox1
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox2, Me.Button8, Me.Button7, Me.ButtonFA, Me.ButtonFC, Me.ButtonFB, Me.TextBox1, Me.Button3, Me.GroupBoxC2, Me.GroupBoxB2, Me.Button2, Me.Button5, Me.ComboBox6, Me.GroupBoxS1, Me.GroupBoxC, Me.CheckBoxC, Me.GroupBoxB, Me.CheckBoxB, Me.GroupBoxA, Me.NumericUpDown1, Me.Button1, Me.TextBox0001, Me.CheckBoxA, Me.GroupBoxA2, Me.DateTimePickerA})
        Me.GroupBox1.Location = New System.Drawing.Point(530, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 634)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        'GroupBox2
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button10, Me.Button9, Me.NumericUpDownLeftM, Me.NumericUpDownUpM, Me.Label3, Me.Label4, Me.NumericUpDownRightM, Me.NumericUpDownBottomM, Me.Label1, Me.Label2, Me.CheckBox1, Me.Button4, Me.Button6})
        Me.GroupBox2.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(228, 128)
        Me.GroupBox2.TabIndex = 65
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "グラフィック設定"
        'Button10
        Me.Button10.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Location = New System.Drawing.Point(136, 32)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(84, 22)
        Me.Button10.TabIndex = 74
        Me.Button10.Text = "フォント設定"
        'Button9
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Location = New System.Drawing.Point(8, 32)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(128, 22)
        Me.Button9.TabIndex = 73
        Me.Button9.Text = "自動調節入力"
        'NumericUpDownLeftM
        Me.NumericUpDownLeftM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDownLeftM.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownLeftM.Location = New System.Drawing.Point(66, 104)
        Me.NumericUpDownLeftM.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownLeftM.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.NumericUpDownLeftM.Name = "NumericUpDownLeftM"
        Me.NumericUpDownLeftM.Size = New System.Drawing.Size(48, 21)
        Me.NumericUpDownLeftM.TabIndex = 70
        Me.NumericUpDownLeftM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownLeftM.Value = New Decimal(New Integer() {60, 0, 0, 0})
        'NumericUpDownUpM
        Me.NumericUpDownUpM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDownUpM.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownUpM.Location = New System.Drawing.Point(66, 80)
        Me.NumericUpDownUpM.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownUpM.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.NumericUpDownUpM.Name = "NumericUpDownUpM"
        Me.NumericUpDownUpM.Size = New System.Drawing.Size(48, 21)
        Me.NumericUpDownUpM.TabIndex = 69
        Me.NumericUpDownUpM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label3
        Me.Label3.Location = New System.Drawing.Point(8, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 18)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "左マージン"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label4
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 18)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "上マージン"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'NumericUpDownRightM
        Me.NumericUpDownRightM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDownRightM.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownRightM.Location = New System.Drawing.Point(174, 104)
        Me.NumericUpDownRightM.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownRightM.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.NumericUpDownRightM.Name = "NumericUpDownRightM"
        Me.NumericUpDownRightM.Size = New System.Drawing.Size(48, 21)
        Me.NumericUpDownRightM.TabIndex = 66
        Me.NumericUpDownRightM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownRightM.Value = New Decimal(New Integer() {60, 0, 0, 0})
        'NumericUpDownBottomM
        Me.NumericUpDownBottomM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDownBottomM.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownBottomM.Location = New System.Drawing.Point(174, 80)
        Me.NumericUpDownBottomM.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownBottomM.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.NumericUpDownBottomM.Name = "NumericUpDownBottomM"
        Me.NumericUpDownBottomM.Size = New System.Drawing.Size(48, 21)
        Me.NumericUpDownBottomM.TabIndex = 65
        Me.NumericUpDownBottomM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label1
        Me.Label1.Location = New System.Drawing.Point(120, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 18)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "右マージン"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label2
        Me.Label2.Location = New System.Drawing.Point(120, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 18)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "下マージン"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'CheckBox1
        Me.CheckBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CheckBox1.Location = New System.Drawing.Point(3, 15)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(222, 16)
        Me.CheckBox1.TabIndex = 64
        Me.CheckBox1.Text = "グラフィックを別のページにする"
        'ToolTip1
        Me.ToolTip1.AutomaticDelay = 750
        Me.ToolTip1.AutoPopDelay = 7500
        Me.ToolTip1.InitialDelay = 750
        Me.ToolTip1.ReshowDelay = 1000
        'FontDialog2
        Me.FontDialog2.AllowVerticalFonts = False
        Me.FontDialog2.ShowEffects = False
        'Form6
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(772, 633)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1, Me.PrintPreviewControl1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "印刷設定"
        Me.GroupBoxC2.ResumeLayout(False)
        CType(Me.NumericUpDownCY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownCX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxB2.ResumeLayout(False)
        CType(Me.NumericUpDownBY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownBX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxC.ResumeLayout(False)
        Me.GroupBoxB.ResumeLayout(False)
        Me.GroupBoxA.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxA2.ResumeLayout(False)
        CType(Me.NumericUpDownAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.NumericUpDownLeftM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUpM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRightM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownBottomM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
