<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxUser04 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxUser02 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxUser03 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxUser01 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TextBoxUser04 = New System.Windows.Forms.TextBox
        Me.TextBoxUser02 = New System.Windows.Forms.TextBox
        Me.TextBoxUser03 = New System.Windows.Forms.TextBox
        Me.TextBoxUser01 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBoxUser04, Me.TextBoxUser02, Me.TextBoxUser03, Me.TextBoxUser01})
        Me.GroupBox6.Location = New System.Drawing.Point(0, 40)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(338, 54)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ユーザー情報"
        '
        'TextBoxUser04
        '
        Me.TextBoxUser04.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxUser04.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxUser04.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxUser04.Location = New System.Drawing.Point(64, 29)
        Me.TextBoxUser04.Name = "TextBoxUser04"
        Me.TextBoxUser04.Size = New System.Drawing.Size(272, 21)
        Me.TextBoxUser04.TabIndex = 0
        Me.TextBoxUser04.Text = ""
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
        Me.TextBoxUser03.Location = New System.Drawing.Point(2, 32)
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
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(240, 96)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 20)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Cancel"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(136, 96)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 20)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "O    K"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(48, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(80, 14)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = "試用期間は後"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Red
        Me.TextBox2.Location = New System.Drawing.Point(144, 12)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(16, 14)
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.Text = "00"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox3.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(168, 12)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(48, 14)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.Text = "日です。"
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox4.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(216, 12)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(112, 14)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.Text = "日です。"
        '
        'Form9
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(338, 117)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox4, Me.TextBox3, Me.TextBox2, Me.TextBox1, Me.Button2, Me.Button1, Me.GroupBox6})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form9"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ライセンス登録"
        Me.TopMost = True
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
