' Handles the form's buttons and menu items that open other dialogs or reset the input screen, and
' they share the InputChanged, CheckError and SavefileName001 state and the numeric fields D, A,
' U, Q, K and R33. Each handler follows the same order: an optional check that computed values are
' in range, then Preset, then an OK/Cancel prompt if InputChanged is set, and only then the
' action. The report and drawing handlers run CulCheck and then Cul when the user confirms, so
' Form4 and Form6 open on freshly computed values. DATASAVELOAD turns the current save-file name
' into radio-button and tab flags just before Form3 opens, and Clear sets the numeric state and
' text boxes back to their starting values.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "データセーブ＆ロード"
    ''' <summary>
    ''' Compares SavefileName001 with save_(0) to save_(29). A match at index i sets
    ''' MForm2RadioButtonChecked_(i + 1); for example, a match on save_(12) sets flag 13. Flags are
    ''' only ever set to True here and never cleared, so flags left from an earlier call stay set. A
    ''' name that matches nothing sets no flag, and a name that equals several entries sets several.
    ''' </summary>
    Private Sub DATASAVELOAD()
        If SavefileName001 = save_(0) Then MForm2RadioButtonChecked_(1) = True
        If SavefileName001 = save_(1) Then MForm2RadioButtonChecked_(2) = True
        If SavefileName001 = save_(2) Then MForm2RadioButtonChecked_(3) = True
        If SavefileName001 = save_(3) Then MForm2RadioButtonChecked_(4) = True
        If SavefileName001 = save_(4) Then MForm2RadioButtonChecked_(5) = True
        If SavefileName001 = save_(5) Then MForm2RadioButtonChecked_(6) = True
        If SavefileName001 = save_(6) Then MForm2RadioButtonChecked_(7) = True
        If SavefileName001 = save_(7) Then MForm2RadioButtonChecked_(8) = True
        If SavefileName001 = save_(8) Then MForm2RadioButtonChecked_(9) = True
        If SavefileName001 = save_(9) Then MForm2RadioButtonChecked_(10) = True
        If SavefileName001 = save_(10) Then MForm2RadioButtonChecked_(11) = True
        If SavefileName001 = save_(11) Then MForm2RadioButtonChecked_(12) = True
        If SavefileName001 = save_(12) Then MForm2RadioButtonChecked_(13) = True
        If SavefileName001 = save_(13) Then MForm2RadioButtonChecked_(14) = True
        If SavefileName001 = save_(14) Then MForm2RadioButtonChecked_(15) = True
        If SavefileName001 = save_(15) Then MForm2RadioButtonChecked_(16) = True
        If SavefileName001 = save_(16) Then MForm2RadioButtonChecked_(17) = True
        If SavefileName001 = save_(17) Then MForm2RadioButtonChecked_(18) = True
        If SavefileName001 = save_(18) Then MForm2RadioButtonChecked_(19) = True
        If SavefileName001 = save_(19) Then MForm2RadioButtonChecked_(20) = True
        If SavefileName001 = save_(20) Then MForm2RadioButtonChecked_(21) = True
        If SavefileName001 = save_(21) Then MForm2RadioButtonChecked_(22) = True
        If SavefileName001 = save_(22) Then MForm2RadioButtonChecked_(23) = True
        If SavefileName001 = save_(23) Then MForm2RadioButtonChecked_(24) = True
        If SavefileName001 = save_(24) Then MForm2RadioButtonChecked_(25) = True
        If SavefileName001 = save_(25) Then MForm2RadioButtonChecked_(26) = True
        If SavefileName001 = save_(26) Then MForm2RadioButtonChecked_(27) = True
        If SavefileName001 = save_(27) Then MForm2RadioButtonChecked_(28) = True
        If SavefileName001 = save_(28) Then MForm2RadioButtonChecked_(29) = True
        If SavefileName001 = save_(29) Then MForm2RadioButtonChecked_(30) = True

        ' Groups the 30 entries ten to a tab: indices 0–9 select tab flag 1, 10–19 flag 2 and
        ' 20–29 flag 3, so a match on save_(12) sets tab flag 2.
        If SavefileName001 = save_(0) Or
           SavefileName001 = save_(1) Or
           SavefileName001 = save_(2) Or
           SavefileName001 = save_(3) Or
           SavefileName001 = save_(4) Or
           SavefileName001 = save_(5) Or
           SavefileName001 = save_(6) Or
           SavefileName001 = save_(7) Or
           SavefileName001 = save_(8) Or
           SavefileName001 = save_(9) Then Mform2TabControl1SelectedIndex_(1) = True

        If SavefileName001 = save_(10) Or
           SavefileName001 = save_(11) Or
           SavefileName001 = save_(12) Or
           SavefileName001 = save_(13) Or
           SavefileName001 = save_(14) Or
           SavefileName001 = save_(15) Or
           SavefileName001 = save_(16) Or
           SavefileName001 = save_(17) Or
           SavefileName001 = save_(18) Or
           SavefileName001 = save_(19) Then Mform2TabControl1SelectedIndex_(2) = True

        If SavefileName001 = save_(20) Or
           SavefileName001 = save_(21) Or
           SavefileName001 = save_(22) Or
           SavefileName001 = save_(23) Or
           SavefileName001 = save_(24) Or
           SavefileName001 = save_(25) Or
           SavefileName001 = save_(26) Or
           SavefileName001 = save_(27) Or
           SavefileName001 = save_(28) Or
           SavefileName001 = save_(29) Then Mform2TabControl1SelectedIndex_(3) = True
    End Sub
#End Region

#Region "計算処理：確認"
    ''' <summary>
    ''' Opens Form3 after Preset and, if InputChanged is set, after the user confirms with OK.
    ''' Unlike the report and drawing handlers, it does no range check and no recalculation.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, MenuItem11.Click
        Preset()
        If InputChanged = True Then
            Dim msg1(1) As String
            Dim MsgBoxresult1 As Integer
            msg1(1) = "入力情報が変更されています。" + vbCr + vbLf + vbCr + vbLf
            msg1(1) += "Ok で処理を実行します。" + vbCr + vbLf
            msg1(1) += "Cancel で処理を中止します。" + vbCr + vbLf
            ' The MsgBoxStyle values are summed into one style argument, and the returned value is
            ' compared with MsgBoxResult.Ok below.
            MsgBoxresult1 = MsgBox(msg1(1), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "注意")
            ' The flag is cleared before the answer is checked, so after Cancel the next click
            ' goes straight through without the prompt.
            InputChanged = False
            If MsgBoxresult1 = MsgBoxResult.Ok Then
            Else
                Exit Sub
            End If
        End If
        Dim Form3 As New Form3
        ' Called after Form3 is created but before ShowDialog, so the flags are already set when
        ' the dialog opens.
        DATASAVELOAD()
        Form3.ShowDialog()
    End Sub
#End Region

#Region "クリア"
    ''' <summary>
    ''' Empties TextBox001 first and copies its text into SavefileName001 and Save01, so the name
    ''' fields and every numeric field below take their value from that cleared box.
    ''' </summary>
    Private Sub Clear()
        TextBox001.Clear()
        SavefileName001 = TextBox001.Text
        Save01 = TextBox001.Text
        Dim n As Integer
        For n = 0 To 220
            ' Every variable takes its value from the just-cleared TextBox001, so all end up with
            ' the same value. This must happen before the boxes are refilled below. SlotValues needs
            ' an upper bound of at least 220, and T_, G_, E_ and Y_ at least 50, or these loops
            ' throw.
            SlotValues(n) = Val(TextBox001.Text)
        Next
        For n = 0 To 50
            T_(n) = Val(TextBox001.Text)
            G_(n) = Val(TextBox001.Text)
            E_(n) = Val(TextBox001.Text)
            Y_(n) = Val(TextBox001.Text)
        Next
        D = Val(TextBox001.Text)
        A = Val(TextBox001.Text)
        U = Val(TextBox001.Text)
        C = Val(TextBox001.Text)
        Q = Val(TextBox001.Text)
        T = Val(TextBox001.Text)
        K = Val(TextBox001.Text)
        Q11 = Val(TextBox001.Text)
        L11 = Val(TextBox001.Text)
        L22 = Val(TextBox001.Text)
        R33 = Val(TextBox001.Text)
        L = Val(TextBox001.Text)
        I = Val(TextBox001.Text)
        P = Val(TextBox001.Text)
        S = Val(TextBox001.Text)

        ' Refills all 17 boxes with "0.000" only after the numeric fields are set, because those
        ' fields read the box's text and would otherwise pick up "0.000".
        TextBox001.Text = "0.000"
        TextBox002.Text = "0.000"
        TextBox003.Text = "0.000"
        TextBox004.Text = "0.000"
        TextBox005.Text = "0.000"
        TextBox006.Text = "0.000"
        TextBox007.Text = "0.000"
        TextBox008.Text = "0.000"
        TextBox009.Text = "0.000"
        TextBox010.Text = "0.000"
        TextBox011.Text = "0.000"
        TextBox012.Text = "0.000"
        TextBox013.Text = "0.000"
        TextBox014.Text = "0.000"
        TextBox015.Text = "0.000"
        TextBox016.Text = "0.000"
        TextBox017.Text = "0.000"

        ' Only boxes 001 to 011 are set back to black; boxes 012 to 017 keep whatever ForeColor
        ' they had.
        TextBox001.ForeColor = Color.Black
        TextBox002.ForeColor = Color.Black
        TextBox003.ForeColor = Color.Black
        TextBox004.ForeColor = Color.Black
        TextBox005.ForeColor = Color.Black
        TextBox006.ForeColor = Color.Black
        TextBox007.ForeColor = Color.Black
        TextBox008.ForeColor = Color.Black
        TextBox009.ForeColor = Color.Black
        TextBox010.ForeColor = Color.Black
        TextBox011.ForeColor = Color.Black

        ' Clears the data set and then rebuilds both sets of tooltips, after all values have been
        ' reset.
        DataSet.Clear()
        ToolTipSetUp001()
        ToolTipSetUp002()
    End Sub
    ''' <summary>
    ''' Resets the screen after Preset and an optional OK/Cancel prompt. OK leads straight to Clear
    ''' with no calculation, and Cancel leaves every input unchanged.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Preset()
        If InputChanged = True Then
            Dim msg1(1) As String
            Dim MsgBoxresult1 As Integer
            msg1(1) = "入力情報が変更されていますが、計算処理されていません。" + vbCr + vbLf + vbCr + vbLf
            msg1(1) += "Ok で計算処理をしたあと、処理を実行します。" + vbCr + vbLf
            msg1(1) += "Cancel で処理を中止します。" + vbCr + vbLf
            MsgBoxresult1 = MsgBox(msg1(1), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "注意")
            InputChanged = False
            If MsgBoxresult1 = MsgBoxResult.Ok Then
            Else
                Exit Sub
            End If
        End If
        Clear()
        ' Puts the cursor back in the first box, ready for new input.
        TextBox001.Focus()
    End Sub
#End Region

#Region "計算処理：設計計算書・設計検討書"
    ''' <summary>
    ''' Opens Form4 only after the range guard passes and, if InputChanged is set, after the user
    ''' confirms and the inputs pass CulCheck and are recalculated by Cul.
    ''' </summary>
    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click, Button5.Click
        ' The guard holds only when every input passes CulCheck's rules, so after a failed check
        ' it asks for a calculation. VB And/Or do not short-circuit, so every comparison is
        ' evaluated.
        If D > 0 And (A > 0 Or
            A = 0) And U > 0 And (Q > 0 Or
            Q < 1) And K <= 20 And K >= 3 And R33 > 0 Then
        Else
            ' Reached when any condition fails. For example, K = 21, K = 2, R33 = 0 or D = 0 each
            ' show this message. (A > 0 Or A = 0) means A >= 0, and (Q > 0 Or Q < 1) is true for
            ' every Q, so Q never blocks.
            MsgBox("計算してください。" + vbCr + vbLf, MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If
        Preset()
        If InputChanged = True Then
            Dim msg1(1) As String
            Dim MsgBoxresult1 As Integer
            msg1(1) = "入力情報が変更されていますが、計算処理されていません。" + vbCr + vbLf + vbCr + vbLf
            msg1(1) += "Ok で計算処理をしたあと、処理を実行します。" + vbCr + vbLf
            msg1(1) += "Cancel で処理を中止します。" + vbCr + vbLf
            MsgBoxresult1 = MsgBox(msg1(1), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "注意")
            InputChanged = False
            If MsgBoxresult1 = MsgBoxResult.Ok Then
                ' CulCheck reports failure through CheckError. The flag is reset before returning
                ' so that the next run starts clear, and Form4 is not opened.
                CulCheck()
                If CheckError = True Then
                    CheckError = False
                    Exit Sub
                End If
                ' Runs the calculation only after the check passes, so Form4 shows values from the
                ' inputs that were just confirmed.
                Cul()
            Else
                Exit Sub
            End If
        End If
        Dim Form4 As New Form4
        Form4.ShowDialog()
    End Sub
#End Region

#Region "計算処理：図面"
    ''' <summary>
    ''' Follows the same guard, prompt, check and recalculation sequence as the report handler, but
    ''' opens Form6 instead.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, MenuItem2.Click
        ' This is the same guard as the report menu; it stops the drawing from opening before a
        ' calculation.
        If D > 0 And (A > 0 Or
            A = 0) And U > 0 And (Q > 0 Or
            Q < 1) And K <= 20 And K >= 3 And R33 > 0 Then
        Else
            MsgBox("計算してください。" + vbCr + vbLf, MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If
        Preset()
        If InputChanged = True Then
            Dim msg1(1) As String
            Dim MsgBoxresult1 As Integer
            msg1(1) = "入力情報が変更されていますが、計算処理されていません。" + vbCr + vbLf + vbCr + vbLf
            msg1(1) += "Ok で計算処理をしたあと、処理を実行します。" + vbCr + vbLf
            msg1(1) += "Cancel で処理を中止します。" + vbCr + vbLf
            MsgBoxresult1 = MsgBox(msg1(1), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "注意")
            InputChanged = False
            If MsgBoxresult1 = MsgBoxResult.Ok Then
                CulCheck()
                If CheckError = True Then
                    CheckError = False
                    Exit Sub
                End If
                Cul()
            Else
                Exit Sub
            End If
        End If
        Dim Form6 As New Form6
        ' The main window is minimized before the modal Form6 opens, and nothing here restores it
        ' after Form6 closes.
        Me.WindowState = FormWindowState.Minimized
        Form6.ShowDialog()
    End Sub
#End Region

#Region "計算式集"
    ''' <summary>
    ''' Opens Form7 with no range guard or input prompt, so it can be used before any calculation.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click, Button6.Click
        Dim Form7 As New Form7
        Form7.ShowDialog()
        ' ShowDialog does not dispose a form when it closes, so Form7 is released here once the
        ' user closes it.
        Form7.Dispose()
    End Sub
#End Region

End Class
