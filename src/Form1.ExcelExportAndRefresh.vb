' Exports calculated results to an Excel worksheet through COM interop, and keeps this form in
' step with shared state that other forms set. The export and graphic commands share one gate: the
' inputs must pass the range checks, and Preset may raise InputChanged, which offers a
' recalculation through CulCheck and Cul before going on. For Excel, a running instance is reused
' or a new one is started, and a sheet is added to the active workbook or to a new one. The flags
' MFO3A, MFO6A and MFO7A each trigger a one-time refresh, restore or helper load when they are
' set.
Imports Microsoft.Office.Interop.Excel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' StatusBar1's width sets the widths of both panels below in StatusBerChange.
    ''' </summary>
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel

    ''' <summary>
    ''' Colours column D, rows 3 to 13, black when the matching box reads zero and red otherwise.
    ''' TextBox00n maps to row n+2, so TextBox005 sets D7. CDbl raises an error on text that is not
    ''' a number, and with no handler here the error goes to the caller.
    ''' </summary>
    Private Sub ExcelTextColor(ByVal ETC As Worksheet)
        With ETC
            If CDbl(TextBox001.Text) = 0 Then
                .Cells(3, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(3, 4).Font.Color = RGB(255, 0, 0)
            End If
            If CDbl(TextBox002.Text) = 0 Then
                .Cells(4, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(4, 4).Font.Color = RGB(255, 0, 0)
            End If
            If CDbl(TextBox003.Text) = 0 Then
                .Cells(5, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(5, 4).Font.Color = RGB(255, 0, 0)
            End If
            If CDbl(TextBox004.Text) = 0 Then
                .Cells(6, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(6, 4).Font.Color = RGB(255, 0, 0)
            End If
            If CDbl(TextBox005.Text) = 0 Then
                .Cells(7, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(7, 4).Font.Color = RGB(255, 0, 0)
            End If
            If CDbl(TextBox006.Text) = 0 Then
                .Cells(8, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(8, 4).Font.Color = RGB(255, 0, 0)
            End If
            If CDbl(TextBox007.Text) = 0 Then
                .Cells(9, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(9, 4).Font.Color = RGB(255, 0, 0)
            End If
            If CDbl(TextBox008.Text) = 0 Then
                .Cells(10, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(10, 4).Font.Color = RGB(255, 0, 0)
            End If
            If CDbl(TextBox009.Text) = 0 Then
                .Cells(11, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(11, 4).Font.Color = RGB(255, 0, 0)
            End If
            If CDbl(TextBox010.Text) = 0 Then
                .Cells(12, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(12, 4).Font.Color = RGB(255, 0, 0)
            End If
            If CDbl(TextBox011.Text) = 0 Then
                .Cells(13, 4).Font.Color = RGB(0, 0, 0)
            Else
                .Cells(13, 4).Font.Color = RGB(255, 0, 0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ShowDialog blocks, so the MenuItem9 click on Form4 runs only after the user closes the
    ''' dialog. ExcelDefault is set first, so it is already true while the dialog is open.
    ''' </summary>
    Private Sub ExcelGraphic(ByVal EG As Worksheet)
        ExcelDefault = True
        Dim f4 As New Form4
        f4.ShowDialog()
        f4.MenuItem9.PerformClick()
    End Sub
    ''' <summary>
    ''' Handles both MenuItem20 and Button12. The order is: gate on the inputs, optional
    ''' recalculation, find or start Excel, show a wait notice, then ExcelOut.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click, Button12.Click
        Dim dtm() As String
        Dim xlApp_ As Application
        Dim xlBook_ As Workbook
        Dim xlSheet_ As Worksheet
        ' This holds only when every input passes CulCheck's rules. And/Or do not short-circuit, so
        ' every term is evaluated. An empty branch means the results can be exported.
        If D > 0 And (A > 0 Or A = 0) And U > 0 And (Q > 0 Or
            Q < 1) And K <= 20 And K >= 3 And R33 > 0 Then
        Else
            MsgBox("計算してください。" + vbCrLf, MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If
        ' If Preset raises InputChanged, recalculation must happen before export so the sheet
        ' matches the inputs on screen.
        Preset()
        If InputChanged = True Then
            Dim J As Integer
            Dim dtm1(1) As String
            dtm1(1) = "入力情報が変更されていますが、計算処理されていません。" + vbCrLf + vbCrLf
            dtm1(1) = dtm1(1) + "Ok で計算処理をしたあと、処理を実行します。" + vbCrLf
            dtm1(1) = dtm1(1) + "Cancel で処理を中止します。" + vbCrLf
            ' MsgBox returns a MsgBoxResult, and only Cancel stops here. OK, the only other
            ' button, recalculates.
            J = MsgBox(dtm1(1), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, "注意")
            ' InputChanged is cleared before the answer is read, so Cancel also drops the pending
            ' warning.
            InputChanged = False
            If J = MsgBoxResult.Cancel Then
                Exit Sub
            Else
                ' CulCheck reports a failure through CheckError, which is reset here so the next
                ' command starts clear. Cul runs only when the check passes.
                CulCheck()
                If CheckError = True Then
                    CheckError = False
                    Exit Sub
                End If
                Cul()
            End If
        End If
        ' Errors are passed over only while Excel, its workbook and a sheet are looked for.
        On Error Resume Next
        ' GetObject with no path attaches to an Excel instance that is already running. A non-zero
        ' Err means none was found, so CreateObject starts a new instance.
        xlApp_ = GetObject(, "excel.application")
        If Err.Number <> 0 Then
            xlApp_ = CreateObject("excel.application")
        End If
        ' With no workbook open, ActiveWorkbook is Nothing, so Sheets.Add fails. The check below
        ' then adds a new workbook and uses its active sheet.
        xlBook_ = xlApp_.ActiveWorkbook
        xlSheet_ = xlBook_.Sheets.Add
        If Err.Number <> 0 Then
            ' The handler is set before Workbooks.Add, so a failure to add a workbook goes to
            ' ExcelError instead of being passed over.
            On Error GoTo ExcelError
            xlBook_ = xlApp_.Workbooks.Add
            xlSheet_ = xlBook_.ActiveSheet
        End If
        ' From here an error, for example no Excel to start or a box that does not hold a number,
        ' ends the export with a message.
        On Error GoTo ExcelError
        ReDim dtm(2)
        dtm(2) = "OKを押してから何もせず、" + vbCrLf
        dtm(2) = dtm(2) + "しばらくお待ちください。" + vbCrLf
        ' The notice is modal, so ExcelOut starts only after the user presses OK.
        MsgBox(dtm(2), MsgBoxStyle.Exclamation, "注意")
        ExcelOut(xlSheet_)
        ' Resetting the handler and leaving here keeps the success path from falling into the
        ' ExcelError label.
        On Error GoTo 0
        Exit Sub
ExcelError:
        ' Err.Description is added so the message shows the cause Excel or the runtime gave.
        MsgBox("Excel へ出力できませんでした。" + vbCrLf + Err.Description, MsgBoxStyle.Exclamation, "注意")
    End Sub

    Private Sub DataGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Click
        ' CurrentRowIndex counts from zero, so the first row shows as point 1.
        ToolTip1.SetToolTip(DataGrid1, "出力結果ですので、変更できません。" + vbCrLf + "ダブルクリックで分割点 " + CStr(DataGrid1.CurrentRowIndex + 1) + " をグラフィックで表示します。")
    End Sub

    ''' <summary>
    ''' Uses the same gate and recalculation prompt as MenuItem20_Click, then opens Form4 for the
    ''' current grid row.
    ''' </summary>
    Private Sub MenuItem22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        If D > 0 And (A > 0 Or A = 0) And U > 0 And (Q > 0 Or
            Q < 1) And K <= 20 And K >= 3 And R33 > 0 Then
        Else
            MsgBox("計算してください。" + vbCrLf, MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If
        Preset()
        If InputChanged = True Then
            Dim J As Integer
            Dim dtm1(1) As String
            dtm1(1) = "入力情報が変更されていますが、計算処理されていません。" + vbCrLf + vbCrLf
            dtm1(1) = dtm1(1) + "Ok で計算処理をしたあと、処理を実行します。" + vbCrLf
            dtm1(1) = dtm1(1) + "Cancel で処理を中止します。" + vbCrLf
            J = MsgBox(dtm1(1), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, "注意")
            InputChanged = False
            If J = MsgBoxResult.Cancel Then
                Exit Sub
            Else
                CulCheck()
                If CheckError = True Then
                    CheckError = False
                    Exit Sub
                End If
                Cul()
            End If
        End If
        ' RowNo and MKFO4 are shared state, set before the modal dialog opens so they hold while
        ' Form4 is shown.
        RowNo = DataGrid1.CurrentRowIndex
        Dim f4 As New Form4
        MKFO4 = True
        f4.ShowDialog()
    End Sub

    ''' <summary>
    ''' MForm8TabControl1SelectedIndex1 is set before Form8 is shown, which is the only difference
    ''' from MenuItem16_Click.
    ''' </summary>
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Dim f8 As New Form8
        MForm8TabControl1SelectedIndex1 = True
        f8.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        f8.Dispose()
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Dim f8 As New Form8
        f8.ShowDialog()
        f8.Dispose()
    End Sub

    ''' <summary>
    ''' If SavefileName001 matches any of save_(0) to save_(29), Save01 becomes "DataSave";
    ''' otherwise it takes the file name. Or does not short-circuit, so all 30 entries are read, and
    ''' save_ needs at least 30 elements.
    ''' </summary>
    Private Sub SaveN()
        If SavefileName001 = save_(0) Or SavefileName001 = save_(1) Or SavefileName001 = save_(2) Or SavefileName001 = save_(3) Or SavefileName001 = save_(4) Or SavefileName001 = save_(5) Or SavefileName001 = save_(6) Or SavefileName001 = save_(7) Or SavefileName001 = save_(8) Or SavefileName001 = save_(9) Or SavefileName001 = save_(10) Or SavefileName001 = save_(11) Or SavefileName001 = save_(12) Or SavefileName001 = save_(13) Or SavefileName001 = save_(14) Or SavefileName001 = save_(15) Or SavefileName001 = save_(16) Or SavefileName001 = save_(17) Or SavefileName001 = save_(18) Or SavefileName001 = save_(19) Or SavefileName001 = save_(20) Or SavefileName001 = save_(21) Or SavefileName001 = save_(22) Or SavefileName001 = save_(23) Or SavefileName001 = save_(24) Or SavefileName001 = save_(25) Or SavefileName001 = save_(26) Or SavefileName001 = save_(27) Or SavefileName001 = save_(28) Or SavefileName001 = save_(29) Then
            Save01 = "DataSave"
        Else
            Save01 = SavefileName001
        End If
    End Sub
    ''' <summary>
    ''' Each panel gets half the bar's width, and when the bar is 2 or narrower both use
    ''' StatusBarPanel2's MinWidth. Width / 2 is a Double rounded to Integer with
    ''' round-half-to-even, so a width of 601 gives 300.5, which becomes 300.
    ''' </summary>
    Private Sub StatusBerChange()
        With StatusBarPanel2
            If StatusBar1.Width > 2 Then
                .Width = StatusBar1.Width / 2
            Else
                .Width = StatusBarPanel2.MinWidth
            End If
            .Text = Save01
        End With
        With StatusBarPanel3
            If StatusBar1.Width > 2 Then
                .Width = StatusBar1.Width / 2
            Else
                .Width = StatusBarPanel2.MinWidth
            End If
            ' Now is turned into text in the current culture's date and time format.
            .Text = Now
        End With
    End Sub
    ''' <summary>
    ''' Runs only while MFO3A is set. It re-enables and activates this form, reloads the values,
    ''' recolours the text, refreshes the grid, then clears the flag so repeated calls do nothing.
    ''' </summary>
    Private Sub DataLoadingForm3()
        If MFO3A = True Then
            Me.Enabled = True
            Me.Activate()
            MFormLoad()
            TextColor()
            DataGridLoad()
            Button1.Focus()
            MFO3A = False
        End If
    End Sub
    Private Sub MFormLoad()
        ' "##0.##0" shows at most three decimals, so the box text can differ from the stored
        ' value. The unrounded SlotValues values are copied to the variables below.
        TextBox001.Text = Format(SlotValues(0), "##0.##0")
        TextBox002.Text = Format(SlotValues(1), "##0.##0")
        TextBox003.Text = Format(SlotValues(2), "##0.##0")
        TextBox004.Text = Format(SlotValues(3), "##0.##0")
        TextBox005.Text = Format(SlotValues(4), "##0.##0")
        TextBox006.Text = Format(SlotValues(5), "##0.##0")
        TextBox007.Text = Format(SlotValues(6), "##0.##0")
        TextBox008.Text = Format(SlotValues(7), "##0.##0")
        TextBox009.Text = Format(SlotValues(8), "##0.##0")
        TextBox010.Text = Format(SlotValues(9), "##0.##0")
        TextBox011.Text = Format(SlotValues(10), "##0.##0")
        TextBox012.Text = Format(SlotValues(11), "##0.##0")
        TextBox013.Text = Format(SlotValues(12), "##0.##0")
        TextBox014.Text = Format(SlotValues(13), "##0.##0")
        TextBox015.Text = Format(SlotValues(14), "##0.##0")
        TextBox016.Text = Format(SlotValues(15), "##0.##0")
        TextBox017.Text = Format(SlotValues(16), "##0.##0")
        ' These values feed the gate in MenuItem20_Click and MenuItem22_Click, so that gate checks
        ' the unrounded numbers.
        D = SlotValues(0)
        A = SlotValues(1)
        U = SlotValues(2)
        C = SlotValues(3)
        Q = SlotValues(4)
        T = SlotValues(5)
        K = SlotValues(6)
        Q11 = SlotValues(7)
        L11 = SlotValues(8)
        L22 = SlotValues(9)
        R33 = SlotValues(10)
        L = SlotValues(11)
        I = SlotValues(12)
        P = SlotValues(13)
        S = SlotValues(14)
        LR = SlotValues(15)
        YR = SlotValues(16)

        ' SlotValues layout: indices 0 to 16 are the scalars, then four 51-value blocks start at 17,
        ' 68, 119 and 170. The last index read is 220, so SlotValues needs at least 221 elements, and
        ' T_, G_, E_ and Y_ need at least 51 each.
        For I1 As Integer = 0 To 50
            T_(I1) = SlotValues(I1 + 17)
            G_(I1) = SlotValues(I1 + 68)
            E_(I1) = SlotValues(I1 + 119)
            Y_(I1) = SlotValues(I1 + 170)
        Next
    End Sub
    ''' <summary>
    ''' Runs only while MFO6A is set. It restores and activates the window, then clears the flag.
    ''' </summary>
    Private Sub PrinterSetEnd()
        If MFO6A = True Then
            Me.WindowState = FormWindowState.Normal
            Me.Activate()
            MFO6A = False
        End If
    End Sub

    ''' <summary>
    ''' Calls FM7LOAD only while MFO7A is set. Unlike the other flag handlers, this one does not
    ''' clear its flag here.
    ''' </summary>
    Private Sub InputtingHelper()
        If MFO7A = True Then
            FM7LOAD()
        End If
    End Sub

End Class
