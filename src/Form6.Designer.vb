Partial Class Form6
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBoxBB As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBU As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonB As System.Windows.Forms.Button
    Friend WithEvents ComboBoxB2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxB1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxB As System.Windows.Forms.CheckBox

    Friend WithEvents GroupBoxA As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxAB As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAU As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonA As System.Windows.Forms.Button
    Friend WithEvents ComboBoxA2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxA1 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox0001 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxA As System.Windows.Forms.CheckBox

    Friend WithEvents GroupBoxA2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxAS As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownAY As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownAX As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelA2 As System.Windows.Forms.Label
    Friend WithEvents LabelA1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerA As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PrintDocument3 As System.Drawing.Printing.PrintDocument
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownLeftM As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownUpM As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRightM As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownBottomM As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    Friend WithEvents Button10 As System.Windows.Forms.Button

    Friend WithEvents FontDialog2 As System.Windows.Forms.FontDialog

End Class
