Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' MyBase.New() must come first in a VB constructor. InitializeComponent then creates every
    ''' control, the menus, the grid and its DataTable, and lays them out, so no control field may
    ''' be touched before it returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When disposing is True, the components container is released along with what it owns:
    ''' Timer1, ImageList1 and ToolTip1. When it is False, only base cleanup runs.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' Guards a form disposed before InitializeComponent assigned the container.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases, last, so the Form releases the controls in its Controls collection
        ' itself.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Owns only the Timer1 (500 ms, enabled at start), ImageList1 and ToolTip1 created with it;
    ''' controls on the form are disposed through Controls instead.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These read-only boxes serve as captions, symbols and units beside the value boxes. Each row
    ''' sits 21 pixels below the last; for example, at y=14 the caption is at x=8, the ":  D  ="
    ''' symbol at 296, the editable TextBox001 (default "0.000") at 344 and the unit at 448.
    ''' </summary>
    Friend WithEvents TextBox01 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox02 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox03 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox04 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox05 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox06 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox07 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox08 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox09 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' GroupBox01 holds the input rows (y=6, height 273) and GroupBox1 the first output rows
    ''' (y=280). GroupBox2 is a 5-pixel strip docked to the top, and GroupBox3 and GroupBox4 group
    ''' the file and data buttons at x=768.
    ''' </summary>
    Friend WithEvents GroupBox01 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Button3 is the data-load button in GroupBox4. Button4 clears. Button8 opens and Button11
    ''' exits, both in GroupBox3.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    ''' <summary>
    ''' The top-level order follows Index: file, data, print, graphic display, input aid, settings,
    ''' help. Items whose Text is "-" are separators.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Attached to DataGrid1; holds one item with empty text.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' 16x16 images at 8-bit depth, read from the form's resource stream.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' This style applies only because its MappingName "Table" equals DataTable.TableName. Each
    ''' column's MappingName must equal a DataColumn name exactly, such as "R(m)", while HeaderText
    ''' may differ (" R(m)").
    ''' </summary>
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    ''' <summary>
    ''' Column widths 45+115+50+50+50 = 310 pixels fit inside the grid's 368-pixel width.
    ''' </summary>
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.TextBox001 = New System.Windows.Forms.TextBox
        Me.GroupBox01 = New System.Windows.Forms.GroupBox
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.TextBox011 = New System.Windows.Forms.TextBox
        Me.TextBox010 = New System.Windows.Forms.TextBox
        Me.TextBox002 = New System.Windows.Forms.TextBox
        Me.TextBox009 = New System.Windows.Forms.TextBox
        Me.TextBox008 = New System.Windows.Forms.TextBox
        Me.TextBox007 = New System.Windows.Forms.TextBox
        Me.TextBox006 = New System.Windows.Forms.TextBox
        Me.TextBox005 = New System.Windows.Forms.TextBox
        Me.TextBox004 = New System.Windows.Forms.TextBox
        Me.TextBox003 = New System.Windows.Forms.TextBox
        Me.TextBox06 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox03 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox09 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox04 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox08 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox01 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox07 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox02 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox05 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.TextBox017 = New System.Windows.Forms.TextBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.TextBox016 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox012 = New System.Windows.Forms.TextBox
        Me.TextBox013 = New System.Windows.Forms.TextBox
        Me.TextBox014 = New System.Windows.Forms.TextBox
        Me.TextBox015 = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.DataTable = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataSet = New System.Data.DataSet
        Me.Button4 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Button5 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox01.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox001
        '
        Me.TextBox001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox001.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox001.Location = New System.Drawing.Point(344, 14)
        Me.TextBox001.Name = "TextBox001"
        Me.TextBox001.Size = New System.Drawing.Size(104, 22)
        Me.TextBox001.TabIndex = 0
        Me.TextBox001.Text = "0.000"
        Me.TextBox001.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox01
        '
        Me.GroupBox01.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox49, Me.TextBox011, Me.TextBox010, Me.TextBox002, Me.TextBox009, Me.TextBox008, Me.TextBox007, Me.TextBox006, Me.TextBox005, Me.TextBox004, Me.TextBox003, Me.TextBox001, Me.TextBox06, Me.TextBox22, Me.TextBox03, Me.TextBox25, Me.TextBox09, Me.TextBox17, Me.TextBox28, Me.TextBox12, Me.TextBox10, Me.TextBox21, Me.TextBox14, Me.TextBox04, Me.TextBox20, Me.TextBox13, Me.TextBox24, Me.TextBox08, Me.TextBox16, Me.TextBox23, Me.TextBox01, Me.TextBox27, Me.TextBox07, Me.TextBox11, Me.TextBox15, Me.TextBox02, Me.TextBox26, Me.TextBox19, Me.TextBox05, Me.TextBox18, Me.TextBox29, Me.TextBox30, Me.TextBox31})
        Me.GroupBox01.Location = New System.Drawing.Point(0, 6)
        Me.GroupBox01.Name = "GroupBox01"
        Me.GroupBox01.Size = New System.Drawing.Size(504, 273)
        Me.GroupBox01.TabIndex = 0
        Me.GroupBox01.TabStop = False
        Me.GroupBox01.Text = "入力情報"
        '
        'TextBox49
        '
        Me.TextBox49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox49.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox49.Location = New System.Drawing.Point(8, 245)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.ReadOnly = True
        Me.TextBox49.Size = New System.Drawing.Size(488, 22)
        Me.TextBox49.TabIndex = 66
        Me.TextBox49.Text = "計算する最大半径は増分値を基に自動で決定します。"
        Me.TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox011
        '
        Me.TextBox011.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox011.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox011.Location = New System.Drawing.Point(344, 224)
        Me.TextBox011.Name = "TextBox011"
        Me.TextBox011.Size = New System.Drawing.Size(104, 22)
        Me.TextBox011.TabIndex = 10
        Me.TextBox011.Text = "0.000"
        Me.TextBox011.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox010
        '
        Me.TextBox010.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox010.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox010.Location = New System.Drawing.Point(344, 203)
        Me.TextBox010.Name = "TextBox010"
        Me.TextBox010.Size = New System.Drawing.Size(104, 22)
        Me.TextBox010.TabIndex = 9
        Me.TextBox010.Text = "0.000"
        Me.TextBox010.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox002
        '
        Me.TextBox002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox002.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox002.Location = New System.Drawing.Point(344, 35)
        Me.TextBox002.Name = "TextBox002"
        Me.TextBox002.Size = New System.Drawing.Size(104, 22)
        Me.TextBox002.TabIndex = 1
        Me.TextBox002.Text = "0.000"
        Me.TextBox002.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox009
        '
        Me.TextBox009.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox009.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox009.Location = New System.Drawing.Point(344, 182)
        Me.TextBox009.Name = "TextBox009"
        Me.TextBox009.Size = New System.Drawing.Size(104, 22)
        Me.TextBox009.TabIndex = 8
        Me.TextBox009.Text = "0.000"
        Me.TextBox009.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox008
        '
        Me.TextBox008.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox008.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox008.Location = New System.Drawing.Point(344, 161)
        Me.TextBox008.Name = "TextBox008"
        Me.TextBox008.Size = New System.Drawing.Size(104, 22)
        Me.TextBox008.TabIndex = 7
        Me.TextBox008.Text = "0.000"
        Me.TextBox008.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox007
        '
        Me.TextBox007.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox007.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox007.Location = New System.Drawing.Point(344, 140)
        Me.TextBox007.Name = "TextBox007"
        Me.TextBox007.Size = New System.Drawing.Size(104, 22)
        Me.TextBox007.TabIndex = 6
        Me.TextBox007.Text = "0.000"
        Me.TextBox007.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox006
        '
        Me.TextBox006.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox006.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox006.Location = New System.Drawing.Point(344, 119)
        Me.TextBox006.Name = "TextBox006"
        Me.TextBox006.Size = New System.Drawing.Size(104, 22)
        Me.TextBox006.TabIndex = 5
        Me.TextBox006.Text = "0.000"
        Me.TextBox006.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox005
        '
        Me.TextBox005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox005.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox005.Location = New System.Drawing.Point(344, 98)
        Me.TextBox005.Name = "TextBox005"
        Me.TextBox005.Size = New System.Drawing.Size(104, 22)
        Me.TextBox005.TabIndex = 4
        Me.TextBox005.Text = "0.000"
        Me.TextBox005.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox004
        '
        Me.TextBox004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox004.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox004.Location = New System.Drawing.Point(344, 77)
        Me.TextBox004.Name = "TextBox004"
        Me.TextBox004.Size = New System.Drawing.Size(104, 22)
        Me.TextBox004.TabIndex = 3
        Me.TextBox004.Text = "0.000"
        Me.TextBox004.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox003
        '
        Me.TextBox003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox003.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox003.Location = New System.Drawing.Point(344, 56)
        Me.TextBox003.Name = "TextBox003"
        Me.TextBox003.Size = New System.Drawing.Size(104, 22)
        Me.TextBox003.TabIndex = 2
        Me.TextBox003.Text = "0.000"
        Me.TextBox003.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox06
        '
        Me.TextBox06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox06.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox06.Location = New System.Drawing.Point(448, 35)
        Me.TextBox06.Name = "TextBox06"
        Me.TextBox06.ReadOnly = True
        Me.TextBox06.Size = New System.Drawing.Size(48, 22)
        Me.TextBox06.TabIndex = 38
        Me.TextBox06.Text = "度"
        '
        'TextBox22
        '
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox22.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(448, 161)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(48, 22)
        Me.TextBox22.TabIndex = 56
        Me.TextBox22.Text = "kN/㎡"
        '
        'TextBox03
        '
        Me.TextBox03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox03.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox03.Location = New System.Drawing.Point(448, 14)
        Me.TextBox03.Name = "TextBox03"
        Me.TextBox03.ReadOnly = True
        Me.TextBox03.Size = New System.Drawing.Size(48, 22)
        Me.TextBox03.TabIndex = 3
        Me.TextBox03.Text = "ｍ"
        '
        'TextBox25
        '
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(448, 182)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(48, 22)
        Me.TextBox25.TabIndex = 59
        Me.TextBox25.Text = "ｍ"
        '
        'TextBox09
        '
        Me.TextBox09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox09.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox09.Location = New System.Drawing.Point(448, 56)
        Me.TextBox09.Name = "TextBox09"
        Me.TextBox09.ReadOnly = True
        Me.TextBox09.Size = New System.Drawing.Size(48, 22)
        Me.TextBox09.TabIndex = 41
        Me.TextBox09.Text = "kN/㎥"
        '
        'TextBox17
        '
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(448, 119)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(48, 22)
        Me.TextBox17.TabIndex = 50
        Me.TextBox17.Text = "度"
        '
        'TextBox28
        '
        Me.TextBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox28.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(448, 203)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.ReadOnly = True
        Me.TextBox28.Size = New System.Drawing.Size(48, 22)
        Me.TextBox28.TabIndex = 62
        Me.TextBox28.Text = "ｍ"
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(448, 77)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(48, 22)
        Me.TextBox12.TabIndex = 44
        Me.TextBox12.Text = "kN/㎡"
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(8, 77)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(288, 22)
        Me.TextBox10.TabIndex = 45
        Me.TextBox10.Text = "粘    着    力"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox21
        '
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox21.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(296, 161)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.Size = New System.Drawing.Size(48, 22)
        Me.TextBox21.TabIndex = 55
        Me.TextBox21.Text = ":  q  ="
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(296, 98)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(48, 22)
        Me.TextBox14.TabIndex = 46
        Me.TextBox14.Text = ": ma ="
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox04
        '
        Me.TextBox04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox04.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox04.Location = New System.Drawing.Point(8, 35)
        Me.TextBox04.Name = "TextBox04"
        Me.TextBox04.ReadOnly = True
        Me.TextBox04.Size = New System.Drawing.Size(288, 22)
        Me.TextBox04.TabIndex = 39
        Me.TextBox04.Text = "内 部 摩 擦 角"
        Me.TextBox04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox20
        '
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox20.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(8, 161)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(288, 22)
        Me.TextBox20.TabIndex = 57
        Me.TextBox20.Text = "地表面上載荷重（等分布）"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(8, 98)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(288, 22)
        Me.TextBox13.TabIndex = 48
        Me.TextBox13.Text = "土圧作用点までの係数（１以下）"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox24
        '
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(296, 182)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.Size = New System.Drawing.Size(48, 22)
        Me.TextBox24.TabIndex = 58
        Me.TextBox24.Text = ":L[1]="
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox08
        '
        Me.TextBox08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox08.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox08.Location = New System.Drawing.Point(296, 56)
        Me.TextBox08.Name = "TextBox08"
        Me.TextBox08.ReadOnly = True
        Me.TextBox08.Size = New System.Drawing.Size(48, 22)
        Me.TextBox08.TabIndex = 40
        Me.TextBox08.Text = ":  γ ="
        Me.TextBox08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(296, 119)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(48, 22)
        Me.TextBox16.TabIndex = 49
        Me.TextBox16.Text = ":  δ ="
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox23
        '
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(8, 182)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.Size = New System.Drawing.Size(288, 22)
        Me.TextBox23.TabIndex = 60
        Me.TextBox23.Text = "壁より上載荷重始点までの距離"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox01
        '
        Me.TextBox01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox01.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox01.Location = New System.Drawing.Point(8, 14)
        Me.TextBox01.Name = "TextBox01"
        Me.TextBox01.ReadOnly = True
        Me.TextBox01.Size = New System.Drawing.Size(288, 22)
        Me.TextBox01.TabIndex = 0
        Me.TextBox01.Text = "地表面からすべり始点までの深さ"
        Me.TextBox01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox27
        '
        Me.TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox27.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(296, 203)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(48, 22)
        Me.TextBox27.TabIndex = 61
        Me.TextBox27.Text = ":L[2]="
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox07
        '
        Me.TextBox07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox07.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox07.Location = New System.Drawing.Point(8, 56)
        Me.TextBox07.Name = "TextBox07"
        Me.TextBox07.ReadOnly = True
        Me.TextBox07.Size = New System.Drawing.Size(288, 22)
        Me.TextBox07.TabIndex = 42
        Me.TextBox07.Text = "単  位  重  量"
        Me.TextBox07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(296, 77)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(48, 22)
        Me.TextBox11.TabIndex = 43
        Me.TextBox11.Text = ":  C  ="
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(8, 119)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(288, 22)
        Me.TextBox15.TabIndex = 51
        Me.TextBox15.Text = "壁 面 摩 擦 角"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox02
        '
        Me.TextBox02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox02.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox02.Location = New System.Drawing.Point(296, 14)
        Me.TextBox02.Name = "TextBox02"
        Me.TextBox02.ReadOnly = True
        Me.TextBox02.Size = New System.Drawing.Size(48, 22)
        Me.TextBox02.TabIndex = 1
        Me.TextBox02.Text = ":  D  ="
        Me.TextBox02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox26
        '
        Me.TextBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox26.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox26.Location = New System.Drawing.Point(8, 203)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(288, 22)
        Me.TextBox26.TabIndex = 36
        Me.TextBox26.Text = "壁より上載荷重終点までの距離"
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox19.Location = New System.Drawing.Point(296, 140)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(48, 22)
        Me.TextBox19.TabIndex = 52
        Me.TextBox19.Text = ":  K  ="
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox05
        '
        Me.TextBox05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox05.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox05.Location = New System.Drawing.Point(296, 35)
        Me.TextBox05.Name = "TextBox05"
        Me.TextBox05.ReadOnly = True
        Me.TextBox05.Size = New System.Drawing.Size(48, 22)
        Me.TextBox05.TabIndex = 37
        Me.TextBox05.Text = ":  φ ="
        Me.TextBox05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox18
        '
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox18.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(8, 140)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.Size = New System.Drawing.Size(288, 22)
        Me.TextBox18.TabIndex = 54
        Me.TextBox18.Text = "分割数（２０≧Ｋ≧　３）"
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox29
        '
        Me.TextBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox29.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(8, 224)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(288, 22)
        Me.TextBox29.TabIndex = 63
        Me.TextBox29.Text = "対数らせん初期半径の増分値"
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox30
        '
        Me.TextBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox30.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox30.Location = New System.Drawing.Point(296, 224)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(48, 22)
        Me.TextBox30.TabIndex = 64
        Me.TextBox30.Text = ":R[3]="
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox31
        '
        Me.TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox31.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox31.Location = New System.Drawing.Point(448, 224)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.Size = New System.Drawing.Size(48, 22)
        Me.TextBox31.TabIndex = 65
        Me.TextBox31.Text = "ｍ"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox48, Me.TextBox45, Me.TextBox47, Me.TextBox46, Me.TextBox017, Me.TextBox44, Me.TextBox43, Me.TextBox016, Me.TextBox42, Me.TextBox41, Me.TextBox38, Me.TextBox39, Me.TextBox35, Me.TextBox36, Me.TextBox32, Me.TextBox33, Me.TextBox40, Me.TextBox37, Me.TextBox34, Me.TextBox012, Me.TextBox013, Me.TextBox014, Me.TextBox015})
        Me.GroupBox1.Location = New System.Drawing.Point(0, 280)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(504, 146)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "出力情報 1"
        '
        'TextBox48
        '
        Me.TextBox48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox48.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox48.Location = New System.Drawing.Point(448, 119)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.ReadOnly = True
        Me.TextBox48.Size = New System.Drawing.Size(48, 22)
        Me.TextBox48.TabIndex = 88
        Me.TextBox48.Text = "ｍ"
        '
        'TextBox45
        '
        Me.TextBox45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox45.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox45.Location = New System.Drawing.Point(448, 98)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.ReadOnly = True
        Me.TextBox45.Size = New System.Drawing.Size(48, 22)
        Me.TextBox45.TabIndex = 87
        Me.TextBox45.Text = "ｍ"
        '
        'TextBox47
        '
        Me.TextBox47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox47.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox47.Location = New System.Drawing.Point(296, 119)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.ReadOnly = True
        Me.TextBox47.Size = New System.Drawing.Size(48, 22)
        Me.TextBox47.TabIndex = 86
        Me.TextBox47.Text = ": YR ="
        Me.TextBox47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox46
        '
        Me.TextBox46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox46.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox46.Location = New System.Drawing.Point(8, 119)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.ReadOnly = True
        Me.TextBox46.Size = New System.Drawing.Size(288, 22)
        Me.TextBox46.TabIndex = 85
        Me.TextBox46.Text = "壁よりらせん中心までの距離"
        Me.TextBox46.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox017
        '
        Me.TextBox017.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox017.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox017.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox017.Location = New System.Drawing.Point(344, 119)
        Me.TextBox017.Name = "TextBox017"
        Me.TextBox017.ReadOnly = True
        Me.TextBox017.Size = New System.Drawing.Size(104, 22)
        Me.TextBox017.TabIndex = 5
        Me.TextBox017.Text = "0.000"
        Me.TextBox017.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox44
        '
        Me.TextBox44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox44.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox44.Location = New System.Drawing.Point(296, 98)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.ReadOnly = True
        Me.TextBox44.Size = New System.Drawing.Size(48, 22)
        Me.TextBox44.TabIndex = 83
        Me.TextBox44.Text = ": LR ="
        Me.TextBox44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox43
        '
        Me.TextBox43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox43.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox43.Location = New System.Drawing.Point(8, 98)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.ReadOnly = True
        Me.TextBox43.Size = New System.Drawing.Size(288, 22)
        Me.TextBox43.TabIndex = 82
        Me.TextBox43.Text = "壁よりらせん中心までの距離"
        Me.TextBox43.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox016
        '
        Me.TextBox016.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox016.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox016.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox016.Location = New System.Drawing.Point(344, 98)
        Me.TextBox016.Name = "TextBox016"
        Me.TextBox016.ReadOnly = True
        Me.TextBox016.Size = New System.Drawing.Size(104, 22)
        Me.TextBox016.TabIndex = 4
        Me.TextBox016.Text = "0.000"
        Me.TextBox016.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox42
        '
        Me.TextBox42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox42.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(296, 77)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.ReadOnly = True
        Me.TextBox42.Size = New System.Drawing.Size(48, 22)
        Me.TextBox42.TabIndex = 80
        Me.TextBox42.Text = ": KH ="
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox41
        '
        Me.TextBox41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox41.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(8, 77)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.ReadOnly = True
        Me.TextBox41.Size = New System.Drawing.Size(288, 22)
        Me.TextBox41.TabIndex = 79
        Me.TextBox41.Text = "側  圧  係  数"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox38
        '
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox38.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox38.Location = New System.Drawing.Point(8, 56)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(288, 22)
        Me.TextBox38.TabIndex = 70
        Me.TextBox38.Text = "土      圧"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox39
        '
        Me.TextBox39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox39.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox39.Location = New System.Drawing.Point(296, 56)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.ReadOnly = True
        Me.TextBox39.Size = New System.Drawing.Size(48, 22)
        Me.TextBox39.TabIndex = 77
        Me.TextBox39.Text = ":  P  ="
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox35
        '
        Me.TextBox35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox35.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(8, 35)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.ReadOnly = True
        Me.TextBox35.Size = New System.Drawing.Size(288, 22)
        Me.TextBox35.TabIndex = 76
        Me.TextBox35.Text = "対数らせんの内角"
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox36
        '
        Me.TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox36.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox36.Location = New System.Drawing.Point(296, 35)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(48, 22)
        Me.TextBox36.TabIndex = 74
        Me.TextBox36.Text = ":  I   ="
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox32
        '
        Me.TextBox32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox32.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox32.Location = New System.Drawing.Point(8, 14)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.ReadOnly = True
        Me.TextBox32.Size = New System.Drawing.Size(288, 22)
        Me.TextBox32.TabIndex = 73
        Me.TextBox32.Text = "地表面と対数らせんの交点の壁面からの距離"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox33
        '
        Me.TextBox33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox33.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox33.Location = New System.Drawing.Point(296, 14)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.ReadOnly = True
        Me.TextBox33.Size = New System.Drawing.Size(48, 22)
        Me.TextBox33.TabIndex = 71
        Me.TextBox33.Text = ":  L  ="
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox40
        '
        Me.TextBox40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox40.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox40.Location = New System.Drawing.Point(448, 56)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.ReadOnly = True
        Me.TextBox40.Size = New System.Drawing.Size(48, 22)
        Me.TextBox40.TabIndex = 78
        Me.TextBox40.Text = "kN"
        '
        'TextBox37
        '
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox37.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox37.Location = New System.Drawing.Point(448, 35)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(48, 22)
        Me.TextBox37.TabIndex = 75
        Me.TextBox37.Text = "度"
        '
        'TextBox34
        '
        Me.TextBox34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox34.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox34.Location = New System.Drawing.Point(448, 14)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.ReadOnly = True
        Me.TextBox34.Size = New System.Drawing.Size(48, 22)
        Me.TextBox34.TabIndex = 72
        Me.TextBox34.Text = "ｍ"
        '
        'TextBox012
        '
        Me.TextBox012.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox012.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox012.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox012.Location = New System.Drawing.Point(344, 14)
        Me.TextBox012.Name = "TextBox012"
        Me.TextBox012.ReadOnly = True
        Me.TextBox012.Size = New System.Drawing.Size(104, 22)
        Me.TextBox012.TabIndex = 0
        Me.TextBox012.Text = "0.000"
        Me.TextBox012.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox013
        '
        Me.TextBox013.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox013.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox013.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox013.Location = New System.Drawing.Point(344, 35)
        Me.TextBox013.Name = "TextBox013"
        Me.TextBox013.ReadOnly = True
        Me.TextBox013.Size = New System.Drawing.Size(104, 22)
        Me.TextBox013.TabIndex = 1
        Me.TextBox013.Text = "0.000"
        Me.TextBox013.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox014
        '
        Me.TextBox014.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox014.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox014.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox014.Location = New System.Drawing.Point(344, 56)
        Me.TextBox014.Name = "TextBox014"
        Me.TextBox014.ReadOnly = True
        Me.TextBox014.Size = New System.Drawing.Size(104, 22)
        Me.TextBox014.TabIndex = 2
        Me.TextBox014.Text = "0.000"
        Me.TextBox014.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox015
        '
        Me.TextBox015.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox015.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox015.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox015.Location = New System.Drawing.Point(344, 77)
        Me.TextBox015.Name = "TextBox015"
        Me.TextBox015.ReadOnly = True
        Me.TextBox015.Size = New System.Drawing.Size(104, 22)
        Me.TextBox015.TabIndex = 3
        Me.TextBox015.Text = "0.000"
        Me.TextBox015.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem9, Me.MenuItem7, Me.MenuItem18, Me.MenuItem21, Me.MenuItem17, Me.MenuItem14})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem12, Me.MenuItem4, Me.MenuItem5, Me.MenuItem13, Me.MenuItem20, Me.MenuItem19, Me.MenuItem6})
        Me.MenuItem1.Text = "ファイル(&F)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.MenuItem3.Text = "開く(&O)"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuItem4.Text = "上書き保存(&S)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "名前を付けて保存(&A)"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 4
        Me.MenuItem13.Text = "-"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 5
        Me.MenuItem20.Text = "Excel　へ出力"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 6
        Me.MenuItem19.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 7
        Me.MenuItem6.Text = "終了(&X)"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 1
        Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem10, Me.MenuItem11})
        Me.MenuItem9.Text = "データ(&D)"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 0
        Me.MenuItem10.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.MenuItem10.Text = "セーブ(&D)"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        Me.MenuItem11.Text = "ロード(&L)"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem8})
        Me.MenuItem7.Text = "印刷(&P)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.MenuItem2.Text = "印刷設定(&R)"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.MenuItem8.Text = "印刷(&P)"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 3
        Me.MenuItem18.Text = "グラフィック表示"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 4
        Me.MenuItem21.Text = "入力補助の表示"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 5
        Me.MenuItem17.Text = "設定(&S)"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 6
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem15, Me.MenuItem16})
        Me.MenuItem14.Text = "ヘルプ(&H)"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 0
        Me.MenuItem15.Text = "目次(&C)"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 1
        Me.MenuItem16.Text = "バージョン情報(&A)"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 425)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel2, Me.StatusBarPanel3})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(872, 22)
        Me.StatusBar1.SizingGrip = False
        Me.StatusBar1.TabIndex = 38
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel2.Text = "StatusBarPanel2"
        Me.StatusBarPanel2.Width = 500
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel3.Text = "StatusBarPanel3"
        Me.StatusBarPanel3.Width = 300
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(512, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(248, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "計 算 開 始"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(8, 16)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 24)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "DATASAVE"
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(8, 40)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 24)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "DATALOAD"
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowSorting = False
        Me.DataGrid1.CaptionBackColor = System.Drawing.SystemColors.ControlLight
        Me.DataGrid1.CaptionForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.CaptionText = " 出力情報　2"
        Me.DataGrid1.ContextMenu = Me.ContextMenu1
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.DataSource = Me.DataTable
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(504, 208)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(368, 218)
        Me.DataGrid1.TabIndex = 11
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem22})
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 0
        Me.MenuItem22.Text = ""
        '
        'DataTable
        '
        Me.DataTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5})
        Me.DataTable.TableName = "Table"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "分割点"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "対数らせんの角度(度)"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "R(m)"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "X(m)"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Y(m)"
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.AllowSorting = False
        Me.DataGridTableStyle1.DataGrid = Me.DataGrid1
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn5})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "Table"
        Me.DataGridTableStyle1.ReadOnly = True
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "分割点"
        Me.DataGridTextBoxColumn1.MappingName = "分割点"
        Me.DataGridTextBoxColumn1.ReadOnly = True
        Me.DataGridTextBoxColumn1.Width = 45
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "対数らせんの角度(度)"
        Me.DataGridTextBoxColumn2.MappingName = "対数らせんの角度(度)"
        Me.DataGridTextBoxColumn2.ReadOnly = True
        Me.DataGridTextBoxColumn2.Width = 115
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = " R(m)"
        Me.DataGridTextBoxColumn3.MappingName = "R(m)"
        Me.DataGridTextBoxColumn3.ReadOnly = True
        Me.DataGridTextBoxColumn3.Width = 50
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = " X(m)"
        Me.DataGridTextBoxColumn4.MappingName = "X(m)"
        Me.DataGridTextBoxColumn4.ReadOnly = True
        Me.DataGridTextBoxColumn4.Width = 50
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = " Y(m)"
        Me.DataGridTextBoxColumn5.MappingName = "Y(m)"
        Me.DataGridTextBoxColumn5.ReadOnly = True
        Me.DataGridTextBoxColumn5.Width = 50
        '
        'DataSet
        '
        Me.DataSet.DataSetName = "Data"
        Me.DataSet.Locale = New System.Globalization.CultureInfo("ja-JP")
        Me.DataSet.Tables.AddRange(New System.Data.DataTable() {Me.DataTable})
        '
        'Button4
        '
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(512, 48)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(248, 24)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "C L E A R"
        '
        'Button5
        '
        Me.Button5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Location = New System.Drawing.Point(512, 112)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(248, 24)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "グラフィック表示"
        '
        'GroupBox2
        '
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(872, 5)
        Me.GroupBox2.TabIndex = 53
        Me.GroupBox2.TabStop = False
        '
        'Button6
        '
        Me.Button6.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Location = New System.Drawing.Point(512, 80)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(248, 24)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "入力補助の表示"
        '
        'Button7
        '
        Me.Button7.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Location = New System.Drawing.Point(512, 144)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(248, 24)
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "印刷 (印刷設定)"
        '
        'Button8
        '
        Me.Button8.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Location = New System.Drawing.Point(8, 16)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(88, 24)
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "開  く"
        '
        'Button9
        '
        Me.Button9.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Location = New System.Drawing.Point(8, 40)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(88, 24)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "上書き保存"
        '
        'Button10
        '
        Me.Button10.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Location = New System.Drawing.Point(8, 64)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(88, 24)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "新規保存"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button11, Me.Button8, Me.Button10, Me.Button9})
        Me.GroupBox3.Location = New System.Drawing.Point(768, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(104, 120)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ファイル"
        '
        'Button11
        '
        Me.Button11.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button11.Location = New System.Drawing.Point(8, 88)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(88, 24)
        Me.Button11.TabIndex = 3
        Me.Button11.Text = "終  了"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button2, Me.Button3})
        Me.GroupBox4.Location = New System.Drawing.Point(768, 128)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(104, 72)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "データ"
        '
        'Button12
        '
        Me.Button12.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button12.Location = New System.Drawing.Point(512, 176)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(248, 24)
        Me.Button12.TabIndex = 6
        Me.Button12.Text = "Excel　へ出力"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 1000
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(872, 447)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button12, Me.GroupBox4, Me.GroupBox3, Me.Button7, Me.Button6, Me.GroupBox2, Me.Button5, Me.Button4, Me.DataGrid1, Me.Button1, Me.StatusBar1, Me.GroupBox1, Me.GroupBox01})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "対数らせんの計算(ＳＩ単位)"
        Me.GroupBox01.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
