Imports Microsoft.Win32
Imports System
Imports System.Management
Partial Class Form8
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxApp01 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxApp02 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxMachS02 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMachS04 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMachS05 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxApp03 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMachS14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMachS12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMachS15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMachS07 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMachS06 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMachS17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMachS16 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxRun02 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRun01 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMachS141 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBoxUser01 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxUser03 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxUser04 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxUser02 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBoxApp01 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBoxApp03 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBoxApp02 = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TextBoxUser04 = New System.Windows.Forms.TextBox
        Me.TextBoxUser02 = New System.Windows.Forms.TextBox
        Me.TextBoxUser03 = New System.Windows.Forms.TextBox
        Me.TextBoxUser01 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TextBoxRun02 = New System.Windows.Forms.TextBox
        Me.TextBoxRun01 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TextBoxMachS141 = New System.Windows.Forms.TextBox
        Me.TextBoxMachS17 = New System.Windows.Forms.TextBox
        Me.TextBoxMachS16 = New System.Windows.Forms.TextBox
        Me.TextBoxMachS07 = New System.Windows.Forms.TextBox
        Me.TextBoxMachS06 = New System.Windows.Forms.TextBox
        Me.TextBoxMachS15 = New System.Windows.Forms.TextBox
        Me.TextBoxMachS14 = New System.Windows.Forms.TextBox
        Me.TextBoxMachS12 = New System.Windows.Forms.TextBox
        Me.TextBoxMachS05 = New System.Windows.Forms.TextBox
        Me.TextBoxMachS04 = New System.Windows.Forms.TextBox
        Me.TextBoxMachS02 = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(168, 208)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 20)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "O    K"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(272, 208)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 20)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Cancel"
        '
        'TextBoxApp01
        '
        Me.TextBoxApp01.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxApp01.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxApp01.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxApp01.Location = New System.Drawing.Point(8, 20)
        Me.TextBoxApp01.Name = "TextBoxApp01"
        Me.TextBoxApp01.ReadOnly = True
        Me.TextBoxApp01.Size = New System.Drawing.Size(322, 14)
        Me.TextBoxApp01.TabIndex = 2
        Me.TextBoxApp01.Text = "対数らせんの計算 (SI単位)"
        Me.TextBoxApp01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBoxApp03, Me.GroupBox2, Me.TextBoxApp01})
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(338, 72)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "バージョン情報"
        '
        'TextBoxApp03
        '
        Me.TextBoxApp03.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxApp03.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxApp03.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxApp03.Location = New System.Drawing.Point(8, 50)
        Me.TextBoxApp03.Name = "TextBoxApp03"
        Me.TextBoxApp03.ReadOnly = True
        Me.TextBoxApp03.Size = New System.Drawing.Size(224, 14)
        Me.TextBoxApp03.TabIndex = 4
        Me.TextBoxApp03.Text = "C:\AAAAAAAAAAAAA"
        Me.TextBoxApp03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBoxApp02})
        Me.GroupBox2.Location = New System.Drawing.Point(234, 40)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(104, 32)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'TextBoxApp02
        '
        Me.TextBoxApp02.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxApp02.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxApp02.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxApp02.Location = New System.Drawing.Point(2, 12)
        Me.TextBoxApp02.Name = "TextBoxApp02"
        Me.TextBoxApp02.ReadOnly = True
        Me.TextBoxApp02.Size = New System.Drawing.Size(98, 14)
        Me.TextBoxApp02.TabIndex = 3
        Me.TextBoxApp02.Text = "Ver.1.00"
        Me.TextBoxApp02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabControl1
        '
        Me.TabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage1, Me.TabPage2, Me.TabPage3})
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(362, 192)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox6, Me.GroupBox4, Me.GroupBox1})
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(354, 167)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Application Infomation"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBoxUser04, Me.TextBoxUser02, Me.TextBoxUser03, Me.TextBoxUser01})
        Me.GroupBox6.Location = New System.Drawing.Point(8, 114)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(338, 48)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ユーザー情報"
        '
        'TextBoxUser04
        '
        Me.TextBoxUser04.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxUser04.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxUser04.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxUser04.Location = New System.Drawing.Point(64, 29)
        Me.TextBoxUser04.Name = "TextBoxUser04"
        Me.TextBoxUser04.ReadOnly = True
        Me.TextBoxUser04.Size = New System.Drawing.Size(272, 14)
        Me.TextBoxUser04.TabIndex = 5
        Me.TextBoxUser04.Text = "********-*****"
        Me.TextBoxUser04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxUser02
        '
        Me.TextBoxUser02.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxUser02.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxUser02.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxUser02.Location = New System.Drawing.Point(64, 13)
        Me.TextBoxUser02.Name = "TextBoxUser02"
        Me.TextBoxUser02.ReadOnly = True
        Me.TextBoxUser02.Size = New System.Drawing.Size(272, 14)
        Me.TextBoxUser02.TabIndex = 4
        Me.TextBoxUser02.Text = "********-*****"
        Me.TextBoxUser02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxUser03
        '
        Me.TextBoxUser03.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxUser03.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxUser03.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxUser03.Location = New System.Drawing.Point(2, 29)
        Me.TextBoxUser03.Name = "TextBoxUser03"
        Me.TextBoxUser03.ReadOnly = True
        Me.TextBoxUser03.Size = New System.Drawing.Size(62, 14)
        Me.TextBoxUser03.TabIndex = 3
        Me.TextBoxUser03.Text = "License："
        Me.TextBoxUser03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxUser01
        '
        Me.TextBoxUser01.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxUser01.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxUser01.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxUser01.Location = New System.Drawing.Point(2, 13)
        Me.TextBoxUser01.Name = "TextBoxUser01"
        Me.TextBoxUser01.ReadOnly = True
        Me.TextBoxUser01.Size = New System.Drawing.Size(62, 14)
        Me.TextBoxUser01.TabIndex = 2
        Me.TextBoxUser01.Text = "UserID："
        Me.TextBoxUser01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox5, Me.TextBoxRun01})
        Me.GroupBox4.Location = New System.Drawing.Point(8, 78)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(338, 34)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ランタイム情報"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBoxRun02})
        Me.GroupBox5.Location = New System.Drawing.Point(234, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(104, 34)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'TextBoxRun02
        '
        Me.TextBoxRun02.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxRun02.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxRun02.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxRun02.Location = New System.Drawing.Point(2, 14)
        Me.TextBoxRun02.Name = "TextBoxRun02"
        Me.TextBoxRun02.ReadOnly = True
        Me.TextBoxRun02.Size = New System.Drawing.Size(98, 14)
        Me.TextBoxRun02.TabIndex = 3
        Me.TextBoxRun02.Text = "Ver.1.00"
        Me.TextBoxRun02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxRun01
        '
        Me.TextBoxRun01.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxRun01.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxRun01.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxRun01.Location = New System.Drawing.Point(8, 16)
        Me.TextBoxRun01.Name = "TextBoxRun01"
        Me.TextBoxRun01.ReadOnly = True
        Me.TextBoxRun01.Size = New System.Drawing.Size(220, 14)
        Me.TextBoxRun01.TabIndex = 2
        Me.TextBoxRun01.Text = "C:\AAAAAAAAAAAAAA"
        Me.TextBoxRun01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage2
        '
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBox3, Me.CheckBox2, Me.CheckBox1})
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(354, 167)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "System Configuration"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(16, 112)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(320, 24)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "起動時のウインドウ表示位置を前回終了位置にする。"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(16, 64)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(320, 24)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "起動時に入力補助を表示する。"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(16, 16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(320, 24)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "起動時に前回終了時の保存データを表示する。"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox3})
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(354, 167)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Machine Infomation"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBoxMachS141, Me.TextBoxMachS17, Me.TextBoxMachS16, Me.TextBoxMachS07, Me.TextBoxMachS06, Me.TextBoxMachS15, Me.TextBoxMachS14, Me.TextBoxMachS12, Me.TextBoxMachS05, Me.TextBoxMachS04, Me.TextBoxMachS02})
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(336, 152)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Specification"
        '
        'TextBoxMachS141
        '
        Me.TextBoxMachS141.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS141.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS141.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS141.Location = New System.Drawing.Point(112, 57)
        Me.TextBoxMachS141.Name = "TextBoxMachS141"
        Me.TextBoxMachS141.ReadOnly = True
        Me.TextBoxMachS141.Size = New System.Drawing.Size(218, 14)
        Me.TextBoxMachS141.TabIndex = 18
        Me.TextBoxMachS141.Text = ""
        '
        'TextBoxMachS17
        '
        Me.TextBoxMachS17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS17.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS17.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS17.Location = New System.Drawing.Point(112, 128)
        Me.TextBoxMachS17.Name = "TextBoxMachS17"
        Me.TextBoxMachS17.ReadOnly = True
        Me.TextBoxMachS17.Size = New System.Drawing.Size(218, 14)
        Me.TextBoxMachS17.TabIndex = 17
        Me.TextBoxMachS17.Text = ""
        '
        'TextBoxMachS16
        '
        Me.TextBoxMachS16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS16.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS16.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS16.Location = New System.Drawing.Point(112, 105)
        Me.TextBoxMachS16.Name = "TextBoxMachS16"
        Me.TextBoxMachS16.ReadOnly = True
        Me.TextBoxMachS16.Size = New System.Drawing.Size(218, 14)
        Me.TextBoxMachS16.TabIndex = 16
        Me.TextBoxMachS16.Text = ""
        '
        'TextBoxMachS07
        '
        Me.TextBoxMachS07.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS07.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS07.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS07.Location = New System.Drawing.Point(8, 128)
        Me.TextBoxMachS07.Name = "TextBoxMachS07"
        Me.TextBoxMachS07.ReadOnly = True
        Me.TextBoxMachS07.Size = New System.Drawing.Size(104, 14)
        Me.TextBoxMachS07.TabIndex = 15
        Me.TextBoxMachS07.Text = "FileSystem [C] ："
        Me.TextBoxMachS07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxMachS06
        '
        Me.TextBoxMachS06.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS06.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS06.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS06.Location = New System.Drawing.Point(8, 105)
        Me.TextBoxMachS06.Name = "TextBoxMachS06"
        Me.TextBoxMachS06.ReadOnly = True
        Me.TextBoxMachS06.Size = New System.Drawing.Size(104, 14)
        Me.TextBoxMachS06.TabIndex = 14
        Me.TextBoxMachS06.Text = "HDD [C] ："
        Me.TextBoxMachS06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxMachS15
        '
        Me.TextBoxMachS15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS15.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS15.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS15.Location = New System.Drawing.Point(112, 81)
        Me.TextBoxMachS15.Name = "TextBoxMachS15"
        Me.TextBoxMachS15.ReadOnly = True
        Me.TextBoxMachS15.Size = New System.Drawing.Size(218, 14)
        Me.TextBoxMachS15.TabIndex = 13
        Me.TextBoxMachS15.Text = ""
        '
        'TextBoxMachS14
        '
        Me.TextBoxMachS14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS14.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS14.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS14.Location = New System.Drawing.Point(112, 42)
        Me.TextBoxMachS14.Name = "TextBoxMachS14"
        Me.TextBoxMachS14.ReadOnly = True
        Me.TextBoxMachS14.Size = New System.Drawing.Size(218, 14)
        Me.TextBoxMachS14.TabIndex = 12
        Me.TextBoxMachS14.Text = ""
        '
        'TextBoxMachS12
        '
        Me.TextBoxMachS12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS12.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS12.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS12.Location = New System.Drawing.Point(112, 18)
        Me.TextBoxMachS12.Name = "TextBoxMachS12"
        Me.TextBoxMachS12.ReadOnly = True
        Me.TextBoxMachS12.Size = New System.Drawing.Size(218, 14)
        Me.TextBoxMachS12.TabIndex = 10
        Me.TextBoxMachS12.Text = ""
        '
        'TextBoxMachS05
        '
        Me.TextBoxMachS05.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS05.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS05.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS05.Location = New System.Drawing.Point(8, 81)
        Me.TextBoxMachS05.Name = "TextBoxMachS05"
        Me.TextBoxMachS05.ReadOnly = True
        Me.TextBoxMachS05.Size = New System.Drawing.Size(104, 14)
        Me.TextBoxMachS05.TabIndex = 8
        Me.TextBoxMachS05.Text = "Memory ："
        Me.TextBoxMachS05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxMachS04
        '
        Me.TextBoxMachS04.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS04.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS04.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS04.Location = New System.Drawing.Point(8, 42)
        Me.TextBoxMachS04.Name = "TextBoxMachS04"
        Me.TextBoxMachS04.ReadOnly = True
        Me.TextBoxMachS04.Size = New System.Drawing.Size(104, 14)
        Me.TextBoxMachS04.TabIndex = 7
        Me.TextBoxMachS04.Text = "CPU ："
        Me.TextBoxMachS04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxMachS02
        '
        Me.TextBoxMachS02.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxMachS02.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxMachS02.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxMachS02.Location = New System.Drawing.Point(8, 18)
        Me.TextBoxMachS02.Name = "TextBoxMachS02"
        Me.TextBoxMachS02.ReadOnly = True
        Me.TextBoxMachS02.Size = New System.Drawing.Size(104, 14)
        Me.TextBoxMachS02.TabIndex = 5
        Me.TextBoxMachS02.Text = "OS ："
        Me.TextBoxMachS02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(16, 208)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(128, 20)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "ライセンス登録"
        '
        'Form8
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(378, 235)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button3, Me.TabControl1, Me.Button2, Me.Button1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form8"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "プロパティ"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
