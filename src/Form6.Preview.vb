' Drives a print preview and printing window for up to three pages, each drawn by its own
' PrintDocument that is given the shared page settings in PPrintSetting. Loading sets defaults,
' disables the date, page-number and footer option controls, selects automatic graphic fitting and
' builds the preview; the page spinner then chooses which document PageSet hands to the preview
' control. CheckBox1 adds or removes a separate third page, which changes the page count BPNOM,
' the spinner maximum and the graphic margins that GraphicD and Button4 use to size the drawing
' area. A timer keeps the settings-file state and the date picker current, and Button1 prints once
' the calculated values pass its check; in auto-print mode the form starts hidden, prints and
' closes.
Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: flags, fonts and margin globals are set before the preview is built, so
    ''' the page handlers read current values when PageSet runs.
    ''' </summary>
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' When the shared error flag is set, the form closes at once and none of the remaining
        ' setup runs.
        If ErrorNo000 Then
            Me.Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub
        End If

        ' Mform6PRINT marks auto-print mode: the form starts hidden and Button1 is pressed at the
        ' end of the load.
        If Mform6PRINT Then
            Me.Visible = False
        Else
            Me.Visible = True
        End If
        'ページ設定
        PrintPreviewControl1.Visible = True
        PrintPreviewControl1.Columns = 1

        'デフォルト設定
        NumericUpDown1.Value = 0

        ' Each tick refreshes the settings-file flag and the print date; see Timer1_Tick.
        Timer1.Enabled = True

        ' The date, page-number and footer option groups, their font buttons and their offset
        ' spinners all start disabled.
        GroupBoxA.Enabled = False
        GroupBoxB.Enabled = False
        GroupBoxC.Enabled = False

        GroupBoxA2.Enabled = False
        GroupBoxB2.Enabled = False
        GroupBoxC2.Enabled = False

        DateTimePickerA.Enabled = False

        ButtonFA.Enabled = False
        ButtonFB.Enabled = False
        ButtonFC.Enabled = False

        NumericUpDownAX.Enabled = False
        NumericUpDownAY.Enabled = False
        NumericUpDownBX.Enabled = False
        NumericUpDownBY.Enabled = False
        NumericUpDownCX.Enabled = False
        NumericUpDownCY.Enabled = False


        ' Two pages by default; CheckBox1 raises this to 3 when the graphic gets its own page, and
        ' the page-range tooltips show this value.
        BPNOM = 2 '印刷ページ数　最大ページ数

        ' FONTST is a regular 11-point face, while FONTA, FONTB and FONTC take whatever fonts the
        ' date, page-number and footer dialogs hold at this point.
        FontDialog1.Font = New Font("MS UI Gothic", 11, FontStyle.Regular)
        FONTST = FontDialog1.Font
        FONTA = FontDialogA.Font
        FONTB = FontDialogB.Font
        FONTC = FontDialogC.Font

        FontDialog2.Font = New Font("MS UI Gothic", 9, FontStyle.Regular)
        ' GraphicD measures its label text with FONTPG, so this font affects the scale the graphic
        ' is fitted at.
        FONTPG = FontDialog1.Font

        ToolTipSetUp001()

        ' The graphic margin globals start from the four spinners' current values; GraphicD reads
        ' the spinners again before each fitting.
        GraphUM = NumericUpDownUpM.Value
        GraphBM = NumericUpDownBottomM.Value
        GraphLM = NumericUpDownLeftM.Value
        GraphRM = NumericUpDownRightM.Value

        ' No graphic is marked as set and there is no third page until Button9, Button4 or
        ' CheckBox1 change these flags.
        GraphicOn = False
        NextPage = False

        ' Every page prints with PPrintSetting, so a change from the page setup or from a settings
        ' file reaches pages 2 and 3 even when they were never previewed.
        PrintDocument2.DefaultPageSettings = PPrintSetting
        PrintDocument3.DefaultPageSettings = PPrintSetting

        ' Button9 switches to automatic fitting and builds the preview through PageSet. PageSet
        ' then runs once more on the next line. Its handler is called directly, because a click
        ' on a hidden form (auto-print mode) does nothing.
        Button9_Click(Button9, EventArgs.Empty)

        PageSet()

        ' DefX and DefY record where the form sits after PageSet has shown it.
        DefX = Me.Left
        DefY = Me.Top

        ' In auto-print mode printing runs straight away, and Button1 closes the form once it has
        ' printed.
        If Mform6PRINT Then Button1.PerformClick()


    End Sub

    ''' <summary>
    ''' Looks for a settings file named after SavefileName001 with "p" appended, so "data.x" gives
    ''' "data.xp"; Dir returns an empty string when no such file exists. PSSL and PSLL carry the
    ''' result to the tooltips, and Button8, which loads settings, is enabled only when the file is
    ''' there.
    ''' </summary>
    Private Sub SetPSL()

        FnamePSV = SavefileName001 & "p"
        If Dir(FnamePSV) <> "" Then
            PSSL = True
            PSLL = "設定ファイルあり"
        Else
            PSSL = False
            PSLL = "設定ファイルなし"
        End If

        If PSSL Then
            Button8.Enabled = True
        Else
            Button8.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Besides the error close, each tick keeps Button8 in step with the settings file, so a file
    ''' saved while the form is open becomes loadable without reopening it.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Same error close as in the load, so an error flag raised after loading also shuts the
        ' form.
        If ErrorNo000 Then
            Me.Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub
        End If
        SetPSL()
        ' The date picker follows today only while the date is off; once on, the chosen date stays.
        If Not CheckBoxA.Checked Then DateTimePickerA.Value = Today
    End Sub

    ''' <summary>
    ''' Sets every tooltip on the form; CheckBox1 calls it again so the page-range text follows the
    ''' new BPNOM.
    ''' </summary>
    Private Sub ToolTipSetUp001()
        ' PSLL is brought up to date first, so the load and save tooltips tell of the file as it is.
        SetPSL()
        ToolTip1.SetToolTip(Button1, "印刷します。")
        ToolTip1.SetToolTip(TextBox0001, "ページの表示番号" & vbCrLf & " 1 ～ " & BPNOM & " ページ")

        ' A NumericUpDown is made of child controls, so the tooltip is set on each child to appear
        ' over its text box and arrows.
        For Each C As Control In NumericUpDown1.Controls
            ToolTip1.SetToolTip(C, "ページの表示番号" & vbCrLf & " 1 ～ " & BPNOM & " ページ")
        Next
        ToolTip1.SetToolTip(Button5, "印刷マージンを設定します。")
        ToolTip1.SetToolTip(TextBox1, "印刷プレビューの倍率")
        ToolTip1.SetToolTip(ComboBox6, "現在の倍率")
        ToolTip1.SetToolTip(Button3, "印刷のフォント設定")
        ToolTip1.SetToolTip(Button8, "印刷の設定を読込ます。" & vbCrLf & PSLL)
        ToolTip1.SetToolTip(Button7, "印刷の設定を保存します。" & vbCrLf & PSLL)
        ToolTip1.SetToolTip(Button2, "印刷設定を終了します。")
        ToolTip1.SetToolTip(CheckBox1, "グラフィックを別ページに印刷したい場合のみ" & vbCrLf & "チェックしてください。")
        ToolTip1.SetToolTip(Button9, "グラフィックを自動調節し入力します。")
        ToolTip1.SetToolTip(Button10, "グラフィックのフォントを変更します。")
        ToolTip1.SetToolTip(Button4, "グラフィックを手動調節します。")
        ToolTip1.SetToolTip(Button6, "設定に従いグラフィックを入力します。")

        ToolTip1.SetToolTip(Label1, "グラフィックの入力幅を変更できます。" & vbCrLf & "値はページのマージン幅からになります。")
        ToolTip1.SetToolTip(Label2, "グラフィックの入力幅を変更できます。" & vbCrLf & "値はページのマージン幅からになります。")
        ToolTip1.SetToolTip(Label3, "グラフィックの入力幅を変更できます。" & vbCrLf & "値はページのマージン幅からになります。")
        ToolTip1.SetToolTip(Label4, "グラフィックの入力幅を変更できます。" & vbCrLf & "値はページのマージン幅からになります。")
        For Each C As Control In NumericUpDownUpM.Controls
            ToolTip1.SetToolTip(C, "グラフィックの入力幅を変更できます。" & vbCrLf & "値はページのマージン幅からになります。")
        Next
        For Each C As Control In NumericUpDownBottomM.Controls
            ToolTip1.SetToolTip(C, "グラフィックの入力幅を変更できます。" & vbCrLf & "値はページのマージン幅からになります。")
        Next
        For Each C As Control In NumericUpDownLeftM.Controls
            ToolTip1.SetToolTip(C, "グラフィックの入力幅を変更できます。" & vbCrLf & "値はページのマージン幅からになります。")
        Next
        For Each C As Control In NumericUpDownRightM.Controls
            ToolTip1.SetToolTip(C, "グラフィックの入力幅を変更できます。" & vbCrLf & "値はページのマージン幅からになります。")
        Next
        ToolTip1.SetToolTip(CheckBoxA, "印刷日付を入力したい場合のみ" & vbCrLf & "チェックしてください。")
        ToolTip1.SetToolTip(DateTimePickerA, "印刷日付を変更できます。")
        ToolTip1.SetToolTip(ButtonFA, "印刷日付のフォントを変更できます。")
        ToolTip1.SetToolTip(ComboBoxA1, "印刷日付のスタイルを変更できます。")
        ToolTip1.SetToolTip(ComboBoxA2, "印刷日付の位置を変更できます。")
        ToolTip1.SetToolTip(CheckBoxAU, "下線を付けます。")
        ToolTip1.SetToolTip(CheckBoxAB, "囲い線を付けます。")
        ToolTip1.SetToolTip(ButtonA, "日付を入力してプレビューに表示します。")
        ToolTip1.SetToolTip(CheckBoxAS, "印刷日付の位置を任意で変更できます。")
        For Each C As Control In NumericUpDownAX.Controls
            ToolTip1.SetToolTip(C, "印刷日付の位置を初期入力位置から" & vbCrLf & "X　方向へ移動します。")
        Next
        For Each C As Control In NumericUpDownAY.Controls
            ToolTip1.SetToolTip(C, "印刷日付の位置を初期入力位置から" & vbCrLf & "Y　方向へ移動します。")
        Next
        ToolTip1.SetToolTip(CheckBoxB, "ページ番号を入力したい場合のみ" & vbCrLf & "チェックしてください。")
        ToolTip1.SetToolTip(ButtonFB, "ページ番号のフォントを変更できます。")
        ToolTip1.SetToolTip(ComboBoxB1, "ページ番号のスタイルを変更できます。")
        ToolTip1.SetToolTip(ComboBoxB2, "ページ番号の位置を変更できます。")
        ToolTip1.SetToolTip(CheckBoxBU, "下線を付けます。")
        ToolTip1.SetToolTip(CheckBoxBB, "囲い線を付けます。")
        ToolTip1.SetToolTip(ButtonB, "ページ番号を入力してプレビューに表示します。")
        ToolTip1.SetToolTip(CheckBoxBS, "ページ番号の位置を任意で変更できます。")
        For Each C As Control In NumericUpDownBX.Controls
            ToolTip1.SetToolTip(C, "ページ番号の位置を初期入力位置から" & vbCrLf & "X　方向へ移動します。")
        Next
        For Each C As Control In NumericUpDownBY.Controls
            ToolTip1.SetToolTip(C, "ページ番号の位置を初期入力位置から" & vbCrLf & "Y　方向へ移動します。")
        Next
        ToolTip1.SetToolTip(CheckBoxC, "フッターを入力したい場合のみ" & vbCrLf & "チェックしてください。")
        ToolTip1.SetToolTip(ButtonFC, "フッターのフォントを変更できます。")
        ToolTip1.SetToolTip(TextBoxC, "フッターのテキストを入力してください。")
        ToolTip1.SetToolTip(ComboBoxC, "フッターの位置を変更できます。")
        ToolTip1.SetToolTip(CheckBoxCU, "下線を付けます。")
        ToolTip1.SetToolTip(CheckBoxCB, "囲い線を付けます。")
        ToolTip1.SetToolTip(ButtonC, "フッターを入力してプレビューに表示します。")
        ToolTip1.SetToolTip(CheckBoxCS, "フッターの位置を任意で変更できます。")
        For Each C As Control In NumericUpDownCX.Controls
            ToolTip1.SetToolTip(C, "フッターの位置を入力位置から" & vbCrLf & "X　方向へ移動します。")
        Next
        For Each C As Control In NumericUpDownCY.Controls
            ToolTip1.SetToolTip(C, "フッターの位置を入力位置から" & vbCrLf & "Y　方向へ移動します。")
        Next

        ' Margins are in hundredths of an inch and 1 mm is about 3.94 of those, so a margin of 100
        ' (one inch) gives 100 / 3.94 = 25.38, which the Integer assignment rounds to 25 mm.
        Dim YYTP As Integer = PPrintSetting.Margins.Top / 3.94 '1/100インチをmmに変換
        Dim YYBT As Integer = PPrintSetting.Margins.Bottom / 3.94 '1/100インチをmmに変換
        Dim XXLF As Integer = PPrintSetting.Margins.Left / 3.94 '1/100インチをmmに変換
        Dim XXRT As Integer = PPrintSetting.Margins.Right / 3.94 '1/100インチをmmに変換

        ' The pixel figures come from YYTOP, YYBOTTOM, XXTOP and XXBOTTOM, which this method only
        ' reads; they appear beside the millimetre values just computed.
        ToolTip1.SetToolTip(PrintPreviewControl1, vbCrLf & "現在のマージン幅" & vbCrLf & "上 " & YYTOP & "pixcel = " & YYTP & "mm" & vbCrLf & "下 " & YYBOTTOM & "pixcel = " & YYBT & "mm" & vbCrLf & "左 " & XXTOP & "pixcel = " & XXLF & "mm" & vbCrLf & "右 " & XXBOTTOM & "pixcel = " & XXRT & "mm")
    End Sub
    ''' <summary>
    ''' Gives the preview control the document for the page chosen on NumericUpDown1: 0 and 1 give
    ''' PrintDocument1, 2 gives PrintDocument2, 3 gives PrintDocument3, and any other value keeps
    ''' the current document. Each case first assigns PPrintSetting to that document's page
    ''' settings, then shows the form; an error there is shown in a message box and the remaining
    ''' steps still run.
    ''' </summary>
    Private Sub PageSet()

        Select Case NumericUpDown1.Value
            Case 0
                Try
                    PrintDocument1.DefaultPageSettings = PPrintSetting
                    PrintPreviewControl1.Document = PrintDocument1
                    Me.Show()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                'ページ設定
                PrintPreviewControl1.Visible = True
                PrintPreviewControl1.Columns = 1 '行数
            Case 1
                Try
                    PrintDocument1.DefaultPageSettings = PPrintSetting
                    PrintPreviewControl1.Document = PrintDocument1
                    Me.Show()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                'ページ設定
                PrintPreviewControl1.Visible = True
                PrintPreviewControl1.Columns = 1 '行数

            Case 2
                Try
                    PrintDocument2.DefaultPageSettings = PPrintSetting
                    PrintPreviewControl1.Document = PrintDocument2
                    Me.Show()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                'ページ設定
                PrintPreviewControl1.Visible = True
                PrintPreviewControl1.Columns = 1 '行数

            Case 3
                Try
                    PrintDocument3.DefaultPageSettings = PPrintSetting
                    PrintPreviewControl1.Document = PrintDocument3
                    Me.Show()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                'ページ設定
                PrintPreviewControl1.Visible = True
                PrintPreviewControl1.Columns = 1 '行数
        End Select
        ' The preview keeps its drawn pages until told to draw them again from the document.
        PrintPreviewControl1.InvalidatePreview()

    End Sub

    ''' <summary>
    ''' Bound to both TextChanged and ValueChanged, so typing in the box as well as clicking the
    ''' arrows runs ASet and then rebuilds the preview.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown1.TextChanged, NumericUpDown1.ValueChanged
        ASet()
        PageSet()
    End Sub

    ''' <summary>
    ''' The page setup dialog works on PPrintSetting itself, so its changes land in the shared
    ''' settings, which are then assigned to documents 1 and 2 before the preview is rebuilt.
    ''' </summary>
    Private Sub PSet()

        Try
            PageSetupDialog1.PageSettings = PPrintSetting
            PageSetupDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        PrintDocument1.DefaultPageSettings = PPrintSetting
        PrintDocument2.DefaultPageSettings = PPrintSetting

        Try
            PageSet()
            Me.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        PSet()
    End Sub

    ''' <summary>
    ''' Clicks on the form, the preview and the three apply buttons ButtonA, ButtonB and ButtonC all
    ''' share this handler, which runs ASet.
    ''' </summary>
    Private Sub Form6_Click(sender As Object, e As EventArgs) Handles Me.Click, PrintPreviewControl1.Click, ButtonC.Click, ButtonB.Click, ButtonA.Click
        ASet()
    End Sub


    ''' <summary>
    ''' Maps the zoom list to the preview's Zoom factor, where 1 means 100%. Fixed entries are
    ''' matched as text, including the leading space on the two-digit ones; any other text is read
    ''' as a percentage, so typing 120 gives 120 / 100 = 1.2.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged


        Select Case ComboBox6.Text

            ' 自動 (automatic) lets the control choose the zoom itself.
            Case "自動"
                PrintPreviewControl1.AutoZoom = True

            Case "500%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 5

            Case "200%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 2

            Case "150%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 1.5

            Case "100%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 1

            Case " 75%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 0.75

            Case " 50%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 0.5

            Case " 25%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 0.25

            Case " 10%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 0.1

            Case Else
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = ComboBox6.Text / 100

        End Select

    End Sub

    ''' <summary>
    ''' Prints PrintDocument1 and PrintDocument2 every time and PrintDocument3 only when the graphic
    ''' has its own page; in auto-print mode the form then closes.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        ' Printing is allowed only when every input passes CulCheck's rules. Otherwise a warning
        ' is shown and nothing is printed.
        If D > 0 And (A > 0 Or _
            A = 0) And U > 0 And (Q > 0 Or _
            Q < 1) And K <= 20 And K >= 3 And R33 > 0 _
             Then

        Else
            MsgBox("計算してください。" & vbCrLf, MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If

        ' The preview leaves its own controller on the document it drew, so printing goes back
        ' through the standard one, which sends the pages to the printer.
        PrintDocument1.PrintController = New Printing.StandardPrintController
        ' All three documents share the one controller object created above.
        PrintDocument2.PrintController = PrintDocument1.PrintController
        PrintDocument3.PrintController = PrintDocument1.PrintController

        ' Each Print call starts its own print job, sent in page order.
        PrintDocument1.Print()
        PrintDocument2.Print()

        If NextPage Then PrintDocument3.Print()

        If Mform6PRINT Then Me.Close()

    End Sub



    ''' <summary>
    ''' Turning the separate graphic page on gives three pages and sets all four graphic margins to
    ''' 20; turning it off returns to two pages with top, bottom, left and right margins of 0, 0, 60
    ''' and 60.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked Then
            NextPage = True
            BPNOM = 3
            NumericUpDown1.Maximum = BPNOM
            NumericUpDownUpM.Value = 20
            NumericUpDownBottomM.Value = 20
            NumericUpDownLeftM.Value = 20
            NumericUpDownRightM.Value = 20

            ' The globals are read back from the spinners right after they are set, so GraphicD
            ' and Button4 size the graphic with the new margins.
            GraphUM = NumericUpDownUpM.Value
            GraphBM = NumericUpDownBottomM.Value
            GraphLM = NumericUpDownLeftM.Value
            GraphRM = NumericUpDownRightM.Value

        Else
            NextPage = False
            BPNOM = 2
            ' Page 3 no longer exists, so the spinner moves to page 2 before its maximum drops;
            ' that change runs the spinner's handler, which redraws page 2.
            If NumericUpDown1.Value = 3 Then NumericUpDown1.Value = 2
            NumericUpDown1.Maximum = BPNOM
            NumericUpDownUpM.Value = 0
            NumericUpDownBottomM.Value = 0
            NumericUpDownLeftM.Value = 60
            NumericUpDownRightM.Value = 60

            GraphUM = NumericUpDownUpM.Value
            GraphBM = NumericUpDownBottomM.Value
            GraphLM = NumericUpDownLeftM.Value
            GraphRM = NumericUpDownRightM.Value
        End If

        ' Rebuilds the tooltips so the page range reads 1 to the new BPNOM.
        ToolTipSetUp001()

    End Sub


    ''' <summary>
    ''' Works out a scale and offset for the automatic graphic on the page drawn through GD. The
    ''' free area is XXWIDTH by YYHEIGHT less the graphic margins. With GraphicDefault set it tries
    ''' scales 2, 3, 4 and so on until the drawing no longer fits, keeps the last fitting scale in
    ''' SCAL, centres the drawing in the free area and leaves the needed shift in VXAX and VXAY. If
    ''' scales 2 and 3 fit and 4 does not, SCAL is 3; if even 2 does not fit, SCAL is 1. With
    ''' GraphicDefault off only the margins and free area are updated.
    ''' </summary>
    Private Sub GraphicD(ByVal GD As Graphics)

        GraphUM = NumericUpDownUpM.Value
        GraphBM = NumericUpDownBottomM.Value
        GraphLM = NumericUpDownLeftM.Value
        GraphRM = NumericUpDownRightM.Value

        ' Both branches give the same width; when the graphic shares a page, a further 25 * NXXB
        ' is taken off the height.
        If CheckBox1.Checked Then
            PictureSizeX = XXWIDTH - GraphLM - GraphRM
            PictureSizeY = YYHEIGHT - GraphUM - GraphBM
        Else
            PictureSizeX = XXWIDTH - GraphLM - GraphRM
            PictureSizeY = YYHEIGHT - 25 * NXXB - GraphUM - GraphBM
        End If

        Dim TPS As Integer '尺度の上下の±の幅
        Dim GraphicDRA013 As Boolean

        If GraphicDefault Then
            Dim SCALW As Integer
            Dim X1() As Integer
            Dim GraphicDRA007 As Integer
            Dim PictureSpaceX, PictureSpaceY As Double
            Dim Y1() As Integer
            Dim GraphicDRA008 As Integer
            Dim W1() As Double

            With GD

                '円弧　三中心計算

                ReDim W1(10)
                ReDim X1(4)
                ReDim Y1(4)

                ' These constants enter every extent computed below, so changing any of them
                ' shifts the scale that fits.
                XXX = 300
                YYY = 300
                SCALW = 1
                SCALPLUS = 0
                XSCAL = 30
                YSCAL = 30
                XYPLUS = 20
                YAM = 2 '倍率　２
                PLUSZERO = 5

                TPS = 10
                ' W1(1) and W1(2) are the left and top edges at scale SCALW, pushed out by a label
                ' height and TPS; W1(3) and W1(7) are two candidate right edges and W1(4) the
                ' bottom. The loop stops at the first scale where the width to either right edge,
                ' W1(5) or W1(8), or the height W1(6) exceeds the free area.
                Do

                    SCALW = SCALW + 1

                    W1(1) = (E_(50) * SCALW) - (LR * SCALW) + XXX - (XSCAL + (XYPLUS * 2)) - .MeasureString("YR=", FONTPG).Height - TPS
                    W1(2) = (Y_(50) * SCALW) - (YR * SCALW) - (D * SCALW) + YYY - (YSCAL + (XYPLUS * 2)) - .MeasureString("LR=", FONTPG).Height - TPS
                    W1(3) = (L22 * SCALW) + XXX + TPS
                    W1(4) = (Y_(50) * SCALW) + YYY + TPS
                    W1(5) = W1(3) - W1(1)
                    W1(6) = W1(4) - W1(2)
                    W1(7) = (E_(0) * SCALW) + XXX + .MeasureString("γ=" & Format(U, "##0.##0") & "kN/㎥", FONTPG).Width + TPS
                    W1(8) = W1(7) - W1(1)

                Loop While Not _
                (PictureSizeX < W1(5) Or PictureSizeX < W1(8) Or PictureSizeY < W1(6))

                ' The choice of right edge is made at the failing scale SCALW and reused at SCAL
                ' below; on a tie the label edge X1(2) is used.
                If W1(5) > W1(8) Then
                    GraphicDRA013 = True
                End If

                ' Step back to the last scale that fit.
                SCAL = SCALW - 1

                '１，内
                X1(0) = (E_(50) * SCAL) - (LR * SCAL) + XXX - (XSCAL + (XYPLUS * 2)) - .MeasureString("YR=", FONTPG).Height - TPS
                Y1(0) = (Y_(50) * SCAL) - (YR * SCAL) - (D * SCAL) + YYY - (YSCAL + (XYPLUS * 2)) - .MeasureString("LR=", FONTPG).Height - TPS
                '２，外
                X1(1) = (L22 * SCAL) + XXX + TPS
                Y1(1) = (Y_(50) * SCAL) + YYY + TPS
                '３，右
                X1(2) = (E_(0) * SCAL) + XXX + .MeasureString("γ=" & Format(U, "##0.##0") & "kN/㎥", FONTPG).Width + TPS

                If GraphicDRA013 Then '１，内 から ２，外
                    X1(4) = X1(1) - X1(0)
                Else '１，内 から ３，右
                    X1(4) = X1(2) - X1(0)
                End If

                Y1(4) = Y1(1) - Y1(0)

                ' Half of the spare room goes on each side: a free width of 1000 and a drawing
                ' width of 800 give (1000 - 800) / 2 = 100, so the target x is 300 + 100 = 400.
                ' When the drawing is larger than the area, the space is negative.
                PictureSpaceX = (PictureSizeX - X1(4)) / 2
                PictureSpaceY = (PictureSizeY - Y1(4)) / 2

                GraphicDRA007 = CInt(XXX + PictureSpaceX) '1/2回転後の離れ
                GraphicDRA008 = CInt(YYY + PictureSpaceY) '1/2回転後の離れ

                '１，内
                PrintX = X1(0)
                PrintY = Y1(0)

                '目標点　－　現在の座標
                VXAX = GraphicDRA007 - PrintX
                VXAY = GraphicDRA008 - PrintY

            End With
        End If
    End Sub

    ''' <summary>
    ''' Selects automatic fitting through GraphicDefault, marks a graphic as set and rebuilds the
    ''' preview for the current page.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        GraphicDefault = True
        GraphicOn = True

        If GraphicOn = True Then
            Try
                PageSet()
                Me.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            MsgBox("印刷用グラフィックの設定を行ってください。", MsgBoxStyle.Exclamation, "注意")
        End If
    End Sub

    ''' <summary>
    ''' Selects manual fitting: GraphicDefault is cleared and a new Form4 opens maximised, with a
    ''' fixed border and its title prefixed with 印刷用.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        GraphicDefault = False
        GraphicOn = True

        Dim f4 = New Form4
        f4.Show()

        GraphUM = NumericUpDownUpM.Value
        GraphBM = NumericUpDownBottomM.Value
        GraphLM = NumericUpDownLeftM.Value
        GraphRM = NumericUpDownRightM.Value

        ' Same free-area rule as in GraphicD, so both fitting modes size the drawing area alike.
        If CheckBox1.Checked Then
            PictureSizeX = XXWIDTH - GraphLM - GraphRM
            PictureSizeY = YYHEIGHT - GraphUM - GraphBM
        Else
            PictureSizeX = XXWIDTH - GraphLM - GraphRM
            PictureSizeY = YYHEIGHT - 25 * NXXB - GraphUM - GraphBM
        End If

        With f4
            .WindowState = FormWindowState.Maximized
            .FormBorderStyle = FormBorderStyle.FixedSingle
            .Text = "印刷用" & .Text
        End With

    End Sub


End Class
