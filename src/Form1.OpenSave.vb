' Form1's startup checks plus reading and writing its data files. At load it runs the key and date
' checks, closes the form if they fail, shows Form9 unless a key matched or the period is over,
' and then loads the form. OpenNew, SaveOld and SaveNew share one comma-separated layout, and
' OpenNew reads fields back only by position: 19 header lines for the 11 inputs and 6 results,
' then 51 table rows from T_, G_, E_ and Y_. Preset compares the stored values with the text boxes
' so that each open or save can warn about an uncalculated edit first.
Imports System.Text
Imports System.IO
Imports System.Management
Imports Microsoft.Office
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SAVEINI is set before any check runs, so it already holds the path beside the executable
        ' when the checks below are called.
        SAVEINI = Application.StartupPath & "\Setting.ini"
        Call PassWordCheck()
        Call LoadingDateCheck()
        ' The registry check runs only when one of the ten KEY_ slots equals KEY001. A KEY002
        ' match in any slot then sets UserKeyOn and jumps past every date check to L0.
        If KEY_(0) = KEY001 Or KEY_(1) = KEY001 Or KEY_(2) = KEY001 Or KEY_(3) = KEY001 Or KEY_(4) = KEY001 Or KEY_(5) = KEY001 Or KEY_(6) = KEY001 Or KEY_(7) = KEY001 Or KEY_(8) = KEY001 Or KEY_(9) = KEY001 Then
            Call PassWordCheckRegistry()
            If KEY_(0) = KEY002 Or KEY_(1) = KEY002 Or KEY_(2) = KEY002 Or KEY_(3) = KEY002 Or KEY_(4) = KEY002 Or KEY_(5) = KEY002 Or KEY_(6) = KEY002 Or KEY_(7) = KEY002 Or KEY_(8) = KEY002 Or KEY_(9) = KEY002 Then
                UserKeyOn = True
                GoTo L0
            End If
        End If
        Call LoadingDateCheckALPHA()
        Call RegisrtyDate()
        ' A LoadingError closes the form before any date is compared. OnCreateControl below
        ' handles the form having been disposed here.
        If LoadingError Then
            Me.Close()
            Exit Sub
        End If
        Dim TodayDate As Date = Today
        Dim StrDATE As String
        ' DateDiff counts whole days from today to DateTimeStrZ02. If today is the 1st and Z02 is
        ' the 11th, the result is 10, and DAYSFor receives it through the string StrDATE.
        StrDATE = DateDiff("d", TodayDate, DateTimeStrZ02, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        DAYSFor = StrDATE
        ' Inside the window TimeOver is cleared, and after its end it is set. Before
        ' DateTimeStrZ01 neither branch runs, so TimeOver keeps its earlier value.
        If DateTimeStrZ01 <= TodayDate And TodayDate <= DateTimeStrZ02 Then
            TimeOver = False
        ElseIf TodayDate > DateTimeStrZ02 Then
            TimeOver = True
        End If
        ' Error_000 is called when the start lies in the future, when more than 20 days remain, or
        ' when the window itself spans more than 20 days.
        If DateTimeStrZ01 > TodayDate Or DAYSFor > 20 Or DateDiff("d", DateTimeStrZ01, DateTimeStrZ02, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 20 Then
            Call Error_000()
        End If
        ' The three date pairs Z01/Z02, Z03/Z04 and Z05/Z06 must all agree. Each mismatching
        ' comparison makes its own Error_000 call.
        If DateTimeStrZ01 = DateTimeStrZ03 And DateTimeStrZ02 = DateTimeStrZ04 Then
        Else
            Call Error_000()
        End If
        If DateTimeStrZ01 = DateTimeStrZ05 And DateTimeStrZ02 = DateTimeStrZ06 Then
        Else
            Call Error_000()
        End If
        If DateTimeStrZ03 = DateTimeStrZ05 And DateTimeStrZ04 = DateTimeStrZ06 Then
        Else
            Call Error_000()
        End If
L0:     '---------------------
        ' Form9 is shown modally only when the period is not over and no user key matched. KEY001
        ' is emptied just before it opens.
        If TimeOver Then
        ElseIf UserKeyOn = True Then
        Else
            KEY001 = ""
            Dim KFRM As New Form9
            KFRM.ShowDialog()
        End If
        Call Form1Load()
        Call LoadingA()
        ' ErrorNo000 is tested only after Form1Load and LoadingA have run, and it closes the form
        ' just as the LoadingError branch does.
        If ErrorNo000 Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' When Form1_Load closes the form (no licence), Mono still goes on to create its controls;
    ''' a disposed form skips that, so the start ends without an exception.
    ''' </summary>
    Protected Overrides Sub OnCreateControl()
        If Not IsDisposed Then MyBase.OnCreateControl()
    End Sub
    Private Sub ToolTipSetUp001()
        ' The tooltips give the accepted range for each input. TextBox012 to TextBox017 are marked
        ' as output that cannot be changed.
        ToolTip1.SetToolTip(TextBox001, " 0 m 以上")
        ToolTip1.SetToolTip(TextBox002, " 0 度 または 0 度 以上" & vbCrLf & vbCrLf & "[" & A004 & "]" & vbCrLf & "を入力する場合は、" & vbCrLf & "入力の必要はありません。")
        ToolTip1.SetToolTip(TextBox003, " 0 kN/㎥ 以上")
        ToolTip1.SetToolTip(TextBox004, "入力の必要はありません。" & vbCrLf & vbCrLf & "[" & A002 & "]" & vbCrLf & "を入力していない場合は、" & vbCrLf & "入力してください。")
        ToolTip1.SetToolTip(TextBox005, " 0.0 ～ 1.0 ")
        ToolTip1.SetToolTip(TextBox006, "入力の必要はありません。")
        ToolTip1.SetToolTip(TextBox007, " 3 ～ 20 ")
        ToolTip1.SetToolTip(TextBox008, "入力の必要はありません。")
        ToolTip1.SetToolTip(TextBox009, "上載荷重始点までの距離は、" & vbCrLf & "入力の必要はありませんが" & vbCrLf & "地表面上載荷重を入力した場合" & vbCrLf & "必ず入力してください。")
        ToolTip1.SetToolTip(TextBox010, "上載荷重終点までの距離は、" & vbCrLf & "入力の必要はありませんが" & vbCrLf & "地表面上載荷重を入力した場合" & vbCrLf & "必ず入力してください。")
        ToolTip1.SetToolTip(TextBox011, " 0 以上")
        ToolTip1.SetToolTip(TextBox012, "出力結果ですので、変更できません。")
        ToolTip1.SetToolTip(TextBox013, "出力結果ですので、変更できません。")
        ToolTip1.SetToolTip(TextBox014, "出力結果ですので、変更できません。")
        ToolTip1.SetToolTip(TextBox015, "出力結果ですので、変更できません。")
        ToolTip1.SetToolTip(TextBox016, "出力結果ですので、変更できません。")
        ToolTip1.SetToolTip(TextBox017, "出力結果ですので、変更できません。")
        ' An empty caption leaves TextBox01 to TextBox49 with no tooltip shown.
        ToolTip1.SetToolTip(TextBox01, "")
        ToolTip1.SetToolTip(TextBox02, "")
        ToolTip1.SetToolTip(TextBox03, "")
        ToolTip1.SetToolTip(TextBox04, "")
        ToolTip1.SetToolTip(TextBox05, "")
        ToolTip1.SetToolTip(TextBox06, "")
        ToolTip1.SetToolTip(TextBox07, "")
        ToolTip1.SetToolTip(TextBox08, "")
        ToolTip1.SetToolTip(TextBox09, "")
        ToolTip1.SetToolTip(TextBox10, "")
        ToolTip1.SetToolTip(TextBox11, "")
        ToolTip1.SetToolTip(TextBox12, "")
        ToolTip1.SetToolTip(TextBox13, "")
        ToolTip1.SetToolTip(TextBox14, "")
        ToolTip1.SetToolTip(TextBox15, "")
        ToolTip1.SetToolTip(TextBox16, "")
        ToolTip1.SetToolTip(TextBox17, "")
        ToolTip1.SetToolTip(TextBox18, "")
        ToolTip1.SetToolTip(TextBox19, "")
        ToolTip1.SetToolTip(TextBox20, "")
        ToolTip1.SetToolTip(TextBox21, "")
        ToolTip1.SetToolTip(TextBox22, "")
        ToolTip1.SetToolTip(TextBox23, "")
        ToolTip1.SetToolTip(TextBox24, "")
        ToolTip1.SetToolTip(TextBox25, "")
        ToolTip1.SetToolTip(TextBox26, "")
        ToolTip1.SetToolTip(TextBox27, "")
        ToolTip1.SetToolTip(TextBox28, "")
        ToolTip1.SetToolTip(TextBox29, "")
        ToolTip1.SetToolTip(TextBox30, "")
        ToolTip1.SetToolTip(TextBox31, "")
        ToolTip1.SetToolTip(TextBox32, "")
        ToolTip1.SetToolTip(TextBox33, "")
        ToolTip1.SetToolTip(TextBox34, "")
        ToolTip1.SetToolTip(TextBox35, "")
        ToolTip1.SetToolTip(TextBox36, "")
        ToolTip1.SetToolTip(TextBox37, "")
        ToolTip1.SetToolTip(TextBox38, "")
        ToolTip1.SetToolTip(TextBox39, "")
        ToolTip1.SetToolTip(TextBox40, "")
        ToolTip1.SetToolTip(TextBox41, "")
        ToolTip1.SetToolTip(TextBox42, "")
        ToolTip1.SetToolTip(TextBox43, "")
        ToolTip1.SetToolTip(TextBox44, "")
        ToolTip1.SetToolTip(TextBox45, "")
        ToolTip1.SetToolTip(TextBox46, "")
        ToolTip1.SetToolTip(TextBox47, "")
        ToolTip1.SetToolTip(TextBox48, "")
        ToolTip1.SetToolTip(TextBox49, "")
    End Sub
    Private Sub ToolTipSetUp002()
        ToolTip1.SetToolTip(Button1, "計算を開始します。")
        ' The tips separate Button2 and Button3, which use a fixed data location, from Button8 and
        ' Button10, which let the user pick the file.
        ToolTip1.SetToolTip(Button2, "現在のデータを保存します。" & vbCrLf & "これはデータファイルの保存場所を指定できません。")
        ToolTip1.SetToolTip(Button3, "データを読み込みます。" & vbCrLf & "これはデータファイルの読込場所を指定できません。")
        ToolTip1.SetToolTip(Button4, "未入力状態に戻します。")
        ToolTip1.SetToolTip(Button5, "計算結果を図で表示します。")
        ToolTip1.SetToolTip(Button6, "入力を補助する機能です。")
        ToolTip1.SetToolTip(Button7, "印刷の設定をします。")
        ToolTip1.SetToolTip(Button8, "ファイルを読み込みます。" & vbCrLf & "データファイルの読込場所を指定できます。")
        ToolTip1.SetToolTip(Button9, "ファイルを上書きします。" & vbCrLf & "現在使用中のデータファイルに上書きします。")
        ToolTip1.SetToolTip(Button10, "ファイルを新規保存ます。" & vbCrLf & "データファイルの書き込み場所を指定できます。")
        ToolTip1.SetToolTip(Button11, "終了します。")
        ToolTip1.SetToolTip(Button12, "エクセルに計算結果を出力します。")
        ToolTip1.SetToolTip(DataGrid1, "出力結果ですので、変更できません。" & vbCrLf & "ダブルクリックで指定した座標をグラフィックで表示します。")
        ToolTip1.SetToolTip(GroupBox01, "")
        ToolTip1.SetToolTip(GroupBox1, "")
        ToolTip1.SetToolTip(GroupBox2, "")
        ToolTip1.SetToolTip(GroupBox3, "")
        ToolTip1.SetToolTip(GroupBox4, "")
    End Sub
    '新規読込 -----------
    Private Sub OpenNew()
        Dim ofdOpen As New OpenFileDialog
        Dim result As DialogResult
        ofdOpen.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        ' Index 2 is the second filter, so the dialog opens listing all files rather than only
        ' .txt.
        ofdOpen.FilterIndex = 2
        ofdOpen.RestoreDirectory = True

        result = ofdOpen.ShowDialog

        Dim IDX As Integer
        Dim LineCount As Integer
        If result = Windows.Forms.DialogResult.OK Then
            ' Encoding.Default matches the writer in SaveOld and SaveNew, so the Japanese labels
            ' and values read back unchanged.
            Dim SR As New System.IO.StreamReader(ofdOpen.FileName, System.Text.Encoding.Default)
            Dim SData() As String
            Dim SChrData As String = ""
            ' Lines are joined with no separator. This works only because every written line ends
            ' in a comma, which keeps each line's last field apart from the next line's first.
            Do While SR.Peek <> -1
                SChrData += SR.ReadLine
                LineCount += 1
            Loop
            SData = SChrData.Split(","c)
            Dim CountI As Integer
            CountI = UBound(SData)
            ' 70 lines is 19 header lines plus 51 table rows. A value containing a comma adds
            ' fields, so the count no longer reaches exactly 308 and the file is rejected.
            If LineCount = 70 And CountI = 308 Then

                ' Clear runs first, so no old value survives the load.
                Call Clear()

                ' Input values sit at 3 + 3k, because each header line adds a label, a symbol and
                ' a value. The 計算結果 line adds one field at 34, which shifts the results to 37, 40
                ' and on up to 52.
                TextBox001.Text = SData(3)
                TextBox002.Text = SData(6)
                TextBox003.Text = SData(9)

                TextBox004.Text = SData(12)
                TextBox005.Text = SData(15)
                TextBox006.Text = SData(18)

                TextBox007.Text = SData(21)
                TextBox008.Text = SData(24)
                TextBox009.Text = SData(27)

                TextBox010.Text = SData(30)
                TextBox011.Text = SData(33)

                TextBox012.Text = SData(37)
                TextBox013.Text = SData(40)
                TextBox014.Text = SData(43)

                TextBox015.Text = SData(46)
                TextBox016.Text = SData(49)
                TextBox017.Text = SData(52)

                ' The stored variables take the same fields as the text boxes, so Preset finds no
                ' change right after a load.
                D = SData(3)
                A = SData(6)
                U = SData(9)

                C = SData(12)
                Q = SData(15)
                T = SData(18)

                K = SData(21)
                Q11 = SData(24)
                L11 = SData(27)

                L22 = SData(30)
                R33 = SData(33)

                L = SData(37)
                I = SData(40)
                P = SData(43)

                S = SData(46)
                LR = SData(49)
                YR = SData(52)
                Call TextColor()
                ' NNN = NNN + 4 plus the loop's own step of 1 makes a stride of 5. IDX / 5 is then
                ' exact: field 54 fills T_(0), 59 fills T_(1), and 304 fills T_(50).
                For NNN As Integer = 54 To 304
                    IDX = NNN - 54
                    T_(IDX / 5) = SData(NNN)
                    NNN = NNN + 4
                Next
                ' The G_, E_ and Y_ loops repeat the same stride, offset by 1, 2 and 3 from T_
                ' within each row.
                For NNN As Integer = 55 To 305
                    IDX = NNN - 55
                    G_(IDX / 5) = SData(NNN)
                    NNN = NNN + 4
                Next
                For NNN As Integer = 56 To 306
                    IDX = NNN - 56
                    E_(IDX / 5) = SData(NNN)
                    NNN = NNN + 4
                Next
                For NNN As Integer = 57 To 307
                    IDX = NNN - 57
                    Y_(IDX / 5) = SData(NNN)
                    NNN = NNN + 4
                Next
                ' DataGridLoad runs only after all four arrays are filled.
                DataGridLoad()
                ' Only a file that passed the check is recorded in SavefileName001.
                SavefileName001 = ofdOpen.FileName


            Else
                ' When the check fails, nothing on the form is touched.
                MsgBox("このファイルは対数らせんの計算用ファイルではありません。", MsgBoxStyle.Exclamation)
            End If
            ' The reader is closed on both branches of the check.
            SR.Close()
        End If
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click, MenuItem3.Click
        ' Preset only sets InputChanged to True. Each caller clears it after asking the user.
        Call Preset()
        ' Cancel jumps to L0 and skips OpenNew. Either answer clears InputChanged.
        If InputChanged Then
            Dim res As MsgBoxResult
            Dim msg(1) As String
            msg(1) = "入力情報が変更されています。" & vbCrLf & vbCrLf
            msg(1) = msg(1) & "Ok で処理を実行します。" & vbCrLf
            msg(1) = msg(1) & "Cancel で処理を中止します。" & vbCrLf
            res = MsgBox(msg(1), CType(MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, MsgBoxStyle), "注意")
            InputChanged = False
            If res <> MsgBoxResult.Ok Then
                GoTo L0
            End If
        End If
        Call OpenNew()
L0:     '----------------------

    End Sub
    Private Sub Preset()
        ' Val reads each text box as a number. When all eleven inputs equal their stored values,
        ' InputChanged is left as it was.
        If D = Val(TextBox001.Text) AndAlso A = Val(TextBox002.Text) AndAlso U = Val(TextBox003.Text) AndAlso C = Val(TextBox004.Text) AndAlso Q = Val(TextBox005.Text) AndAlso T = Val(TextBox006.Text) AndAlso K = Val(TextBox007.Text) AndAlso Q11 = Val(TextBox008.Text) AndAlso L11 = Val(TextBox009.Text) AndAlso L22 = Val(TextBox010.Text) AndAlso R33 = Val(TextBox011.Text) Then
        Else
            ' When every stored input is still zero, a differing text box does not count as a
            ' change. For example, typing D = 5 before any calculation or load leaves InputChanged
            ' unset.
            If D = 0 And A = 0 And U = 0 And C = 0 And Q = 0 And T = 0 And K = 0 And Q11 = 0 And L11 = 0 And L22 = 0 And R33 = 0 Then
                GoTo L0
            End If
            InputChanged = True
        End If
L0:     'End If
    End Sub
    Private Sub SaveOld()
        ' The old file is deleted first, because FileMode.CreateNew would throw if it still
        ' existed.
        If Dir(Save01) <> "" Then
            Kill(Save01)
        End If
        Dim FS4 As New System.IO.FileStream(Save01, IO.FileMode.CreateNew, System.IO.FileAccess.Write, System.IO.FileShare.None)
        Dim N As Integer
        Dim SW4 As New System.IO.StreamWriter(FS4, System.Text.Encoding.Default)
        ' The wording and order of these lines set the field positions that OpenNew reads, so any
        ' change here shifts every index there.
        SW4.WriteLine("入力情報,")
        SW4.WriteLine("地表面からすべり始点までの深さ,:D=," & TextBox001.Text & ",")
        SW4.WriteLine("内部摩擦角,:φ=," & TextBox002.Text & ",")
        SW4.WriteLine("単位重量,:γ=," & TextBox003.Text & ",")
        SW4.WriteLine("粘着力,:C=," & TextBox004.Text & ",")
        SW4.WriteLine("土圧作用点までの係数（１以下）,:ma=," & TextBox005.Text & ",")
        SW4.WriteLine("壁面摩擦角,:δ=," & TextBox006.Text & ",")
        SW4.WriteLine("分割数（２０≧K≧　３）,:K=," & TextBox007.Text & ",")
        SW4.WriteLine("地表面上載荷重（等分布）,:q=," & TextBox008.Text & ",")
        SW4.WriteLine("壁より上載荷重始点までの距離,:L[1]=," & TextBox009.Text & ",")
        SW4.WriteLine("壁より上載荷重終点までの距離,:L[2]=," & TextBox010.Text & ",")
        SW4.WriteLine("対数らせん初期半径の増分値,:R[3]=," & TextBox011.Text & ",")
        SW4.WriteLine("計算結果,")
        SW4.WriteLine("地表面と対数らせんの交点の壁面からの距離,：L=," & TextBox012.Text & ",")
        SW4.WriteLine("対数らせんの内角,：I=," & TextBox013.Text & ",")
        SW4.WriteLine("土圧,：P=," & TextBox014.Text & ",")
        SW4.WriteLine("側圧係数,：KH=," & TextBox015.Text & ",")
        SW4.WriteLine("壁よりらせん中心までの距離,：LR=," & TextBox016.Text & ",")
        SW4.WriteLine("壁よりらせん中心までの距離,：YR=," & TextBox017.Text & ",")

        ' Rows 0 to 50 give the 51 table lines that OpenNew's loops expect.
        For N = 0 To 50
            SW4.WriteLine(N & "," & T_(N) & "," & G_(N) & "," & E_(N) & "," & Y_(N) & ",")
        Next
        '-------------
        SW4.Flush()
        SW4.Close()

    End Sub


    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click, MenuItem4.Click

        ' This test passes only when every input passes CulCheck's rules.
        If D > 0# And (A > 0# Or A = 0#) And U > 0# And (Q > 0# Or Q < 1#) And K <= 20# And K >= 3# And R33 > 0# Then
        Else
            ' If this test fails, the user is asked to calculate first and nothing is saved.
            MsgBox("計算してください。" & vbCrLf, MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If

        Call Preset()
        If InputChanged Then
            Dim res As MsgBoxResult
            Dim msg(1) As String
            msg(1) = "入力情報が変更されていますが、計算処理されていません。" & vbCrLf & vbCrLf
            msg(1) = msg(1) & "Ok で計算処理をしたあと、処理を実行します。" & vbCrLf
            msg(1) = msg(1) & "Cancel で処理を中止します。" & vbCrLf
            res = MsgBox(msg(1), CType(MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, MsgBoxStyle), "注意")
            InputChanged = False
            If res <> MsgBoxResult.Ok Then
                GoTo L0
            End If
            ' Once the user agrees, CulCheck runs before anything is saved. A CheckError is
            ' cleared and stops the save before Cul runs.
            Call CulCheck()
            If CheckError Then
                CheckError = False
                Exit Sub
            End If
            Call Cul()
        End If
        ' The value of Save01 picks the target: "DataSave" opens Form2, an empty string asks for a
        ' new file, and anything else overwrites the file named by Save01.
        If Save01 = "DataSave" Then
            Dim FORM02 As New Form2
            FORM02.Show()
        ElseIf Save01 = "" Then
            Call SaveNew()
        Else
            Call SaveOld()
        End If

L0:     '----------------------
    End Sub

    Private Sub SaveNew()
        Dim SFD1 As New SaveFileDialog
        Dim result As DialogResult

        SFD1.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        SFD1.RestoreDirectory = True
        ' The built-in overwrite prompt is turned off because the code asks its own Yes/No
        ' question below.
        SFD1.OverwritePrompt = False

        result = SFD1.ShowDialog
        Dim res As MsgBoxResult
        If result = Windows.Forms.DialogResult.OK Then
            If Dir(SFD1.FileName) <> "" Then
                res = MsgBox(SFD1.FileName & "はすでに存在しています。" & vbCrLf & "既存のファイルに上書き保存しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                ' Any answer but Yes jumps to L0, so nothing is deleted or written.
                If res <> MsgBoxResult.Yes Then GoTo L0
                Kill(SFD1.FileName)
            End If
            ' CreateNew is safe to use here because any existing file was deleted just above.
            Dim FS4 As New System.IO.FileStream(SFD1.FileName, IO.FileMode.CreateNew, IO.FileAccess.Write, _
                         IO.FileShare.None)
            Dim SW4 As New System.IO.StreamWriter(FS4, System.Text.Encoding.Default)
            SW4.WriteLine("入力情報,")
            SW4.WriteLine("地表面からすべり始点までの深さ,:D=," & TextBox001.Text & ",")
            SW4.WriteLine("内部摩擦角,:φ=," & TextBox002.Text & ",")
            SW4.WriteLine("単位重量,:γ=," & TextBox003.Text & ",")
            SW4.WriteLine("粘着力,:C=," & TextBox004.Text & ",")
            SW4.WriteLine("土圧作用点までの係数（１以下）,:ma=," & TextBox005.Text & ",")
            SW4.WriteLine("壁面摩擦角,:δ=," & TextBox006.Text & ",")
            SW4.WriteLine("分割数（２０≧K≧　３）,:K=," & TextBox007.Text & ",")
            SW4.WriteLine("地表面上載荷重（等分布）,:q=," & TextBox008.Text & ",")
            SW4.WriteLine("壁より上載荷重始点までの距離,:L[1]=," & TextBox009.Text & ",")
            SW4.WriteLine("壁より上載荷重終点までの距離,:L[2]=," & TextBox010.Text & ",")
            SW4.WriteLine("対数らせん初期半径の増分値,:R[3]=," & TextBox011.Text & ",")
            SW4.WriteLine("計算結果,")
            SW4.WriteLine("地表面と対数らせんの交点の壁面からの距離,：L=," & TextBox012.Text & ",")
            SW4.WriteLine("対数らせんの内角,：I=," & TextBox013.Text & ",")
            SW4.WriteLine("土圧,：P=," & TextBox014.Text & ",")
            SW4.WriteLine("側圧係数,：KH=," & TextBox015.Text & ",")
            SW4.WriteLine("壁よりらせん中心までの距離,：LR=," & TextBox016.Text & ",")
            SW4.WriteLine("壁よりらせん中心までの距離,：YR=," & TextBox017.Text & ",")
            '-------------
            Dim N As Integer
            For N = 0 To 50
                SW4.WriteLine(N & "," & T_(N) & "," & G_(N) & "," & E_(N) & "," & Y_(N) & ",")
            Next

            ' After this save, SavefileName001 names the new file.
            SavefileName001 = SFD1.FileName
            SW4.Flush()
            SW4.Close()
        End If

L0:     '----------------------
    End Sub


End Class
