' Draws the page decorations for printing onto a Graphics passed in by the caller: an optional
' page number, an optional footer line, the print-area frame, and the grid sizes derived from that
' frame. Every method reads shared form fields for the frame (XXTOP, YYTOP, XXWIDTH, YYHEIGHT,
' XXBOTTOM, PAPERSIZEWIDTH), the fonts and the string formats, so these must be set before any
' drawing call. PageNomber and PageFootor first refresh their offset fields from the form's
' controls and then place text by a position chosen in a combo box. GridLine writes its results
' back into form fields (NYYA, NXXB, NXXA, XOZ) rather than drawing.
Imports Microsoft.VisualBasic.FileIO   'Microsoft.VisualBasic.dll'
Imports System.Drawing      ' Fonts, Drawing2D
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports Excel = Microsoft.Office.Interop.Excel 'oleDB32.dll'必要      'Excel'
Imports System.Data.OleDb    ' oleDB32.dll'必要
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices   '<DllImport("user32.dll")>用
Imports System.Management
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Partial Public Class Form6


    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the page number at one of four spots around the frame, chosen by ComboBoxB2, with an
    ''' optional underline (CheckBoxBU) and box (CheckBoxBB).
    ''' </summary>
    Private Sub PageNomber(ByVal PN As Graphics)
        ' Ten slots, one x/y pair per position case (0-1 empty, 2-3 top right, 4-5 top left, 6-7
        ' bottom right, 8-9 bottom left), so only one pair is filled on each call.
        Dim PP(9) As Integer                    '印刷開始座標  PP を定義する。
        ' If ComboBoxB1 holds any text other than the three listed cases, PP1 stays empty and an
        ' empty string is what gets drawn.
        Dim PP1 As String = ""                  'PP1:"No. Xx/TT"を定義 PP1 = ""にする.
        '-------------------------------------------------------------------------------------
        If CheckBoxBS.Checked = True Then
            ' The user's offsets are kept in the form fields BXXX and BYYY, so they outlive this
            ' call; CInt fails if the control text is not numeric.
            BXXX = CInt(NumericUpDownBX.Text)
            BYYY = CInt(NumericUpDownBY.Text)
        Else
            ' Clearing the offsets when CheckBoxBS is off keeps earlier values from shifting the
            ' number.
            BXXX = 0
            BYYY = 0
        End If
        ' The offsets above are updated even when the page number is switched off, but nothing is
        ' drawn unless CheckBoxB is checked.
        If CheckBoxB.Checked = True Then
            '-------------------------------------------------------------------------------------
            Select Case ComboBoxB2.Text
                ' An empty ComboBoxB2 gives the same placement as 右上 (top right), so top right is
                ' the default.
                Case ""
                    ' The right edge is paper width minus XXBOTTOM; BXXX is subtracted, so a
                    ' positive offset moves the number left, toward the frame.
                    PP(0) = PAPERSIZEWIDTH - XXBOTTOM - BXXX
                    ' Two text heights above the frame top, pushed back down by 10 and by BYYY.
                    ' Example: YYTOP 100, text height 15, BYYY 0 gives 100 - 30 + 10 = 80.
                    PP(1) = CInt(YYTOP - PN.MeasureString(BPNON, FONTB).Height * 2 + 10 + BYYY)
                    ' An empty ComboBoxB1 and "No.  XX" both give "No. " plus BPNON; "XX/TT" gives
                    ' BPNON and BPNOM joined by a slash.
                    Select Case ComboBoxB1.Text
                        Case ""
                            PP1 = "No. " & BPNON
                        Case "No.  XX"
                            PP1 = "No. " & BPNON
                        Case "XX/TT"
                            PP1 = BPNON & "/" & BPNOM
                    End Select
                    ' stringFormat02 makes the text end at PP(0): the underline and box below both
                    ' span from PP(0) minus the text width up to PP(0).
                    PN.DrawString(PP1, FONTB, Brushes.Black, PP(0), PP(1), stringFormat02)
                    If CheckBoxBU.Checked = True Then
                        ' The underline sits along the bottom of the measured text box and is
                        ' exactly as wide as PP1.
                        PN.DrawLine(Pens.Black, PP(0) - PN.MeasureString(PP1, FONTB).Width,
                                                 PP(1) + PN.MeasureString(PP1, FONTB).Height,
                                                 PP(0),
                                                 PP(1) + PN.MeasureString(PP1, FONTB).Height)
                    End If
                    If CheckBoxBB.Checked = True Then
                        ' The box starts one unit left of and above the text; with width and
                        ' height one unit larger, its right side lands on PP(0) and its bottom on
                        ' the underline.
                        PN.DrawRectangle(Pens.Black, PP(0) - PN.MeasureString(PP1, FONTB).Width - 1,
                                                      PP(1) - 1,
                                                      PN.MeasureString(PP1, FONTB).Width + 1,
                                                      PN.MeasureString(PP1, FONTB).Height + 1)
                    End If
                    '---------------------------------------------------------------------------------
                Case "右上"
                    '右上
                    PP(2) = PAPERSIZEWIDTH - XXBOTTOM - BXXX
                    ' Same coordinates as the empty case above.
                    PP(3) = CInt(YYTOP - PN.MeasureString(BPNON, FONTB).Height * 2 + 10 + BYYY)
                    Select Case ComboBoxB1.Text
                        Case ""
                            PP1 = "No. " & BPNON
                        Case "No.  XX"
                            PP1 = "No. " & BPNON
                        Case "XX/TT"
                            PP1 = BPNON & "/" & BPNOM
                    End Select
                    PN.DrawString(PP1, FONTB, Brushes.Black, PP(2), PP(3), stringFormat02)
                    If CheckBoxBU.Checked = True Then

                        PN.DrawLine(Pens.Black, PP(2) - PN.MeasureString(PP1, FONTB).Width,
                                                 PP(3) + PN.MeasureString(PP1, FONTB).Height,
                                                 PP(2),
                                                 PP(3) + PN.MeasureString(PP1, FONTB).Height)
                    End If
                    If CheckBoxBB.Checked = True Then

                        PN.DrawRectangle(Pens.Black, PP(2) - PN.MeasureString(PP1, FONTB).Width - 1,
                                                      PP(3) - 1,
                                                      PN.MeasureString(PP1, FONTB).Width + 1,
                                                      PN.MeasureString(PP1, FONTB).Height + 1)
                    End If
                    '---------------------------------------------------------------------------------
                Case "左上"
                    '左上
                    PP(4) = XXTOP + BXXX
                    ' For the left positions x starts at XXTOP and BXXX is added, so a positive
                    ' offset again moves inward, here to the right.
                    PP(5) = CInt(YYTOP - PN.MeasureString(BPNON, FONTB).Height * 2 + 10 + BYYY)
                    Select Case ComboBoxB1.Text
                        Case ""
                            PP1 = "No. " & BPNON
                        Case "No.  XX"
                            PP1 = "No. " & BPNON
                        Case "XX/TT"
                            PP1 = BPNON & "/" & BPNOM
                    End Select
                    ' stringFormat03 makes the text start at PP(4), so the underline runs from
                    ' PP(4) to PP(4) plus the text width.
                    PN.DrawString(PP1, FONTB, Brushes.Black, PP(4), PP(5), stringFormat03)
                    If CheckBoxBU.Checked = True Then
                        PN.DrawLine(Pens.Black, PP(4),
                                                 PP(5) + PN.MeasureString(PP1, FONTB).Height,
                                                 PP(4) + PN.MeasureString(PP1, FONTB).Width,
                                                 PP(5) + PN.MeasureString(PP1, FONTB).Height)
                    End If
                    If CheckBoxBB.Checked = True Then
                        ' Only the left and top edges get the one-unit margin; the right side ends
                        ' at the text's right end.
                        PN.DrawRectangle(Pens.Black, PP(4) - 1,
                                                      PP(5) - 1,
                                                      PN.MeasureString(PP1, FONTB).Width + 1,
                                                      PN.MeasureString(PP1, FONTB).Height + 1)
                    End If
                    '---------------------------------------------------------------------------------
                Case "右下"
                    '右下
                    PP(6) = PAPERSIZEWIDTH - XXBOTTOM - BXXX
                    ' Two text heights below the frame bottom (YYTOP + YYHEIGHT), less 10; BYYY is
                    ' subtracted, so a positive offset moves up toward the frame. Example: frame
                    ' bottom 900, height 15 gives 900 + 30 - 10 = 920.
                    PP(7) = CInt(YYTOP + YYHEIGHT + PN.MeasureString(BPNON, FONTB).Height * 2 - 10 - BYYY)
                    Select Case ComboBoxB1.Text
                        Case ""
                            PP1 = "No. " & BPNON
                        Case "No.  XX"
                            PP1 = "No. " & BPNON
                        Case "XX/TT"
                            PP1 = BPNON & "/" & BPNOM
                    End Select
                    ' Right-aligned with stringFormat02, as in the top-right case.
                    PN.DrawString(PP1, FONTB, Brushes.Black, PP(6), PP(7), stringFormat02)

                    If CheckBoxBU.Checked = True Then
                        PN.DrawLine(Pens.Black, PP(6) - PN.MeasureString(PP1, FONTB).Width,
                                                 PP(7) + PN.MeasureString(PP1, FONTB).Height,
                                                 PP(6),
                                                 PP(7) + PN.MeasureString(PP1, FONTB).Height)
                    End If
                    If CheckBoxBB.Checked = True Then
                        PN.DrawRectangle(Pens.Black, PP(6) - PN.MeasureString(PP1, FONTB).Width - 1,
                                                      PP(7) - 1,
                                                      PN.MeasureString(PP1, FONTB).Width + 1,
                                                      PN.MeasureString(PP1, FONTB).Height + 1)
                    End If
                    '---------------------------------------------------------------------------------
                Case "左下"
                    '左下
                    PP(8) = XXTOP + BXXX
                    ' Combines the left-side x rule with the bottom y rule.
                    PP(9) = CInt(YYTOP + YYHEIGHT + PN.MeasureString(BPNON, FONTB).Height * 2 - 10 - BYYY)
                    Select Case ComboBoxB1.Text
                        Case ""
                            PP1 = "No. " & BPNON
                        Case "No.  XX"
                            PP1 = "No. " & BPNON
                        Case "XX/TT"
                            PP1 = BPNON & "/" & BPNOM
                    End Select
                    ' Left-anchored with stringFormat03, as in the top-left case.
                    PN.DrawString(PP1, FONTB, Brushes.Black, PP(8), PP(9), stringFormat03)
                    If CheckBoxBU.Checked = True Then
                        PN.DrawLine(Pens.Black, PP(8),
                                                 PP(9) + PN.MeasureString(PP1, FONTB).Height,
                                                 PP(8) + PN.MeasureString(PP1, FONTB).Width,
                                                 PP(9) + PN.MeasureString(PP1, FONTB).Height)
                    End If
                    If CheckBoxBB.Checked = True Then
                        PN.DrawRectangle(Pens.Black, PP(8) - 1,
                                                      PP(9) - 1,
                                                      PN.MeasureString(PP1, FONTB).Width + 1,
                                                      PN.MeasureString(PP1, FONTB).Height + 1)
                    End If
                    '---------------------------------------------------------------------------------
            End Select
        End If
    End Sub
    '***************************************************************************************************************************************************************************
    '***************************************************************************************************************************************************************************
    Private Sub PageFootor(ByVal PF As Graphics)
        ' Same slot layout as in PageNomber: one x/y pair per position case.
        Dim PP(9) As Integer
        Dim PP1 As String = ""
        '-------------------------------------------------------------------------------------
        If CheckBoxCS.Checked = True Then
            ' Footer offsets live in CXXX and CYYY and are reset to 0 when CheckBoxCS is off, just
            ' as the page-number offsets are.
            CXXX = CInt(NumericUpDownCX.Text)
            CYYY = CInt(NumericUpDownCY.Text)
        Else
            CXXX = 0
            CYYY = 0
        End If
        ' The footer text is drawn exactly as typed, including when it is empty.
        PP1 = TextBoxC.Text
        If CheckBoxC.Checked = True Then
            Select Case ComboBoxC.Text
                ' An empty ComboBoxC gives the same placement as 中央 (center).
                Case ""
                    ' Half the paper width plus CXXX; unlike the edge cases, a positive offset
                    ' moves the text right. Example: width 850, CXXX 0 gives 425. A fractional
                    ' half is rounded when stored in the Integer slot.
                    PP(0) = (PAPERSIZEWIDTH / 2) + CXXX
                    ' 10 units below the frame bottom; CYYY is subtracted, so a positive offset
                    ' lifts the footer.
                    PP(1) = YYTOP + YYHEIGHT + 10 - CYYY
                    ' stringFormat01 centers the text on PP(0), which is why the underline and box
                    ' reach half the text width to each side.
                    PF.DrawString(PP1, FONTC, Brushes.Black, PP(0), PP(1), stringFormat01)
                    If CheckBoxCU.Checked = True Then
                        PF.DrawLine(Pens.Black, PP(0) - PF.MeasureString(PP1, FONTC).Width / 2,
                                                 PP(1) + PF.MeasureString(PP1, FONTC).Height,
                                                 PP(0) + PF.MeasureString(PP1, FONTC).Width / 2,
                                                 PP(1) + PF.MeasureString(PP1, FONTC).Height)
                    End If
                    If CheckBoxCB.Checked = True Then
                        ' The one-unit margin is on the left and top only, as in the page-number
                        ' boxes.
                        PF.DrawRectangle(Pens.Black, PP(0) - PF.MeasureString(PP1, FONTC).Width / 2 - 1,
                                                      PP(1) - 1,
                                                      PF.MeasureString(PP1, FONTC).Width + 1,
                                                      PF.MeasureString(PP1, FONTC).Height + 1)
                    End If
                    '-------------------------------------------------------------------------------------
                Case "右端"
                    '右端
                    PP(2) = PAPERSIZEWIDTH - XXBOTTOM - CXXX
                    ' Same height as the center case; only the x anchor changes.
                    PP(3) = YYTOP + YYHEIGHT + 10 - CYYY
                    ' Right-aligned at PP(2) with stringFormat02, matching the underline that runs
                    ' from PP(2) minus the width to PP(2).
                    PF.DrawString(PP1, FONTC, Brushes.Black, PP(2), PP(3), stringFormat02)
                    If CheckBoxCU.Checked = True Then
                        PF.DrawLine(Pens.Black, PP(2) - PF.MeasureString(PP1, FONTC).Width,
                                                 PP(3) + PF.MeasureString(PP1, FONTC).Height,
                                                 PP(2),
                                                 PP(3) + PF.MeasureString(PP1, FONTC).Height)
                    End If
                    If CheckBoxCB.Checked = True Then
                        PF.DrawRectangle(Pens.Black, PP(2) - PF.MeasureString(PP1, FONTC).Width - 1,
                                                      PP(3) - 1,
                                                      PF.MeasureString(PP1, FONTC).Width + 1,
                                                      PF.MeasureString(PP1, FONTC).Height + 1)
                    End If
                    '-------------------------------------------------------------------------------------
                Case "中央"
                    '中央
                    PP(4) = (PAPERSIZEWIDTH / 2) + CXXX
                    ' Same coordinates as the empty case.
                    PP(5) = YYTOP + YYHEIGHT + 10 - CYYY
                    PF.DrawString(PP1, FONTC, Brushes.Black, PP(4), PP(5), stringFormat01)
                    If CheckBoxCU.Checked = True Then
                        PF.DrawLine(Pens.Black, PP(4) - PF.MeasureString(PP1, FONTC).Width / 2,
                                                 PP(5) + PF.MeasureString(PP1, FONTC).Height,
                                                 PP(4) + PF.MeasureString(PP1, FONTC).Width / 2,
                                                 PP(5) + PF.MeasureString(PP1, FONTC).Height)
                    End If
                    If CheckBoxCB.Checked = True Then
                        PF.DrawRectangle(Pens.Black, PP(4) - PF.MeasureString(PP1, FONTC).Width / 2 - 1,
                                                      PP(5) - 1,
                                                      PF.MeasureString(PP1, FONTC).Width + 1,
                                                      PF.MeasureString(PP1, FONTC).Height + 1)
                    End If
                    '-------------------------------------------------------------------------------------
                Case "左端"
                    '左端
                    PP(6) = XXTOP + CXXX
                    ' Left edge at XXTOP plus CXXX, so a positive offset moves the text right.
                    PP(7) = YYTOP + YYHEIGHT + 10 - CYYY
                    ' Left-anchored with stringFormat03, so the underline and box begin at PP(6).
                    PF.DrawString(PP1, FONTC, Brushes.Black, PP(6), PP(7), stringFormat03)
                    If CheckBoxCU.Checked = True Then
                        PF.DrawLine(Pens.Black, PP(6),
                                                 PP(7) + PF.MeasureString(PP1, FONTC).Height,
                                                 PP(6) + PF.MeasureString(PP1, FONTC).Width,
                                                 PP(7) + PF.MeasureString(PP1, FONTC).Height)
                    End If
                    If CheckBoxCB.Checked = True Then
                        PF.DrawRectangle(Pens.Black, PP(6) - 1,
                                                      PP(7) - 1,
                                                      PF.MeasureString(PP1, FONTC).Width + 1,
                                                      PF.MeasureString(PP1, FONTC).Height + 1)
                    End If
                    '-------------------------------------------------------------------------------------
            End Select
        End If
    End Sub
    '***************************************************************************************************************************************************************************
    '***************************************************************************************************************************************************************************
    Private Sub PrintArea(ByVal PA As Graphics)
        ' ToolTipSetUp001 runs on every call before the frame is drawn; the frame uses the same
        ' XXTOP, YYTOP, XXWIDTH and YYHEIGHT fields that position the page number and footer.
        ToolTipSetUp001()
        '枠を作る
        PA.DrawRectangle(Pens.Black, XXTOP, YYTOP, XXWIDTH, YYHEIGHT)
    End Sub
    '***************************************************************************************************************************************************************************
    '***************************************************************************************************************************************************************************
    Private Sub GridLine(ByVal GL As Graphics)
        Dim GP As New Pen(Color.Black)
        GP.Width = 0.2 '単位:mm
        GP.DashStyle = Drawing2D.DashStyle.Dot
        '-------------------------------------------------------------------------
        '-------------------------------------------------------------------------
        NYYB = 20
        ' Column count: the frame width split into NYYB (20-unit) columns, rounded to a whole
        ' number by the "##0" format. Example: XXWIDTH 700 gives 35.
        NYYA = Format((XXWIDTH / NYYB), "##0")
        ' Row height is the measured height of a fixed sample string in FONTAP, rounded to a whole
        ' number, so the rows follow the chosen font.
        NXXB = Format(GL.MeasureString("対数らせんの計算", FONTAP).Height, "##0")
        ' Row count is the frame height divided by that row height. Example: YYHEIGHT 900 and NXXB
        ' 15 give 60.
        NXXA = Format((YYHEIGHT / NXXB), "##0")


        GP.Dispose()
        ' Left offset that centers a 32-column block within NYYA columns. Example: NYYA 35 gives
        ' (35 - 32) / 2 * 20 = 30; fewer than 32 columns gives a negative offset.
        XOZ = (NYYA - 32) / 2 * NYYB   'XOZ:文字列の中央揃え

    End Sub
    '***************************************************************************************************************************************************************************
    '***************************************************************************************************************************************************************************

End Class
