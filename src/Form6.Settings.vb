' Handles the buttons that pick fonts, rebuild the page setup, and save or reload the print
' settings, and draws date stamp A onto a Graphics surface. Each font and setup button shows its
' dialog and then calls PageSet and Show, so the page setup is rebuilt after every change. SaveOld
' writes margins, paper name, three stamp blocks and, when GraphicOn is set, a graphic block to a
' comma-separated file named after SavefileName001 plus "p". OpenNew reads that file back purely
' by field index, so the two methods must change together. DateTime reads the stamp A controls at
' draw time and places the text relative to the page margin values.
Imports System.IO

Partial Public Class Form6
    Inherits System.Windows.Forms.Form

#Region "プリント設定＆セーブボタンクリック"
    ''' <summary>
    ''' The page setup is rebuilt only when GraphicOn is already True; otherwise the user is asked
    ''' to set up the print graphic first. An exception from PageSet or Show is shown as a message
    ''' and not passed on.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If GraphicOn = True Then
            Try
                Call PageSet()
                Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            MsgBox("印刷用グラフィックの設定を行ってください。", MsgBoxStyle.Exclamation, "注意")
        End If
    End Sub
#End Region

#Region "フォント設定ボタンクリックＡ"
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' The dialog result is not checked, so PageSet and Show run after Cancel as well as OK.
        ' The separate Try blocks let a dialog failure still reach the rebuild.
        Try
            FontDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            Call PageSet()
            Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "フォント設定ボタンクリックＢ"
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ' Same pattern with FontDialog2, which OpenNew also fills with the saved graphic font; the
        ' rebuild runs whatever the dialog returns.
        Try
            FontDialog2.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            Call PageSet()
            Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "フォント設定ボタンクリックＡ"
    Private Sub ButtonFA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFA.Click

        ' Same pattern with FontDialogA, the dialog OpenNew fills with stamp A's saved font.
        Try
            FontDialogA.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            Call PageSet()
            Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "フォント設定ボタンクリックＢ"
    Private Sub ButtonFB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFB.Click

        ' Same pattern with FontDialogB, the dialog OpenNew fills with stamp B's saved font.
        Try
            FontDialogB.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            Call PageSet()
            Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "フォント設定ボタンクリックＣ"
    Private Sub ButtonFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFC.Click

        ' Same pattern with FontDialogC, the dialog OpenNew fills with stamp C's saved font.
        Try
            FontDialogC.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            Call PageSet()
            Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "設定値保存"
    ''' <summary>
    ''' Saving needs the results to have been saved once, because the settings file name is built
    ''' from SavefileName001.
    ''' </summary>
    Private Sub SaveOld()
        'セーブボタンがクリックされた時の処理
        If SavefileName001 = "" Then
            ' Only an OK button is offered; the method leaves without writing anything.
            MsgBox("計算結果を一度保存してください。", MsgBoxStyle.Question, "設定保存確認")
            Exit Sub
        End If
        If MsgBox("設定を保存しますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "設定保存確認") = vbOK Then
            ' A results file named calc.dat gives calc.datp; OpenNew builds the same name, so both
            ' sides must append the same suffix.
            FnamePSV = SavefileName001 & "p"
            ' The old file is removed first because FileMode.CreateNew throws when the file
            ' already exists.
            If Dir$(FnamePSV) <> "" Then
                Kill(FnamePSV)
            End If
            Dim fs As FileStream = New FileStream(FnamePSV, FileMode.CreateNew, FileAccess.Write, FileShare.None)
            ' Encoding.Default matches the reader in OpenNew; both must use the same encoding for
            ' non-ASCII text such as Japanese date formats or position names.
            Dim sw As New System.IO.StreamWriter(fs, System.Text.Encoding.Default)

            ' The field order here fixes the indices OpenNew reads: b(0)-b(4) page, b(5)-b(14)
            ' stamp A, b(15)-b(24) stamp B, b(25)-b(34) stamp C, b(35)-b(47) graphic settings.
            ' Every line must end with a comma. No value may contain a comma or a line break, or
            ' every later index shifts, so a comma in the footer text is written full-width.
            sw.WriteLine(CStr(PPrintSetting.Margins.Bottom) & "," & CStr(PPrintSetting.Margins.Left) & ",")
            ' The paper name is matched by exact text when reloading.
            sw.WriteLine(CStr(PPrintSetting.Margins.Right) & "," & CStr(PPrintSetting.Margins.Top) & "," & PPrintSetting.PaperSize.PaperName & ",")

            ' CStr of a Boolean gives text that CBool in OpenNew parses back.
            sw.WriteLine(CStr(CheckBoxA.Checked) & "," & CStr(CheckBoxAU.Checked) & "," & CStr(CheckBoxAB.Checked) & ",")
            sw.WriteLine(CStr(CheckBoxAS.Checked) & "," & ComboBoxA1.Text & "," & ComboBoxA2.Text & ",")
            sw.WriteLine(NumericUpDownAX.Text & "," & NumericUpDownAY.Text & "," & FONTA.FontFamily.Name & ",")
            ' Size is a Single, and OpenNew reads it back as one, so 10.5 reloads as 10.5.
            sw.WriteLine(CStr(FONTA.Size) & ",")

            sw.WriteLine(CStr(CheckBoxB.Checked) & "," & CStr(CheckBoxBU.Checked) & "," & CStr(CheckBoxBB.Checked) & ",")
            sw.WriteLine(CStr(CheckBoxBS.Checked) & "," & ComboBoxB1.Text & "," & ComboBoxB2.Text & ",")
            sw.WriteLine(NumericUpDownBX.Text & "," & NumericUpDownBY.Text & "," & FONTB.FontFamily.Name & ",")
            sw.WriteLine(CStr(FONTB.Size) & ",")

            sw.WriteLine(CStr(CheckBoxC.Checked) & "," & CStr(CheckBoxCU.Checked) & "," & CStr(CheckBoxCB.Checked) & ",")
            sw.WriteLine(CStr(CheckBoxCS.Checked) & "," & TextBoxC.Text.Replace(",", "，") & "," & ComboBoxC.Text & ",")
            sw.WriteLine(NumericUpDownCX.Text & "," & NumericUpDownCY.Text & "," & FONTC.FontFamily.Name & ",")
            sw.WriteLine(CStr(FONTC.Size) & ",")

            ' When GraphicOn is False the file ends after 14 lines, and OpenNew then leaves the
            ' graphic values as they are.
            If GraphicOn = True Then

                sw.WriteLine(GraphicOn.ToString & "," & CStr(VXAX) & "," & CStr(VXAY) & ",")

                sw.WriteLine(NextPage.ToString & ",")

                sw.WriteLine(CStr(SCAL) & "," & CStr(XSCAL) & ",")
                sw.WriteLine(CStr(YSCAL) & "," & CStr(XYPLUS) & "," & CStr(SCALPLUS) & ",")

                sw.WriteLine(CStr(YAM) & "," & CStr(PLUSZERO) & "," & FONTPG.FontFamily.Name & ",")
                sw.WriteLine(CStr(FONTPG.Size) & ",")


            End If

            ' Closing the writer also closes the FileStream it wraps.
            sw.Flush()
            sw.Close()
        End If
    End Sub
#End Region

#Region "設定値保存ボタンクリック"
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' ToolTipSetUp001 runs whether the user saved, cancelled, or was stopped by the missing
        ' file name.
        Call SaveOld()
        ToolTipSetUp001()
    End Sub
#End Region

#Region "設定値読込み"
    ''' <summary>
    ''' Restores the controls only when the line and field counts match one of the two layouts
    ''' SaveOld writes; any other file changes nothing.
    ''' </summary>
    Private Sub OpenNew()

        '読込みボタンがクリックされた時の処理
        If MsgBox("設定を読込ますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "設定読込確認") = vbOK Then
            FnamePSV = SavefileName001 & "p"
            ' Dir$ returns an empty string when no file matches the name.
            If Dir$(FnamePSV) = "" Then
                MsgBox("印刷用設定ファイルがありません。" & vbNewLine, MsgBoxStyle.Exclamation, "注意")
                Exit Sub
            End If
            Dim sr As New System.IO.StreamReader(FnamePSV, System.Text.Encoding.Default)

            Dim cnt As Integer = 0
            Dim i As Integer
            i = 0
            Dim TextLine As String = ""
            Dim b() As String
            Do While sr.Peek() <> -1
                ' Lines are joined with no separator; this works only because every saved line
                ' ends with a comma, so "a,b," and "c," join to "a,b,c,".
                TextLine = TextLine & sr.ReadLine()
                cnt = cnt + 1
            Loop
            sr.Close()
            b = TextLine.Split(","c)
            i = UBound(b, 1)

            Dim S1 As System.Drawing.Printing.PaperSize
            ' The file has 14 lines and UBound 35 without the graphic block, or 20 lines and
            ' UBound 48 with it. The trailing comma on the last line adds one empty element, so 35
            ' fields give UBound 35.
            If (cnt = 14 And i = 35) Or (cnt = 20 And i = 48) Then

                ' CInt throws on non-numeric text, and neither this method nor Button8_Click
                ' catches it.
                PPrintSetting.Margins.Bottom = CInt(b(0))
                PPrintSetting.Margins.Left = CInt(b(1))
                PPrintSetting.Margins.Right = CInt(b(2))
                PPrintSetting.Margins.Top = CInt(b(3))
                'プリンタの設定作成
                For Each S1 In PrintDocument1.PrinterSettings.PaperSizes
                    If S1.PaperName = b(4) Then

                        PrintDocument1.PrinterSettings.DefaultPageSettings.PaperSize = S1
                        PrintDocument2.PrinterSettings.DefaultPageSettings.PaperSize = S1
                        PrintDocument3.PrinterSettings.DefaultPageSettings.PaperSize = S1
                    End If
                Next
                CheckBoxA.Checked = CBool(b(5))
                CheckBoxAU.Checked = CBool(b(6))
                CheckBoxAB.Checked = CBool(b(7))
                CheckBoxAS.Checked = CBool(b(8))
                ComboBoxA1.Text = b(9)
                ComboBoxA2.Text = b(10)
                NumericUpDownAX.Text = b(11)
                NumericUpDownAY.Text = b(12)
                ' Only family and size come back; the style is always Regular, so bold or italic
                ' is not restored.
                FontDialogA.Font = New Drawing.Font(b(13), CSng(b(14)), Drawing.FontStyle.Regular)

                CheckBoxB.Checked = CBool(b(15))
                CheckBoxBU.Checked = CBool(b(16))
                CheckBoxBB.Checked = CBool(b(17))
                CheckBoxBS.Checked = CBool(b(18))
                ComboBoxB1.Text = b(19)
                ComboBoxB2.Text = b(20)
                NumericUpDownBX.Text = b(21)
                NumericUpDownBY.Text = b(22)
                FontDialogB.Font = New Drawing.Font(b(23), CSng(b(24)), Drawing.FontStyle.Regular)

                CheckBoxC.Checked = CBool(b(25))
                CheckBoxCU.Checked = CBool(b(26))
                CheckBoxCB.Checked = CBool(b(27))
                CheckBoxCS.Checked = CBool(b(28))
                ' Full-width commas written by SaveOld are not turned back, so the text reloads
                ' with them.
                TextBoxC.Text = b(29)
                ComboBoxC.Text = b(30)
                NumericUpDownCX.Text = b(31)
                NumericUpDownCY.Text = b(32)
                FontDialogC.Font = New Drawing.Font(b(33), CSng(b(34)), Drawing.FontStyle.Regular)

                ' The graphic fields apply only for the 20-line layout; for 14 lines GraphicOn and
                ' the scale values keep their current values.
                If cnt = 20 And i = 48 Then

                    GraphicOn = CBool(b(35))
                    VXAX = CDbl(b(36))
                    VXAY = CDbl(b(37))

                    ' The page layout follows CheckBox1, whose handler sets NextPage.
                    CheckBox1.Checked = CBool(b(38))
                    SCAL = CInt(b(39))
                    XSCAL = CInt(b(40))
                    YSCAL = CInt(b(41))
                    XYPLUS = CInt(b(42))
                    SCALPLUS = CInt(b(43))

                    YAM = CInt(b(44))
                    PLUSZERO = CInt(b(45))
                    ' The pages take FONTPG from FontDialog2, so the font is set on the dialog.
                    FontDialog2.Font = New Drawing.Font(b(46), CSng(b(47)), Drawing.FontStyle.Regular)

                    ' XXX and YYY are set to 1 every time a graphic block is loaded.
                    XXX = 1
                    YYY = 1

                End If
            Else
                ' Any other count means a different or damaged file, and no field is applied.
                MsgBox("このファイルは印刷用設定ファイルではありません。", MsgBoxStyle.Exclamation)
            End If

        End If

    End Sub
#End Region

#Region "設定呼出ボタン"
    ''' <summary>
    ''' Same rebuild as the font buttons, with errors shown as messages.
    ''' </summary>
    Private Sub ASet()

        Try
            Call PageSet()
            Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "設定呼出＆読込ボタンクリック"
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' ASet runs even when OpenNew was cancelled, found no file or rejected it, so the page
        ' setup is rebuilt from whatever values are current.
        Call OpenNew()
        Call ASet()

    End Sub
#End Region

#Region "開始日時の設定"
    ''' <summary>
    ''' Draws stamp A only when CheckBoxA is checked and ComboBoxA2 holds one of the five handled
    ''' values; any other text draws nothing.
    ''' </summary>
    Private Sub DateTime(ByVal DT As Graphics)
        With DT
            ' Each position case writes its own pair of slots, so a call uses two of the ten.
            Dim XXXX(9) As Integer
            Dim strtemp01 As String
            ' The offsets apply only when CheckBoxAS is checked; CInt throws if the up-down text
            ' is not numeric.
            If CheckBoxAS.Checked = True Then
                AXXX = CInt(NumericUpDownAX.Text)
                AYYY = CInt(NumericUpDownAY.Text)
            Else
                AXXX = 0
                AYYY = 0
            End If
            If CheckBoxA.Checked = True Then
                ' The empty text and 右上 compute the same position, so upper right is the default.
                Select Case ComboBoxA2.Text
                    Case ""
                        ' Positive offsets always move the stamp inward: right-side cases subtract
                        ' AXXX and left-side cases add it; top cases add AYYY and bottom cases
                        ' subtract it.
                        XXXX(0) = PAPERSIZEWIDTH - XXBOTTOM - AXXX
                        ' With YYTOP 100, a measured height of 20 and AYYY 5, y is 100 - 60 + 5 =
                        ' 45. The height comes from the picker value's default string, not from
                        ' the formatted text that is drawn.
                        XXXX(1) = CInt(YYTOP - (.MeasureString(CType(DateTimePickerA.Value, String), FONTA).Height * 3) + AYYY)
                        If ComboBoxA1.Text = "" Then
                            ' An empty ComboBoxA1 gives year, month and day without zero padding;
                            ' otherwise its text is used as a custom date format.
                            strtemp01 = Format$(DateTimePickerA.Value, "yyyy年M月d日")
                        Else
                            strtemp01 = Format$(DateTimePickerA.Value, ComboBoxA1.Text)
                        End If
                        .DrawString(strtemp01, FONTA, Brushes.Black, CSng(XXXX(0)), CSng(XXXX(1)), stringFormat02)
                        ' The underline runs from the anchor leftwards by the text width, one text
                        ' height below y.
                        If CheckBoxAU.Checked = True Then
                            ''ボトムの設定
                            .DrawLine(Pens.Black, XXXX(0) - .MeasureString(strtemp01, FONTA).Width, XXXX(1) + .MeasureString(strtemp01, FONTA).Height, CSng(XXXX(0)), XXXX(1) + .MeasureString(strtemp01, FONTA).Height)
                        End If
                        ' The frame starts one unit left of and above the text box and is one unit
                        ' wider and taller.
                        If CheckBoxAB.Checked = True Then
                            '枠の設定
                            .DrawRectangle(Pens.Black, XXXX(0) - .MeasureString(strtemp01, FONTA).Width - 1, CSng(XXXX(1) - 1), .MeasureString(strtemp01, FONTA).Width + 1, .MeasureString(strtemp01, FONTA).Height + 1)
                        End If
                    Case "右上"
                        XXXX(2) = PAPERSIZEWIDTH - XXBOTTOM - AXXX
                        XXXX(3) = CInt(YYTOP - (.MeasureString(CType(DateTimePickerA.Value, String), FONTA).Height * 3) + AYYY)
                        If ComboBoxA1.Text = "" Then
                            strtemp01 = Format$(DateTimePickerA.Value, "yyyy年M月d日")
                        Else
                            strtemp01 = Format$(DateTimePickerA.Value, ComboBoxA1.Text)
                        End If
                        .DrawString(strtemp01, FONTA, Brushes.Black, CSng(XXXX(2)), CSng(XXXX(3)), stringFormat02)
                        If CheckBoxAU.Checked = True Then
                            ''ボトムの設定
                            .DrawLine(Pens.Black, XXXX(2) - .MeasureString(strtemp01, FONTA).Width, XXXX(3) + .MeasureString(strtemp01, FONTA).Height, CSng(XXXX(2)), XXXX(3) + .MeasureString(strtemp01, FONTA).Height)
                        End If
                        If CheckBoxAB.Checked = True Then
                            '枠の設定
                            .DrawRectangle(Pens.Black, XXXX(2) - .MeasureString(strtemp01, FONTA).Width - 1, CSng(XXXX(3) - 1), .MeasureString(strtemp01, FONTA).Width + 1, .MeasureString(strtemp01, FONTA).Height + 1)
                        End If
                    Case "左上"
                        ' Left-side cases anchor at XXTOP + AXXX, use stringFormat03, and draw the
                        ' underline and frame to the right of the anchor.
                        XXXX(4) = XXTOP + AXXX
                        XXXX(5) = CInt(YYTOP - (.MeasureString(CType(DateTimePickerA.Value, String), FONTA).Height * 3) + AYYY)
                        If ComboBoxA1.Text = "" Then
                            strtemp01 = Format$(DateTimePickerA.Value, "yyyy年M月d日")
                        Else
                            strtemp01 = Format$(DateTimePickerA.Value, ComboBoxA1.Text)
                        End If
                        .DrawString(strtemp01, FONTA, Brushes.Black, CSng(XXXX(4)), CSng(XXXX(5)), stringFormat03)

                        If CheckBoxAU.Checked = True Then
                            ''ボトムの設定
                            .DrawLine(Pens.Black, CSng(XXXX(4)), XXXX(5) + .MeasureString(strtemp01, FONTA).Height, XXXX(4) + .MeasureString(strtemp01, FONTA).Width, XXXX(5) + .MeasureString(strtemp01, FONTA).Height)
                        End If
                        If CheckBoxAB.Checked = True Then
                            '枠の設定
                            .DrawRectangle(Pens.Black, CSng(XXXX(4) - 1), CSng(XXXX(5) - 1), .MeasureString(strtemp01, FONTA).Width + 1, .MeasureString(strtemp01, FONTA).Height + 1)
                        End If
                    Case "右下"
                        XXXX(6) = PAPERSIZEWIDTH - XXBOTTOM - AXXX
                        ' Bottom cases go below the area: with YYTOP 100, YYHEIGHT 500, height 20
                        ' and AYYY 5, y is 100 + 500 + 60 - 5 = 655.
                        XXXX(7) = CInt(YYTOP + YYHEIGHT + (.MeasureString(CType(DateTimePickerA.Value, String), FONTA).Height * 3) - AYYY)
                        If ComboBoxA1.Text = "" Then
                            strtemp01 = Format$(DateTimePickerA.Value, "yyyy年M月d日")
                        Else
                            strtemp01 = Format$(DateTimePickerA.Value, ComboBoxA1.Text)
                        End If
                        .DrawString(strtemp01, FONTA, Brushes.Black, CSng(XXXX(6)), CSng(XXXX(7)), stringFormat02)
                        If CheckBoxAU.Checked = True Then
                            ''ボトムの設定
                            .DrawLine(Pens.Black, XXXX(6) - .MeasureString(strtemp01, FONTA).Width, XXXX(7) + .MeasureString(strtemp01, FONTA).Height, CSng(XXXX(6)), XXXX(7) + .MeasureString(strtemp01, FONTA).Height)
                        End If
                        If CheckBoxAB.Checked = True Then
                            '枠の設定
                            .DrawRectangle(Pens.Black, XXXX(6) - .MeasureString(strtemp01, FONTA).Width - 1, CSng(XXXX(7) - 1), .MeasureString(strtemp01, FONTA).Width + 1, .MeasureString(strtemp01, FONTA).Height + 1)
                        End If
                    Case "左下"
                        ' Bottom left combines the left-side x with the bottom y.
                        XXXX(8) = XXTOP + AXXX
                        XXXX(9) = CInt(YYTOP + YYHEIGHT + (.MeasureString(CType(DateTimePickerA.Value, String), FONTA).Height * 3) - AYYY)
                        If ComboBoxA1.Text = "" Then
                            strtemp01 = Format$(DateTimePickerA.Value, "yyyy年M月d日")
                        Else
                            strtemp01 = Format$(DateTimePickerA.Value, ComboBoxA1.Text)
                        End If
                        .DrawString(strtemp01, FONTA, Brushes.Black, CSng(XXXX(8)), CSng(XXXX(9)), stringFormat03)
                        If CheckBoxAU.Checked = True Then
                            ''ボトムの設定
                            .DrawLine(Pens.Black, CSng(XXXX(8)), XXXX(9) + .MeasureString(strtemp01, FONTA).Height, XXXX(8) + .MeasureString(strtemp01, FONTA).Width, XXXX(9) + .MeasureString(strtemp01, FONTA).Height)
                        End If
                        If CheckBoxAB.Checked = True Then
                            '枠の設定
                            .DrawRectangle(Pens.Black, CSng(XXXX(8) - 1), CSng(XXXX(9) - 1), .MeasureString(strtemp01, FONTA).Width + 1, .MeasureString(strtemp01, FONTA).Height + 1)
                        End If
                End Select
            End If
        End With
    End Sub
#End Region

End Class
