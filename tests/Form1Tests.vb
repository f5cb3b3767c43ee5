''' <summary>
''' Drives Form1 through its buttons and menu items to check calculation, input checks, clearing,
''' key handling in the input boxes, save and open, the status bar and the exit. Shown captures the
''' 17 input and result boxes, and Table flattens the DataTable to comma-joined rows, so states
''' before and after a round trip compare as plain strings. TempFile gives each test its own path
''' with any old file removed. Each test shuts its form in Finally.
''' </summary>
Public Class Form1Tests
    Private Shared Function Shown(ByVal F As Form1) As String()
        Return {F.TextBox001.Text, F.TextBox002.Text, F.TextBox003.Text, F.TextBox004.Text, F.TextBox005.Text, F.TextBox006.Text, F.TextBox007.Text, F.TextBox008.Text, F.TextBox009.Text, F.TextBox010.Text, F.TextBox011.Text,
                F.TextBox012.Text, F.TextBox013.Text, F.TextBox014.Text, F.TextBox015.Text, F.TextBox016.Text, F.TextBox017.Text}
    End Function

    Private Shared Function Table(ByVal F As Form1) As String()
        ' Each cell is joined in its default string form, so two tables compare equal only if
        ' every value prints the same.
        Return F.DataTable.Rows.Cast(Of DataRow).Select(Function(R) String.Join(",", R.ItemArray)).ToArray()
    End Function

    Private Shared Function TempFile(ByVal Name As String) As String
        Dim P As String = Path.Combine(Path.GetTempPath(), Name)
        ' Removing a leftover file lets a test assert that a save did or did not create it in this
        ' run.
        If File.Exists(P) Then File.Delete(P)
        Return P
    End Function

    <Fact>
    Sub CalculateFillsTheResultsAndTheTable()
        Dim F As Form1 = Calculated()
        Try
            ' "0.000" is the cleared text of every box, so a result still showing it was not
            ' filled by the calculation.
            For Each Result In {F.TextBox012, F.TextBox013, F.TextBox014, F.TextBox015, F.TextBox016, F.TextBox017}
                Assert.NotEqual("0.000", Result.Text)
            Next
            Assert.Equal(51, F.DataTable.Rows.Count)
            ' The spiral starts on the surface at E = L, Y = 0. Point 50 lies near E = 0, Y = 5,
            ' and it is checked only to one decimal place.
            Assert.Equal(L, E_(0), 6)
            Assert.Equal(0, Y_(0), 6)
            Assert.Equal(0, E_(50), 1)
            Assert.Equal(5, Y_(50), 1)
            ' With unit weight 18 and depth 5, 2P / (18 · 5²) = 2P / 450, which is P / 225.
            Assert.Equal(2 * P / (18 * 5 ^ 2), Module1.S, 9)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub CalculateStopsOnEachWrongInputAndOnCancel()
        Dim F As Form1 = OpenForm1()
        Try
            ' Six of the eleven values are out of range: depth 0, angle -1, unit weight 0,
            ' coefficient 1.5, division count 2 and increment 0. The check reports each one in box
            ' order rather than stopping at the first.
            Fill(F, 0, -1, 0, 0, 1.5, 0, 2, 0, 0, 0, 0)
            Answer()
            F.Button1.PerformClick()
            ' Only the text after the first line break of each message is compared.
            Assert.Equal({"深さは 0m 以上です", "内部摩擦角は 0°以上です", "単位重量は 0 以上です", "土圧作用点までの係数は 0 以上 1 以下です", "分割数 20≧K≧3 です", "半径増分値は 0m 以上です"},
                         Messages.Select(Function(M) M.Split({vbCrLf}, StringSplitOptions.None)(1)))
            ' With valid inputs the calculation asks whether to go on. Cancel must leave the
            ' results at 0.000 and the table empty.
            Fill(F, 5, 30, 18, 0, 0.5, 0, 10, 0, 0, 0, 1)
            Answer(Box(DialogResult.Cancel))
            F.Button1.PerformClick()
            Assert.Equal({"処理を続行しますか？"}, Messages)
            Assert.Equal("0.000", F.TextBox014.Text)
            Assert.Equal(0, F.DataTable.Rows.Count)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub AfterAFailedCheckSavingAsksForACalculation()
        Dim Saved As String = TempFile("si-unchecked.txt")
        Dim F As Form1 = OpenForm1()
        Try
            ' Depth 0 fails the check, so no result exists when saving is tried.
            Fill(F, 0, 30, 18, 0, 0.5, 0, 10, 0, 0, 0, 1)
            Answer()
            F.Button1.PerformClick()
            Answer(FileAs(Saved), OnForm(Of Form2)(Sub(Dlg) Dlg.Close()))
            F.MenuItem5.PerformClick()
            F.MenuItem10.PerformClick()
            ' Both save items give the same request to calculate, and the path offered for saving
            ' must stay unwritten.
            Assert.Equal({"計算してください。" & vbCrLf, "計算してください。" & vbCrLf}, Messages)
            Assert.False(File.Exists(Saved))
            Pump(700)
            Assert.False(F.Button10.Enabled Or F.Button2.Enabled)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub ClearWarnsOnChangedInputThenEmptiesEverything()
        Dim F As Form1 = Calculated()
        Try
            ' Editing an input after the calculation makes Clear warn first. Cancel must keep both
            ' the edited box and all 51 table rows.
            F.TextBox002.Text = "35.000"
            Answer(Box(DialogResult.Cancel))
            F.Button4.PerformClick()
            Assert.Equal("35.000", F.TextBox002.Text)
            Assert.Equal(51, F.DataTable.Rows.Count)
            Answer(Box(DialogResult.OK))
            F.Button4.PerformClick()
            Assert.StartsWith("入力情報が変更されていますが", Messages.Single())
            Assert.All(Shown(F), Sub(T) Assert.Equal("0.000", T))
            Assert.Equal(0, F.DataTable.Rows.Count)
            ' Clear also zeroes the module values D, A, U, K, R33 and P, checked here through
            ' their sum.
            Assert.Equal(0, D + A + U + K + R33 + P)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub InputBoxesTakeOnlyNumbersFormatOnLeaveAndMoveOnEnter()
        Dim F As Form1 = OpenForm1()
        Try
            ' Digits, the point, the minus sign and Backspace pass through. Letters, plus, comma
            ' and space are swallowed by setting Handled.
            For Each Key In "0123456789.-" & ControlChars.Back
                Dim E As New KeyPressEventArgs(Key)
                Run(F.TextBox003, "OnKeyPress", E)
                Assert.False(E.Handled)
            Next
            For Each Key In "aZ+, "
                Dim E As New KeyPressEventArgs(Key)
                Run(F.TextBox003, "OnKeyPress", E)
                Assert.True(E.Handled)
            Next
            F.TextBox003.Text = "12.5"
            Run(F.TextBox003, "OnLeave", EventArgs.Empty)
            Assert.Equal("12.500", F.TextBox003.Text)
            F.TextBox003.Text = "1-2"
            Run(F.TextBox003, "OnLeave", EventArgs.Empty)
            ' "1-2" passes the key filter, and the result 1.000 shows that only the part before
            ' the minus is kept when Leave formats the box.
            Assert.Equal("1.000", F.TextBox003.Text)
            F.TextBox003.Focus()
            ' Enter moves focus to the next input box, and Up moves it back to the one before.
            Run(F.TextBox003, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Same(F.TextBox004, F.ActiveControl)
            Run(F.TextBox004, "OnKeyDown", New KeyEventArgs(Keys.Up))
            Assert.Same(F.TextBox003, F.ActiveControl)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub SaveAsThenOpenGivesBackTheSameResult()
        Dim Saved As String = TempFile("si-saveas.txt")
        Dim F As Form1 = Calculated()
        Try
            Dim Before() As String = Shown(F), Rows() As String = Table(F)
            Answer(FileAs(Saved))
            F.MenuItem5.PerformClick()
            Dim Lines() As String = File.ReadAllLines(Saved)
            Assert.Equal(70, Lines.Length)
            ' Input rows are written as label, symbol and value with a trailing comma, and K = 10
            ' is kept with three decimals.
            Assert.Equal({"分割数（２０≧K≧　３）,:K=,10.000,", "地表面上載荷重（等分布）,:q=,0.000,"}, {Lines(7), Lines(8)})
            Answer()
            ' Clearing first makes the later equality prove that Open rebuilt the table from the
            ' file.
            F.Button4.PerformClick()
            Assert.Equal(0, F.DataTable.Rows.Count)
            Answer(FileAs(Saved))
            F.Button8.PerformClick()
            Assert.Equal(Before, Shown(F))
            Assert.Equal(Rows, Table(F))
            ' A file written by the program itself opens without any message.
            Assert.Empty(Messages)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub OpenRefusesAFileOfAnotherShape()
        Dim Other As String = TempFile("si-other.txt")
        ' A two-line file, far shorter than the 70 lines a save writes.
        File.WriteAllLines(Other, {"入力情報,", "1,2,3,"})
        Dim F As Form1 = Calculated()
        Try
            Dim Before() As String = Shown(F)
            Answer(FileAs(Other))
            F.MenuItem3.PerformClick()
            Assert.Equal({"このファイルは対数らせんの計算用ファイルではありません。"}, Messages)
            ' A refused file must leave every shown value as it was.
            Assert.Equal(Before, Shown(F))
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub OverwriteSaveRecalculatesChangedInputFirst()
        Dim Saved As String = TempFile("si-overwrite.txt")
        Dim F As Form1 = Calculated()
        Try
            Answer(FileAs(Saved))
            ' Button10 with a chosen path writes the first save, and that becomes the file
            ' MenuItem4 later overwrites.
            F.Button10.PerformClick()
            Pump(700)
            Dim OldP As String = F.TextBox014.Text
            F.TextBox002.Text = "35.000"
            ' OK on the question recalculates before writing, so the file holds both the new angle
            ' and the new P.
            Answer(Box(DialogResult.OK))
            F.MenuItem4.PerformClick()
            Dim Lines() As String = File.ReadAllLines(Saved)
            Assert.Equal("内部摩擦角,:φ=,35.000,", Lines(2))
            ' The result row for P uses a full-width colon, unlike the input rows.
            Assert.Equal("土圧,：P=," & F.TextBox014.Text & ",", Lines(15))
            Assert.NotEqual(OldP, F.TextBox014.Text)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub StatusBarAndButtonsFollowTheCalculationAndTheFile()
        Dim Saved As String = TempFile("si-status.txt")
        Dim F As Form1 = OpenForm1()
        Try
            Pump(700)
            ' Before any calculation, the items that need results are disabled and no file name is
            ' shown.
            Assert.False(F.Button5.Enabled Or F.Button9.Enabled Or F.MenuItem18.Enabled Or F.MenuItem20.Enabled)
            Assert.Equal("", F.StatusBarPanel2.Text)
            ' Parsing the panel and formatting both sides with "d" compares the date alone,
            ' whatever the panel's time or format.
            Assert.Equal(Now.ToString("d"), CDate(F.StatusBarPanel3.Text).ToString("d"))
            Fill(F, 5, 30, 18, 0, 0.5, 0, 10, 0, 0, 0, 1)
            ' OK answers the continue question, and the path is kept for the Button10 save below.
            Answer(Box(DialogResult.OK), FileAs(Saved))
            F.Button1.PerformClick()
            Pump(700)
            Assert.True(F.Button5.Enabled And F.Button9.Enabled And F.MenuItem18.Enabled And F.MenuItem20.Enabled)
            F.Button10.PerformClick()
            Pump(700)
            Assert.Equal(Saved, F.StatusBarPanel2.Text)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub ExitWarnsOnChangedInputAndRewritesTheSettings()
        Dim Saved As String = TempFile("si-exit.txt")
        Dim F As Form1 = Calculated()
        Try
            File.WriteAllLines(SAVEINI, {"Setting,", "A,False,", "B,False,", "C,False,", "D,0,", "E,0,", ",", "0,0,", ",,"})
            Answer(FileAs(Saved))
            F.Button10.PerformClick()
            F.TextBox002.Text = "35.000"
            Answer(Box(DialogResult.Cancel))
            ' Cancel on the exit warning keeps the form open.
            F.MenuItem6.PerformClick()
            Assert.False(F.IsDisposed)
            Assert.StartsWith("入力情報が変更されています。", Messages.Single())
            Answer(Box(DialogResult.OK))
            ' Button11 leads to the same exit, and with OK the form is disposed.
            F.Button11.PerformClick()
            Assert.True(F.IsDisposed)
            Dim Lines() As String = File.ReadAllLines(SAVEINI)
            Assert.Equal(9, Lines.Length)
            Assert.Equal(Saved & ",", Lines(6))
            Assert.Equal(DefaultSettingX & "," & DefaultSettingY & ",", Lines(7))
        Finally
            ' The settings file is removed so that no other test finds it.
            File.Delete(SAVEINI)
            Shut(F)
        End Try
    End Sub
End Class
