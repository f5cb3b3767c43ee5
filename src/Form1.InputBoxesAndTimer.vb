' Keeps Form1's eleven numeric input boxes TextBox001 to TextBox011, its calculation commands and
' its settings file up to date. Timer1_Tick is the driver: on every tick it saves, refreshes
' helper state, may open Form9 modally while TimeOver is set, then calls EnableButton and relabels
' MenuItem22 from the grid's current row. FM7LOAD copies the shared value TextNo_001 into the box
' chosen by a set of shared flags. The Leave, KeyPress and KeyDown handlers filter keys, reformat
' numbers and move focus down the column. On close, Form1_Closing runs Preset, asks before
' discarding changed input, and then Saving rewrites SAVEINI.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataGridTableStyle
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button2, 5, 7, 9, 10 and 12 and every menu item below except MenuItem22 are switched on and
    ''' off together by EnableButton. MenuItem22 only has its caption rewritten on each tick.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' While this is False, Timer1_Tick skips the whole Form9 branch. It starts False and nothing
    ''' in this file sets it.
    ''' </summary>
    Private TimeOver As Boolean

    ''' <summary>
    ''' Picks exactly one box by testing the flags in a fixed order (D_T, A_T, U_T, C_T, Q_T, T_T,
    ''' K_T, Q11_T, L11_T, L22_T, R33_T). The first True flag wins and only that flag is cleared, so
    ''' if two flags are set, the later box is filled on a following call. TextNo_001 is formatted
    ''' with "##0.##0", which rounds to at most three decimal places.
    ''' </summary>
    Private Sub FM7LOAD()
        If D_T = True Then
            TextBox001.Text = Format(TextNo_001, "##0.##0")
            D_T = False
            ' The text is converted back to a number for this test, so a zero value is shown black
            ' and any other value blue. The same colouring rule repeats for each box below.
            If TextBox001.Text = 0 Then
                TextBox001.ForeColor = System.Drawing.Color.Black
            Else
                TextBox001.ForeColor = System.Drawing.Color.Blue
            End If
        ElseIf A_T = True Then
            TextBox002.Text = Format(TextNo_001, "##0.##0")
            A_T = False
            If TextBox002.Text = 0 Then
                TextBox002.ForeColor = System.Drawing.Color.Black
            Else
                TextBox002.ForeColor = System.Drawing.Color.Blue
            End If
        ElseIf U_T = True Then
            TextBox003.Text = Format(TextNo_001, "##0.##0")
            U_T = False
            If TextBox003.Text = 0 Then
                TextBox003.ForeColor = System.Drawing.Color.Black
            Else
                TextBox003.ForeColor = System.Drawing.Color.Blue
            End If
        ElseIf C_T = True Then
            TextBox004.Text = Format(TextNo_001, "##0.##0")
            C_T = False
            If TextBox004.Text = 0 Then
                TextBox004.ForeColor = System.Drawing.Color.Black
            Else
                TextBox004.ForeColor = System.Drawing.Color.Blue
            End If
        ElseIf Q_T = True Then
            TextBox005.Text = Format(TextNo_001, "##0.##0")
            Q_T = False
            If TextBox005.Text = 0 Then
                TextBox005.ForeColor = System.Drawing.Color.Black
            Else
                TextBox005.ForeColor = System.Drawing.Color.Blue
            End If
        ElseIf T_T = True Then
            TextBox006.Text = Format(TextNo_001, "##0.##0")
            T_T = False
            If TextBox006.Text = 0 Then
                TextBox006.ForeColor = System.Drawing.Color.Black
            Else
                TextBox006.ForeColor = System.Drawing.Color.Blue
            End If
        ElseIf K_T = True Then
            TextBox007.Text = Format(TextNo_001, "##0.##0")
            K_T = False
            If TextBox007.Text = 0 Then
                TextBox007.ForeColor = System.Drawing.Color.Black
            Else
                TextBox007.ForeColor = System.Drawing.Color.Blue
            End If
        ElseIf Q11_T = True Then
            TextBox008.Text = Format(TextNo_001, "##0.##0")
            Q11_T = False
            If TextBox008.Text = 0 Then
                TextBox008.ForeColor = System.Drawing.Color.Black
            Else
                TextBox008.ForeColor = System.Drawing.Color.Blue
            End If
        ElseIf L11_T = True Then
            TextBox009.Text = Format(TextNo_001, "##0.##0")
            L11_T = False
            If TextBox009.Text = 0 Then
                TextBox009.ForeColor = System.Drawing.Color.Black
            Else
                TextBox009.ForeColor = System.Drawing.Color.Blue
            End If
        ElseIf L22_T = True Then
            TextBox010.Text = Format(TextNo_001, "##0.##0")
            L22_T = False
            If TextBox010.Text = 0 Then
                TextBox010.ForeColor = System.Drawing.Color.Black
            Else
                TextBox010.ForeColor = System.Drawing.Color.Blue
            End If
        ElseIf R33_T = True Then
            TextBox011.Text = Format(TextNo_001, "##0.##0")
            R33_T = False
            If TextBox011.Text = 0 Then
                TextBox011.ForeColor = System.Drawing.Color.Black
            Else
                TextBox011.ForeColor = System.Drawing.Color.Blue
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs at the end of every timer tick, so the seven menu items and six buttons follow the
    ''' current values of D, A, U, K and R33 within one interval. For example, K = 2 or K = 21
    ''' disables all of them even when every other value is valid, while K = 20 passes. The Q clause
    ''' holds for every ordinary number, because any Q that is not above 0 is below 1, so Q never
    ''' decides the result.
    ''' </summary>
    Private Sub EnableButton()
        ' The controls enable only when every input passes CulCheck's rules: D>0, A>=0, U>0,
        ' K in 3..20 and R33>0.
        If D > 0 And (A > 0 Or _
           A = 0) And U > 0 And (Q > 0 Or _
           Q < 1) And K <= 20 And K >= 3 And R33 > 0 Then
            Me.MenuItem2.Enabled = True
            Me.MenuItem4.Enabled = True
            Me.MenuItem5.Enabled = True
            Me.MenuItem8.Enabled = True
            Me.MenuItem10.Enabled = True
            Me.MenuItem18.Enabled = True
            Me.MenuItem20.Enabled = True

            Me.Button2.Enabled = True
            Me.Button5.Enabled = True
            Me.Button7.Enabled = True
            Me.Button9.Enabled = True
            Me.Button10.Enabled = True
            Me.Button12.Enabled = True
        Else
            Me.MenuItem2.Enabled = False
            Me.MenuItem4.Enabled = False
            Me.MenuItem5.Enabled = False
            Me.MenuItem8.Enabled = False
            Me.MenuItem10.Enabled = False
            Me.MenuItem18.Enabled = False
            Me.MenuItem20.Enabled = False

            Me.Button2.Enabled = False
            Me.Button5.Enabled = False
            Me.Button7.Enabled = False
            Me.Button9.Enabled = False
            Me.Button10.Enabled = False
            Me.Button12.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Becomes True once Timer1_Tick has opened Form9. Later ticks then wait on UserKeyOn, MFO9 and
    ''' MFO9F instead of opening another Form9.
    ''' </summary>
    Dim Form9True As Boolean

    ''' <summary>
    ''' The step order matters here. SaveN and the helper routines run first, then the Form9 logic,
    ''' which may disable or close this form. EnableButton and the MenuItem22 caption are refreshed
    ''' last, so they reflect this tick's state.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call SaveN() '//自動保存

        Call StatusBerChange()
        Call DataLoadingForm3()

        Call PrinterSetEnd()
        Call InputtingHelper()

        ' Form9True is set before ShowDialog because the modal loop keeps pumping messages, so
        ' Timer1 ticks still arrive while Form9 is open. Those ticks take the Form9True branch
        ' instead of opening a second dialog.
        If TimeOver = True Then
            If Form9True = True Then
                ' The form is re-enabled only when UserKeyOn and MFO9 are both True. Clearing MFO9
                ' makes this happen once per signal.
                If UserKeyOn = True Then
                    If MFO9 = True Then
                        Me.Enabled = True
                        MFO9 = False
                    End If
                End If
                ' This is checked whether or not UserKeyOn is set. Me.Close raises Closing, so
                ' Form1_Closing still runs its ErrorNo000 check, prompt and Saving.
                If MFO9F = True Then
                    MFO9F = False
                    Me.Close()
                End If
            Else
                If UserKeyOn = False Then
                    ' KEY001 is emptied before Form9 opens, and Saving writes KEY001 as the last
                    ' line of SAVEINI.
                    KEY001 = ""
                    Dim f9 As Form9
                    f9 = New Form9()
                    ' Form1 is disabled before the modal call, so it stays unusable until the MFO9
                    ' path above turns it back on.
                    Me.Enabled = False
                    Form9True = True
                    f9.ShowDialog()
                End If
            End If
        End If

        Call EnableButton()

        ' CurrentRowIndex is zero-based, hence the + 1: the first grid row is labelled as point 1.
        ' Rebuilding the caption on every tick keeps it in step with the grid selection.
        Me.MenuItem22.Text = _
            "分割点 " & CStr(DataGrid1.CurrentRowIndex + 1) & _
            " をグラフィックで表示"
    End Sub

    ''' <summary>
    ''' Rewrites SAVEINI only when it already exists and has the expected shape. Fields 0 to 10 (the
    ''' first six lines) are kept, and the last three lines are replaced with SavefileName001, the
    ''' window position and KEY001. If the file is missing or malformed, nothing is written.
    ''' </summary>
    Private Sub Saving()
        Dim TextLine As String = ""
        ' The position is stored before any file check, so DefaultSettingX and DefaultSettingY are
        ' updated even when the file is not rewritten.
        DefaultSettingX = Me.Left
        DefaultSettingY = Me.Top

        Dim LineCount, LastField As Integer

        If Dir(SAVEINI, FileAttribute.Normal) <> "" Then
            Dim sr = New StreamReader(SAVEINI, _
                                      System.Text.Encoding.Default)
            ' ReadLine drops line breaks, so the lines are joined with nothing between them. The
            ' trailing comma each line carries is what keeps the fields apart when the text is
            ' split below.
            While sr.Peek <> -1
                TextLine = TextLine + sr.ReadLine()
                LineCount = LineCount + 1
            End While

            Dim AllData() As String = TextLine.Split(","c)

            LastField = UBound(AllData)

            ' The reader is closed before Kill, so the file is no longer held open when it is
            ' deleted.
            sr.Close()

            ' The file this method writes always passes this test. It has 9 lines, and its commas
            ' are 1 + 5 × 2 + 1 + 2 + 2 = 16, so the split gives 17 parts and UBound 16. If
            ' SavefileName001 or KEY001 contains a comma, the count grows and later calls stop
            ' rewriting the file.
            If LineCount = 9 And LastField = 16 Then
                If Dir(SAVEINI, FileAttribute.Normal) <> "" Then
                    Kill(SAVEINI)
                End If

                ' FileMode.CreateNew fails if the file still exists, which is why the Kill above
                ' must run first.
                Dim FileRW As New FileStream(SAVEINI, _
                                             FileMode.CreateNew, _
                                             FileAccess.Write, _
                                             FileShare.None)
                Dim SW As New StreamWriter(FileRW, _
                                           System.Text.Encoding.Default)

                ' Each written line ends with a comma so the concatenating reader above can split
                ' the fields again. The same system default encoding is used for both reading and
                ' writing.
                SW.WriteLine(AllData(0) + ",")
                SW.WriteLine(AllData(1) + "," + AllData(2) + ",")
                SW.WriteLine(AllData(3) + "," + AllData(4) + ",")
                SW.WriteLine(AllData(5) + "," + AllData(6) + ",")
                SW.WriteLine(AllData(7) + "," + AllData(8) + ",")
                SW.WriteLine(AllData(9) + "," + AllData(10) + ",")
                SW.WriteLine(SavefileName001 + ",")
                SW.WriteLine(CStr(DefaultSettingX) & "," & _
                             CStr(DefaultSettingY) + ",")
                ' The extra comma adds the final empty field that keeps the last index at 16.
                SW.WriteLine(KEY001 + ",,")
                SW.Flush()
                SW.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' When ErrorNo000 is set, the form is hidden and the close goes ahead without Preset, the
    ''' confirmation prompt or Saving, since e.Cancel stays False. Otherwise the settings are saved
    ''' only if the user confirms, or if nothing changed.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, _
                               ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If ErrorNo000 = True Then
            Timer1.Interval = 1
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub
        Else
            Call Preset()

            ' InputChanged is read only after Preset has run.
            Dim Response As Integer
            If InputChanged = True Then
                Dim msg(1) As String
                msg(1) = "入力情報が変更されています。" + vbCrLf + vbCrLf
                msg(1) = msg(1) + "Ok で処理を実行します。" + vbCrLf
                msg(1) = msg(1) + "Cancel で処理を中止します。" + vbCrLf
                Response = MsgBox(msg(1), _
                                  MsgBoxStyle.Exclamation Or _
                                  MsgBoxStyle.Critical Or _
                                  MsgBoxStyle.OkCancel, "注意")
                ' The flag is cleared before the answer is checked, so it is reset whether the
                ' close continues or is cancelled.
                InputChanged = False
                ' Any answer but Ok cancels the close and skips Saving.
                If Response <> MsgBoxResult.Ok Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            Call Saving()
        End If
    End Sub

#Region "1. 焦点離脱時 TextBox001-011. Format(##0.##0) ---------------"
    ''' <summary>
    ''' Val reads only the leading numeric part of the text and gives 0 when there is none. For
    ''' example, "12abc" becomes 12, "1.2.3" becomes 1.2, and "" or "-" become 0. The result is then
    ''' reformatted the same way FM7LOAD formats values. Every box below follows the same rule.
    ''' </summary>
    Private Sub TextBox001_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox001.Leave
        TextBox001.Text = Format(Val(TextBox001.Text), "##0.##0")
    End Sub
    Private Sub TextBox002_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox002.Leave
        TextBox002.Text = Format(Val(TextBox002.Text), "##0.##0")
    End Sub
    Private Sub TextBox003_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox003.Leave
        TextBox003.Text = Format(Val(TextBox003.Text), "##0.##0")
    End Sub
    Private Sub TextBox004_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox004.Leave
        TextBox004.Text = Format(Val(TextBox004.Text), "##0.##0")
    End Sub
    Private Sub TextBox005_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox005.Leave
        TextBox005.Text = Format(Val(TextBox005.Text), "##0.##0")
    End Sub
    Private Sub TextBox006_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox006.Leave
        TextBox006.Text = Format(Val(TextBox006.Text), "##0.##0")
    End Sub
    Private Sub TextBox007_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox007.Leave
        TextBox007.Text = Format(Val(TextBox007.Text), "##0.##0")
    End Sub
    Private Sub TextBox008_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox008.Leave
        TextBox008.Text = Format(Val(TextBox008.Text), "##0.##0")
    End Sub
    Private Sub TextBox009_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox009.Leave
        TextBox009.Text = Format(Val(TextBox009.Text), "##0.##0")
    End Sub
    Private Sub TextBox010_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox010.Leave
        TextBox010.Text = Format(Val(TextBox010.Text), "##0.##0")
    End Sub
    Private Sub TextBox011_Leave(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles TextBox011.Leave
        TextBox011.Text = Format(Val(TextBox011.Text), "##0.##0")
    End Sub
#End Region
#Region "2. キー入力(数字と小数点とマイナス符号(-)のみ)------------------"
    ''' <summary>
    ''' Only digits, the decimal point, Backspace and the minus sign reach the box; setting Handled
    ''' discards any other character. Position and repeats are not checked, so text like "5-" or
    ''' "1.2.3" can be typed, and the Leave handlers reduce it through Val.
    ''' </summary>
    Private Sub KeyPressOnText(ByVal Key As KeyPressEventArgs)
        Select Case Key.KeyChar
            Case "0"c To "9"c
            Case "."c
            Case ControlChars.Back
            Case "-"c
            Case Else
                Key.Handled = True
        End Select
    End Sub
    ''' <summary>
    ''' All eleven KeyPress handlers delegate to KeyPressOnText, so changing the allowed characters
    ''' there changes them for every box.
    ''' </summary>
    Private Sub TextBox001_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox001.KeyPress
        Call KeyPressOnText(e)
    End Sub
    Private Sub TextBox002_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox002.KeyPress
        Call KeyPressOnText(e)
    End Sub
    Private Sub TextBox003_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox003.KeyPress
        Call KeyPressOnText(e)
    End Sub
    Private Sub TextBox004_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox004.KeyPress
        Call KeyPressOnText(e)
    End Sub
    Private Sub TextBox005_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox005.KeyPress
        Call KeyPressOnText(e)
    End Sub
    Private Sub TextBox006_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox006.KeyPress
        Call KeyPressOnText(e)
    End Sub
    Private Sub TextBox007_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox007.KeyPress
        Call KeyPressOnText(e)
    End Sub
    Private Sub TextBox008_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox008.KeyPress
        Call KeyPressOnText(e)
    End Sub
    Private Sub TextBox009_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox009.KeyPress
        Call KeyPressOnText(e)
    End Sub
    Private Sub TextBox010_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox010.KeyPress
        Call KeyPressOnText(e)
    End Sub
    Private Sub TextBox011_KeyPress(ByVal sender As Object, _
                                    ByVal e As KeyPressEventArgs) Handles TextBox011.KeyPress
        Call KeyPressOnText(e)
    End Sub
#End Region
#Region "3. Enter,↑↓キー --------------------------------------"
    ''' <summary>
    ''' Down and Enter move focus to the next box and Up to the previous one. Each move raises Leave
    ''' on the box being left, so its value is reformatted as the user walks the column. TextBox001
    ''' has no Up target, and TextBox011 sends Down and Enter to Button1.
    ''' </summary>
    Private Sub TextBox001_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox001.KeyDown
        If e.KeyCode = Keys.Down Then TextBox002.Focus()
        If e.KeyCode = Keys.Enter Then TextBox002.Focus()
    End Sub
    Private Sub TextBox002_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox002.KeyDown
        If e.KeyCode = Keys.Down Then TextBox003.Focus()
        If e.KeyCode = Keys.Up Then TextBox001.Focus()
        If e.KeyCode = Keys.Enter Then TextBox003.Focus()
    End Sub
    Private Sub TextBox003_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox003.KeyDown
        If e.KeyCode = Keys.Down Then TextBox004.Focus()
        If e.KeyCode = Keys.Up Then TextBox002.Focus()
        If e.KeyCode = Keys.Enter Then TextBox004.Focus()
    End Sub
    Private Sub TextBox004_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox004.KeyDown
        If e.KeyCode = Keys.Down Then TextBox005.Focus()
        If e.KeyCode = Keys.Up Then TextBox003.Focus()
        If e.KeyCode = Keys.Enter Then TextBox005.Focus()
    End Sub
    Private Sub TextBox005_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox005.KeyDown
        If e.KeyCode = Keys.Down Then TextBox006.Focus()
        If e.KeyCode = Keys.Up Then TextBox004.Focus()
        If e.KeyCode = Keys.Enter Then TextBox006.Focus()
    End Sub
    Private Sub TextBox006_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox006.KeyDown
        If e.KeyCode = Keys.Down Then TextBox007.Focus()
        If e.KeyCode = Keys.Up Then TextBox005.Focus()
        If e.KeyCode = Keys.Enter Then TextBox007.Focus()
    End Sub
    Private Sub TextBox007_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox007.KeyDown
        If e.KeyCode = Keys.Down Then TextBox008.Focus()
        If e.KeyCode = Keys.Up Then TextBox006.Focus()
        If e.KeyCode = Keys.Enter Then TextBox008.Focus()
    End Sub
    Private Sub TextBox008_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox008.KeyDown
        If e.KeyCode = Keys.Down Then TextBox009.Focus()
        If e.KeyCode = Keys.Up Then TextBox007.Focus()
        If e.KeyCode = Keys.Enter Then TextBox009.Focus()
    End Sub
    Private Sub TextBox009_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox009.KeyDown
        If e.KeyCode = Keys.Down Then TextBox010.Focus()
        If e.KeyCode = Keys.Up Then TextBox008.Focus()
        If e.KeyCode = Keys.Enter Then TextBox010.Focus()
    End Sub
    Private Sub TextBox010_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox010.KeyDown
        If e.KeyCode = Keys.Down Then TextBox011.Focus()
        If e.KeyCode = Keys.Up Then TextBox009.Focus()
        If e.KeyCode = Keys.Enter Then TextBox011.Focus()
    End Sub
    Private Sub TextBox011_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox011.KeyDown
        If e.KeyCode = Keys.Up Then TextBox010.Focus()
        If e.KeyCode = Keys.Down Then Button1.Focus()
        If e.KeyCode = Keys.Enter Then Button1.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' The help file is looked up in the application's startup folder. Process.Start opens it with
    ''' the program associated with its extension. If Dir finds no file, a warning is shown instead.
    ''' </summary>
    Private Sub MenuItem15_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
    Handles MenuItem15.Click
        Dim HelpFile As String
        HelpFile = Application.StartupPath + "\対数らせんの計算（SI単位）.CHM"
        If Dir(HelpFile, FileAttribute.Normal) <> "" Then
            System.Diagnostics.Process.Start(HelpFile)
        Else
            MsgBox("HelpFile: 対数らせんの計算（SI単位）.CHM がありません。" + vbCrLf, _
                   MsgBoxStyle.Exclamation, "注意")
        End If
    End Sub
    ''' <summary>
    ''' Mform6PRINT is set before Form6 opens so the flag is already True while the dialog runs. A
    ''' form shown with ShowDialog is not disposed when it closes, hence the explicit Dispose.
    ''' MenuItem8 is one of the items EnableButton controls, so this runs only while the inputs pass
    ''' its test.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
    Handles MenuItem8.Click
        Dim f6 As New Form6()
        Mform6PRINT = True
        f6.ShowDialog()
        f6.Dispose()
    End Sub
End Class
