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
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加してください

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on the explicit Dispose path; when disposing is False,
        ' other managed objects may already have been finalized and must not be touched.
        If disposing Then
            ' This guard is needed because components can be Nothing, and calling Dispose on
            ' Nothing would throw a NullReferenceException.
            If Not (components Is Nothing) Then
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
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents MenuItemA As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemZ As System.Windows.Forms.MenuItem
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents HScrollBar2 As System.Windows.Forms.HScrollBar
    Friend WithEvents VScrollBar2 As System.Windows.Forms.VScrollBar
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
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
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
#End Region

    Private DrawFlag As Boolean
    Private MKF4 As Boolean
    Private DefX As Integer
    Private DefY As Integer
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
    Private TimerFuck As Integer
End Class
