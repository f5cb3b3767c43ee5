''' <summary>
''' A step-by-step input assistant walks the user through eleven parameters in a fixed order (D, φ,
''' γ, C, Q, δ, K, q, L[1], L[2], R[3]) and then an end step. The current step is held by twelve
''' Boolean flags, and navigation clears every other flag whenever it sets one. Button3 moves
''' forward and Button1 moves back, each re-rendering through Change (help text and labels),
''' PictureOn (a red circle on the diagram) and TextBox_Reload (entry reset). Button2 stores the
''' entered value in the shared TextNo_001, sets that step's module-level flag and MFO7A, and then
''' clicks Button3 to advance. At the end step, Button2 closes the form instead.
''' </summary>
Public Class Form7

    '入力項目のフラグ
    Private D_Text As Boolean
    ''' <summary>
    ''' A_Text through End_Text, with D_Text above, are the step flags. The Button1 and Button3
    ''' ElseIf chains act on the first True flag in declaration order, so only one of them should be
    ''' True.
    ''' </summary>
    Private A_Text As Boolean
    Private U_Text As Boolean
    Private C_Text As Boolean
    Private Q_Text As Boolean
    Private T_Text As Boolean
    Private K_Text As Boolean
    Private Q11_Text As Boolean
    Private L11_Text As Boolean
    Private L22_Text As Boolean
    Private R33_Text As Boolean
    Private End_Text As Boolean

    '説明文
    Private Text01_(11) As String

    '初期位置
    Private DefX As Integer
    ''' <summary>
    ''' DefX and DefY hold the form's position as it was at load. Form7_Closing writes them back, so
    ''' a form the user has dragged is put back in its starting place as it closes.
    ''' </summary>
    Private DefY As Integer

    '=================＝
#Region "一度のみ初期処理／Form_Load"

    ''' <summary>
    ''' Order matters here. TextOn must fill Text01_ before Change reads it. Button1.PerformClick
    ''' runs while D_Text is True, so it takes its first branch: it renders step D, draws its
    ''' circle, resets the entry and disables Back.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '【Form7_Load】

        '従属する親のエラーチェック
        If ErrorNo000 = True Then
            ' When the parent has flagged an error, the form closes and hides itself and skips all
            ' initialisation.
            Me.Close()
            Me.Enabled() = False : Me.Hide() : Me.Visible = False : Exit Sub
        End If

        ' The position is captured before anything else runs, so Closing can restore it.
        DefX = Me.Left
        DefY = Me.Top

        'Text_FlagにTrue
        D_Text = True : A_Text = False : U_Text = False : C_Text = False
        ' End_Text is not assigned here, so it keeps whatever value the field already holds.
        Q_Text = False : T_Text = False : K_Text = False
        Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False

        '全てのTextをOn
        TextOn()
        '全てのTextの変換
        Change()
        '戻るボタンのPerformClick
        Button1.PerformClick()

    End Sub


    '==================================
    Private Sub TextOn()
        '【TextOn】

        '全てのTextをOn
        'D を設定
        Me.Text01_(0) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A001 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + "深さは 0 m 以上です。" + vbCrLf + "必ず入力してください。"
        'φ を設定
        Me.Text01_(1) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A002 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + _
                        "摩擦角は 0 度 または 0 度 以上です。" + vbCrLf + "必ず入力してください。" + vbCrLf + vbCrLf + "[" & A004 & "]" + vbCrLf + "を入力する場合は、" + vbCrLf + "任意の入力です。"
        'γ を設定
        Me.Text01_(2) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A003 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + _
                        "単位重量は 0 kN/㎥ 以上です。" + vbCrLf + "必ず入力してください。"
        'C を設定
        Me.Text01_(3) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A004 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + _
                        "粘着力は、" + vbCrLf + "任意の入力です。" + vbCrLf + vbCrLf + "[" & A002 & "]" + vbCrLf + "を入力していない場合は、" + vbCrLf + "入力してください。"
        'Q を設定
        Me.Text01_(4) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A005 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + "係数は 0.0 ～ 1.0 です。" + vbCrLf + "必ず入力してください。" + vbCrLf
        'T を設定
        Me.Text01_(5) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A006 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + "壁面摩擦角は、" + vbCrLf + "任意の入力です。" + vbCrLf
        'K を設定
        Me.Text01_(6) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A007 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + "分割数は 3 ～ 20 までです。" + vbCrLf + "必ず入力してください。" + vbCrLf
        'Q[1] を設定
        Me.Text01_(7) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A008 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + "地表面上載荷重は、" + vbCrLf + "任意の入力です。" + vbCrLf
        'L[1] を設定
        Me.Text01_(8) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A009 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + _
                        "上載荷重始点までの距離は、" + vbCrLf + "入力の必要はありませんが" + vbCrLf + "地表面上載荷重を入力した場合" + vbCrLf + "必ず入力してください。" + vbCrLf
        'L[2] を設定
        Me.Text01_(9) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A010 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + _
                        "上載荷重終点までの距離は、" + vbCrLf + "入力の必要はありませんが" + vbCrLf + "地表面上載荷重を入力した場合" + vbCrLf + "必ず入力してください。" + vbCrLf
        'R[3] を設定
        Me.Text01_(10) = A000 & "の入力" + vbCrLf + vbCrLf + "[" & A011 & "]" + vbCrLf + "を入力してください。" + vbCrLf + vbCrLf + _
                         "増分値は 0 以上です。" + vbCrLf + "必ず入力してください。" + vbCrLf

        '終了
        Me.Text01_(11) = "入力終了です。" + vbCrLf + vbCrLf + "終了をクリックして、" + vbCrLf + "入力補助を終了してください。" + vbCrLf + vbCrLf + vbCrLf + vbCrLf


    End Sub
    '==================================
    Private Sub PictureOn()
        '【PictureOn】

        PictureBox1.Refresh()

        ' Refresh clears the box first, then one red circle marks the current step's label on the
        ' diagram. Only D, Q, q, L[1] and L[2] have positions, so every other step leaves the
        ' diagram unmarked. The marks are drawn through CreateGraphics rather than in Paint, so
        ' they vanish when the control repaints. PictureBox1_Click draws them again.
        Dim w_Font As Font 'フォント
        Dim w_H, w_W, w_MaxW, w_MaxH As Integer '高さ,幅,幅の分割数,高さの分割数
        Dim w_Pen_P2 As Pen 'ペン設定

        Dim myGraphics As Drawing.Graphics
        ' This Graphics object is disposed at the end of the method once every circle has been
        ' drawn.
        myGraphics = PictureBox1.CreateGraphics()
        w_Font = New Font("MS UI Gothic", 9, FontStyle.Regular) 'フォント・サイズ・書式を設定
        w_Pen_P2 = New Pen(Color.Black) 'ペン設定(黒色)

        w_Pen_P2.Width = 0.2                                'ペン幅を設定
        w_Pen_P2.DashStyle = Drawing2D.DashStyle.Dot    '点模様 

        '単位寸法
        w_MaxW = 20
        w_W = Microsoft.VisualBasic.Format(PictureBox1.Width / w_MaxW, "##0")    'W幅の作成
        w_MaxH = 20
        w_H = Microsoft.VisualBasic.Format(PictureBox1.Height / w_MaxH, "##0")   'H高さの作成

        ' Circle positions use w_MaxH, a constant 20, as a grid unit rather than the control's
        ' size, so they are fixed pixel coordinates. Subtracting 15 (half of the 30-pixel circle)
        ' turns each computed point into a centre.
        Dim w_Point_1(1) As Integer

        'D
        If D_Text = True Then
            ' For D: x = 1*20-15 = 5 and y = 13*20+5-15 = 250, so the 30×30 bounds centre the
            ' circle at (20, 265).
            w_Point_1(0) = 1 * w_MaxH - 15
            w_Point_1(1) = 13 * w_MaxH + 5 - 15
            ' A sweep from 0 to 360 degrees draws the arc as a full circle.
            myGraphics.DrawArc(Pens.Red, w_Point_1(0), w_Point_1(1), 30, 30, 0, 360)
        End If

        'Q
        If Q_Text = True Then
            ' For Q: x = 4*20+5-15 = 70 and y = 16*20+7-15 = 312, giving a centre at (85, 327).
            w_Point_1(0) = 4 * w_MaxH + 5 - 15
            w_Point_1(1) = 16 * w_MaxH + 7 - 15
            myGraphics.DrawArc(Pens.Red, w_Point_1(0), w_Point_1(1), 30, 30, 0, 360)
        End If

        'Q[1]
        If Q11_Text = True Then
            '【Q[1]】
            w_Point_1(0) = 20 * w_MaxH + 12 - 15
            ' For q the top-left corner is (397, 157), so the centre is at (412, 172).
            w_Point_1(1) = 8 * w_MaxH + 12 - 15
            myGraphics.DrawArc(Pens.Red, w_Point_1(0), w_Point_1(1), 30, 30, 0, 360)
        End If

        'L[1]
        If L11_Text = True Then
            '【L[1]】
            w_Point_1(0) = 14 * w_MaxH + 8 - 15
            ' For L[1] the top-left corner is (273, 95), so the centre is at (288, 110).
            w_Point_1(1) = 5 * w_MaxH + 10 - 15
            myGraphics.DrawArc(Pens.Red, w_Point_1(0), w_Point_1(1), 30, 30, 0, 360)
        End If

        'L[2]
        If L22_Text = True Then
            '【L[2]】
            w_Point_1(0) = 16 * w_MaxH - 15
            ' For L[2] the top-left corner is (305, 55), so the centre is at (320, 70).
            w_Point_1(1) = 3 * w_MaxH + 10 - 15
            myGraphics.DrawArc(Pens.Red, w_Point_1(0), w_Point_1(1), 30, 30, 0, 360)
        End If

        ' The Graphics object is released here. Each call creates a new one, so the drawing does
        ' not persist between calls.
        myGraphics.Dispose()
        w_Font.Dispose()
        w_Pen_P2.Dispose()
    End Sub
    '==================================
    Private Sub Change()
        '【Change】

        'Text_Flagに従い内容変換
        If D_Text = True Then
            '深さD
            TextBox01.Text() = Text01_(0)
            ' Each flag has its own If rather than an ElseIf. With one flag set, only one block
            ' writes the help text into TextBox01, the symbol into TextBox02 and the unit into
            ' TextBox03. If several flags were True, the last matching block would win.
            TextBox02.Text() = ":  D  ="
            TextBox03.Text() = "ｍ"
        End If
        If A_Text = True Then
            '内部摩擦角φ(度)
            TextBox01.Text() = Text01_(1)
            TextBox02.Text() = ":  φ ="
            TextBox03.Text() = "度"
        End If
        If U_Text = True Then
            '単位体積重量γ(kN/㎥)
            TextBox01.Text() = Text01_(2)
            TextBox02.Text() = ":  γ ="
            TextBox03.Text() = "kN/㎥"
        End If
        If C_Text = True Then
            '粘着力C(KN/㎡)
            TextBox01.Text() = Text01_(3)
            TextBox02.Text() = ":  C  ="
            TextBox03.Text() = "kN/㎡"
        End If
        If Q_Text = True Then
            '係数
            TextBox01.Text() = Text01_(4)
            TextBox02.Text() = ": ma ="
            ' The coefficient (Q) and the division count (K) are dimensionless, so their unit box
            ' is cleared.
            TextBox03.Text() = ""
        End If
        If T_Text = True Then
            '壁面摩擦角(度)δ
            TextBox01.Text() = Text01_(5)
            TextBox02.Text() = ":  δ ="
            TextBox03.Text() = "度"
        End If
        If K_Text = True Then
            '分割数K
            TextBox01.Text() = Text01_(6)
            TextBox02.Text() = ":  K  ="
            TextBox03.Text() = ""
        End If
        If Q11_Text = True Then
            '地表面上載荷重
            TextBox01.Text() = Text01_(7)
            TextBox02.Text() = ":  q  ="
            TextBox03.Text() = "kN/㎡"
        End If
        If L11_Text = True Then
            'L[1]
            TextBox01.Text() = Text01_(8)
            TextBox02.Text() = ":L[1]="
            TextBox03.Text() = "ｍ"
        End If
        If L22_Text = True Then
            'L[2]
            TextBox01.Text() = Text01_(9)
            TextBox02.Text() = ":L[2]="
            TextBox03.Text() = "ｍ"
        End If
        If R33_Text = True Then
            'R[3]
            TextBox01.Text() = Text01_(10)
            TextBox02.Text() = ":R[3]="
            TextBox03.Text() = "ｍ"
        End If
        If End_Text = True Then
            '最終は不要
            TextBox01.Text() = Text01_(11)
            ' The end step has no value to enter, so both the symbol and unit boxes are emptied.
            TextBox02.Text() = ""
            TextBox03.Text() = ""
        End If

    End Sub

    '------------------------------------
    Private Sub TextBox_Reload()
        '【TextBox_Reload】

        '数値(D)に　0.000を設定
        TextBox001.Text() = "0.000"
        ' Every navigation path calls this, so a value typed at one step never carries over to the
        ' next. At the end step TextBox001 is disabled, and Focus has no effect on a disabled
        ' control.
        TextBox001.Focus()

    End Sub
#End Region
    '=================＝
#Region "Paint"

    '==================================
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        '【PictureBox1_Paint】

    End Sub

#End Region
    '=================＝
#Region "入力制限"

    '==================================
    Private Sub TextBox001_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox001.KeyPress
        '【TextBox001_KeyPress】

        Select Case e.KeyChar
            ' Only Backspace, '-', the digits and '.' pass; any other key is discarded by setting
            ' Handled. Position and count are not checked, so text such as "1.2.3" or "--5" can be
            ' typed, and Val in Button2_Click decides what number it yields.
            Case Chr(8)
                'BackSpace
            Case Chr(45)
                '「-」
            Case Chr(48) To Chr(57)
                '数字
            Case "."
                '小数点
            Case Else
                '入力を無効にする
                e.Handled = True
        End Select

        Exit Sub

    End Sub

#End Region
    '=================＝
#Region "戻る"

    '==================================
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '【Button1_Click】〈戻る〉

        '進むをONへ
        TextBox001.Enabled = True : Button1.Enabled = True : Button3.Enabled = True

        ' Step D has nothing before it, so Back here only re-renders step D and disables itself.
        ' The first three controls were just enabled, so Back is the only one that ends up
        ' disabled.
        If D_Text = True Then
            '戻るボタン使用不可
            Button1.Enabled = False
            '入力をYes、戻るをNoに設定
            Button2.Text = "入    力"
            Change()
            PictureOn()
            TextBox_Reload()

            Exit Sub
        End If

        'Text_Flagに従い内容変換
        If A_Text = True Then
            'Text_FlagをDに
            D_Text = True : A_Text = False : U_Text = False : C_Text = False
            ' Each branch of this chain selects the step one before the current one and clears
            ' every other flag, mirroring Button3's forward chain in reverse.
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

            ' Reaching the first step by going back disables Back, matching the D branch above.
            Button1.Enabled = False 'ボタン戻る使用不可
        ElseIf U_Text = True Then
            'Text_Flagをφに
            D_Text = False : A_Text = True : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf C_Text = True Then
            'Text_Flagをγに
            D_Text = False : A_Text = False : U_Text = True : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf Q_Text = True Then
            'Text_FlagをCに
            D_Text = False : A_Text = False : U_Text = False : C_Text = True
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf T_Text = True Then
            'Text_FlagをQに
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = True : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf K_Text = True Then
            'Text_FlagをTに
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = True : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf Q11_Text = True Then
            'Text_FlagをKに
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = True
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf L11_Text = True Then
            'Text_FlagをQ[1]に
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = True : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf L22_Text = True Then
            'Text_FlagをL[1]に
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = True : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf R33_Text = True Then
            'Text_FlagをL[2]に
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = True : R33_Text = False
            End_Text = False

        ElseIf End_Text = True Then
            '終了
            'Text_FlagをR[3]に
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            ' Leaving the end step returns to R[3]. TextBox001 and Button3 were disabled on
            ' reaching the end step and were re-enabled at the top of this handler. The caption
            ' set below switches Button2 from finish back to input.
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = True
            End_Text = False
        End If

        '入力をYes、戻るをNoに設定
        Button2.Text = "入    力"

        ' Rendering follows the same order as every other navigation path: content, then diagram
        ' mark, then entry reset.
        Change()
        PictureOn()
        TextBox_Reload()

    End Sub

    '==================================
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '【Button2_Click】〈入力〉

        If D_Text = True Then
            ' Val takes the leading number from the entry. "12.5" gives 12.5, "1.2.3" gives 1.2,
            ' and an empty entry or a lone "-" gives 0. Every step writes the same TextNo_001, so
            ' each entry overwrites the previous one. The matching flag such as D_T records which
            ' parameter the value belongs to.
            TextNo_001 = Val(TextBox001.Text())
            D_T = True
        End If
        If A_Text = True Then
            TextNo_001 = Val(TextBox001.Text())
            A_T = True
        End If
        If U_Text = True Then
            TextNo_001 = Val(TextBox001.Text())
            U_T = True
        End If
        If C_Text = True Then
            TextNo_001 = Val(TextBox001.Text())
            C_T = True
        End If
        If Q_Text = True Then
            TextNo_001 = Val(TextBox001.Text())
            Q_T = True
        End If
        If T_Text = True Then
            TextNo_001 = Val(TextBox001.Text())
            T_T = True
        End If
        If K_Text = True Then
            TextNo_001 = Val(TextBox001.Text())
            K_T = True
        End If
        If Q11_Text = True Then
            TextNo_001 = Val(TextBox001.Text())
            Q11_T = True
        End If
        If L11_Text = True Then
            TextNo_001 = Val(TextBox001.Text())
            L11_T = True
        End If
        If L22_Text = True Then
            TextNo_001 = Val(TextBox001.Text())
            L22_T = True
        End If
        If R33_Text = True Then
            TextNo_001 = Val(TextBox001.Text())
            R33_T = True
        End If

        ' At the end step no step flag matched above, so nothing is stored. The form closes before
        ' MFO7A is set and before the forward click, which means the click on the finish caption
        ' is the one that ends the session.
        If End_Text = True Then
            ' Closing raises Form7_Closing, which puts the form back at its starting position.
            Me.Close()
            Exit Sub
        End If

        'Form7を既読にする
        MFO7A = True

        '次へ
        Button3.PerformClick()

    End Sub

#End Region
    '=================＝
#Region "次へ"

    '==================================
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '【Button3_Click】〈次へ／入力補助〉

        '進むをONへ
        TextBox001.Enabled = True : Button1.Enabled = True : Button3.Enabled = True

        'Text_Flagに従い内容変換
        If D_Text = True Then
            'Text_Flagをφに
            D_Text = False : A_Text = True : U_Text = False : C_Text = False
            ' The forward order is D, φ, γ, C, Q, δ, K, q, L[1], L[2], R[3], then End. Each branch
            ' selects the next step and clears every other flag.
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf A_Text = True Then
            'Text_Flagをγに
            D_Text = False : A_Text = False : U_Text = True : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf U_Text = True Then
            'Text_FlagをCに
            D_Text = False : A_Text = False : U_Text = False : C_Text = True
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf C_Text = True Then
            'Text_FlagをQに
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = True : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf Q_Text = True Then
            'Text_FlagをTに
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = True : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf T_Text = True Then
            'Text_FlagをKに
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = True
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf K_Text = True Then
            'Text_FlagをQ[1]に
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = True : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf Q11_Text = True Then
            'Text_FlagをL[1]に
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = True : L22_Text = False : R33_Text = False
            End_Text = False

        ElseIf L11_Text = True Then
            'Text_FlagをL[2]に
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = True : R33_Text = False
            End_Text = False

        ElseIf L22_Text = True Then
            'Text_FlagをR[3]に
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = True
            End_Text = False

        ElseIf R33_Text = True Then
            'R[3]を入力した後に、
            'Text_Flagの終了をTrueに設定
            D_Text = False : A_Text = False : U_Text = False : C_Text = False
            Q_Text = False : T_Text = False : K_Text = False
            Q11_Text = False : L11_Text = False : L22_Text = False : R33_Text = False
            End_Text = True
            '入力を終了に設定
            Button2.Text = "終    了"
            '進むをOFFへ
            TextBox_Reload()
            ' On reaching the end step, entry and Next are disabled and focus moves to Button2.
            ' Its caption now reads finish, so a click on it closes the form through
            ' Button2_Click.
            TextBox001.Enabled = False : Button3.Enabled = False
            Button2.Focus()

            ' This branch exits early, so the caption reset and rendering at the bottom of the
            ' handler are skipped; the same calls are made here instead.
            Change()
            PictureOn()
            ' This second reset only rewrites the text to 0.000. TextBox001 is disabled by now, so
            ' its Focus call does not take focus away from Button2.
            TextBox_Reload()
            Exit Sub

        ElseIf End_Text = True Then
            'End
            Button2.Text = "終    了"
            ' A forward click while already at the end step keeps the end state, keeps Next
            ' disabled and re-renders the same screen.
            Button3.Enabled = False

            Change()
            PictureOn()
            TextBox_Reload()
            Exit Sub

        End If

        '入力をYes、戻るをNoに設定
        Button2.Text = "入    力"

        ' Every ordinary forward step ends here with the input caption restored and the screen
        ' re-rendered.
        Change()
        PictureOn()
        TextBox_Reload()

    End Sub

    '==================================
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, MyBase.Click
        '【PictureBox1_Click】

        PictureBox1.Refresh()
        ' This handler also serves clicks on the form itself, so clicking anywhere redraws the
        ' circle after the box has been cleared.
        PictureOn()

    End Sub

#End Region
    '=================＝
#Region "終了"

    '==================================
    Private Sub Form7_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '【Form7_Closing】

        '従属する親のエラーチェック
        If ErrorNo000 = True Then
            ' The same parent-error guard as in Form7_Load runs here: the form hides itself and
            ' skips restoring the position.
            Me.Close()
            Me.Enabled() = False : Me.Hide() : Me.Visible = False : Exit Sub
        End If

        ' The form goes back to the location recorded in Form7_Load, so a form the user dragged
        ' does not keep its moved place.
        Me.Left = DefX
        Me.Top = DefY

    End Sub
    '==================================
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '【Button4_Click】〈終了〉

        Me.Close()

    End Sub

#End Region

End Class
