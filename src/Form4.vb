Option Strict On
Option Explicit On 

Imports System.Drawing.Drawing2D
Imports Microsoft.Office.Interop
Imports excel = Microsoft.Office.Interop.Excel
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Any setup that touches the controls must go after InitializeComponent, because every
    ''' WithEvents field declared here starts as Nothing until it is assigned.
    ''' </summary>
    Public Sub New()
        ' VB requires the base Form constructor to run first, so the form exists before the
        ' designer code adds its menu and controls.
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加してください
        ' The view starts at 100 % (checked in the designer code); the picture box may be resized,
        ' and so redrawn, before Form4_Load runs.
        XSCALEX = 1
        ' The Y factor is set to 1 along with the X factor, so both axes start at the same scale.
        YSCALEY = 1

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on the explicit Dispose path; when disposing is False,
        ' other managed objects may already have been finalized and must not be touched.
        If disposing Then
            ' This guard is needed because components can be Nothing, and calling Dispose on
            ' Nothing would throw a NullReferenceException.
            If Not (components Is Nothing) Then
                ' MainMenu1 is built with Me.components as its container, so disposing components
                ' also disposes the menu.
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the form's own handle and
        ' child controls are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The top-level menu order comes from each item's Index, not from the order of these fields:
    ''' MenuItem1 (0), MenuItem6 (1), MenuItem7 (2), MenuItem10 (3).
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' MenuItem3, MenuItem4 and MenuItem5 are radio-check items, but the designer checks none of
    ''' them, so none shows a check until code sets one.
    ''' </summary>
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' PictureBox1 is added first to Controls and so has the top z-order; docking lays it out last,
    ''' and its Fill gets only the space the four scroll bars leave.
    ''' </summary>
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    ''' <summary>
    ''' MenuItemA and MenuItemZ carry the access keys A and Z inside the 表示 menu.
    ''' </summary>
    Friend WithEvents MenuItemA As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemZ As System.Windows.Forms.MenuItem
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' HScrollBar2 is docked to the top and VScrollBar2 to the left, and the designer starts both
    ''' hidden.
    ''' </summary>
    Friend WithEvents HScrollBar2 As System.Windows.Forms.HScrollBar
    Friend WithEvents VScrollBar2 As System.Windows.Forms.VScrollBar
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The nine scale items are listed from 200% at Index 0 down to 10% at Index 8. MenuItemS100 at
    ''' Index 4 is the only one checked at start, which matches the 1 set for both scale factors in
    ''' the constructor.
    ''' </summary>
    Friend WithEvents MenuItemS200 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemS100 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemS75 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemS50 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemS25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemS10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemS125 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemS150 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemS175 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' MenuItem11, MenuItem12, MenuItem13 and MenuItem14 have the text "-", so they show as
    ''' separators.
    ''' </summary>
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The designer sets no filter, file name or title on SaveFileDialog1.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.HScrollBar2 = New System.Windows.Forms.HScrollBar
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItemA = New System.Windows.Forms.MenuItem
        Me.MenuItemZ = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItemS200 = New System.Windows.Forms.MenuItem
        Me.MenuItemS175 = New System.Windows.Forms.MenuItem
        Me.MenuItemS150 = New System.Windows.Forms.MenuItem
        Me.MenuItemS125 = New System.Windows.Forms.MenuItem
        Me.MenuItemS100 = New System.Windows.Forms.MenuItem
        Me.MenuItemS75 = New System.Windows.Forms.MenuItem
        Me.MenuItemS50 = New System.Windows.Forms.MenuItem
        Me.MenuItemS25 = New System.Windows.Forms.MenuItem
        Me.MenuItemS10 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HScrollBar1.Name = "HScrollBar1"
        '
        'HScrollBar2
        '
        Me.HScrollBar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Visible = False
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar1.Name = "VScrollBar1"
        '
        'VScrollBar2
        '
        Me.VScrollBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.VScrollBar2.Name = "VScrollBar2"
        Me.VScrollBar2.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem6, Me.MenuItem7, Me.MenuItem10})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem11, Me.MenuItemA, Me.MenuItemZ, Me.MenuItem14, Me.MenuItem2})
        Me.MenuItem1.Text = "表示(&V)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.RadioCheck = True
        Me.MenuItem3.Text = "大きく表示"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.RadioCheck = True
        Me.MenuItem4.Text = "標準で表示"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.RadioCheck = True
        Me.MenuItem5.Text = "小さく表示"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 3
        Me.MenuItem11.Text = "-"
        '
        'MenuItemA
        '
        Me.MenuItemA.Index = 4
        Me.MenuItemA.Text = "拡大(&A)"
        '
        'MenuItemZ
        '
        Me.MenuItemZ.Index = 5
        Me.MenuItemZ.Text = "縮小(&Z)"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 6
        Me.MenuItem14.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 7
        Me.MenuItem2.Text = "フォント(&F)..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemS200, Me.MenuItemS175, Me.MenuItemS150, Me.MenuItemS125, Me.MenuItemS100, Me.MenuItemS75, Me.MenuItemS50, Me.MenuItemS25, Me.MenuItemS10})
        Me.MenuItem6.Text = "縮尺(&S)"
        '
        'MenuItemS200
        '
        Me.MenuItemS200.Index = 0
        Me.MenuItemS200.RadioCheck = True
        Me.MenuItemS200.Text = "200%"
        '
        'MenuItemS175
        '
        Me.MenuItemS175.Index = 1
        Me.MenuItemS175.RadioCheck = True
        Me.MenuItemS175.Text = "175%"
        '
        'MenuItemS150
        '
        Me.MenuItemS150.Index = 2
        Me.MenuItemS150.RadioCheck = True
        Me.MenuItemS150.Text = "150%"
        '
        'MenuItemS125
        '
        Me.MenuItemS125.Index = 3
        Me.MenuItemS125.RadioCheck = True
        Me.MenuItemS125.Text = "125%"
        '
        'MenuItemS100
        '
        Me.MenuItemS100.Index = 4
        Me.MenuItemS100.Checked = True
        Me.MenuItemS100.RadioCheck = True
        Me.MenuItemS100.Text = "100%"
        '
        'MenuItemS75
        '
        Me.MenuItemS75.Index = 5
        Me.MenuItemS75.RadioCheck = True
        Me.MenuItemS75.Text = "75%"
        '
        'MenuItemS50
        '
        Me.MenuItemS50.Index = 6
        Me.MenuItemS50.RadioCheck = True
        Me.MenuItemS50.Text = "50%"
        '
        'MenuItemS25
        '
        Me.MenuItemS25.Index = 7
        Me.MenuItemS25.RadioCheck = True
        Me.MenuItemS25.Text = "25%"
        '
        'MenuItemS10
        '
        Me.MenuItemS10.Index = 8
        Me.MenuItemS10.RadioCheck = True
        Me.MenuItemS10.Text = "10%"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem15, Me.MenuItem12, Me.MenuItem8, Me.MenuItem13, Me.MenuItem9})
        Me.MenuItem7.Text = "出力(&O)"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 0
        Me.MenuItem15.Text = "クリップボードへコピー(&C)"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "-"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "画像ファイルに保存(&S)..."
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 3
        Me.MenuItem13.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 4
        Me.MenuItem9.Text = "Excel へ出力(&E)"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.Text = "閉じる(&X)"
        '
        'Form4
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(598, 591)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureBox1, Me.VScrollBar1, Me.HScrollBar1, Me.VScrollBar2, Me.HScrollBar2})
        Me.Menu = Me.MainMenu1
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "グラフィック"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

    Private DrawFlag As Boolean
    Private MKF4 As Boolean
    Private DefX As Integer
    Private DefY As Integer
    ''' <summary>
    ''' Until code assigns FONTPG, it holds Nothing.
    ''' </summary>
    Private FONTPG As System.Drawing.Font
    Private VSB As Double
    Private HSB As Double
    Private VSBV As Double
    Private HSBV As Double
    Private VSBM As Double
    Private HSBM As Double
    Private VSB2 As Double
    Private HSB2 As Double
    Private VSBV2 As Double
    Private HSBV2 As Double
    Private VSBM2 As Double
    Private HSBM2 As Double
    ''' <summary>
    ''' These are the only fields given a value in the constructor. Every other field keeps its
    ''' default: 0, False or Nothing.
    ''' </summary>
    Private XSCALEX As Double
    Private YSCALEY As Double
    Private THEBEGINX As Integer
    Private THEBEGINY As Integer
    Private MOVEX As Integer
    Private MOVEY As Integer
    Private W As Integer
    Private H As Integer
    Private TimerT As Integer
    Private TimerTV As Integer
    Private TimerProduct As Integer
End Class
