' Draws the computed diagram into PictureBox1 at a chosen size, zoom and scroll position, and
' exports it as a window screenshot to the clipboard, an image file or Excel. Menu, wheel, scroll
' and click handlers change shared fields such as SCAL, SCALPLUS, XSCALEX, YSCALEY and the scroll
' values, then call PictureBox1.Refresh and GraphicRedraw in that order. GraphicRedraw turns the
' scroll values into the origin XXX and YYY and passes a new Graphics to DrawDiagram. The save and
' Excel paths first call SendToClipBoard, which strips the window frame, redraws, sends Alt+Print
' Screen and restores the frame, and only then read the bitmap back from the clipboard.
Imports excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop 'ExcelVBAの参照設定でMicrosoft Excel 11.0 Object Libraryを使用

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region "Graphic"
#Region "スケーリング"
    ''' <summary>
    ''' Resets the transform and applies the checked view scale, so each drawing step starts from it.
    ''' </summary>
    Private Sub ScaleTrans(ByVal G As Graphics)
        ' ScaleTransform multiplies onto the current transform, so resetting first keeps calls
        ' from compounding; without it, two calls at 2 would give a scale of 4.
        G.ResetTransform()
        G.ScaleTransform(XSCALEX, YSCALEY)
    End Sub
#End Region

    ''' <summary>
    ''' Draws onto the control surface through CreateGraphics, which the control does not keep, so
    ''' any repaint erases it. This is why every caller runs PictureBox1.Refresh first and this
    ''' method second; the other order would wipe the new drawing. When the input check below fails,
    ''' nothing is drawn and the box stays blank after the Refresh.
    ''' </summary>
    Private Sub GraphicRedraw()
        ' This holds only when every input passes CulCheck's rules. Every comparison is evaluated,
        ' because And and Or do not short-circuit.
        If D > 0 And (A > 0 Or A = 0) And U > 0 And (Q > 0 Or Q < 1) And K <= 20 And K >= 3 And R33 > 0 Then '計算結果^℃が評価されることの判断
            Dim PictureGraphics As Graphics
            Dim StF, StF2, StF3 As New StringFormat 'オブジェクトをインスタンス化
            StF.Alignment = StringAlignment.Center
            StF2.Alignment = StringAlignment.Far
            StF3.Alignment = StringAlignment.Near
            ' These layout constants equal the ones set in SendToClipBoard's fitting pass, so the
            ' extents measured there agree with what is drawn here.
            XSCAL = 30
            YSCAL = 30
            XYPLUS = 20
            YAM = 2
            PLUSZERO = 5

            VSBV = VScrollBar1.Value
            HSBV = HScrollBar1.Value
            VSBM = VScrollBar1.Maximum
            HSBM = HScrollBar1.Maximum
            ' Maps a scroll value to an offset fraction. A value of 200 gives (400 - 400) /
            ' maximum = 0 whatever the maximum; the reset value 400 gives 400 / maximum, for
            ' example 0.5 if the maximum is 800.
            VSB = (VSBV * 2 - 400) / VSBM
            HSB = (HSBV * 2 - 400) / HSBM
            ' Every zoom item uses the same formula: the box size minus the scrolled share, with
            ' 50 more taken off vertically, divided by the zoom factor. At 200% with HSB = 0 and a
            ' box 600 wide, XXX = 600 / 2 = 300. If no zoom item is checked, XXX and YYY keep
            ' their previous values.
            If MenuItemS200.Checked Then
                XXX = (PictureBox1.Width - PictureBox1.Width * HSB) * (1 / XSCALEX)
                YYY = (PictureBox1.Height - PictureBox1.Height * VSB - 50) * (1 / YSCALEY)
            End If
            If MenuItemS175.Checked Then
                XXX = (PictureBox1.Width - PictureBox1.Width * HSB) * (1 / XSCALEX)
                YYY = (PictureBox1.Height - PictureBox1.Height * VSB - 50) * (1 / YSCALEY)
            End If
            If MenuItemS150.Checked Then
                XXX = (PictureBox1.Width - PictureBox1.Width * HSB) * (1 / XSCALEX)
                YYY = (PictureBox1.Height - PictureBox1.Height * VSB - 50) * (1 / YSCALEY)
            End If
            If MenuItemS125.Checked Then
                XXX = (PictureBox1.Width - PictureBox1.Width * HSB) * (1 / XSCALEX)
                YYY = (PictureBox1.Height - PictureBox1.Height * VSB - 50) * (1 / YSCALEY)
            End If
            If MenuItemS100.Checked Then
                ' With ExcelDefault set at 100%, the origin is not recomputed, so the centred XXX
                ' and YYY that SendToClipBoard sets just before it redraws are the ones drawn
                ' with.
                If Not ExcelDefault Then
                    XXX = (PictureBox1.Width - PictureBox1.Width * HSB) * (1 / XSCALEX)
                    YYY = (PictureBox1.Height - PictureBox1.Height * VSB - 50) * (1 / YSCALEY)
                End If
            End If
            If MenuItemS75.Checked Then
                XXX = (PictureBox1.Width - PictureBox1.Width * HSB) * (1 / XSCALEX)
                YYY = (PictureBox1.Height - PictureBox1.Height * VSB - 50) * (1 / YSCALEY)
            End If
            If MenuItemS50.Checked Then
                XXX = (PictureBox1.Width - PictureBox1.Width * HSB) * (1 / XSCALEX)
                YYY = (PictureBox1.Height - PictureBox1.Height * VSB - 50) * (1 / YSCALEY)
            End If
            If MenuItemS25.Checked Then
                XXX = (PictureBox1.Width - PictureBox1.Width * HSB) * (1 / XSCALEX)
                YYY = (PictureBox1.Height - PictureBox1.Height * VSB - 50) * (1 / YSCALEY)
            End If
            If MenuItemS10.Checked Then
                XXX = (PictureBox1.Width - PictureBox1.Width * HSB) * (1 / XSCALEX)
                YYY = (PictureBox1.Height - PictureBox1.Height * VSB - 50) * (1 / YSCALEY)
            End If
            ' The font picked in MenuItem2's dialog takes effect here, and SendToClipBoard
            ' measures its labels with this same FONTPG.
            FONTPG = FontDialog1.Font 'フォントの更新
            PictureGraphics = PictureBox1.CreateGraphics
            With PictureGraphics
                DrawDiagram(PictureGraphics)
                ' The Graphics is created anew for each redraw and disposed right after, so no
                ' transform or state from it reaches the next call.
                .ResetTransform()
            End With
            PictureGraphics.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' MenuItem3, MenuItem4 and MenuItem5 form a toggle group choosing SCAL 60, 30 or 15. Clicking
    ''' the checked item unchecks all three, clears DrawFlag and paints the box white; clicking
    ''' another checks it alone, recentres both scrollbars at 400, sets SCALPLUS back to 0 and
    ''' redraws.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        If MenuItem3.Checked = True Then
            '                  (MenuItem3.Checked = Not MenuItem3.Checked)の上記のプロパティにすると１行になるが責割に利得がないし紛らわしい
            '使い方の幅が広がる利点»MenuItem3.PerformClick　で呼べる。

            MenuItem3.Checked = False
            MenuItem4.Checked = False
            MenuItem5.Checked = False
            DrawFlag = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItem3.Checked = True
            MenuItem4.Checked = False
            MenuItem5.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
            ' The scrollbars are reset before the redraw, so GraphicRedraw derives the origin from
            ' the reset position and not from where the user had scrolled.
            VScrollBar1.Value = 400
            HScrollBar1.Value = 400
            SCAL = 60
            SCALPLUS = 0
            DrawFlag = True
            PictureBox1.Refresh()
            GraphicRedraw()
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as MenuItem3_Click, choosing SCAL 30; PictureBox1_DoubleClick relies on this
    ''' toggle.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        If MenuItem4.Checked = True Then
            MenuItem3.Checked = False
            MenuItem4.Checked = False
            MenuItem5.Checked = False
            DrawFlag = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItem3.Checked = False
            MenuItem4.Checked = True
            MenuItem5.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
            VScrollBar1.Value = 400
            HScrollBar1.Value = 400
            SCAL = 30
            SCALPLUS = 0
            DrawFlag = True
            PictureBox1.Refresh()
            GraphicRedraw()
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as MenuItem3_Click, choosing SCAL 15.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        If MenuItem5.Checked = True Then
            MenuItem3.Checked = False
            MenuItem4.Checked = False
            MenuItem5.Checked = False
            DrawFlag = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItem3.Checked = False
            MenuItem4.Checked = False
            MenuItem5.Checked = True
            PictureBox1.CreateGraphics.Clear(Color.White)
            VScrollBar1.Value = 400
            HScrollBar1.Value = 400
            SCAL = 15
            SCALPLUS = 0
            DrawFlag = True
            PictureBox1.Refresh()
            GraphicRedraw()
        End If
    End Sub

    ''' <summary>
    ''' Steps SCALPLUS up by one and redraws. Unchecking the presets afterwards means the next
    ''' preset click takes the Else branch and resets SCALPLUS to 0.
    ''' </summary>
    Private Sub MenuItemA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemA.Click
        SCALPLUS = SCALPLUS + 1
        PictureBox1.Refresh()
        GraphicRedraw()

        MenuItem3.Checked = False
        MenuItem4.Checked = False
        MenuItem5.Checked = False
    End Sub

    ''' <summary>
    ''' Mirror of MenuItemA_Click, stepping SCALPLUS down by one with the same unchecking of
    ''' presets.
    ''' </summary>
    Private Sub MenuItemZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemZ.Click
        SCALPLUS = SCALPLUS - 1
        PictureBox1.Refresh()
        GraphicRedraw()
        MenuItem3.Checked = False
        MenuItem4.Checked = False
        MenuItem5.Checked = False
    End Sub

    Private Sub Form4_Wheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' A forward wheel turn gives a positive Delta and lowers SCALPLUS. One standard notch
        ' (Delta 120) changes it by 120 / 50 = 2.4 before any conversion to SCALPLUS's type.
        SCALPLUS = SCALPLUS - e.Delta / 50
        PictureBox1.Refresh()
        GraphicRedraw()
        MenuItem3.Checked = False
        MenuItem4.Checked = False
        MenuItem5.Checked = False
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' The dialog result is not checked; on Cancel the dialog's Font is unchanged and the
        ' redraw still runs.
        FontDialog1.ShowDialog()
        PictureBox1.Refresh()
        GraphicRedraw()
    End Sub


    ''' <summary>
    ''' One handler serves all four scrollbars, so moving any of them refreshes and redraws;
    ''' GraphicRedraw itself reads only VScrollBar1 and HScrollBar1.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll, VScrollBar1.Scroll, HScrollBar2.Scroll, VScrollBar2.Scroll
        PictureBox1.Refresh()
        GraphicRedraw()
    End Sub

    ''' <summary>
    ''' Clicks, activation and resizing all lead to a refresh and redraw; a resize also changes the
    ''' box size that GraphicRedraw uses for the origin.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, Me.Activated, PictureBox1.Resize, PictureBox1.Click
        PictureBox1.Refresh()
        GraphicRedraw()
    End Sub

    ''' <summary>
    ''' Always ends with MenuItem4 checked, SCAL 30, SCALPLUS 0 and both scrollbars at 400: when it
    ''' is already checked, the first PerformClick turns it off and the second turns it on again
    ''' with those resets.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        If MenuItem4.Checked = True Then
            MenuItem4.PerformClick()
            MenuItem4.PerformClick()
        Else
            MenuItem4.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Leaves the window showing only the picture, redraws it and sends Alt+Print Screen so Windows
    ''' copies the active window to the clipboard as a bitmap, then brings back the frame,
    ''' scrollbars, menus, size and TopMost state. SaveFromClipBoard and ExcelFromClipBoard read the
    ''' clipboard only after this returns.
    ''' </summary>
    Private Sub SendToClipBoard()
        ' The size is saved first because the ExcelDefault branch resizes the form to 600 by 600
        ' and the end of this method puts it back.
        W = Me.Width
        H = Me.Height
        Me.FormBorderStyle = FormBorderStyle.None
        VScrollBar1.Visible = False
        HScrollBar1.Visible = False
        Dim MIT As MenuItem
        For Each MIT In MainMenu1.MenuItems
            MIT.Visible = False
        Next
        ' TopMost keeps this window above others while it is captured.
        Me.TopMost = True
        TimerT = 0
        ' These nested loops count through 10001 × 5001, about 50 million, steps before going on,
        ' and they do not call DoEvents.
        Do Until TimerT > 10000
            TimerTV = 0
            Do Until TimerTV > 5000
                TimerProduct = TimerTV * TimerT
                TimerTV = TimerTV + 1
            Loop
            TimerT = TimerT + 1
        Loop
        ' With ExcelDefault the form becomes 600 by 600 and the drawing is fitted to it: the
        ' largest whole SCAL whose extents fit is found, then XXX and YYY are moved so the drawing
        ' is centred.
        If ExcelDefault Then
            Dim G As Graphics = PictureBox1.CreateGraphics
            Dim SPT As SizeF
            Me.Width = 600
            Me.Height = 600
            Dim W1(10) As Double
            Dim X1(4), Y1(4) As Integer
            Dim SAVEX, SAVEY As Integer
            Dim PictureSpaceX, PictureSpaceY As Double
            Dim SAINT, PLUSZT As Integer
            Dim WWW As Boolean
            ' XXX and YYY start at the centre of the 600-pixel area, so XXX * 2 and YYY * 2 in the
            ' loop test both equal 600.
            XXX = 300 : YYY = 300
            SAINT = 1
            SCALPLUS = 0 '初期化
            XSCAL = 30 : YSCAL = 30 : XYPLUS = 20 : YAM = 2 : PLUSZERO = 5
            PLUSZT = 10
            ' SAINT starts its tests at 2 and grows by 1 until the width (W1(5) or W1(8)) or the
            ' height (W1(6)) exceeds 600. The loop only ends if these extents grow with SAINT. If
            ' SAINT 2 already overflows, SCAL becomes 1 without being tested.
            Do
                SAINT = SAINT + 1
                ' W1(1) is the left edge, including the label height and PLUSZT padding. W1(2) is
                ' the top edge.
                SPT = G.MeasureString("YR=", FONTPG) : W1(1) = E_(50) * SAINT - LR * SAINT + XXX - (XSCAL + XYPLUS * 2) - SPT.Height - PLUSZT
                SPT = G.MeasureString("LR=", FONTPG) : W1(2) = Y_(50) * SAINT - YR * SAINT - D * SAINT + YYY - (YSCAL + XYPLUS * 2) - SPT.Height - PLUSZT
                ' W1(3) is the right edge at the L22 point and W1(4) the bottom edge, each padded
                ' by PLUSZT; W1(5) and W1(6) are the resulting width and height.
                W1(3) = L22 * SAINT + XXX + PLUSZT
                W1(4) = Y_(50) * SAINT + YYY + PLUSZT
                W1(5) = W1(3) - W1(1)
                W1(6) = W1(4) - W1(2)
                SPT = G.MeasureString("γ=" & Format(U, "##0.##0") & "kN/㎥", FONTPG) : W1(7) = E_(0) * SAINT + XXX + SPT.Width + PLUSZT
                W1(8) = W1(7) - W1(1)
            Loop Until XXX * 2 < W1(5) Or XXX * 2 < W1(8) Or YYY * 2 < W1(6)
            ' WWW selects the wider right edge: the L22 point (W1(5)) or the end of the γ label
            ' (W1(8)).
            If W1(5) > W1(8) Then WWW = True
            ' The last tested SAINT overflowed, so one step back is used; for example, a first
            ' overflow at SAINT = 5 gives SCAL = 4.
            SCAL = SAINT - 1
            ' X1 holds the horizontal edges and Y1 the vertical edges, recomputed at the chosen
            ' SCAL.
            SPT = G.MeasureString("YR=", FONTPG) : X1(0) = E_(50) * SCAL - LR * SCAL + XXX - (XSCAL + XYPLUS * 2) - SPT.Height - PLUSZT
            SPT = G.MeasureString("LR=", FONTPG) : Y1(0) = Y_(50) * SCAL - YR * SCAL - D * SCAL + YYY - (YSCAL + XYPLUS * 2) - SPT.Height - PLUSZT
            X1(1) = L22 * SCAL + XXX + PLUSZT : Y1(1) = Y_(50) * SCAL + YYY + PLUSZT
            SPT = G.MeasureString("γ=" & Format(U, "##0.##0") & "kN/㎥", FONTPG) : X1(2) = E_(0) * SCAL + XXX + SPT.Width + PLUSZT
            If WWW Then
                X1(4) = X1(1) - X1(0)
            Else
                X1(4) = X1(2) - X1(0)
            End If
            Y1(4) = Y1(1) - Y1(0)
            ' This is the half margin left over in 600 pixels. For example, a drawing 400 wide
            ' gives PictureSpaceX = 100.
            PictureSpaceX = (XXX * 2 - X1(4)) / 2
            PictureSpaceY = (YYY * 2 - Y1(4)) / 2
            SAVEX = XXX + PictureSpaceX
            SAVEY = YYY + PictureSpaceY
            ' X1(0) already contains XXX, so the new XXX puts the left edge exactly at the
            ' margin. With the numbers above, the drawing spans x = 100 to 500.
            XXX = SAVEX - X1(0)
            YYY = SAVEY - Y1(0)
            Me.Width = 600
            Me.Height = 600
            G.Dispose()
        End If


        ' Activate makes this form the active window, so Alt+Print Screen captures it and not some
        ' other window.
        Activate()
        PictureBox1.Refresh()
        GraphicRedraw()


        ' In SendKeys, % stands for Alt. DoEvents then processes pending messages so the keystroke
        ' is handled before the frame, scrollbars and menus are shown again.
        SendKeys.Send("%{PRTSC}")
        System.Windows.Forms.Application.DoEvents()


        Me.FormBorderStyle = FormBorderStyle.Sizable
        VScrollBar1.Visible = True
        HScrollBar1.Visible = True
        Dim MIT2 As MenuItem
        For Each MIT2 In MainMenu1.MenuItems
            MIT2.Visible = True
        Next
        ' The saved size comes back and the picture is redrawn for the restored window.
        Me.Width = W
        Me.Height = H
        Me.TopMost = False
        PictureBox1.Refresh()
        GraphicRedraw()


    End Sub
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        SendToClipBoard()
    End Sub

    ''' <summary>
    ''' Captures the window through SendToClipBoard and offers to save the captured bitmap. When the
    ''' clipboard holds no bitmap, only the restore and redraw at the end run.
    ''' </summary>
    Private Sub SaveFromClipBoard()
        SendToClipBoard()
        If Clipboard.ContainsData(DataFormats.Bitmap) Then
            ' The captured bitmap is shown as PictureBox1.Image, and that Image is what gets saved
            ' below.
            PictureBox1.Image = Clipboard.GetDataObject.GetData(System.Windows.Forms.DataFormats.Bitmap)
            PictureBox1.Refresh()
            Dim SFD As New SaveFileDialog
            SFD.Filter = "bmp files (*.bmp)|*.bmp|Gif files (*.Gif)|*.Gif|Jpeg files (*.Jpg)|*.Jpg|Png files (*.Png)|*.Png"
            SFD.RestoreDirectory = True
            ' The dialog's own overwrite prompt is off because the code asks itself below.
            SFD.OverwritePrompt = False
            If SFD.ShowDialog = DialogResult.OK Then
                ' Dir returns an empty string when the file is missing. A Yes deletes the file
                ' with Kill before saving; a No leaves at once without saving and without the
                ' steps after the dialog.
                If Dir(SFD.FileName) <> "" Then
                    If MsgBox(SFD.FileName + "はすでに存在しています。" + Chr(13) + Chr(10) + "既存のファイルに上書き保存しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        Kill(SFD.FileName)
                    Else
                        Exit Sub
                    End If
                End If

                '↓の、FilterIndexを使用した場合
                Select Case SFD.FilterIndex
                    Case 1
                        PictureBox1.Image.Save(SFD.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
                    Case 2
                        PictureBox1.Image.Save(SFD.FileName, System.Drawing.Imaging.ImageFormat.Gif)
                    Case 3
                        PictureBox1.Image.Save(SFD.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Case 4
                        PictureBox1.Image.Save(SFD.FileName, System.Drawing.Imaging.ImageFormat.Png)
                End Select
            End If
            ' Releases the captured picture; without one only the redraw below runs.
            PictureBox1.Image.Dispose()
        End If
        ' Putting BackgroundImage back as Image removes the captured bitmap from view before the
        ' diagram is redrawn.
        PictureBox1.Image = PictureBox1.BackgroundImage
        PictureBox1.Refresh()
        GraphicRedraw()
    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        SaveFromClipBoard()
    End Sub


    ''' <summary>
    ''' Captures the window, then pastes the bitmap into Excel through COM automation. With
    ''' ExcelDefault it pastes into the active sheet of the running Excel at row 23, column 2,
    ''' clears ExcelDefault and closes the form. Otherwise it finds or starts Excel, adds a sheet,
    ''' pastes at row 2, column 2 and protects that sheet.
    ''' </summary>
    Private Sub ExcelFromClipBoard()
        SendToClipBoard()
        If ExcelDefault Then
            If Clipboard.ContainsData(DataFormats.Bitmap) Then
                ' GetObject with no path and a class name attaches to the Excel instance that is
                ' already running.
                With CType(GetObject(, "excel.application"), excel.Application).ActiveWorkbook.ActiveSheet
                    .Paste(.Cells(23, 2))
                End With
            End If
            ExcelDefault = False
            Me.Close()
        Else
            If Clipboard.ContainsData(DataFormats.Bitmap) Then
                ' While Excel, its workbook and a sheet are looked for, errors do not stop execution.
                ' Each Err.Number test chooses a fallback instead.
                On Error Resume Next '実行中のExcelが無い場合次を実行
                Dim xlApp As excel.Application = CType(GetObject(, "excel.application"), excel.Application)
                ' Err.Number is nonzero only when GetObject failed, and then a new Excel is
                ' started and made visible.
                If Err.Number Then
                    xlApp = CType(CreateObject("excel.application"), excel.Application)
                    xlApp.Application.Visible = True
                End If
                ' A newly started Excel has no open workbook, so ActiveWorkbook can be Nothing;
                ' the Sheets.Add below then sets Err, which leads to the Workbooks.Add fallback.
                Dim xlBook As excel.Workbook = xlApp.ActiveWorkbook

                'シートを追加して、
                Dim xlSheet As excel.Worksheet = xlBook.Sheets.Add

                'エラー処理
                If Err.Number Then
                    On Error GoTo ExcelError
                    ' The new workbook's active sheet takes the place of the sheet that could not
                    ' be added.
                    xlBook = xlApp.Workbooks.Add
                    xlSheet = xlBook.ActiveSheet
                End If
                ' From here an error ends the paste with a message.
                On Error GoTo ExcelError
                xlSheet.Paste(xlSheet.Cells(2, 2))

                ' DrawingObjects True protects shapes such as the pasted picture, and
                ' UserInterfaceOnly True limits the protection to user actions, so code can still
                ' change the sheet.
                xlSheet.Protect("Locked!", True, , , True)
                xlSheet.Application.Visible = True

                'エラー処理を無効にする
                On Error GoTo 0
            End If
        End If
        ' Exit Sub keeps the normal path from falling into the message below.
        Exit Sub
ExcelError:
        ' Err.Description still holds the error that jumped here.
        MsgBox("Excel へ出力できませんでした。" + vbCrLf + Err.Description, MsgBoxStyle.Exclamation, "注意")
    End Sub
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        ExcelFromClipBoard()
    End Sub

#End Region
#Region "OnClosing"
    ''' <summary>
    ''' When ErrorNo000 is not set, the window gets back its default position, title, size, frame
    ''' and TopMost state, MKFO4 is cleared, and the second scrollbar pair is hidden and reset to
    ''' 400. e.Cancel is not set here, so the close goes ahead.
    ''' </summary>
    Private Sub Form4_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If ErrorNo000 Then
            Me.Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
        Else
            MKFO4 = False
            Me.Left = DefX
            Me.Top = DefY
            Me.Text = "グラフィック"
            Me.TopMost = False
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.Height = 645
            Me.Width = 606

            VScrollBar2.Visible = False
            VScrollBar2.Value = 400
            HScrollBar2.Visible = False
            HScrollBar2.Value = 400
        End If
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' Me.Close raises Form4_Closing, which performs the resets.
        Me.Close()
    End Sub
#End Region
#Region "スケーリング"
    ''' <summary>
    ''' The zoom items act as a radio group. Clicking the checked one unchecks all of them and
    ''' paints the box white while XSCALEX and YSCALEY keep their values; with none checked,
    ''' GraphicRedraw keeps the old origin. Clicking another checks it alone, sets both factors,
    ''' here to 2, then refreshes and redraws.
    ''' </summary>
    Private Sub MenuItemS200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemS200.Click
        If MenuItemS200.Checked = True Then
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItemS200.Checked = True
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
            XSCALEX = 2
            YSCALEY = 2
            PictureBox1.Refresh()
            GraphicRedraw()
        End If

    End Sub
    ''' <summary>
    ''' Same scheme as MenuItemS200_Click with factor 1.75.
    ''' </summary>
    Private Sub MenuItemS175_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemS175.Click
        If MenuItemS175.Checked = True Then
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItemS200.Checked = False
            MenuItemS175.Checked = True
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
            XSCALEX = 1.75
            YSCALEY = 1.75
            PictureBox1.Refresh()
            GraphicRedraw()
        End If

    End Sub
    ''' <summary>
    ''' Same scheme with factor 1.5.
    ''' </summary>
    Private Sub MenuItemS150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemS150.Click
        If MenuItemS150.Checked = True Then
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = True
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
            XSCALEX = 1.5
            YSCALEY = 1.5
            PictureBox1.Refresh()
            GraphicRedraw()
        End If

    End Sub
    ''' <summary>
    ''' Same scheme with factor 1.25.
    ''' </summary>
    Private Sub MenuItemS125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemS125.Click
        If MenuItemS125.Checked = True Then
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = True
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
            XSCALEX = 1.25
            YSCALEY = 1.25
            PictureBox1.Refresh()
            GraphicRedraw()
        End If

    End Sub
    ''' <summary>
    ''' Same scheme with factor 1. At this zoom, with ExcelDefault set, GraphicRedraw keeps the
    ''' origin instead of deriving it from the scrollbars.
    ''' </summary>
    Private Sub MenuItemS100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemS100.Click
        If MenuItemS100.Checked = True Then
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = True
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
            XSCALEX = 1
            YSCALEY = 1
            PictureBox1.Refresh()
            GraphicRedraw()
        End If

    End Sub
    ''' <summary>
    ''' Same scheme with factor 0.75; at this zoom the origin divides by 0.75, so a 600-wide box
    ''' with HSB = 0 gives XXX = 800.
    ''' </summary>
    Private Sub MenuItemS75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemS75.Click
        If MenuItemS75.Checked = True Then
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = True
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
            XSCALEX = 0.75
            YSCALEY = 0.75
            PictureBox1.Refresh()
            GraphicRedraw()
        End If
    End Sub
    ''' <summary>
    ''' Same scheme with factor 0.5.
    ''' </summary>
    Private Sub MenuItemS50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemS50.Click
        If MenuItemS50.Checked = True Then
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = True
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
            XSCALEX = 0.5
            YSCALEY = 0.5
            PictureBox1.Refresh()
            GraphicRedraw()
        End If

    End Sub
    ''' <summary>
    ''' Same scheme with factor 0.25.
    ''' </summary>
    Private Sub MenuItemS25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemS25.Click
        If MenuItemS25.Checked = True Then
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = True
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
            XSCALEX = 0.25
            YSCALEY = 0.25
            PictureBox1.Refresh()
            GraphicRedraw()
        End If

    End Sub

#End Region

End Class
