' Declares a Windows Forms form holding a print preview control, two print documents, page setup,
' print and font dialogs, a timer, and groups of buttons, check boxes, combo boxes and numeric
' inputs. It also keeps integer, font, string and string-format fields that the class's other
' members share. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before the base form's own cleanup.
Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class attach to these controls with Handles
    ''' clauses, and Friend makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    ''' <summary>
    ''' Each PrintDocument raises its own PrintPage events, so the two documents can be drawn by
    ''' separate handlers.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Each FontDialog instance keeps its own selected font, so these three dialogs hold their
    ''' choices independently of FontDialog1.
    ''' </summary>
    Friend WithEvents FontDialogA As System.Windows.Forms.FontDialog
    Friend WithEvents FontDialogB As System.Windows.Forms.FontDialog
    Friend WithEvents FontDialogC As System.Windows.Forms.FontDialog
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ButtonFA As System.Windows.Forms.Button
    Friend WithEvents ButtonFC As System.Windows.Forms.Button
    Friend WithEvents ButtonFB As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBoxC2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxCS As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownCY As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownCX As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelC2 As System.Windows.Forms.Label
    Friend WithEvents LabelC1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxB2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxBS As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownBY As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownBX As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelB2 As System.Windows.Forms.Label
    Friend WithEvents LabelB1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxS1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxC As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxCB As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxC As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxCU As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonC As System.Windows.Forms.Button
    Friend WithEvents ComboBoxC As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxC As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxB As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' These fields have no initializers, so each numeric field starts at zero and the Boolean at
    ''' False until assigned.
    ''' </summary>
    Private XOZ As Double
    Private DefX, DefY As Integer
    Private AXXX, AYYY, BXXX, BYYY, BPNOM, BPNON, CXXX, CYYY As Integer
    Private NYYA, NYYB, NXXA, NXXB As Integer
    Private XXTOP, YYTOP, XXWIDTH, YYHEIGHT, XXBOTTOM, YYBOTTOM As Integer
    Private PAPERSIZEWIDTH, PAPERSIZEHEIGHT As Integer
    Private GraphUM, GraphBM, GraphLM, GraphRM As Integer

    Private FnamePSV As String
    Private PSLL As String
    Private PSSL As Boolean

    ''' <summary>
    ''' The Font fields start as Nothing and must be assigned before any drawing uses them.
    ''' </summary>
    Private FONTST As Font
    Private FONTPG As Font
    Private FONTAP As Font
    Private FONTSP As Font

    Private FONTA As Font
    Private FONTB As Font
    Private FONTC As Font

    ''' <summary>
    ''' Created once with the form, so one PageSettings instance lasts for the form's lifetime, with
    ''' defaults taken from the default printer.
    ''' </summary>
    Private PPrintSetting As New Printing.PageSettings

    ''' <summary>
    ''' Three separate StringFormat objects keep alignment or flags set on one from affecting text
    ''' drawn with another.
    ''' </summary>
    Private stringFormat01 As New StringFormat
    Private stringFormat02 As New StringFormat
    Private stringFormat03 As New StringFormat

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent runs, so nothing may use them
    ''' before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check covers the case where no container was created, and disposing is False
        ' when called from the finalizer, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever disposing is, so the form's own resources are still
        ' released.
        MyBase.Dispose(disposing)
    End Sub

End Class
