' Validates soil and load inputs typed on the form, searches trial log-spiral radii for the
' largest earth pressure, and shows, saves or prints the result. CulCheck copies the text boxes
' into shared fields (D, A, U, C, Q, T, K, Q11, L11, L22, R33) and raises CheckError. Cul reads
' those fields and writes L, I, P, LR, YR, Module1.S and the T_, G_, E_, Y_ arrays, then refreshes
' the boxes through TextColor and the grid through DataGridLoad. The save and print handlers first
' test the shared fields, call Preset, and when InputChanged is then set offer to rerun CulCheck
' and Cul before SaveNew or Form2. CheckError stays set after CulCheck, so each caller clears it
' after reading it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Friend WithEvents DataSet As System.Data.DataSet
    Friend WithEvents DataTable As System.Data.DataTable
    ''' <summary>
    ''' DataGridLoad makes the first column Int32 and the other four String, all read-only.
    ''' </summary>
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
#End Region

    ''' <summary>
    ''' Tested by the save and print handlers right after Preset, to decide whether to offer a
    ''' recalculation first.
    ''' </summary>
    Private InputChanged As Boolean
    ''' <summary>
    ''' Set by CulCheck on any failed field and never cleared there, so every caller resets it after
    ''' reading it, or the next check would fail at once.
    ''' </summary>
    Private CheckError As Boolean

    ''' <summary>
    ''' The guard only tests the shared fields that CulCheck fills, so it passes once valid inputs
    ''' have been parsed, even if the following Cul was cancelled.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click, MenuItem5.Click
        '保存
        If D > 0 And (A > 0 Or _
           A = 0) And U > 0 And (Q > 0 Or Q < 1) And K <= 20 And K >= 3 And R33 > 0 Then
        Else
            MsgBox("計算してください。" & vbCrLf, MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If
        Call Preset()
        If InputChanged = True Then
            Dim Answer As Integer
            Dim msg(1) As String
            msg(1) = "入力情報が変更されていますが、計算処理されていません。" & vbCrLf & vbCrLf
            msg(1) = msg(1) & "Ok で計算処理をしたあと、処理を実行します。" & vbCrLf
            msg(1) = msg(1) & "Cancel で処理を中止します。" & vbCrLf
            Answer = MsgBox(msg(1), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or _
            MsgBoxStyle.Critical, "注意")
            ' InputChanged is cleared before the answer is read, so after Cancel the next save does
            ' not prompt again unless Preset sets it.
            InputChanged = False
            If Answer = MsgBoxResult.Ok Then
                ' Ok revalidates the boxes and recalculates; a failed check aborts the save, so no
                ' stale result is written.
                Call CulCheck()
                If CheckError = True Then
                    CheckError = False
                    Exit Sub
                End If
                Call Cul()
            Else
                Exit Sub
            End If
        End If
        Call SaveNew()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click, MenuItem6.Click
        '終了
        Me.Close()
    End Sub

    ''' <summary>
    ''' Colours each echoed input black when it reads as zero and red otherwise; Text is compared
    ''' with 0 as a number, so a box showing 0.000 counts as zero.
    ''' </summary>
    Private Sub TextColor()
        '文字色変更
        If TextBox001.Text = 0 Then TextBox001.ForeColor = System.Drawing.Color.Black Else TextBox001.ForeColor = System.Drawing.Color.Red
        If TextBox002.Text = 0 Then TextBox002.ForeColor = System.Drawing.Color.Black Else TextBox002.ForeColor = System.Drawing.Color.Red
        If TextBox003.Text = 0 Then TextBox003.ForeColor = System.Drawing.Color.Black Else TextBox003.ForeColor = System.Drawing.Color.Red
        If TextBox004.Text = 0 Then TextBox004.ForeColor = System.Drawing.Color.Black Else TextBox004.ForeColor = System.Drawing.Color.Red
        If TextBox005.Text = 0 Then TextBox005.ForeColor = System.Drawing.Color.Black Else TextBox005.ForeColor = System.Drawing.Color.Red
        If TextBox006.Text = 0 Then TextBox006.ForeColor = System.Drawing.Color.Black Else TextBox006.ForeColor = System.Drawing.Color.Red
        If TextBox007.Text = 0 Then TextBox007.ForeColor = System.Drawing.Color.Black Else TextBox007.ForeColor = System.Drawing.Color.Red
        If TextBox008.Text = 0 Then TextBox008.ForeColor = System.Drawing.Color.Black Else TextBox008.ForeColor = System.Drawing.Color.Red
        If TextBox009.Text = 0 Then TextBox009.ForeColor = System.Drawing.Color.Black Else TextBox009.ForeColor = System.Drawing.Color.Red
        If TextBox010.Text = 0 Then TextBox010.ForeColor = System.Drawing.Color.Black Else TextBox010.ForeColor = System.Drawing.Color.Red
        If TextBox011.Text = 0 Then TextBox011.ForeColor = System.Drawing.Color.Black Else TextBox011.ForeColor = System.Drawing.Color.Red
    End Sub

    Private Sub DataGridLoad()
        'テーブル消去
        DataSet.Clear()
        With DataColumn1
            .DataType = System.Type.GetType("System.Int32")
            .ReadOnly = True
        End With
        With DataColumn2
            .DataType = System.Type.GetType("System.String")
            .ReadOnly = True
        End With
        With DataColumn3
            .DataType = System.Type.GetType("System.String")
            .ReadOnly = True
        End With
        With DataColumn4
            .DataType = System.Type.GetType("System.String")
            .ReadOnly = True
        End With
        With DataColumn5
            .DataType = System.Type.GetType("System.String")
            .ReadOnly = True
        End With
        '行へのデータの張り付け
        Dim I As Integer
        Dim DataRow As DataRow
        ' The grid is bound again after the rows are in: a grid bound while its first row is added
        ' loses its current row under Mono, and no later row can be chosen.
        DataGrid1.DataSource = Nothing
        ' Rows 0 to 50 match the 51 points Cul writes into T_, G_, E_ and Y_; the first column
        ' numbers them from 1.
        For I = 0 To 50
            DataRow = DataTable.NewRow
            DataRow("分割点") = I + 1
            DataRow("対数らせんの角度(度)") = Format(T_(I), "##0.#0")
            DataRow("R(m)") = Format(G_(I), "##0.##0")
            DataRow("X(m)") = Format(E_(I), "##0.##0")
            DataRow("Y(m)") = Format(Y_(I), "##0.##0")
            DataTable.Rows.Add(DataRow)
        Next I
        DataGrid1.DataSource = DataTable
        'DataGridの最も左上のデータを表示
        DataGrid1.CurrentRowIndex = 0
        ' The tooltip is built once, just after the row index was set to 0, so it names point 1.
        ToolTip1.SetToolTip(DataGrid1, "出力結果ですので、変更できません。" & vbCrLf & _
     "ダブルクリックで分割点 " & DataGrid1.CurrentRowIndex + 1 & " をグラフィックを表示します。")
    End Sub

    ''' <summary>
    ''' Expects the shared fields as CulCheck left them; K from 3 to 20 makes the slice loop run at
    ''' least twice. Scans trial radii D3 for the largest thrust P, reruns that radius once so L, I,
    ''' P and the point matrix N hold its values, then samples the chosen spiral at 51 points.
    ''' </summary>
    Private Sub Cul()
        '計算処理
        Dim L1, L2, Alp1, Alp2, A1, A2, S(10), Alp, Eps, B1, W As Double
        Dim E(10), N(90, 90), X(15), Z(16), G(3, 30) As Double
        Dim N5, N6, N7, N9 As Double
        Dim D3, C1, M, Beta As Double
        Dim J1, J2, J3 As Double

        A1 = A * Math.PI / 180
        Beta = T * Math.PI / 180
        Z(1) = D / (Math.Exp(1.57 * Math.Tan(A1)) * Math.Cos(A1) - Math.Sin(A1))
        ' Z(2) is 1 during the radius scan and 0 on the single final pass.
        Z(2) = 1 '計算終了
        D3 = Z(1)
        ' The scan stops after D3 passes 19 increments of R33 above the start.
        Z(4) = Z(1) + R33 * 19
        ' Z(5) lets the jump into the final pass happen only once.
        Z(5) = 1 '山止め
        M = 1
        X(1) = 1 '数え
        Do
            E(5) = 0
            E(6) = 0
            L1 = D3 * Math.Cos(A1)
            L2 = D3 * Math.Sin(A1)
            I = 0
            B1 = 0
            J1 = 0
            Do
                N5 = Math.Exp(B1 * Math.Tan(A1)) * Math.Sin(A1 + B1)
                N6 = D / D3 + Math.Sin(A1)
                N7 = N6 - N5
                If N7 = 0 Then Exit Do
                If J1 = 0 And N7 < 0 Then J1 = 1
                If J1 = 1 And N7 > 0 Then J1 = 2
                If J1 = 2 And N7 < 0 Then J1 = 3
                If J1 = 0 Then I = I + 10
                If J1 = 1 Then I = I - 1
                If J1 = 2 Then I = I + 0.1
                If J1 = 3 Then I = I - 0.01
                B1 = I / 180 * Math.PI
                ' No sign change was found up to 90 degrees. The jump skips the update of L, and
                ' the calculation ends after the message, leaving the shown results as they were.
                If I > 90 Then GoTo 1
            Loop Until J1 = 3 And N7 > 0
            N5 = N5 * D3
            N6 = N6 * D3
            L = D3 * Math.Cos(A1) - N6 * Math.Tan((90 - I) * Math.PI / 180 - A1)
            ' Both branches jump past the error message at 1.
            If Z(2) = 0 Then GoTo 2
            GoTo 2
1:          MsgBox("対数らせんの内角が90度より大きい", MsgBoxStyle.OkOnly, "Error")
2:          A2 = L1 - L
            If I > 90 Then Exit Sub
            Alp2 = I / K
            S(1) = Math.PI * Alp2 / 180
            ' N(1,·) holds x and N(2,·) y of the boundary points; columns 4 to K+2 get the slice
            ' end points, K+3 the base corner and K+4 the thrust point.
            N(1, 1) = -A2
            N(2, 1) = L2
            N(1, 3) = L
            N(1, 2) = 0
            N(2, 2) = 0
            N(2, 3) = 0
            ' Only K−1 slices run here; the last piece down to depth D is closed as a triangle
            ' after the loop from the final S(7) and S(8).
            For J2 = 0 To K - 2 '分割計算
                S(2) = Alp2 * J2 * Math.PI / 180
                S(3) = S(1) * J2
                ' S(4) is the spiral radius at the slice start; S(5), S(6) are its sine and cosine
                ' parts, and S(7), S(8) the same at the slice end.
                S(4) = D3 * Math.Exp(S(3) * Math.Tan(A1))
                S(5) = S(4) * Math.Sin(A1 + S(2))
                S(6) = S(4) * Math.Cos(A1 + S(2))
                S(2) = Alp2 * (J2 + 1) * Math.PI / 180
                S(3) = S(1) * (J2 + 1)
                S(4) = D3 * Math.Exp(S(3) * Math.Tan(A1))
                S(7) = S(4) * Math.Sin(A1 + S(2))
                S(8) = S(4) * Math.Cos(A1 + S(2))
                B1 = J2 + 4 '座標
                N(1, B1) = S(8) - A2
                N(2, B1) = L2 - S(7)
                S(9) = S(7) - S(5)
                S(10) = S(6) - S(8)
                ' Each slice is a rectangle E(1) plus a triangle E(2); E(4) is their moment, each
                ' area times its lever arm, and E(5), E(6) add up area and moment.
                E(1) = S(9) * (S(8) - A2)
                E(2) = 0.5 * S(9) * S(10)
                E(3) = E(1) + E(2)
                E(4) = 0.5 * (S(8) + A2) * E(1) + (1 / 3 * S(10) + S(8)) * E(2)
                E(5) = E(5) + E(3)
                E(6) = E(6) + E(4)
            Next J2
            B1 = B1 + 1 '基礎底面座標
            N(1, B1) = 0
            N(2, B1) = -D
            E(3) = 0.5 * (D + L2 - S(7)) * (S(8) - A2)
            E(4) = (1 / 3 * (S(8) - A2) + A2) * E(3)
            E(5) = E(5) + E(3)
            E(6) = E(6) + E(4)
            ' W is the weight of the whole wedge and E(7) the lever arm of its centroid.
            W = E(5) * U '自重
            E(7) = E(6) / E(5)
            ' Surcharge Q11 acts between L11 and L22 and only the part left of L counts: with L11
            ' = 1, L22 = 3, L = 2, Q11 = 10 and A2 = 0.5 the strip is 1 long and N9 = (1.5 + 0.5)
            ' × 10 = 20.
            If L <= L11 Then N9 = 0 '積載荷重
            If L11 < L And L < L22 Then N9 = (0.5 * (L + L11) + A2) * (Q11 * (L - L11))
            If L >= L22 Then N9 = (0.5 * (L11 + L22) + A2) * (Q11 * (L22 - L11))
            E(8) = W * E(7)
            E(8) = E(8) + N9
            ' Lever arm of P: distance from the pole to the thrust point, Q·D above the base,
            ' times the cosine of the angle between that line and the inclination Beta.
            E(9) = ((A2 ^ 2 + (L2 + (1 - Q) * D) ^ 2) ^ 0.5) * Math.Cos(Math.Atan(A2 / ((1 - Q) * D + L2)) - Beta)
            ' Cohesion resists with c·(r1² − r0²)/(2 tan A1), r1 being the distance to the base
            ' corner; with A = 0 tan A1 is 0, the spiral is a circle, and c·r²·θ is used instead.
            If A = 0 Then
                P = (E(8) - C * Math.PI * D3 ^ 2 * I / 180) / E(9) '土圧
            Else
                P = (E(8) - 0.5 * C * (A2 ^ 2 + (L2 + D) ^ 2 - D3 ^ 2) / Math.Tan(A1)) / E(9)
            End If
            ' Normalised coefficient 2P/(U·D²), then multiplied by cos Beta.
            Module1.S = 2 * P / (U * D ^ 2)
            Module1.S = Module1.S * Math.Cos(Beta)
            B1 = B1 + 1
            N(1, B1) = 0
            N(2, B1) = -(D - Q * D)
            ' Scan pass: record L, P and D3 in column M of G and step the radius. The tests run
            ' widest-first so the tightest applicable one wins: after the fifth record M = 6 and
            ' D3 grows by R33/7.5.
            If Z(2) = 0 Then
            Else
                G(1, M) = L
                G(2, M) = P
                G(3, M) = D3
                M = M + 1
                Z(16) = R33
                If M <= 13 Then Z(16) = R33 / 2.5
                If M <= 10 Then Z(16) = R33 / 5
                If M <= 7 Then Z(16) = R33 / 7.5
                If M <= 4 Then Z(16) = R33 / 10
                ' The first radius beyond the cap is still evaluated and recorded before the scan
                ' ends.
                If Z(4) - D3 >= 0 Then D3 = D3 + Z(16) : Continue Do
                Z(15) = 0
                ' Z(15) is the running maximum of P starting at 0, and D3 is set whenever a record
                ' equals it, so D3 ends at the last radius reaching the largest P; if every P is
                ' negative none matches and D3 keeps the radius past the cap.
                For J3 = 1 To M - 1
                    Z(6) = G(2, J3)
                    If Z(6) >= Z(15) Then Z(15) = Z(6)
                    If Z(15) - G(2, J3) = 0 Then D3 = G(3, J3)
                Next J3
            End If
            ' After the scan, Z(5) and Z(13) send control to label 3, which sets Z(2) to 0 for one
            ' final pass at the chosen D3; that pass records nothing and leaves at the Exit Do
            ' below.
            If Z(5) > 0 Then Z(5) = 0 : Z(13) = 1 '基礎が再起縦断した場合
            If Z(13) = 1 Then X(1) = 1 : Z(13) = 0 : GoTo 3
            If Z(2) = 0 Then Exit Do
            M = 0
3:          If Not (D3 > 0) Then Exit Do
            Z(2) = 0
        Loop
        '-----------------------------------------------------------------------
        '分割計算
        Dim Beta1, Beta2 As Double
        Dim J4 As Integer
        Beta1 = I / 50
        Beta2 = Math.Tan(Math.PI * A / 180)
        Alp1 = Math.Atan(D / L) * 180 / Math.PI
        Alp = 180 - I - A - Alp1
        Eps = Math.Sqrt(L ^ 2 + D ^ 2)
        C1 = Eps * Math.Sin((I + A + Alp1) * Math.PI / 180) / Math.Sin(I * Math.PI / 180)
        LR = C1 * Math.Cos(Math.PI * A / 180) - L
        YR = C1 * Math.Sin(Math.PI * A / 180)
        For J4 = 0 To 50
            T_(J4) = Beta1 * J4
            G_(J4) = C1 * Math.Exp(T_(J4) * Math.PI / 180 * Beta2)
            E_(J4) = G_(J4) * Math.Cos((A + T_(J4)) * Math.PI / 180) - LR
            Y_(J4) = G_(J4) * Math.Sin((A + T_(J4)) * Math.PI / 180) - YR
        Next J4
        '-----------------------------------------------------------------------
        'テキストボックスへの結果表示
        TextBox001.Text = Format(D, "##0.##0")      '深さ
        TextBox002.Text = Format(A, "##0.##0")      '内部摩擦角
        TextBox003.Text = Format(U, "##0.##0")      '単位重量
        TextBox004.Text = Format(C, "##0.##0")      '粘着力
        TextBox005.Text = Format(Q, "##0.##0")      '土圧作用点
        TextBox006.Text = Format(T, "##0.##0")      '土圧作用角
        TextBox007.Text = Format(K, "##0.##0")      '分割数
        TextBox008.Text = Format(Q11, "##0.##0")    '積載荷重
        TextBox009.Text = Format(L11, "##0.##0")    '座標
        TextBox010.Text = Format(L22, "##0.##0")
        TextBox011.Text = Format(R33, "##0.##0")    '半径増分値
        TextBox012.Text = Format(L, "##0.##0")      '中心座標
        TextBox013.Text = Format(I, "##0.##0")      '円弧角度
        TextBox014.Text = Format(P, "##0.##0")      '土圧
        TextBox015.Text = Format(Module1.S, "##0.##0")     '安定係数
        TextBox016.Text = Format(LR, "##0.##0")     'LR
        TextBox017.Text = Format(YR, "##0.##0")     'YR
        '-----------------------------------------------------------------------
        Call TextColor()
        Call DataGridLoad()
    End Sub

    Private Sub CulCheck()
        'データの変換
        Dim msg(6) As String
        ' Val reads the leading number and gives 0 for empty or non-numeric text, so a blank box
        ' fails the D, U, K and R33 tests; the shared fields are overwritten even when a check
        ' then fails.
        D = Val(TextBox001.Text)
        A = Val(TextBox002.Text)
        U = Val(TextBox003.Text)
        C = Val(TextBox004.Text)
        Q = Val(TextBox005.Text)
        T = Val(TextBox006.Text)
        K = Val(TextBox007.Text)
        Q11 = Val(TextBox008.Text)
        L11 = Val(TextBox009.Text)
        L22 = Val(TextBox010.Text)
        R33 = Val(TextBox011.Text)
        'データチェック
        With TextBox001
            If D > 0 Then
            Else
                msg(1) = "入力ミス" & vbCrLf
                msg(1) = msg(1) & "深さは 0m 以上です" & vbCrLf
                MsgBox(msg(1), MsgBoxStyle.Exclamation, "計算中止")
                .Focus()
                CheckError = True
            End If
        End With
        '------------------------------------------------------------------------------------
        With TextBox002
            If A > 0 Or A = 0 Then
            Else
                msg(2) = "入力ミス" & vbCrLf
                msg(2) = msg(2) & "内部摩擦角は 0°以上です" & vbCrLf
                MsgBox(msg(2), MsgBoxStyle.Exclamation, "計算中止")
                .Focus()
                CheckError = True
            End If
        End With
        '------------------------------------------------------------------------------------
        With TextBox003
            If U > 0 Then
            Else
                msg(3) = "入力ミス" & vbCrLf
                msg(3) = msg(3) & "単位重量は 0 以上です" & vbCrLf
                MsgBox(msg(3), MsgBoxStyle.Exclamation, "計算中止")
                .Focus()
                CheckError = True
            End If
        End With
        '------------------------------------------------------------------------------------
        With TextBox005
            If Q >= 0 And Q <= 1 Then
            Else
                msg(4) = "入力ミス" & vbCrLf
                msg(4) = msg(4) & "土圧作用点までの係数は 0 以上 1 以下です" & vbCrLf
                MsgBox(msg(4), MsgBoxStyle.Exclamation, "計算中止")
                .Focus()
                CheckError = True
            End If
        End With
        '------------------------------------------------------------------------------------
        With TextBox007
            If K <= 20 And K >= 3 Then
            Else
                msg(5) = "入力ミス" & vbCrLf
                msg(5) = msg(5) & "分割数 20≧K≧3 です" & vbCrLf
                MsgBox(msg(5), MsgBoxStyle.Exclamation, "計算中止")
                .Focus()
                CheckError = True
            End If
        End With
        '------------------------------------------------------------------------------------
        With TextBox011
            If R33 > 0 Then
            Else
                msg(6) = "入力ミス" & vbCrLf
                msg(6) = msg(6) & "半径増分値は 0m 以上です" & vbCrLf
                MsgBox(msg(6), MsgBoxStyle.Exclamation, "計算中止")
                .Focus()
                CheckError = True
            End If
        End With
        '------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Cul runs only after the check passes and the user confirms; Cancel keeps the parsed fields
    ''' but leaves the earlier results on screen.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '計算実行
        Call CulCheck()
        If CheckError = True Then
            CheckError = False
            Exit Sub
        End If
        Dim Answer As Integer
        Answer = MsgBox("処理を続行しますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "実行制御")
        If Answer = MsgBoxResult.Ok Then
            Call Cul()
        End If
    End Sub

    ''' <summary>
    ''' Same guard and recalculation prompt as the save handler, ending in the print form instead of
    ''' SaveNew.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, MenuItem10.Click
        '印刷
        If D > 0 And (A > 0 Or _
           A = 0) And U > 0 And (Q > 0 Or Q < 1) And K <= 20 And K >= 3 And R33 > 0 Then
        Else
            MsgBox("計算してください。" & vbCrLf, MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If
        Call Preset()
        If InputChanged = True Then
            Dim Answer As Integer
            Dim msg(1) As String
            msg(1) = "入力情報が変更されていますが、計算処理されていません。" & vbCrLf & vbCrLf
            msg(1) = msg(1) & "Ok で計算処理をしたあと、処理を実行します。" & vbCrLf
            msg(1) = msg(1) & "Cancel で処理を中止します。" & vbCrLf
            Answer = MsgBox(msg(1), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or _
            MsgBoxStyle.Critical, "注意")
            InputChanged = False
            If Answer = MsgBoxResult.Ok Then
                Call CulCheck()
                If CheckError = True Then
                    CheckError = False
                    Exit Sub
                End If
                Call Cul()
            Else
                Exit Sub
            End If
        End If
        ' A form shown with ShowDialog isn't disposed when it closes, hence the explicit Dispose
        ' after the dialog returns.
        Dim f2 As New Form2
        Call DATASAVELOAD()
        f2.ShowDialog()
        f2.Dispose()
    End Sub
End Class
