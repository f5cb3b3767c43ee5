' Renders a dimensioned cross-section onto a supplied Graphics. It draws a red outline through the
' 51 model points in E_ and Y_, then a blue closing triangle to an apex, then black and orange
' dimension lines with V-shaped arrowheads, angle arcs and text labels for the lengths, loads and
' angles held in form fields. Every model value is mapped to drawing units as
' value*(SCAL+SCALPLUS) plus the origin XXX or YYY, and ScaleTrans is called on the Graphics
' before each group of drawing calls. MKF4 chooses between two layouts; they differ in how far out
' the dimension rows are stacked and in whether the orange annotations for row RowNo are drawn.
' When GraphicOn is set, the method also reads the second scrollbar pair, places a red frame of
' PictureSizeX by PictureSizeY, and writes the scrollbar-derived values and PrintX, PrintY, VXAX
' and VXAY back to form fields.
Partial Public Class Form4
    Inherits Form

    ''' <summary>
    ''' Draws the whole figure in one pass and returns nothing. Rotated text and arrowheads all
    ''' follow the same steps: ScaleTrans, TranslateTransform to an anchor, RotateTransform, draw in
    ''' local coordinates, then ResetTransform, so no rotation carries over to the next element.
    ''' Double expressions stored into Point or Integer arrays are narrowed by VB's implicit
    ''' conversion, which rounds to the nearest integer with halves going to even.
    ''' </summary>
    Private Sub DrawDiagram(ByVal GRP As Graphics) '線を描く

        ' StrF centres text horizontally on the point it is given and is used for the K label;
        ' StrFLeft aligns the parameter block near the end of the method.
        Dim StrF As StringFormat = New StringFormat()
        Dim StrFRight As StringFormat = New StringFormat()
        Dim StrFLeft As StringFormat = New StringFormat()
        StrF.Alignment = StringAlignment.Center
        StrFRight.Alignment = StringAlignment.Far
        StrFLeft.Alignment = StringAlignment.Near

        Dim I_Fai, I_Keisu As Integer '傾斜
        Dim XRH, YRH As Integer 'PictureBox の幅と高さ
        ' Pt holds 10 vertices and Pt1 through Pt4 hold 11 each; each of Pt1 to Pt4 starts on the
        ' last model point of the previous array, so together they trace one continuous outline.
        Dim Pt(9), Pt1(10), Pt2(10), Pt3(10), Pt4(10) As Point
        Dim Pt_S(1) As Point
        Dim Pt_KR(2) As Point '傾斜
        Dim Pt_A(2) As Point
        Dim Pt_B(2) As Point
        Dim Pt_Cr(1) As Point
        Dim PK_Yr(4) As Point
        Dim P_Kyori(1) As Integer
        Dim P_Fai(1) As Integer
        Dim P_Ksi(1) As Integer
        Dim I_FaiR, I_Ksi As Integer
        Dim A_FaiX, A_FaiY As Integer
        Dim T_K, T_KsiDo, T_KyoriR, T_Fai As String
        Dim PK_W(1), PK_X(1), PK_Y(1), PK_Z(1), PK_AA(1), PK_CC(1) As Integer
        Dim P_KakuT(1) As Integer
        Dim P_Kakime(15) As Integer
        Dim PMK(1) As Integer
        Dim P_T1(1) As Integer
        Dim I_θ, PθA_X, PθA_Y As Integer
        Dim PδAB(1), PδBA(1) As Integer
        Dim T_δAB, T_δBA As String

        ' ScaleTrans is called again before nearly every later drawing step, in particular after
        ' each ResetTransform, which restores the identity matrix and drops whatever ScaleTrans
        ' had set.
        ScaleTrans(GRP)

        ' Every zoom menu branch draws the same two axis lines through the origin (XXX, YYY). If
        ' no zoom item is checked, no axes are drawn.
        If (MenuItemS200.Checked = True) Then
            ' The PictureBox size is converted to drawing units by multiplying by the reciprocal
            ' of the scale fields; for example, a height of 600 with XSCALEX at 1.5 gives YRH =
            ' 400.
            YRH = PictureBox1.Height * (1 / XSCALEX)
            XRH = PictureBox1.Width * (1 / YSCALEY)
            GRP.DrawLine(Pens.Black, XXX, 0, XXX, YRH)
            GRP.DrawLine(Pens.Black, 0, YYY, XRH, YYY)
        End If
        If (MenuItemS175.Checked = True) Then
            YRH = PictureBox1.Height * (1 / XSCALEX)
            XRH = PictureBox1.Width * (1 / YSCALEY)
            GRP.DrawLine(Pens.Black, XXX, 0, XXX, YRH)
            GRP.DrawLine(Pens.Black, 0, YYY, XRH, YYY)
        End If
        If (MenuItemS150.Checked = True) Then
            YRH = PictureBox1.Height * (1 / XSCALEX)
            XRH = PictureBox1.Width * (1 / YSCALEY)
            GRP.DrawLine(Pens.Black, XXX, 0, XXX, YRH)
            GRP.DrawLine(Pens.Black, 0, YYY, XRH, YYY)
        End If
        If (MenuItemS125.Checked = True) Then
            YRH = PictureBox1.Height * (1 / XSCALEX)
            XRH = PictureBox1.Width * (1 / YSCALEY)
            GRP.DrawLine(Pens.Black, XXX, 0, XXX, YRH)
            GRP.DrawLine(Pens.Black, 0, YYY, XRH, YYY)
        End If
        If (MenuItemS100.Checked = True) Then
            YRH = PictureBox1.Height * (1 / XSCALEX)
            XRH = PictureBox1.Width * (1 / YSCALEY)
            GRP.DrawLine(Pens.Black, XXX, 0, XXX, YRH)
            GRP.DrawLine(Pens.Black, 0, YYY, XRH, YYY)
        End If
        If (MenuItemS75.Checked = True) Then
            YRH = PictureBox1.Height * (1 / XSCALEX)
            XRH = PictureBox1.Width * (1 / YSCALEY)
            GRP.DrawLine(Pens.Black, XXX, 0, XXX, YRH)
            GRP.DrawLine(Pens.Black, 0, YYY, XRH, YYY)
        End If
        If (MenuItemS50.Checked = True) Then
            YRH = PictureBox1.Height * (1 / XSCALEX)
            XRH = PictureBox1.Width * (1 / YSCALEY)
            GRP.DrawLine(Pens.Black, XXX, 0, XXX, YRH)
            GRP.DrawLine(Pens.Black, 0, YYY, XRH, YYY)
        End If
        If (MenuItemS25.Checked = True) Then
            YRH = PictureBox1.Height * (1 / XSCALEX)
            XRH = PictureBox1.Width * (1 / YSCALEY)
            GRP.DrawLine(Pens.Black, XXX, 0, XXX, YRH)
            GRP.DrawLine(Pens.Black, 0, YYY, XRH, YYY)
        End If
        If (MenuItemS10.Checked = True) Then
            YRH = PictureBox1.Height * (1 / XSCALEX)
            XRH = PictureBox1.Width * (1 / YSCALEY)
            GRP.DrawLine(Pens.Black, XXX, 0, XXX, YRH)
            GRP.DrawLine(Pens.Black, 0, YYY, XRH, YYY)
        End If
        '外形を描く
        Pt(0) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(0) * (SCAL + SCALPLUS) + YYY)
        Pt(1) = New Point(E_(1) * (SCAL + SCALPLUS) + XXX, Y_(1) * (SCAL + SCALPLUS) + YYY)
        Pt(2) = New Point(E_(2) * (SCAL + SCALPLUS) + XXX, Y_(2) * (SCAL + SCALPLUS) + YYY)
        Pt(3) = New Point(E_(3) * (SCAL + SCALPLUS) + XXX, Y_(3) * (SCAL + SCALPLUS) + YYY)
        Pt(4) = New Point(E_(4) * (SCAL + SCALPLUS) + XXX, Y_(4) * (SCAL + SCALPLUS) + YYY)
        Pt(5) = New Point(E_(5) * (SCAL + SCALPLUS) + XXX, Y_(5) * (SCAL + SCALPLUS) + YYY)
        Pt(6) = New Point(E_(6) * (SCAL + SCALPLUS) + XXX, Y_(6) * (SCAL + SCALPLUS) + YYY)
        Pt(7) = New Point(E_(7) * (SCAL + SCALPLUS) + XXX, Y_(7) * (SCAL + SCALPLUS) + YYY)
        Pt(8) = New Point(E_(8) * (SCAL + SCALPLUS) + XXX, Y_(8) * (SCAL + SCALPLUS) + YYY)
        Pt(9) = New Point(E_(9) * (SCAL + SCALPLUS) + XXX, Y_(9) * (SCAL + SCALPLUS) + YYY)
        ' Pt1(0) repeats point 9, the last vertex of Pt. The same overlap at points 19, 29, 39 and
        ' 49 links Pt2, Pt3, Pt4 and Pt_S, so the red polylines join end to end from E_(0) to
        ' E_(50).
        Pt1(0) = New Point(E_(9) * (SCAL + SCALPLUS) + XXX, Y_(9) * (SCAL + SCALPLUS) + YYY)
        Pt1(1) = New Point(E_(10) * (SCAL + SCALPLUS) + XXX, Y_(10) * (SCAL + SCALPLUS) + YYY)
        Pt1(2) = New Point(E_(11) * (SCAL + SCALPLUS) + XXX, Y_(11) * (SCAL + SCALPLUS) + YYY)
        Pt1(3) = New Point(E_(12) * (SCAL + SCALPLUS) + XXX, Y_(12) * (SCAL + SCALPLUS) + YYY)
        Pt1(4) = New Point(E_(13) * (SCAL + SCALPLUS) + XXX, Y_(13) * (SCAL + SCALPLUS) + YYY)
        Pt1(5) = New Point(E_(14) * (SCAL + SCALPLUS) + XXX, Y_(14) * (SCAL + SCALPLUS) + YYY)
        Pt1(6) = New Point(E_(15) * (SCAL + SCALPLUS) + XXX, Y_(15) * (SCAL + SCALPLUS) + YYY)
        Pt1(7) = New Point(E_(16) * (SCAL + SCALPLUS) + XXX, Y_(16) * (SCAL + SCALPLUS) + YYY)
        Pt1(8) = New Point(E_(17) * (SCAL + SCALPLUS) + XXX, Y_(17) * (SCAL + SCALPLUS) + YYY)
        Pt1(9) = New Point(E_(18) * (SCAL + SCALPLUS) + XXX, Y_(18) * (SCAL + SCALPLUS) + YYY)
        Pt1(10) = New Point(E_(19) * (SCAL + SCALPLUS) + XXX, Y_(19) * (SCAL + SCALPLUS) + YYY)
        Pt2(0) = New Point(E_(19) * (SCAL + SCALPLUS) + XXX, Y_(19) * (SCAL + SCALPLUS) + YYY)
        Pt2(1) = New Point(E_(20) * (SCAL + SCALPLUS) + XXX, Y_(20) * (SCAL + SCALPLUS) + YYY)
        Pt2(2) = New Point(E_(21) * (SCAL + SCALPLUS) + XXX, Y_(21) * (SCAL + SCALPLUS) + YYY)
        Pt2(3) = New Point(E_(22) * (SCAL + SCALPLUS) + XXX, Y_(22) * (SCAL + SCALPLUS) + YYY)
        Pt2(4) = New Point(E_(23) * (SCAL + SCALPLUS) + XXX, Y_(23) * (SCAL + SCALPLUS) + YYY)
        Pt2(5) = New Point(E_(24) * (SCAL + SCALPLUS) + XXX, Y_(24) * (SCAL + SCALPLUS) + YYY)
        Pt2(6) = New Point(E_(25) * (SCAL + SCALPLUS) + XXX, Y_(25) * (SCAL + SCALPLUS) + YYY)
        Pt2(7) = New Point(E_(26) * (SCAL + SCALPLUS) + XXX, Y_(26) * (SCAL + SCALPLUS) + YYY)
        Pt2(8) = New Point(E_(27) * (SCAL + SCALPLUS) + XXX, Y_(27) * (SCAL + SCALPLUS) + YYY)
        Pt2(9) = New Point(E_(28) * (SCAL + SCALPLUS) + XXX, Y_(28) * (SCAL + SCALPLUS) + YYY)
        Pt2(10) = New Point(E_(29) * (SCAL + SCALPLUS) + XXX, Y_(29) * (SCAL + SCALPLUS) + YYY)
        Pt3(0) = New Point(E_(29) * (SCAL + SCALPLUS) + XXX, Y_(29) * (SCAL + SCALPLUS) + YYY)
        Pt3(1) = New Point(E_(30) * (SCAL + SCALPLUS) + XXX, Y_(30) * (SCAL + SCALPLUS) + YYY)
        Pt3(2) = New Point(E_(31) * (SCAL + SCALPLUS) + XXX, Y_(31) * (SCAL + SCALPLUS) + YYY)
        Pt3(3) = New Point(E_(32) * (SCAL + SCALPLUS) + XXX, Y_(32) * (SCAL + SCALPLUS) + YYY)
        Pt3(4) = New Point(E_(33) * (SCAL + SCALPLUS) + XXX, Y_(33) * (SCAL + SCALPLUS) + YYY)
        Pt3(5) = New Point(E_(34) * (SCAL + SCALPLUS) + XXX, Y_(34) * (SCAL + SCALPLUS) + YYY)
        Pt3(6) = New Point(E_(35) * (SCAL + SCALPLUS) + XXX, Y_(35) * (SCAL + SCALPLUS) + YYY)
        Pt3(7) = New Point(E_(36) * (SCAL + SCALPLUS) + XXX, Y_(36) * (SCAL + SCALPLUS) + YYY)
        Pt3(8) = New Point(E_(37) * (SCAL + SCALPLUS) + XXX, Y_(37) * (SCAL + SCALPLUS) + YYY)
        Pt3(9) = New Point(E_(38) * (SCAL + SCALPLUS) + XXX, Y_(38) * (SCAL + SCALPLUS) + YYY)
        Pt3(10) = New Point(E_(39) * (SCAL + SCALPLUS) + XXX, Y_(39) * (SCAL + SCALPLUS) + YYY)
        Pt4(0) = New Point(E_(39) * (SCAL + SCALPLUS) + XXX, Y_(39) * (SCAL + SCALPLUS) + YYY)
        Pt4(1) = New Point(E_(40) * (SCAL + SCALPLUS) + XXX, Y_(40) * (SCAL + SCALPLUS) + YYY)
        Pt4(2) = New Point(E_(41) * (SCAL + SCALPLUS) + XXX, Y_(41) * (SCAL + SCALPLUS) + YYY)
        Pt4(3) = New Point(E_(42) * (SCAL + SCALPLUS) + XXX, Y_(42) * (SCAL + SCALPLUS) + YYY)
        Pt4(4) = New Point(E_(43) * (SCAL + SCALPLUS) + XXX, Y_(43) * (SCAL + SCALPLUS) + YYY)
        Pt4(5) = New Point(E_(44) * (SCAL + SCALPLUS) + XXX, Y_(44) * (SCAL + SCALPLUS) + YYY)
        Pt4(6) = New Point(E_(45) * (SCAL + SCALPLUS) + XXX, Y_(45) * (SCAL + SCALPLUS) + YYY)
        Pt4(7) = New Point(E_(46) * (SCAL + SCALPLUS) + XXX, Y_(46) * (SCAL + SCALPLUS) + YYY)
        Pt4(8) = New Point(E_(47) * (SCAL + SCALPLUS) + XXX, Y_(47) * (SCAL + SCALPLUS) + YYY)
        Pt4(9) = New Point(E_(48) * (SCAL + SCALPLUS) + XXX, Y_(48) * (SCAL + SCALPLUS) + YYY)
        Pt4(10) = New Point(E_(49) * (SCAL + SCALPLUS) + XXX, Y_(49) * (SCAL + SCALPLUS) + YYY)
        Pt_S(0) = New Point(E_(49) * (SCAL + SCALPLUS) + XXX, Y_(49) * (SCAL + SCALPLUS) + YYY)
        Pt_S(1) = New Point(E_(50) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) + YYY)
        ScaleTrans(GRP)
        ' DrawLines draws an open polyline through every element of the array, so each array must
        ' be completely filled; an unassigned slot would be the default Point (0, 0) and would add
        ' a stray segment.
        GRP.DrawLines(Pens.Red, Pt)
        GRP.DrawLines(Pens.Red, Pt1)
        GRP.DrawLines(Pens.Red, Pt2)
        GRP.DrawLines(Pens.Red, Pt3)
        GRP.DrawLines(Pens.Red, Pt4)
        GRP.DrawLines(Pens.Red, Pt_S)

        '傾斜面
        Pt_KR(0) = New Point(E_(50) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) + YYY)
        ' The apex is point 50 shifted left by LR and up by YR + D model units. With E_(50) = 6,
        ' Y_(50) = 0, LR = 2, YR = 1, D = 0.5, a scale of 40 and an origin of (100, 300), it lands
        ' at (260, 240). The same apex expression is reused below as the anchor for the dimension
        ' lines and the main angle arc.
        Pt_KR(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY)
        Pt_KR(2) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(0) * (SCAL + SCALPLUS) + YYY)
        ScaleTrans(GRP)
        ' The blue path runs point 50, then the apex, then point 0, closing the outline into a
        ' shape.
        GRP.DrawLines(Pens.Blue, Pt_KR)

        '屋根の場合
        If MKF4 = True Then
            'LRの寸法線を描く
            ReDim Pt_A(3)
            ' This four-point path runs from the apex left by XSCAL + XYPLUS*3, down to the level
            ' of point 50, then right to point 50. Its vertical part receives arrowheads at the
            ' apex level and at the point-50 level further down.
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3), Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3), Y_(50) * (SCAL + SCALPLUS) + YYY)
            Pt_A(3) = New Point(E_(50) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) + YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)
            'Lの寸法線を描く
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3))
            Pt_A(2) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3))
            Pt_A(3) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(0) * (SCAL + SCALPLUS) + YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)
            'L[2] の寸法線を描く
            ReDim Pt_A(2)
            ' The L22 row runs from the origin x across to L22 and then down to YYY. It sits at
            ' YSCAL + XYPLUS*2 above the apex level, and the L11 row sits one XYPLUS lower. With
            ' YSCAL = 20 and XYPLUS = 10, the three rows are 50, 40 and 30 units above the apex
            ' level.
            Pt_A(0) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2))
            Pt_A(1) = New Point(L22 * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2))
            Pt_A(2) = New Point(L22 * (SCAL + SCALPLUS) + XXX, YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)
            'L[1] の寸法線を描く
            Pt_A(0) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS)
            Pt_A(1) = New Point(L11 * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS)
            Pt_A(2) = New Point(L11 * (SCAL + SCALPLUS) + XXX, YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)
            ' This two-point segment sits a fixed 25 units above YYY and spans the x positions of
            ' L11 and L22; the q label below is centred on the same span.
            ReDim Pt_A(1)
            Pt_A(0) = New Point(L11 * (SCAL + SCALPLUS) + XXX, YYY - 25)
            Pt_A(1) = New Point(L22 * (SCAL + SCALPLUS) + XXX, YYY - 25)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            'Dの寸法線を描く
            ReDim Pt_A(2)
            ' This vertical line sits XSCAL + XYPLUS left of the apex x. It rises from the
            ' point-50 level by Q*D model units rather than by D, then runs across to the origin
            ' x. For Q = 0.5 and D = 2, the rise is 1 model unit, which is 40 drawing units at a
            ' combined scale of 40.
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - XYPLUS, Y_(50) * (SCAL + SCALPLUS) + YYY)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - XYPLUS, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            'YRの線を描く
            Pt_A(0) = New Point(XXX, -(YR * (SCAL + SCALPLUS)) + YYY - XSCAL)
            Pt_A(1) = New Point(E_(RowNo) * (SCAL + SCALPLUS) + XXX, -(YR * (SCAL + SCALPLUS)) + YYY - XSCAL)
            Pt_A(2) = New Point(E_(RowNo) * (SCAL + SCALPLUS) + XXX, Y_(RowNo) * (SCAL + SCALPLUS) + YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.DarkOrange, Pt_A)

            ' The two heads on this horizontal line are skipped when RowNo is 50. Each head is a
            ' three-point V: the middle point is the tip on the line end, and the arms go back
            ' 3*YAM along the line and YAM to either side.
            If RowNo <> 50 Then
                'ＹＲの寸法線を書く
                Pt_A(0) = New Point(XXX + YAM * 3, -(YR * (SCAL + SCALPLUS)) + YYY + YAM - XSCAL)
                Pt_A(1) = New Point(XXX, -(YR * (SCAL + SCALPLUS)) + YYY - XSCAL)
                Pt_A(2) = New Point(XXX + YAM * 3, -(YR * (SCAL + SCALPLUS)) + YYY - YAM - XSCAL)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.DarkOrange, Pt_A)

                'Y[0]の寸法線を書く
                Pt_A(0) = New Point(E_(RowNo) * (SCAL + SCALPLUS) + XXX - YAM * 3, YYY - YR * (SCAL + SCALPLUS) + YAM - XSCAL)
                Pt_A(1) = New Point(E_(RowNo) * (SCAL + SCALPLUS) + XXX, YYY - YR * (SCAL + SCALPLUS) - XSCAL)
                Pt_A(2) = New Point(E_(RowNo) * (SCAL + SCALPLUS) + XXX - YAM * 3, YYY - YR * (SCAL + SCALPLUS) - YAM - XSCAL)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.DarkOrange, Pt_A)
            End If

            ' The X label is centred between the origin x and the row's x, whose midpoint is
            ' E_(RowNo)*s/2 + XXX; half the measured text width is then subtracted. Its top edge
            ' is one text height above the line, so the text rests on it.
            T_K = "X=" & Format(E_(RowNo), "##0.##0") & "m"
            PK_W(0) = E_(RowNo) * (SCAL + SCALPLUS) / 2 + XXX - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = -(YR * (SCAL + SCALPLUS)) + YYY - XSCAL - GRP.MeasureString(T_K, FONTPG).Height
            ScaleTrans(GRP)
            GRP.DrawString(T_K, FONTPG, Brushes.DarkOrange, PK_W(0), PK_W(1))

            'XRの寸法線を描く
            Pt_A(0) = New Point(-(LR * (SCAL + SCALPLUS)) + XXX - XSCAL, YYY)
            Pt_A(1) = New Point(-(LR * (SCAL + SCALPLUS)) + XXX - XSCAL, Y_(RowNo) * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(RowNo) * (SCAL + SCALPLUS) + XXX, Y_(RowNo) * (SCAL + SCALPLUS) + YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.DarkOrange, Pt_A)

            ' The end heads on that vertical are drawn only when RowNo is not 0. The first has its
            ' tip at YYY with arms going down; the second has its tip at the row's level with arms
            ' going up.
            If RowNo <> 0 Then
                'X(3)の寸法線を描く
                Pt_A(0) = New Point(-(LR * (SCAL + SCALPLUS)) + XXX - XSCAL + YAM, YYY + YAM * 3)
                Pt_A(1) = New Point(-(LR * (SCAL + SCALPLUS)) + XXX - XSCAL, YYY)
                Pt_A(2) = New Point(-(LR * (SCAL + SCALPLUS)) + XXX - XSCAL - YAM, YYY + YAM * 3)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.DarkOrange, Pt_A)

                'Y(3)の寸法線を描く
                Pt_A(0) = New Point(XXX - LR * (SCAL + SCALPLUS) + YAM - XSCAL, Y_(RowNo) * (SCAL + SCALPLUS) + YYY - YAM * 3)
                Pt_A(1) = New Point(XXX - LR * (SCAL + SCALPLUS) - XSCAL, Y_(RowNo) * (SCAL + SCALPLUS) + YYY)
                Pt_A(2) = New Point(XXX - LR * (SCAL + SCALPLUS) - YAM - XSCAL, Y_(RowNo) * (SCAL + SCALPLUS) + YYY - YAM * 3)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.DarkOrange, Pt_A)
            End If

            ' After translating to the anchor, the text is rotated -90 and drawn at local (0, 0),
            ' so it runs bottom to top and extends upward from the anchor. Adding half the text
            ' width to the midpoint therefore centres it: a midpoint y of 250 with a width of 60
            ' gives an anchor at 280, and the text covers 220 to 280. Local +y now points right,
            ' so starting one text height left of the line makes the glyphs end at the line.
            T_K = "Y=" & Format(Y_(RowNo), "##0.##0") & "m"
            PK_X(0) = XXX - LR * (SCAL + SCALPLUS) - XSCAL - GRP.MeasureString(T_K, FONTPG).Height
            PK_X(1) = Y_(RowNo) * (SCAL + SCALPLUS) / 2 + YYY + GRP.MeasureString(T_K, FONTPG).Width / 2
            ScaleTrans(GRP)
            GRP.TranslateTransform(PK_X(0), PK_X(1))
            GRP.RotateTransform(-90)
            GRP.DrawString(T_K, FONTPG, Brushes.DarkOrange, 0, 0)
            GRP.ResetTransform()

            'XR,YRの線を描く
            ReDim Pt_KR(1)
            Pt_KR(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY)
            Pt_KR(1) = New Point(E_(RowNo) * (SCAL + SCALPLUS) + XXX, Y_(RowNo) * (SCAL + SCALPLUS) + YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.DarkOrange, Pt_KR)

            'φ O[1] の寸法線を描く
            P_Fai(0) = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX
            P_Fai(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY
            ' I_FaiR and I_Ksi are Integers, so A and T_(RowNo) are rounded here. The arc and head
            ' rotations use the rounded values, while the label below uses the unrounded ones.
            I_FaiR = A
            I_Ksi = T_(RowNo)
            ScaleTrans(GRP)
            ' The arc is centred on the apex with radius 5*XSCAL across and 5*YSCAL down. It
            ' starts at angle A and sweeps T_(RowNo) degrees; GDI+ measures both clockwise from
            ' +x, which matches the downward y axis.
            GRP.DrawArc(Pens.DarkOrange, P_Fai(0) - XSCAL * 5, P_Fai(1) - YSCAL * 5, XSCAL * 10, YSCAL * 10, I_FaiR, I_Ksi)

            ' The label point lies on the arc at its mid-angle A + T_(RowNo)/2. The rotation -(90
            ' - (A+T) + T/2) simplifies to (A + T/2) - 90, which makes the baseline tangent to the
            ' arc there; for example, A = 30 and T = 20 give a mid-angle of 40 and a rotation of
            ' -50. The text is centred on the point and lifted by its height plus 6.
            T_KsiDo = "I゜=" & Format(T_(RowNo), "##0.#0") & "度"
            P_Ksi(0) = P_Fai(0) + XSCAL * 5 * Math.Cos(Math.PI * (A + T_(RowNo) / 2) / 180)
            P_Ksi(1) = P_Fai(1) + YSCAL * 5 * Math.Sin(Math.PI * (A + T_(RowNo) / 2) / 180)
            ScaleTrans(GRP)
            GRP.TranslateTransform(P_Ksi(0), P_Ksi(1))
            GRP.RotateTransform(-(90 - (A + T_(RowNo)) + T_(RowNo) / 2))
            GRP.DrawString(T_KsiDo, FONTPG, Brushes.DarkOrange, 0 - GRP.MeasureString(T_KsiDo, FONTPG).Width / 2, 0 - GRP.MeasureString(T_KsiDo, FONTPG).Height - 6)
            GRP.ResetTransform()

            ' The arc-end heads are drawn only for sweeps above 5 degrees. Each V is built with
            ' its tip at (5*XSCAL, 0), on the radius along local +x, then rotated to the start
            ' angle A or the end angle A + T_(RowNo).
            If T_(RowNo) > 5 Then

                Dim P_KakiFai(2) As Point
                P_KakiFai(0) = New Point(XSCAL * 5 + YAM, YAM * 3)
                P_KakiFai(1) = New Point(XSCAL * 5, 0)
                P_KakiFai(2) = New Point(XSCAL * 5 - YAM, YAM * 3)
                ScaleTrans(GRP)
                ' TranslateTransform and RotateTransform prepend by default, so the rotation and
                ' translation act on the local points first, before whatever ScaleTrans applied.
                GRP.TranslateTransform(P_Fai(0), P_Fai(1))
                GRP.RotateTransform(I_FaiR)
                GRP.DrawLines(Pens.DarkOrange, P_KakiFai)
                GRP.ResetTransform()

                Dim P_KakiKsi(2) As Point
                ' Compared with the start head, the arms are mirrored to -3*YAM. Because the arc
                ' body lies on local +y at the start and on local -y at the end, both heads point
                ' outward toward the arc's ends.
                P_KakiKsi(0) = New Point(XSCAL * 5 + YAM, 0 - YAM * 3)
                P_KakiKsi(1) = New Point(XSCAL * 5, 0)
                P_KakiKsi(2) = New Point(XSCAL * 5 - YAM, 0 - YAM * 3)
                ScaleTrans(GRP)
                GRP.TranslateTransform(P_Fai(0), P_Fai(1))
                GRP.RotateTransform(I_FaiR + I_Ksi)
                GRP.DrawLines(Pens.DarkOrange, P_KakiKsi)
                GRP.ResetTransform()
            End If

            'R(1) の寸法線を描く
            T_KyoriR = "R=" & Format(G_(RowNo), "##0.##0") & "m"
            P_Kyori(0) = E_(RowNo) * (SCAL + SCALPLUS) + XXX
            P_Kyori(1) = Y_(RowNo) * (SCAL + SCALPLUS) + YYY
            ScaleTrans(GRP)
            GRP.TranslateTransform(P_Kyori(0), P_Kyori(1))
            GRP.RotateTransform(T_(RowNo) + I_FaiR)
            GRP.DrawString(T_KyoriR, FONTPG, Brushes.DarkOrange, 0 - GRP.MeasureString(T_KyoriR, FONTPG).Width - 5, 0 - GRP.MeasureString(T_KyoriR, FONTPG).Height)
            GRP.ResetTransform()

        Else  '壁・床の場合
            '傾斜面 寸法線を描く
            'LRの寸法線を描く
            ReDim Pt_A(3)
            ' This layout repeats the figure with every stacked offset one XYPLUS step smaller.
            ' The rows sit at YSCAL + XYPLUS*2, YSCAL + XYPLUS and YSCAL, the outer vertical at
            ' XSCAL + XYPLUS*2, and the D line at XSCAL left of the apex. No RowNo annotations are
            ' drawn here.
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), Y_(50) * (SCAL + SCALPLUS) + YYY)
            Pt_A(3) = New Point(E_(50) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) + YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)
            'Lの寸法線を描く
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2))
            Pt_A(2) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2))
            Pt_A(3) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(0) * (SCAL + SCALPLUS) + YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            'L[2] の寸法線を描く
            ReDim Pt_A(2)
            ' These L22 and L11 rows match the heads drawn in the second branch of the arrowhead
            ' block at YSCAL + XYPLUS and YSCAL.
            Pt_A(0) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS)
            Pt_A(1) = New Point(L22 * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS)
            Pt_A(2) = New Point(L22 * (SCAL + SCALPLUS) + XXX, YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)
            'L[1] の寸法線を描く
            Pt_A(0) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL)
            Pt_A(1) = New Point(L11 * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL)
            Pt_A(2) = New Point(L11 * (SCAL + SCALPLUS) + XXX, YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)
            ReDim Pt_A(1)
            Pt_A(0) = New Point(L11 * (SCAL + SCALPLUS) + XXX, YYY - 25)
            Pt_A(1) = New Point(L22 * (SCAL + SCALPLUS) + XXX, YYY - 25)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            'Dの寸法線を描く
            ReDim Pt_A(2)
            ' As in the other layout, the line rises by Q*D model units rather than D.
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL, Y_(50) * (SCAL + SCALPLUS) + YYY)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)
        End If
        'φ O の寸法線を描く
        A_FaiX = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX
        A_FaiY = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY
        I_Fai = A
        I_Keisu = I
        ScaleTrans(GRP)
        GRP.DrawArc(Pens.Black, A_FaiX - XSCAL * 2, A_FaiY - YSCAL * 2, XSCAL * 4, YSCAL * 4, I_Fai, I_Keisu)
        '寸法線
        If MKF4 = True Then
            'LRの寸法を書く
            T_K = "LR=" & Format(LR, "##0.##0") & "m"
            PK_W(0) = (E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX + XXX) / 2 - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3) - GRP.MeasureString(T_K, FONTPG).Height
            ScaleTrans(GRP)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))

            T_K = "L=" & Format(L, "##0.##0") & "m"
            PK_W(0) = (E_(0) * (SCAL + SCALPLUS) + XXX + XXX) / 2 - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3) - GRP.MeasureString(T_K, FONTPG).Height
            ScaleTrans(GRP)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))

            ' The L[2] and L[1] labels are centred over their own rows, halfway from XXX to L22
            ' and to L11.
            T_K = "L[2]=" & Format(L22, "##0.##0") & "m"
            PK_W(0) = (L22 * (SCAL + SCALPLUS) + XXX + XXX) / 2 - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - GRP.MeasureString(T_K, FONTPG).Height
            ScaleTrans(GRP)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))

            T_K = "L[1]=" & Format(L11, "##0.##0") & "m"
            PK_W(0) = (L11 * (SCAL + SCALPLUS) + XXX + XXX) / 2 - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS - GRP.MeasureString(T_K, FONTPG).Height
            ScaleTrans(GRP)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))

            'q の表示
            T_K = "q=" & Format(Q11, "##0.##0") & "kN/㎡"
            PK_W(0) = (L11 * (SCAL + SCALPLUS) + XXX + L22 * (SCAL + SCALPLUS) + XXX) / 2 - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = YYY - GRP.MeasureString(T_K, FONTPG).Height
            If L11 = 0 And L22 = 0 Then
                PK_X(0) = PK_W(0) - 1
                PK_X(1) = PK_W(1) - 1
                PK_Y(0) = PK_W(0) + GRP.MeasureString(T_K, FONTPG).Width + 1
                PK_Y(1) = PK_W(1) - 1
                PK_Z(0) = PK_W(0) + GRP.MeasureString(T_K, FONTPG).Width + 1
                PK_Z(1) = PK_W(1) + GRP.MeasureString(T_K, FONTPG).Height + 1
                PK_AA(0) = PK_W(0) - 1
                PK_AA(1) = PK_W(1) + GRP.MeasureString(T_K, FONTPG).Height + 1
                PK_CC(0) = PK_W(0) - 1
                PK_CC(1) = PK_W(1) - 1
                PK_Yr(0) = New Point(PK_X(0), PK_X(1))
                PK_Yr(1) = New Point(PK_Y(0), PK_Y(1))
                PK_Yr(2) = New Point(PK_Z(0), PK_Z(1))
                PK_Yr(3) = New Point(PK_AA(0), PK_AA(1))
                PK_Yr(4) = New Point(PK_CC(0), PK_CC(1))
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.Black, PK_Yr)
                GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))
            Else
                ScaleTrans(GRP)
                GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))
            End If
            'D の寸法線を描く
            T_K = "D=" & Format(D, "##0.##0") & "m"
            PK_W(0) = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3) - GRP.MeasureString(T_K, FONTPG).Height
            PK_W(1) = (Y_(50) * (SCAL + SCALPLUS) + YYY + YYY) / 2 + GRP.MeasureString(T_K, FONTPG).Width / 2
            ScaleTrans(GRP)
            GRP.TranslateTransform(PK_W(0), PK_W(1))
            GRP.RotateTransform(-90)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, 0, 0)
            GRP.ResetTransform()

            'YR の寸法線を描く
            T_K = "YR=" & Format(YR, "##0.##0") & "m"
            PK_W(0) = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3) - GRP.MeasureString(T_K, FONTPG).Height
            PK_W(1) = (Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY + YYY) / 2 + GRP.MeasureString(T_K, FONTPG).Width / 2
            ScaleTrans(GRP)
            GRP.TranslateTransform(PK_W(0), PK_W(1))
            GRP.RotateTransform(-90)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, 0, 0)
            GRP.ResetTransform()

            'Qの数式
            T_K = "ma X D=" & Format(Q, "##0.##0") & "X" & Format(D, "##0.##0") & vbCrLf & "         =" & Format(Q * D, "##0.##0") & "m"
            PK_Y(0) = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - XYPLUS - GRP.MeasureString(T_K, FONTPG).Height
            PK_Y(1) = (Y_(50) * (SCAL + SCALPLUS) + YYY + (Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY)) / 2 + GRP.MeasureString(T_K, FONTPG).Width / 2
            ScaleTrans(GRP)
            GRP.TranslateTransform(PK_Y(0), PK_Y(1))
            GRP.RotateTransform(-90)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, 0, 0)
            GRP.ResetTransform()

        Else
            ' The same label set is drawn with this layout's smaller offsets: LR and L over YSCAL
            ' + XYPLUS*2, L[2] over YSCAL + XYPLUS, and L[1] over YSCAL.
            T_K = "LR=" & Format(LR, "##0.##0") & "m"
            PK_W(0) = (E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX + XXX) / 2 - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - GRP.MeasureString(T_K, FONTPG).Height
            ScaleTrans(GRP)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))

            T_K = "L=" & Format(L, "##0.##0") & "m"
            PK_W(0) = (E_(0) * (SCAL + SCALPLUS) + XXX + XXX) / 2 - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - GRP.MeasureString(T_K, FONTPG).Height
            ScaleTrans(GRP)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))

            T_K = "L[2]=" & Format(L22, "##0.##0") & "m"
            PK_W(0) = (L22 * (SCAL + SCALPLUS) + XXX + XXX) / 2 - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS) - GRP.MeasureString(T_K, FONTPG).Height
            ScaleTrans(GRP)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))

            T_K = "L[1]=" & Format(L11, "##0.##0") & "m"
            PK_W(0) = (L11 * (SCAL + SCALPLUS) + XXX + XXX) / 2 - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - GRP.MeasureString(T_K, FONTPG).Height
            ScaleTrans(GRP)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))

            'q の表示
            T_K = "q=" & Format(Q11, "##0.##0") & "kN/㎡"
            ' The q label uses the same rule as in the other layout: centred between L11 and L22,
            ' and framed only when both are zero.
            PK_W(0) = (L11 * (SCAL + SCALPLUS) + XXX + L22 * (SCAL + SCALPLUS) + XXX) / 2 - GRP.MeasureString(T_K, FONTPG).Width / 2
            PK_W(1) = YYY - GRP.MeasureString(T_K, FONTPG).Height
            If L11 = 0 And L22 = 0 Then
                PK_X(0) = PK_W(0) - 1
                PK_X(1) = PK_W(1) - 1
                PK_Y(0) = PK_W(0) + GRP.MeasureString(T_K, FONTPG).Width + 1
                PK_Y(1) = PK_W(1) - 1
                PK_Z(0) = PK_W(0) + GRP.MeasureString(T_K, FONTPG).Width + 1
                PK_Z(1) = PK_W(1) + GRP.MeasureString(T_K, FONTPG).Height + 1
                PK_AA(0) = PK_W(0) - 1
                PK_AA(1) = PK_W(1) + GRP.MeasureString(T_K, FONTPG).Height + 1
                PK_CC(0) = PK_W(0) - 1
                PK_CC(1) = PK_W(1) - 1
                PK_Yr(0) = New Point(PK_X(0), PK_X(1))
                PK_Yr(1) = New Point(PK_Y(0), PK_Y(1))
                PK_Yr(2) = New Point(PK_Z(0), PK_Z(1))
                PK_Yr(3) = New Point(PK_AA(0), PK_AA(1))
                PK_Yr(4) = New Point(PK_CC(0), PK_CC(1))
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.Black, PK_Yr)
                GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))
            Else
                ScaleTrans(GRP)
                GRP.DrawString(T_K, FONTPG, Brushes.Black, PK_W(0), PK_W(1))
            End If
            'D の寸法線を描く
            T_K = "D=" & Format(D, "##0.##0") & "m"
            ' The D and YR texts sit beside the outer vertical at XSCAL + XYPLUS*2, and the
            ' formula beside the inner D line at XSCAL, mirroring the other layout's placement.
            PK_W(0) = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - GRP.MeasureString(T_K, FONTPG).Height
            PK_W(1) = (Y_(50) * (SCAL + SCALPLUS) + YYY + YYY) / 2 + GRP.MeasureString(T_K, FONTPG).Width / 2
            ScaleTrans(GRP)
            GRP.TranslateTransform(PK_W(0), PK_W(1))
            GRP.RotateTransform(-90)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, 0, 0)
            GRP.ResetTransform()

            'YR の寸法線を描く
            T_K = "YR=" & Format(YR, "##0.##0") & "m"
            PK_W(0) = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - GRP.MeasureString(T_K, FONTPG).Height
            PK_W(1) = (Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY + YYY) / 2 + GRP.MeasureString(T_K, FONTPG).Width / 2
            ScaleTrans(GRP)
            GRP.TranslateTransform(PK_W(0), PK_W(1))
            GRP.RotateTransform(-90)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, 0, 0)
            GRP.ResetTransform()

            'Qの数式
            T_K = "ma X D=" & Format(Q, "##0.##0") & "X" & Format(D, "##0.##0") & vbCrLf & "         =" & Format(Q * D, "##0.##0") & "m"
            PK_Y(0) = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - GRP.MeasureString(T_K, FONTPG).Height
            PK_Y(1) = (Y_(50) * (SCAL + SCALPLUS) + YYY + (Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY)) / 2 + GRP.MeasureString(T_K, FONTPG).Width / 2
            ScaleTrans(GRP)
            GRP.TranslateTransform(PK_Y(0), PK_Y(1))
            GRP.RotateTransform(-90)
            GRP.DrawString(T_K, FONTPG, Brushes.Black, 0, 0)
            GRP.ResetTransform()
        End If
        'I の寸法線を描く
        T_KsiDo = "I=" & Format(I, "##0.##0") & "度"
        P_Ksi(0) = A_FaiX + XSCAL * 2 * Math.Cos(Math.PI * (A + I / 2) / 180)
        P_Ksi(1) = A_FaiY + YSCAL * 2 * Math.Sin(Math.PI * (A + I / 2) / 180)
        ScaleTrans(GRP)
        GRP.TranslateTransform(P_Ksi(0), P_Ksi(1))
        GRP.RotateTransform(-(90 - (A + I) + I / 2))
        GRP.DrawString(T_KsiDo, FONTPG, Brushes.Black, 0 - GRP.MeasureString(T_KsiDo, FONTPG).Width / 2, 0 - GRP.MeasureString(T_KsiDo, FONTPG).Height - 6)
        GRP.ResetTransform()

        ' This block draws the heads for the black dimension lines. Pt_A still has three elements
        ' from the last ReDim in either branch above, and the three-point V shapes here depend on
        ' that.
        If MKF4 = True Then

            'LR 寸法線を描く
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3) - YAM, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY + YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3), Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3) + YAM, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY + YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3) - YAM, Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3), Y_(50) * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3) + YAM, Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            ' On the same vertical, two heads sit back to back at YYY, one pointing up and one
            ' pointing down, marking the boundary between the two spans.
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3) + YAM, YYY + YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3), YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3) - YAM, YYY + YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3) + YAM, YYY - YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3), YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 3) - YAM, YYY - YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            ' The inner D line gets heads at the point-50 level and at the top of the Q*D rise.
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - XYPLUS + YAM, Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - XYPLUS, Y_(50) * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - XYPLUS - YAM, Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - XYPLUS + YAM, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY + YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - XYPLUS, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - XYPLUS - YAM, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY + YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            ' The outermost row gets heads at the apex x and at the x of point 0, and two back to
            ' back at XXX where the LR and L spans meet.
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3) + YAM)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3))
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3) - YAM)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3) + YAM)
            Pt_A(1) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3))
            Pt_A(2) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3) - YAM)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3) + YAM)
            Pt_A(1) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3))
            Pt_A(2) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3) - YAM)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3) + YAM)
            Pt_A(1) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3))
            Pt_A(2) = New Point(XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 3) - YAM)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            ' The L22 and L11 rows get their heads at XXX and at their far end only when the
            ' length is non-zero; a zero length would put both heads on XXX.
            If L22 <> 0 Then
                Pt_A(0) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) + YAM)
                Pt_A(1) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2))
                Pt_A(2) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - YAM)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.Black, Pt_A)

                Pt_A(0) = New Point(L22 * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) + YAM)
                Pt_A(1) = New Point(L22 * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2))
                Pt_A(2) = New Point(L22 * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - YAM)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.Black, Pt_A)
            End If

            If L11 <> 0 Then
                Pt_A(0) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS + YAM)
                Pt_A(1) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS)
                Pt_A(2) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS - YAM)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.Black, Pt_A)

                Pt_A(0) = New Point(L11 * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS + YAM)
                Pt_A(1) = New Point(L11 * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS)
                Pt_A(2) = New Point(L11 * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - XYPLUS - YAM)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.Black, Pt_A)
            End If

        Else   '壁・床の場合

            'LR 寸法線を描く
            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - YAM, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY + YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) + YAM, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY + YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - YAM, Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), Y_(50) * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) + YAM, Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) + YAM, YYY + YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - YAM, YYY + YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) + YAM, YYY - YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - YAM, YYY - YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL + YAM, Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL, Y_(50) * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - YAM, Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL + YAM, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY + YAM * 3)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY)
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - YAM, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY + YAM * 3)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) + YAM)
            Pt_A(1) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2))
            Pt_A(2) = New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - YAM)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) + YAM)
            Pt_A(1) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2))
            Pt_A(2) = New Point(E_(0) * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - YAM)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) + YAM)
            Pt_A(1) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2))
            Pt_A(2) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - YAM)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            Pt_A(0) = New Point(XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) + YAM)
            Pt_A(1) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2))
            Pt_A(2) = New Point(XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - YAM)
            ScaleTrans(GRP)
            GRP.DrawLines(Pens.Black, Pt_A)

            If L22 <> 0 Then
                Pt_A(0) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS) + YAM)
                Pt_A(1) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS))
                Pt_A(2) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS) - YAM)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.Black, Pt_A)

                Pt_A(0) = New Point(L22 * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS) + YAM)
                Pt_A(1) = New Point(L22 * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS))
                Pt_A(2) = New Point(L22 * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS) - YAM)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.Black, Pt_A)
            End If

            If L11 <> 0 Then
                Pt_A(0) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL + YAM)
                Pt_A(1) = New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL)
                Pt_A(2) = New Point(XXX + YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - YAM)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.Black, Pt_A)

                Pt_A(0) = New Point(L11 * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL + YAM)
                Pt_A(1) = New Point(L11 * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL)
                Pt_A(2) = New Point(L11 * (SCAL + SCALPLUS) + XXX - YAM * 3, Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - YAM)
                ScaleTrans(GRP)
                GRP.DrawLines(Pens.Black, Pt_A)
            End If

        End If
        '矢印を描く
        Pt_A(0) = New Point(XSCAL * 2 + YAM, YAM * 3)
        Pt_A(1) = New Point(XSCAL * 2, 0)
        Pt_A(2) = New Point(XSCAL * 2 - YAM, YAM * 3)
        ScaleTrans(GRP)
        GRP.TranslateTransform(A_FaiX, A_FaiY)
        GRP.RotateTransform(I_Fai)
        GRP.DrawLines(Pens.Black, Pt_A)
        GRP.ResetTransform()

        Pt_B(0) = New Point(XSCAL * 2 + YAM, 0 - YAM * 3)
        Pt_B(1) = New Point(XSCAL * 2, 0)
        Pt_B(2) = New Point(XSCAL * 2 - YAM, 0 - YAM * 3)
        ScaleTrans(GRP)
        GRP.TranslateTransform(A_FaiX, A_FaiY)
        GRP.RotateTransform(I_Fai + I_Keisu)
        GRP.DrawLines(Pens.Black, Pt_B)
        GRP.ResetTransform()

        'φ の寸法線を描く
        P_Fai(0) = E_(0) * (SCAL + SCALPLUS) + XXX
        P_Fai(1) = Y_(0) * (SCAL + SCALPLUS) + YYY
        ScaleTrans(GRP)
        GRP.DrawArc(Pens.Black, P_Fai(0) - XSCAL * 2, P_Fai(1) - YSCAL * 2, XSCAL * 4, YSCAL * 4, -180, I_Fai)

        ' When A is 0, the jump skips both heads, and the check after Kone also skips the φ text,
        ' leaving only a zero-sweep arc.
        If A = 0 Then
            GoTo Kone
        End If

        ' The φ arc gets one head on its start ray (rotation 180) and one on its end ray (rotation
        ' I_Fai + 180), with mirrored arms so that both point outward.
        Pt_A(0) = New Point(XSCAL * 2 + YAM, YAM * 3)
        Pt_A(1) = New Point(XSCAL * 2, 0)
        Pt_A(2) = New Point(XSCAL * 2 - YAM, YAM * 3)
        ScaleTrans(GRP)
        GRP.TranslateTransform(P_Fai(0), P_Fai(1))
        GRP.RotateTransform(180)
        GRP.DrawLines(Pens.Black, Pt_A)
        GRP.ResetTransform()

        Pt_B(0) = New Point(XSCAL * 2 + YAM, 0 - YAM * 3)
        Pt_B(1) = New Point(XSCAL * 2, 0)
        Pt_B(2) = New Point(XSCAL * 2 - YAM, 0 - YAM * 3)
        ScaleTrans(GRP)
        GRP.TranslateTransform(P_Fai(0), P_Fai(1))
        GRP.RotateTransform(I_Fai + 180)
        GRP.DrawLines(Pens.Black, Pt_B)
        GRP.ResetTransform()

Kone:
        If A = 0 Then
            GoTo Kone1
        End If

        T_Fai = "φ"
        ' The φ text is placed at the arc's mid-angle A/2 + 180 and shifted left and up by its own
        ' width and height, so its lower-right corner touches that point.
        P_KakuT(0) = P_Fai(0) + XSCAL * 2 * Math.Cos(Math.PI * (A / 2 + 180) / 180) - GRP.MeasureString(T_Fai, FONTPG).Width
        P_KakuT(1) = P_Fai(1) + YSCAL * 2 * Math.Sin(Math.PI * (A / 2 + 180) / 180) - GRP.MeasureString(T_Fai, FONTPG).Height
        ScaleTrans(GRP)
        GRP.DrawString(T_Fai, FONTPG, Brushes.Black, P_KakuT(0), P_KakuT(1))

Kone1:

        P_Kakime(0) = 0 - XSCAL * 3 * Math.Sin(Math.PI * (I / 2) / 180)
        P_Kakime(1) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) - YAM * 3
        P_Kakime(2) = 0 - XSCAL * 3 * Math.Sin(Math.PI * (I / 2) / 180) + YAM * 3
        P_Kakime(3) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
        P_Kakime(4) = 0 - YAM * 3
        P_Kakime(5) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
        P_Kakime(6) = 0 - YAM * 6
        P_Kakime(7) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
        P_Kakime(8) = 0
        P_Kakime(9) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
        P_Kakime(10) = 0 + YAM * 3
        P_Kakime(11) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
        P_Kakime(12) = 0 + XSCAL * 3 * Math.Sin(Math.PI * (I / 2) / 180) - YAM * 3
        P_Kakime(13) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
        P_Kakime(14) = 0 + XSCAL * 3 * Math.Sin(Math.PI * (I / 2) / 180) - YAM * 6
        P_Kakime(15) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) - YAM * 3
        ScaleTrans(GRP)
        ' Rotating by (A + I/2) - 90 turns local +y, which is at 90 degrees, onto the bisector
        ' direction A + I/2. The quarter arcs of size 6*YAM round the brace's corners, and its
        ' middle nose reaches 6*YAM beyond the chord.
        GRP.TranslateTransform(A_FaiX, A_FaiY)
        GRP.RotateTransform(-(90 - (A + I) + I / 2))
        GRP.DrawArc(Pens.Black, P_Kakime(0), P_Kakime(1), YAM * 6, YAM * 6, 90, 90)
        GRP.DrawLine(Pens.Black, P_Kakime(2), P_Kakime(3), P_Kakime(4), P_Kakime(5))
        GRP.DrawArc(Pens.Black, P_Kakime(6), P_Kakime(7), YAM * 6, YAM * 6, 270, 90)
        GRP.DrawArc(Pens.Black, P_Kakime(8), P_Kakime(9), YAM * 6, YAM * 6, 180, 90)
        GRP.DrawLine(Pens.Black, P_Kakime(10), P_Kakime(11), P_Kakime(12), P_Kakime(13))
        GRP.DrawArc(Pens.Black, P_Kakime(14), P_Kakime(15), YAM * 6, YAM * 6, 0, 90)

        GRP.ResetTransform()

        ' The K text is placed on the bisector at radius 3*XSCAL + 3*YAM, with the same rotation
        ' as the brace. StrF centres it horizontally on that point.
        T_K = "K=" & Format(K, "#0")
        PMK(0) = A_FaiX + (XSCAL * 3 + YAM * 3) * Math.Cos(Math.PI * (A + I / 2) / 180)
        PMK(1) = A_FaiY + (YSCAL * 3 + YAM * 3) * Math.Sin(Math.PI * (A + I / 2) / 180)
        ScaleTrans(GRP)
        GRP.TranslateTransform(PMK(0), PMK(1))
        GRP.RotateTransform(-(90 - (A + I) + I / 2))
        GRP.DrawString(T_K, FONTPG, Brushes.Black, 0, 0, StrF)
        GRP.ResetTransform()

        ' I_θ is T narrowed to Integer. The arc is centred at XXX at the top of the Q*D rise,
        ' starts at -180 - T and sweeps T, so it always ends on the leftward ray; a negative T
        ' sweeps the other way.
        I_θ = T
        PθA_X = XXX
        PθA_Y = Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY
        ScaleTrans(GRP)
        GRP.DrawArc(Pens.Black, PθA_X - XSCAL * 2, PθA_Y - YSCAL * 2, XSCAL * 4, YSCAL * 4, -180 - I_θ, I_θ)

        ' The labelled jumps make four one-sided blocks: heads for T > 0, heads for T < 0, δ above
        ' for T > 0, and δ below for T < 0. When T is 0, only the zero-sweep arc and the P line
        ' are drawn.
        If T <= 0 Then
            GoTo Nexθ1
        End If
        ' For T > 0, the head rotated 180 - T sits on the arc's start ray (the same direction as
        ' -180 - T), and the head rotated 180 sits on its end ray.
        Pt_A(0) = New Point(XSCAL * 2 + YAM, YAM * 3)
        Pt_A(1) = New Point(XSCAL * 2, 0)
        Pt_A(2) = New Point(XSCAL * 2 - YAM, YAM * 3)
        ScaleTrans(GRP)
        GRP.TranslateTransform(PθA_X, PθA_Y)
        GRP.RotateTransform(180 - I_θ)
        GRP.DrawLines(Pens.Black, Pt_A)
        GRP.ResetTransform()

        Pt_B(0) = New Point(XSCAL * 2 + YAM, 0 - YAM * 3)
        Pt_B(1) = New Point(XSCAL * 2, 0)
        Pt_B(2) = New Point(XSCAL * 2 - YAM, 0 - YAM * 3)
        ScaleTrans(GRP)
        GRP.TranslateTransform(PθA_X, PθA_Y)
        GRP.RotateTransform(180)
        GRP.DrawLines(Pens.Black, Pt_B)
        GRP.ResetTransform()
Nexθ1:
        If T >= 0 Then
            GoTo Nexθ2
        End If
        ' For T < 0, the arm directions are swapped between the two rotations, so both heads still
        ' point outward toward the arc's ends.
        Pt_B(0) = New Point(XSCAL * 2 + YAM, 0 - YAM * 3)
        Pt_B(1) = New Point(XSCAL * 2, 0)
        Pt_B(2) = New Point(XSCAL * 2 - YAM, 0 - YAM * 3)
        ScaleTrans(GRP)
        GRP.TranslateTransform(PθA_X, PθA_Y)
        GRP.RotateTransform(180 - I_θ)
        GRP.DrawLines(Pens.Black, Pt_B)
        GRP.ResetTransform()
        Pt_A(0) = New Point(XSCAL * 2 + YAM, YAM * 3)
        Pt_A(1) = New Point(XSCAL * 2, 0)
        Pt_A(2) = New Point(XSCAL * 2 - YAM, YAM * 3)
        ScaleTrans(GRP)
        GRP.TranslateTransform(PθA_X, PθA_Y)
        GRP.RotateTransform(180)
        GRP.DrawLines(Pens.Black, Pt_A)
        GRP.ResetTransform()
Nexθ2:
        If T <= 0 Then
            GoTo Nexθ3
        End If
        ' For positive T, the δ text is placed left of the arc's leftmost point and above the
        ' centre line; the block for negative T places it below instead.
        T_δAB = "δ"
        PδAB(0) = PθA_X - XSCAL * 2 * Math.Cos(Math.PI * (180 - T / 2) / 180)
        PδAB(1) = PθA_Y + YSCAL * 2 * Math.Sin(Math.PI * (180 - T / 2) / 180)
        ScaleTrans(GRP)
        GRP.DrawString(T_δAB, FONTPG, Brushes.Black, PθA_X - XSCAL * 2 - GRP.MeasureString(T_δAB, FONTPG).Width, PθA_Y - GRP.MeasureString(T_δAB, FONTPG).Height)
Nexθ3:
        If T >= 0 Then
            GoTo Nexθ4
        End If
        T_δBA = "δ"
        PδBA(0) = PθA_X - XSCAL * 2 * Math.Cos(Math.PI * (180 - T / 2) / 180)
        PδBA(1) = PθA_Y + YSCAL * 2 * Math.Sin(Math.PI * (180 - T / 2) / 180)
        ScaleTrans(GRP)
        GRP.DrawString(T_δBA, FONTPG, Brushes.Black, PθA_X - XSCAL * 2 - GRP.MeasureString(T_δBA, FONTPG).Width, PθA_Y + GRP.MeasureString(T_δBA, FONTPG).Height)
Nexθ4:
        'Pの表示
        Dim T_PA As String
        T_PA = "P=" & Format(P, "##0.##0") & "kN"
        ' The P line runs from the δ arc centre along direction 180 - T. Its length is 2*XSCAL
        ' plus the label width along x, and 2*YSCAL plus the width along y. For T = 30, cos is
        ' about -0.866 and sin is 0.5; with XSCAL = YSCAL = 10 and a text width of 60, the line
        ' ends about 69 left of and 40 below the centre.
        Pt_Cr(0) = New Point(PθA_X, PθA_Y)
        Pt_Cr(1) = New Point(PθA_X + (XSCAL * 2 + GRP.MeasureString(T_PA, FONTPG).Width) * Math.Cos(Math.PI * (180 - T) / 180), PθA_Y + (YSCAL * 2 + GRP.MeasureString(T_PA, FONTPG).Width) * Math.Sin(Math.PI * (180 - T) / 180))
        ScaleTrans(GRP)
        GRP.DrawLines(Pens.Black, Pt_Cr)
        If T >= 0 Then
            ' The label anchor is half a scale step short of the line's end. Rotating by -T makes
            ' the baseline parallel to the line (150 - 180 = -30 in the example), so the text runs
            ' back toward the centre along it.
            P_T1(0) = PθA_X + (XSCAL * 2 + GRP.MeasureString(T_PA, FONTPG).Width - XSCAL / 2) * Math.Cos(Math.PI * (180 - T) / 180)
            P_T1(1) = PθA_Y + (YSCAL * 2 + GRP.MeasureString(T_PA, FONTPG).Width - YSCAL / 2) * Math.Sin(Math.PI * (180 - T) / 180)

            ScaleTrans(GRP)
            GRP.TranslateTransform(P_T1(0), P_T1(1))
            GRP.RotateTransform(0 - I_θ)
            GRP.DrawString(T_PA, FONTPG, Brushes.Black, 0, 0)
            GRP.ResetTransform()
        End If

        ' For T < 0, the y distance also adds one text height. Together with the condition above,
        ' exactly one P label is drawn for any T.
        If T >= 0 Then
            GoTo Nexθ6
        End If

        P_T1(0) = PθA_X + (XSCAL * 2 + GRP.MeasureString(T_PA, FONTPG).Width - XSCAL / 2) * Math.Cos(Math.PI * (180 - T) / 180)
        P_T1(1) = PθA_Y + (YSCAL * 2 + GRP.MeasureString(T_PA, FONTPG).Width - YSCAL / 2 + GRP.MeasureString(T_PA, FONTPG).Height) * Math.Sin(Math.PI * (180 - T) / 180)

        ScaleTrans(GRP)
        GRP.TranslateTransform(P_T1(0), P_T1(1))
        GRP.RotateTransform(0 - I_θ)
        GRP.DrawString(T_PA, FONTPG, Brushes.Black, 0, 0)
        GRP.ResetTransform()

Nexθ6:
        'φ の表示
        Dim PQFai(1) As Integer
        Dim T_PQFai As String
        T_PQFai = "φ=" & Format(A, "##0.##0") & "度"
        ' These four left-aligned lines start at the x of point 0 and stack above the point-50
        ' level at 5.5, 4, 2.5 and 1 times the height of the φ text. With a height of 12, their
        ' tops sit 66, 48, 30 and 12 units up.
        PQFai(0) = E_(0) * (SCAL + SCALPLUS) + XXX
        PQFai(1) = Y_(50) * (SCAL + SCALPLUS) + YYY - GRP.MeasureString(T_PQFai, FONTPG).Height * 5.5
        ScaleTrans(GRP)
        GRP.DrawString(T_PQFai, FONTPG, Brushes.Black, PQFai(0), PQFai(1), StrFLeft)
        'γ の表示
        Dim PMoku(1) As Integer
        Dim T_PMoku As String
        T_PMoku = "γ=" & Format(U, "##0.##0") & "kN/㎥"
        PMoku(0) = E_(0) * (SCAL + SCALPLUS) + XXX
        PMoku(1) = Y_(50) * (SCAL + SCALPLUS) + YYY - GRP.MeasureString(T_PQFai, FONTPG).Height * 4
        ScaleTrans(GRP)
        GRP.DrawString(T_PMoku, FONTPG, Brushes.Black, PMoku(0), PMoku(1), StrFLeft)
        'C の表示
        Dim PC(1) As Integer
        Dim T_PC As String
        T_PC = "C =" & Format(C, "##0.##0") & "kN/㎡"
        PC(0) = E_(0) * (SCAL + SCALPLUS) + XXX
        PC(1) = Y_(50) * (SCAL + SCALPLUS) + YYY - GRP.MeasureString(T_PQFai, FONTPG).Height * 2.5
        ScaleTrans(GRP)
        GRP.DrawString(T_PC, FONTPG, Brushes.Black, PC(0), PC(1), StrFLeft)
        'δ の表示
        Dim PθB(1) As Integer
        Dim T_θB As String
        T_θB = "δ=" & Format(T, "##0.##0") & "度"
        PθB(0) = E_(0) * (SCAL + SCALPLUS) + XXX
        PθB(1) = Y_(50) * (SCAL + SCALPLUS) + YYY - GRP.MeasureString(T_PQFai, FONTPG).Height
        ScaleTrans(GRP)
        GRP.DrawString(T_θB, FONTPG, Brushes.Black, PθB(0), PθB(1), StrFLeft)

        '外枠線を表示する
        If GraphicOn = True Then
            Dim PV(1) As Integer
            ' The second scrollbar pair is shown, and each bar is mapped to (value*2 -
            ' 400)/Maximum; a value of 200 with Maximum 400 gives 0, and a value of 400 gives 1.
            VScrollBar2.Visible = True
            HScrollBar2.Visible = True
            VSBV2 = VScrollBar2.Value
            HSBV2 = HScrollBar2.Value
            VSBM2 = VScrollBar2.Maximum
            HSBM2 = HScrollBar2.Maximum
            VSB2 = (VSBV2 * 2 - 400) / VSBM2
            HSB2 = (HSBV2 * 2 - 400) / HSBM2

            ' Every zoom branch computes the same frame corner, XXX - PictureSizeX*(1 - HSB2) and
            ' the matching y. At 0 the frame ends at the origin, and at 1 it starts there. If no
            ' zoom item is checked, PrintX and PrintY keep their previous values.
            If MenuItemS200.Checked = True Then
                PrintX = CInt(XXX - (PictureSizeX - PictureSizeX * HSB2))
                PrintY = CInt(YYY - (PictureSizeY - PictureSizeY * VSB2))
            End If
            If MenuItemS175.Checked = True Then
                PrintX = CInt(XXX - (PictureSizeX - PictureSizeX * HSB2))
                PrintY = CInt(YYY - (PictureSizeY - PictureSizeY * VSB2))
            End If
            If MenuItemS150.Checked = True Then
                PrintX = CInt(XXX - (PictureSizeX - PictureSizeX * HSB2))
                PrintY = CInt(YYY - (PictureSizeY - PictureSizeY * VSB2))
            End If
            If MenuItemS125.Checked = True Then
                PrintX = CInt(XXX - (PictureSizeX - PictureSizeX * HSB2))
                PrintY = CInt(YYY - (PictureSizeY - PictureSizeY * VSB2))
            End If
            If MenuItemS100.Checked = True Then
                PrintX = CInt(XXX - (PictureSizeX - PictureSizeX * HSB2))
                PrintY = CInt(YYY - (PictureSizeY - PictureSizeY * VSB2))
            End If
            If MenuItemS75.Checked = True Then
                PrintX = CInt(XXX - (PictureSizeX - PictureSizeX * HSB2))
                PrintY = CInt(YYY - (PictureSizeY - PictureSizeY * VSB2))
            End If
            If MenuItemS50.Checked = True Then
                PrintX = CInt(XXX - (PictureSizeX - PictureSizeX * HSB2))
                PrintY = CInt(YYY - (PictureSizeY - PictureSizeY * VSB2))
            End If
            If MenuItemS25.Checked = True Then
                PrintX = CInt(XXX - (PictureSizeX - PictureSizeX * HSB2))
                PrintY = CInt(YYY - (PictureSizeY - PictureSizeY * VSB2))
            End If
            If MenuItemS10.Checked = True Then
                PrintX = CInt(XXX - (PictureSizeX - PictureSizeX * HSB2))
                PrintY = CInt(YYY - (PictureSizeY - PictureSizeY * VSB2))
            End If
            ' VXAX and VXAY hold the origin's offset inside the frame and are written to form
            ' fields; this method does not use them further.
            VXAX = XXX - PrintX
            VXAY = YYY - PrintY
            ScaleTrans(GRP)
            ' The red frame is PictureSizeX by PictureSizeY. Its caption asks the user to fit the
            ' drawing inside the print frame; it is rotated -90 along the frame's left edge and
            ' centred on the frame height with the same half-width rule as the other vertical
            ' labels.
            GRP.DrawRectangle(Pens.Red, PrintX, PrintY, PictureSizeX, PictureSizeY)
            Dim T_S1 As String
            T_S1 = "この印刷枠の中に入れてください。"
            PV(0) = PrintX - GRP.MeasureString(T_S1, FONTPG).Height
            PV(1) = PrintY + PictureSizeY / 2 + GRP.MeasureString(T_S1, FONTPG).Width / 2
            ScaleTrans(GRP)
            GRP.TranslateTransform(PV(0), PV(1))
            GRP.RotateTransform(-90)
            GRP.DrawString(T_S1, FONTPG, Brushes.Black, 0, 0)
            GRP.ResetTransform()
        End If

    End Sub

End Class
