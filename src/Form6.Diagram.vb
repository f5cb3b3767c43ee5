' Draws one annotated diagram onto a Graphics supplied by the caller. It draws a double border
' with two axes, a red polyline through 51 computed points, and a blue path that closes the curve
' at an apex. Black dimension lines, angle arcs, arrowheads and value labels complete the drawing.
' Every model coordinate uses the same mapping: value times (SCAL + SCALPLUS) plus the origin XXX
' or YYY, so changing a scale term or the origin moves the whole drawing together. The method
' reads many form-level fields (the E_ and Y_ arrays, margins, scales and the labelled values) and
' writes the shared XXX, YYY and StringFormat alignments. Each rotated piece is drawn by
' translating and rotating, drawing in local coordinates, then resetting.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop

Partial Public Class Form6
    Inherits Form

    ''' <summary>
    ''' Requires E_ and Y_ to hold indexes 0 through 50. NextPage decides whether a band 25 * NXXB
    ''' pixels tall is reserved above the frame. When it is False, the frame top and the origin YYY
    ''' both move down by that amount. Each ResetTransform call returns GFP4 to the identity matrix,
    ''' not to any transform the caller had set, so the caller must not depend on one surviving this
    ''' call.
    ''' </summary>
    Private Sub GraphicFromP4(ByVal GFP4 As Graphics)
        ' stringFormat01 (centre) is used for the K label, and stringFormat03 (near) is used for
        ' the four stacked property labels at the end.
        stringFormat01.Alignment = StringAlignment.Center
        stringFormat02.Alignment = StringAlignment.Far
        stringFormat03.Alignment = StringAlignment.Near
        ' XXX and YYY become the pixel position of model (0, 0). For example, XXTOP 0, GraphLM 30
        ' and VXAX 200 put model x 0 at pixel 230. With NextPage False and NXXB 2, YYY is 50
        ' pixels lower than on a next page.
        If NextPage = True Then
            XXX = XXTOP + GraphLM + VXAX
            YYY = YYTOP + GraphUM + VXAY
        Else
            XXX = XXTOP + GraphLM + VXAX
            YYY = YYTOP + 25 * NXXB + GraphUM + VXAY
        End If
        With GFP4
            If NextPage = True Then
                ' Two nested rectangles, inset 4 and 2 pixels from the margins, form a double
                ' border. Their sizes subtract twice the inset (&H8 and &H4), so each rectangle
                ' stays centred inside the margin box.
                .DrawRectangle(Pens.Black, XXTOP + GraphLM + 4, YYTOP + GraphUM + 4, _
                XXWIDTH - GraphLM - GraphRM - &H8, YYHEIGHT - GraphUM - GraphBM - &H8)
                .DrawRectangle(Pens.Black, XXTOP + GraphLM + 2, YYTOP + GraphUM + 2, _
                XXWIDTH - GraphLM - GraphRM - &H4, YYHEIGHT - GraphUM - GraphBM - &H4)
                ' The vertical axis runs through x = XXX from the inner border top to 8 pixels
                ' above the bottom margin. The horizontal axis at y = YYY spans the inner border
                ' width.
                .DrawLine(Pens.Black, _
                XXX, YYTOP + GraphUM + 4, XXX, YYHEIGHT - GraphBM + YYTOP - 8)
                .DrawLine(Pens.Black, _
                XXTOP + GraphLM + 4, YYY, XXWIDTH - GraphRM + XXTOP - 8, YYY)
            Else
                ' Same frame and axes, but the top edge is pushed down by 25 * NXXB and the height
                ' shrinks by the same amount, so the bottom edge stays where it is in the other
                ' branch.
                .DrawRectangle(Pens.Black, XXTOP + GraphLM + 4, YYTOP + 25 * NXXB + GraphUM + 4, _
                XXWIDTH - GraphLM - GraphRM - &H8, YYHEIGHT - 25 * NXXB - GraphUM - GraphBM - &H8)
                .DrawRectangle(Pens.Black, XXTOP + GraphLM + 2, YYTOP + 25 * NXXB + GraphUM + 2, _
                XXWIDTH - GraphLM - GraphRM - &H4, YYHEIGHT - 25 * NXXB - GraphUM - GraphBM - &H4)
                .DrawLine(Pens.Black, _
                XXX, YYTOP + 25 * NXXB + GraphUM + 4, XXX, YYHEIGHT - GraphBM + YYTOP - 8)
                .DrawLine(Pens.Black, _
                XXTOP + GraphLM + 4, YYY, XXWIDTH - GraphRM + XXTOP - 8, YYY)
            End If

            'いままでの計算点

            Dim p0040 As Point() = _
            {New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(0) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(1) * (SCAL + SCALPLUS) + XXX, Y_(1) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(2) * (SCAL + SCALPLUS) + XXX, Y_(2) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(3) * (SCAL + SCALPLUS) + XXX, Y_(3) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(4) * (SCAL + SCALPLUS) + XXX, Y_(4) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(5) * (SCAL + SCALPLUS) + XXX, Y_(5) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(6) * (SCAL + SCALPLUS) + XXX, Y_(6) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(7) * (SCAL + SCALPLUS) + XXX, Y_(7) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(8) * (SCAL + SCALPLUS) + XXX, Y_(8) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(9) * (SCAL + SCALPLUS) + XXX, Y_(9) * (SCAL + SCALPLUS) + YYY)}
            ' The 51 points are split into chunks of at most eleven. Each chunk repeats the last
            ' point of the previous chunk (9, 19, 29, 39, 49), so the red polylines join into one
            ' unbroken curve from point 0 to point 50. Screen y grows downward, so a larger Y_
            ' value plots lower on the page.
            Dim P0041 As Point() = _
            {New Point(E_(9) * (SCAL + SCALPLUS) + XXX, Y_(9) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(10) * (SCAL + SCALPLUS) + XXX, Y_(10) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(11) * (SCAL + SCALPLUS) + XXX, Y_(11) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(12) * (SCAL + SCALPLUS) + XXX, Y_(12) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(13) * (SCAL + SCALPLUS) + XXX, Y_(13) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(14) * (SCAL + SCALPLUS) + XXX, Y_(14) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(15) * (SCAL + SCALPLUS) + XXX, Y_(15) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(16) * (SCAL + SCALPLUS) + XXX, Y_(16) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(17) * (SCAL + SCALPLUS) + XXX, Y_(17) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(18) * (SCAL + SCALPLUS) + XXX, Y_(18) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(19) * (SCAL + SCALPLUS) + XXX, Y_(19) * (SCAL + SCALPLUS) + YYY)}
            Dim P0042 As Point() = _
             {New Point(E_(19) * (SCAL + SCALPLUS) + XXX, Y_(19) * (SCAL + SCALPLUS) + YYY), _
              New Point(E_(20) * (SCAL + SCALPLUS) + XXX, Y_(20) * (SCAL + SCALPLUS) + YYY), _
              New Point(E_(21) * (SCAL + SCALPLUS) + XXX, Y_(21) * (SCAL + SCALPLUS) + YYY), _
              New Point(E_(22) * (SCAL + SCALPLUS) + XXX, Y_(22) * (SCAL + SCALPLUS) + YYY), _
              New Point(E_(23) * (SCAL + SCALPLUS) + XXX, Y_(23) * (SCAL + SCALPLUS) + YYY), _
              New Point(E_(24) * (SCAL + SCALPLUS) + XXX, Y_(24) * (SCAL + SCALPLUS) + YYY), _
              New Point(E_(25) * (SCAL + SCALPLUS) + XXX, Y_(25) * (SCAL + SCALPLUS) + YYY), _
              New Point(E_(26) * (SCAL + SCALPLUS) + XXX, Y_(26) * (SCAL + SCALPLUS) + YYY), _
              New Point(E_(27) * (SCAL + SCALPLUS) + XXX, Y_(27) * (SCAL + SCALPLUS) + YYY), _
              New Point(E_(28) * (SCAL + SCALPLUS) + XXX, Y_(28) * (SCAL + SCALPLUS) + YYY), _
              New Point(E_(29) * (SCAL + SCALPLUS) + XXX, Y_(29) * (SCAL + SCALPLUS) + YYY)}
            Dim P0043 As Point() = _
              {New Point(E_(29) * (SCAL + SCALPLUS) + XXX, Y_(29) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(30) * (SCAL + SCALPLUS) + XXX, Y_(30) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(31) * (SCAL + SCALPLUS) + XXX, Y_(31) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(32) * (SCAL + SCALPLUS) + XXX, Y_(32) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(33) * (SCAL + SCALPLUS) + XXX, Y_(33) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(34) * (SCAL + SCALPLUS) + XXX, Y_(34) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(35) * (SCAL + SCALPLUS) + XXX, Y_(35) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(36) * (SCAL + SCALPLUS) + XXX, Y_(36) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(37) * (SCAL + SCALPLUS) + XXX, Y_(37) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(38) * (SCAL + SCALPLUS) + XXX, Y_(38) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(39) * (SCAL + SCALPLUS) + XXX, Y_(39) * (SCAL + SCALPLUS) + YYY)}
            Dim P0044 As Point() = _
              {New Point(E_(39) * (SCAL + SCALPLUS) + XXX, Y_(39) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(40) * (SCAL + SCALPLUS) + XXX, Y_(40) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(41) * (SCAL + SCALPLUS) + XXX, Y_(41) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(42) * (SCAL + SCALPLUS) + XXX, Y_(42) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(43) * (SCAL + SCALPLUS) + XXX, Y_(43) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(44) * (SCAL + SCALPLUS) + XXX, Y_(44) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(45) * (SCAL + SCALPLUS) + XXX, Y_(45) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(46) * (SCAL + SCALPLUS) + XXX, Y_(46) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(47) * (SCAL + SCALPLUS) + XXX, Y_(47) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(48) * (SCAL + SCALPLUS) + XXX, Y_(48) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(49) * (SCAL + SCALPLUS) + XXX, Y_(49) * (SCAL + SCALPLUS) + YYY)}
            ' The last chunk holds only points 49 and 50, which still meets the two-point minimum
            ' that DrawLines needs.
            Dim P0045 As Point() = _
              {New Point(E_(49) * (SCAL + SCALPLUS) + XXX, Y_(49) * (SCAL + SCALPLUS) + YYY), _
               New Point(E_(50) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) + YYY)}
            ' The curve is drawn before any annotation, so every black line and label drawn
            ' afterwards lies on top of it.
            .DrawLines(Pens.Red, p0040)
            .DrawLines(Pens.Red, P0041)
            .DrawLines(Pens.Red, P0042)
            .DrawLines(Pens.Red, P0043)
            .DrawLines(Pens.Red, P0044)
            .DrawLines(Pens.Red, P0045)

            '４９６回目の点

            Dim P0046 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(0) * (SCAL + SCALPLUS) + YYY)}

            ' The blue path runs from point 50 to the apex, (E_(50) - LR, Y_(50) - YR - D) in
            ' model units, and back to point 0. The same apex expression is repeated in most
            ' arrays below and is stored later as LXXXP0004 and LYYY4P0004. Changing it means
            ' changing every copy.
            .DrawLines(Pens.Blue, P0046)
            ' This is the vertical dimension line. From the apex it steps left by XSCAL + 2 *
            ' XYPLUS pixels, drops to the height of point 50, then returns right to point 50. The
            ' D and YR labels and the arrowheads p0054 to p0057 sit on its vertical leg.
            Dim p0047 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), _
                       Y_(50) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) + XXX, Y_(50) * (SCAL + SCALPLUS) + YYY)}
            .DrawLines(Pens.Black, p0047)
            ' This is the horizontal dimension line. From the apex it rises YSCAL + 2 * XYPLUS
            ' pixels, runs to the x of point 0, then drops to point 0. The LR and L labels and the
            ' arrowheads P0060 to P0063 sit on its top leg, which is split at x = XXX.
            Dim p0048 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2)), _
             New Point(E_(0) * (SCAL + SCALPLUS) + XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2)), _
             New Point(E_(0) * (SCAL + SCALPLUS) + XXX, Y_(0) * (SCAL + SCALPLUS) + YYY)}
            .DrawLines(Pens.Black, p0048)
            ' This bracket sits XYPLUS pixels below the p0048 leg. It runs from the axis to model
            ' x L22 and then down to the horizontal axis.
            Dim p0049 As Point() = _
            {New Point(XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS)), _
             New Point(L22 * (SCAL + SCALPLUS) + XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS)), _
             New Point(L22 * (SCAL + SCALPLUS) + XXX, YYY)}
            .DrawLines(Pens.Black, p0049)

            ' The L11 bracket is another XYPLUS lower, at YSCAL above the apex. The three
            ' horizontal legs stay apart as long as XYPLUS is positive.
            Dim p0050 As Point() = _
            {New Point(XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL), _
             New Point(L11 * (SCAL + SCALPLUS) + XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL), _
             New Point(L11 * (SCAL + SCALPLUS) + XXX, YYY)}
            .DrawLines(Pens.Black, p0050)

            Dim p0051 As Point() = _
            {New Point(L11 * (SCAL + SCALPLUS) + XXX, YYY - 25), _
             New Point(L22 * (SCAL + SCALPLUS) + XXX, YYY - 25)}
            .DrawLines(Pens.Black, p0051)
            ' The vertical leg is XSCAL pixels left of the apex x. It rises from point 50's height
            ' by Q * D model units, then turns across to the axis. For example, Q 0.5 and D 4 give
            ' a leg 2 model units tall, marked by the rotated W0009 label and arrowheads p0058 and
            ' p0059.
            Dim p0052 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL, _
                       Y_(50) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL, _
                       Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY), _
             New Point(XXX, Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY)}
            .DrawLines(Pens.Black, p0052)

            Dim LXXXP0004 As Integer = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX
            Dim LYYY4P0004 As Integer = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY
            ' Integer copies of A and I, used as the arc start and sweep and as the rotation
            ' angles for that arc's two arrowheads.
            Dim LAS As Integer = A
            Dim LIS As Integer = I
            .DrawArc(Pens.Black, LXXXP0004 - XSCAL * 2, LYYY4P0004 - YSCAL * 2, XSCAL * 4, YSCAL * 4, LAS, LIS)

            ' Labels on horizontal legs follow one recipe. The x is the midpoint of the two ends
            ' minus half the measured text width. The y is the leg height minus the measured text
            ' height, so the text sits on the leg. The LR label is centred between the apex x and
            ' the axis.
            Dim W0001 As String = "LR=" & Format(LR, "##0.##0") & "m"
            ' The XYP arrays are Integer, so fractional results such as half a measured width are
            ' rounded when assigned.
            Dim XYP0001(1) As Integer
            XYP0001(0) = (E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX + XXX) / 2 - .MeasureString(W0001, FONTPG).Width / 2
            XYP0001(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - _
            .MeasureString(W0001, FONTPG).Height
            .DrawString(W0001, FONTPG, Brushes.Black, XYP0001(0), XYP0001(1))

            Dim W0002 As String = "L=" & Format(L, "##0.##0") & "m"
            Dim XYP0002(1) As Integer
            ' The L label is centred between the axis and point 0, on the same top leg as LR.
            XYP0002(0) = (E_(0) * (SCAL + SCALPLUS) + XXX + XXX) / 2 - .MeasureString(W0002, FONTPG).Width / 2
            XYP0002(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - _
            .MeasureString(W0002, FONTPG).Height
            .DrawString(W0002, FONTPG, Brushes.Black, XYP0002(0), XYP0002(1))

            Dim W0003 As String = "L[2]=" & Format(L22, "##0.##0") & "m"
            Dim XYP0003(1) As Integer
            ' The L[2] and L[1] labels sit on their own brackets, XYPLUS and 2 * XYPLUS below the
            ' LR leg.
            XYP0003(0) = (L22 * (SCAL + SCALPLUS) + XXX + XXX) / 2 - .MeasureString(W0003, FONTPG).Width / 2
            XYP0003(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS) - _
            .MeasureString(W0003, FONTPG).Height
            .DrawString(W0003, FONTPG, Brushes.Black, XYP0003(0), XYP0003(1))

            Dim W0004 As String = "L[1]=" & Format(L11, "##0.##0") & "m"
            Dim XYP0004(1) As Integer
            XYP0004(0) = (L11 * (SCAL + SCALPLUS) + XXX + XXX) / 2 - .MeasureString(W0004, FONTPG).Width / 2
            XYP0004(1) = Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - _
            .MeasureString(W0004, FONTPG).Height
            .DrawString(W0004, FONTPG, Brushes.Black, XYP0004(0), XYP0004(1))

            Dim W0005 As String = "q=" & Format(Q11, "##0.##0") & "kN/㎡"
            Dim XYP0005(1) As Integer
            ' The q label is centred between the L11 and L22 x positions, with its bottom on the
            ' horizontal axis.
            XYP0005(0) = (L11 * (SCAL + SCALPLUS) + XXX + L22 * (SCAL + SCALPLUS) + XXX) / 2 - .MeasureString(W0005, FONTPG).Width / 2
            XYP0005(1) = YYY - .MeasureString(W0005, FONTPG).Height
            ' When both lengths are zero, both x positions equal XXX, so the label is centred on
            ' the vertical axis. In that case a box one pixel outside the measured text is drawn
            ' around it, and the fifth point repeats the first to close the box.
            If L11 = 0 And L22 = 0 Then
                Dim p0053 As Point() = _
                {New Point(XYP0005(0) - 1, XYP0005(1) - 1), _
                 New Point(XYP0005(0) + .MeasureString(W0005, FONTPG).Width + 1, XYP0005(1) - 1), _
                 New Point(XYP0005(0) + .MeasureString(W0005, FONTPG).Width + 1, _
                           XYP0005(1) + .MeasureString(W0005, FONTPG).Height + 1), _
                 New Point(XYP0005(0) - 1, XYP0005(1) + .MeasureString(W0005, FONTPG).Height + 1), _
                 New Point(XYP0005(0) - 1, XYP0005(1) - 1)}
                .DrawLines(Pens.Black, p0053)
                .DrawString(W0005, FONTPG, Brushes.Black, XYP0005(0), XYP0005(1))
            Else
                .DrawString(W0005, FONTPG, Brushes.Black, XYP0005(0), XYP0005(1))
            End If

            Dim W0006 As String = "I=" & Format(I, "##0.##0") & "度"
            Dim XYP0006(1) As Integer
            XYP0006(0) = LXXXP0004 + XSCAL * 2 * Math.Cos(Math.PI * (A + I / 2) / 180)
            XYP0006(1) = LYYY4P0004 + YSCAL * 2 * Math.Sin(Math.PI * (A + I / 2) / 180)

            ' Resetting first makes the translation absolute. Otherwise TranslateTransform would
            ' combine with whatever transform was already set.
            .ResetTransform()
            .TranslateTransform(XYP0006(0), XYP0006(1))
            ' The rotation -(90 - (A + I) + I / 2) equals A + I / 2 - 90, which puts the text
            ' baseline tangent to the arc. Drawing at minus the text height minus 6, centred on
            ' the anchor, places the text on the apex side of the arc.
            .RotateTransform(-(90 - (A + I) + I / 2))
            .DrawString(W0006, FONTPG, Brushes.Black, 0 - .MeasureString(W0006, FONTPG).Width / 2, 0 - .MeasureString(W0006, FONTPG).Height - 6)
            .ResetTransform()

            Dim W0007 As String = "D=" & Format(D, "##0.##0") & "m"
            Dim XYP0007(1) As Integer
            ' After RotateTransform(-90), text runs upward from its anchor and its height extends
            ' to the right. Subtracting the text height from the leg x puts the text just left of
            ' the leg. Adding half the text width to the midpoint y centres it vertically. D is
            ' centred between point 50's height and the horizontal axis.
            XYP0007(0) = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - _
            .MeasureString(W0007, FONTPG).Height
            XYP0007(1) = (Y_(50) * (SCAL + SCALPLUS) + YYY + YYY) / 2 + .MeasureString(W0007, FONTPG).Width / 2
            .ResetTransform()
            .TranslateTransform(XYP0007(0), XYP0007(1))
            .RotateTransform(-90)
            .DrawString(W0007, FONTPG, Brushes.Black, 0, 0)
            .ResetTransform()

            Dim W0008 As String = "YR=" & Format(YR, "##0.##0") & "m"
            Dim XYP0008(1) As Integer
            XYP0008(0) = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - _
            .MeasureString(W0008, FONTPG).Height
            ' YR is centred between the apex height and the horizontal axis, on the same leg as D.
            XYP0008(1) = (Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY + YYY) / 2 + .MeasureString(W0008, FONTPG).Width / 2
            .ResetTransform()
            .TranslateTransform(XYP0008(0), XYP0008(1))
            .RotateTransform(-90)
            .DrawString(W0008, FONTPG, Brushes.Black, 0, 0)
            .ResetTransform()

            Dim XYP0009(1) As Integer
            ' The vbCrLf makes this a two-line label, and MeasureString returns the height of both
            ' lines together. That combined height is what shifts the rotated text left of the
            ' p0052 leg.
            Dim W0009 As String = "ma X D=" & Format(Q, "##0.##0") & "X" & Format(D, "##0.##0") & vbCrLf + _
            "         =" & Format(Q * D, "##0.##0") & "m"
            XYP0009(0) = E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - _
            .MeasureString(W0009, FONTPG).Height
            XYP0009(1) = (Y_(50) * (SCAL + SCALPLUS) + YYY + _
                          Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY) / 2 + .MeasureString(W0009, FONTPG).Width / 2
            .ResetTransform()
            .TranslateTransform(XYP0009(0), XYP0009(1))
            .RotateTransform(-90)
            .DrawString(W0009, FONTPG, Brushes.Black, 0, 0)
            .ResetTransform()

            ' Each arrowhead is a three-point chevron: a tip, plus two tails YAM pixels to either
            ' side and 3 * YAM back. On the vertical leg, p0054 points up at the apex height and
            ' p0055 points down at point 50's height. The tips of p0056 and p0057 both sit on the
            ' horizontal axis, one pointing each way, so YR and D each get arrows at both ends.
            Dim p0054 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - YAM, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY + YAM * 3), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) + YAM, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY + YAM * 3)}
            .DrawLines(Pens.Black, p0054)

            Dim p0055 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - YAM, _
                       Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), _
                       Y_(50) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) + YAM, _
                       Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3)}
            .DrawLines(Pens.Black, p0055)

            Dim p0056 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) + YAM, _
                       YYY + YAM * 3), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), _
                       YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - YAM, _
                       YYY + YAM * 3)}
            .DrawLines(Pens.Black, p0056)

            Dim p0057 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) + YAM, _
                       YYY - YAM * 3), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2), _
                       YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - (XSCAL + XYPLUS * 2) - YAM, _
                       YYY - YAM * 3)}
            .DrawLines(Pens.Black, p0057)

            ' p0058 points down at point 50's height, and p0059 points up at the Q * D height, at
            ' the two ends of the p0052 leg.
            Dim p0058 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL + YAM, _
                       Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL, _
                       Y_(50) * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - YAM, _
                       Y_(50) * (SCAL + SCALPLUS) + YYY - YAM * 3)}
            .DrawLines(Pens.Black, p0058)

            Dim p0059 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL + YAM, _
                       Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY + YAM * 3), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL, _
                       Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX - XSCAL - YAM, _
                       Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY + YAM * 3)}
            .DrawLines(Pens.Black, p0059)

            ' On the top leg, P0060 points left at the apex x and P0061 points right at point 0.
            ' P0062 and P0063 point left and right with their tips on the axis, ending the LR and
            ' L spans there.
            Dim P0060 As Point() = _
            {New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX + YAM * 3, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) + YAM), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2)), _
             New Point(E_(50) * (SCAL + SCALPLUS) - LR * (SCAL + SCALPLUS) + XXX + YAM * 3, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - YAM)}
            .DrawLines(Pens.Black, P0060)
            Dim P0061 As Point() = _
             {New Point(E_(0) * (SCAL + SCALPLUS) + XXX - YAM * 3, _
                        Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) + YAM), _
              New Point(E_(0) * (SCAL + SCALPLUS) + XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2)), _
              New Point(E_(0) * (SCAL + SCALPLUS) + XXX - YAM * 3, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - YAM)}
            .DrawLines(Pens.Black, P0061)
            Dim P0062 As Point() = _
             {New Point(XXX + YAM * 3, _
                        Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) + YAM), _
              New Point(XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2)), _
              New Point(XXX + YAM * 3, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - YAM)}
            .DrawLines(Pens.Black, P0062)
            Dim P0063 As Point() = _
             {New Point(XXX - YAM * 3, _
                        Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) + YAM), _
              New Point(XXX, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2)), _
              New Point(XXX - YAM * 3, _
                       Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS * 2) - YAM)}
            .DrawLines(Pens.Black, P0063)

            ' With L22 = 0 both tips would sit on the axis, so these arrowheads are skipped; the
            ' bracket lines above are still drawn.
            If L22 = 0 Then
            Else

                ' P0064 points left at the axis and P0065 points right at the x of L22, on the L22
                ' bracket.
                Dim P0064 As Point() = _
                {New Point(XXX + YAM * 3, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS) + YAM), _
                 New Point(XXX, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS)), _
                 New Point(XXX + YAM * 3, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS) - YAM)}
                .DrawLines(Pens.Black, P0064)

                Dim P0065 As Point() = _
                {New Point(L22 * (SCAL + SCALPLUS) + XXX - YAM * 3, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS) + YAM), _
                 New Point(L22 * (SCAL + SCALPLUS) + XXX, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS)), _
                 New Point(L22 * (SCAL + SCALPLUS) + XXX - YAM * 3, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - (YSCAL + XYPLUS) - YAM)}
                .DrawLines(Pens.Black, P0065)

            End If

            ' Same rule for L11: its arrowheads are drawn only for a nonzero length, with P0066 at
            ' the axis and p0067 at the x of L11.
            If L11 = 0 Then
            Else

                Dim P0066 As Point() = _
                {New Point(XXX + YAM * 3, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL + YAM), _
                 New Point(XXX, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL), _
                 New Point(XXX + YAM * 3, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - YAM)}
                .DrawLines(Pens.Black, P0066)
                Dim p0067 As Point() = _
                {New Point(L11 * (SCAL + SCALPLUS) + XXX - YAM * 3, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL + YAM), _
                 New Point(L11 * (SCAL + SCALPLUS) + XXX, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL), _
                 New Point(L11 * (SCAL + SCALPLUS) + XXX - YAM * 3, _
                           Y_(50) * (SCAL + SCALPLUS) - YR * (SCAL + SCALPLUS) - D * (SCAL + SCALPLUS) + YYY - YSCAL - YAM)}
                .DrawLines(Pens.Black, p0067)

            End If

            'a・δの三角形
            Dim P0068 As Point() = _
                {New Point(XSCAL * 2 + YAM, YAM * 3), _
                 New Point(XSCAL * 2, 0), _
                 New Point(XSCAL * 2 - YAM, YAM * 3)}

            .ResetTransform()
            .TranslateTransform(LXXXP0004, LYYY4P0004)
            .RotateTransform(LAS)
            .DrawLines(Pens.Black, P0068)
            .ResetTransform()

            Dim P0069 As Point() = _
                {New Point(XSCAL * 2 + YAM, 0 - YAM * 3), _
                 New Point(XSCAL * 2, 0), _
                 New Point(XSCAL * 2 - YAM, 0 - YAM * 3)}
            .ResetTransform()
            .TranslateTransform(LXXXP0004, LYYY4P0004)
            .RotateTransform(LAS + LIS)
            .DrawLines(Pens.Black, P0069)
            .ResetTransform()

            ' Point 0 in pixels. The φ arc starts at -180 degrees, pointing left, and sweeps A
            ' degrees clockwise. On screen, positive A therefore turns it upward from the leftward
            ' horizontal.
            Dim LXXX As Integer = E_(0) * (SCAL + SCALPLUS) + XXX
            Dim LYYY As Integer = Y_(0) * (SCAL + SCALPLUS) + YYY
            .DrawArc(Pens.Black, LXXX - XSCAL * 2, LYYY - YSCAL * 2, XSCAL * 4, YSCAL * 4, -180, LAS)

            ' With A = 0 the arc has no sweep, so its arrowheads are skipped. The rotation of 180
            ' puts the first chevron at the leftward start of the arc, and the rotation of A + 180
            ' puts the second at its end.
            If A = 0 Then
            Else
                Dim P0070 As Point() = _
                    {New Point(XSCAL * 2 + YAM, YAM * 3), _
                     New Point(XSCAL * 2, 0), _
                     New Point(XSCAL * 2 - YAM, YAM * 3)}
                .ResetTransform()
                .TranslateTransform(LXXX, LYYY)
                .RotateTransform(180)
                .DrawLines(Pens.Black, P0070)
                .ResetTransform()

                Dim P0071 As Point() = _
                    {New Point(XSCAL * 2 + YAM, 0 - YAM * 3), _
                     New Point(XSCAL * 2, 0), _
                     New Point(XSCAL * 2 - YAM, 0 - YAM * 3)}
                .ResetTransform()
                .TranslateTransform(LXXX, LYYY)
                .RotateTransform(LAS + 180)
                .DrawLines(Pens.Black, P0071)
                .ResetTransform()
            End If

            If A = 0 Then
            Else
                Dim W0010 As String = "φ"
                Dim XYP0010(1) As Integer
                ' The φ symbol is anchored at the arc midpoint, angle 180 + A / 2. Subtracting its
                ' full width and height puts the text's bottom-right corner at that point.
                XYP0010(0) = LXXX + XSCAL * 2 * Math.Cos(Math.PI * (A / 2 + 180) / 180) - .MeasureString(W0010, FONTPG).Width
                XYP0010(1) = LYYY + YSCAL * 2 * Math.Sin(Math.PI * (A / 2 + 180) / 180) - .MeasureString(W0010, FONTPG).Height
                .DrawString(W0010, FONTPG, Brushes.Black, XYP0010(0), XYP0010(1))
            End If

            ' These are the corners of a curly brace drawn in the frame rotated by A + I / 2 - 90
            ' about the apex. In that frame, local y points outward along the bisector of I. The
            ' ends sit at local x ±3 * XSCAL * sin(I / 2) and local y 3 * YSCAL * cos(I / 2), the
            ' chord between the rays at A and A + I. For example, I 60 and XSCAL = YSCAL = 20 give
            ' ends at x ±30 and y 52.
            Dim P0072(15) As Integer
            P0072(0) = 0 - XSCAL * 3 * Math.Sin(Math.PI * (I / 2) / 180)
            P0072(1) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) - YAM * 3
            P0072(2) = 0 - XSCAL * 3 * Math.Sin(Math.PI * (I / 2) / 180) + YAM * 3
            P0072(3) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
            P0072(4) = 0 - YAM * 3
            P0072(5) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
            P0072(6) = 0 - YAM * 6
            P0072(7) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
            P0072(8) = 0
            P0072(9) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
            P0072(10) = 0 + YAM * 3
            P0072(11) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
            P0072(12) = 0 + XSCAL * 3 * Math.Sin(Math.PI * (I / 2) / 180) - YAM * 3
            P0072(13) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) + YAM * 3
            P0072(14) = 0 + XSCAL * 3 * Math.Sin(Math.PI * (I / 2) / 180) - YAM * 6
            P0072(15) = 0 + YSCAL * 3 * Math.Cos(Math.PI * (I / 2) / 180) - YAM * 3

            .ResetTransform()
            .TranslateTransform(LXXXP0004, LYYY4P0004)
            .RotateTransform(-(90 - (A + I) + I / 2))
            ' Four quarter arcs of diameter 6 * YAM and two straight lines make up the brace. The
            ' two inner arcs meet in an outward point at local (0, 3 * YSCAL * cos(I / 2) + 6 *
            ' YAM).
            .DrawArc(Pens.Black, P0072(0), P0072(1), YAM * 6, YAM * 6, 90, 90)
            .DrawLine(Pens.Black, P0072(2), P0072(3), P0072(4), P0072(5))
            .DrawArc(Pens.Black, P0072(6), P0072(7), YAM * 6, YAM * 6, 270, 90)
            .DrawArc(Pens.Black, P0072(8), P0072(9), YAM * 6, YAM * 6, 180, 90)
            .DrawLine(Pens.Black, P0072(10), P0072(11), P0072(12), P0072(13))
            .DrawArc(Pens.Black, P0072(14), P0072(15), YAM * 6, YAM * 6, 0, 90)
            .ResetTransform()

            Dim W0013 As String = "K=" & Format(K, "#0")
            Dim XYP0013(1) As Integer
            ' The K label lies on the bisector, at radius 3 * XSCAL + 3 * YAM horizontally and 3 *
            ' YSCAL + 3 * YAM vertically. It is rotated like the brace and centred by
            ' stringFormat01 so it reads along the chord. The "#0" format shows K with no
            ' decimals.
            XYP0013(0) = LXXXP0004 + (XSCAL * 3 + YAM * 3) * Math.Cos(Math.PI * (A + I / 2) / 180)
            XYP0013(1) = LYYY4P0004 + (YSCAL * 3 + YAM * 3) * Math.Sin(Math.PI * (A + I / 2) / 180)

            .ResetTransform()
            .TranslateTransform(XYP0013(0), XYP0013(1))
            .RotateTransform(-(90 - (A + I) + I / 2))
            .DrawString(W0013, FONTPG, Brushes.Black, 0, 0, stringFormat01)
            .ResetTransform()

            Dim LAS1 As Integer = T
            Dim LXXX4P0017 As Integer = XXX
            ' The δ arc is centred at the axis x and at the Q * D height from p0052, and it spans
            ' from 180 - T to 180 degrees. With positive T the arc starts below the leftward
            ' horizontal. With negative T the sweep is negative and the arc starts above it.
            Dim LYYY4P0017 As Integer = Y_(50) * (SCAL + SCALPLUS) - Q * D * (SCAL + SCALPLUS) + YYY
            .DrawArc(Pens.Black, LXXX4P0017 - XSCAL * 2, LYYY4P0017 - YSCAL * 2, XSCAL * 4, YSCAL * 4, -180 - LAS1, LAS1)

            ' The T > 0 and T < 0 blocks mirror each other. Each rotates one chevron to 180 - T
            ' and one to 180 and flips the sign of the tails, so both arrowheads point outward
            ' from the arc ends. With T = 0 neither block runs, and no δ symbol is drawn.
            If T > 0 Then
                Dim P0073 As Point() = _
                {New Point(XSCAL * 2 + YAM, YAM * 3), _
                 New Point(XSCAL * 2, 0), _
                 New Point(XSCAL * 2 - YAM, YAM * 3)}
                .ResetTransform()
                .TranslateTransform(LXXX4P0017, LYYY4P0017)
                .RotateTransform(180 - LAS1)
                .DrawLines(Pens.Black, P0073)
                .ResetTransform()

                Dim P0074 As Point() = _
                {New Point(XSCAL * 2 + YAM, 0 - YAM * 3), _
                 New Point(XSCAL * 2, 0), _
                 New Point(XSCAL * 2 - YAM, 0 - YAM * 3)}
                .ResetTransform()
                .TranslateTransform(LXXX4P0017, LYYY4P0017)
                .RotateTransform(180)
                .DrawLines(Pens.Black, P0074)
                .ResetTransform()
            End If

            If T < 0 Then
                Dim P0075 As Point() = _
                {New Point(XSCAL * 2 + YAM, 0 - YAM * 3), _
                 New Point(XSCAL * 2, 0), _
                 New Point(XSCAL * 2 - YAM, 0 - YAM * 3)}
                .ResetTransform()
                .TranslateTransform(LXXX4P0017, LYYY4P0017)
                .RotateTransform(180 - LAS1)
                .DrawLines(Pens.Black, P0075)
                .ResetTransform()

                Dim P0076 As Point() = _
                {New Point(XSCAL * 2 + YAM, YAM * 3), _
                 New Point(XSCAL * 2, 0), _
                 New Point(XSCAL * 2 - YAM, YAM * 3)}
                .ResetTransform()
                .TranslateTransform(LXXX4P0017, LYYY4P0017)
                .RotateTransform(180)
                .DrawLines(Pens.Black, P0076)
                .ResetTransform()
            End If
            ' The δ symbol sits left of the arc: above the centre height for positive T, and one
            ' text height below it for negative T.
            If T > 0 Then
                Dim W0016 As String = "δ"
                .DrawString(W0016, FONTPG, Brushes.Black, LXXX4P0017 - XSCAL * 2 - .MeasureString(W0016, FONTPG).Width, LYYY4P0017 - .MeasureString(W0016, FONTPG).Height)

            End If

            If T < 0 Then
                Dim W0016 As String = "δ"
                .DrawString(W0016, FONTPG, Brushes.Black, LXXX4P0017 - XSCAL * 2 - .MeasureString(W0016, FONTPG).Width, LYYY4P0017 + .MeasureString(W0016, FONTPG).Height)

            End If

            Dim W0018 As String = "P=" & Format(P, "##0.##0") & "kN"
            Dim XYP0018(1) As Integer
            Dim P0077(1) As Point
            P0077(0) = New Point(LXXX4P0017, LYYY4P0017)
            ' The ray runs from the δ arc centre at screen angle 180 - T, that is T degrees off
            ' the leftward horizontal. Its length is 2 * XSCAL plus the label width horizontally,
            ' and 2 * YSCAL plus the width vertically.
            P0077(1) = New Point(LXXX4P0017 + (XSCAL * 2 + .MeasureString(W0018, FONTPG).Width) * Math.Cos(Math.PI * (180 - T) / 180), _
                                 LYYY4P0017 + (YSCAL * 2 + .MeasureString(W0018, FONTPG).Width) * Math.Sin(Math.PI * (180 - T) / 180))
            .DrawLines(Pens.Black, P0077)
            If T >= 0 Then
                ' The P label is rotated by -T, so it lies along the ray but reads back toward the
                ' centre, and its anchor is XSCAL / 2 short of the ray end. For example, XSCAL =
                ' YSCAL = 20 and a text width of 60 put the anchor 90 pixels out and the text's
                ' end 30 pixels from the centre.
                XYP0018(0) = LXXX4P0017 + (XSCAL * 2 + .MeasureString(W0018, FONTPG).Width - XSCAL / 2) * Math.Cos(Math.PI * (180 - T) / 180)
                XYP0018(1) = LYYY4P0017 + (YSCAL * 2 + .MeasureString(W0018, FONTPG).Width - YSCAL / 2) * Math.Sin(Math.PI * (180 - T) / 180)
                .ResetTransform()
                .TranslateTransform(XYP0018(0), XYP0018(1))
                .RotateTransform(-LAS1)
                .DrawString(W0018, FONTPG, Brushes.Black, 0, 0)
                .ResetTransform()
            End If

            If T < 0 Then
                ' For negative T, the measured text height is added to the vertical distance only,
                ' so the anchor moves further along the ray's vertical component than its
                ' horizontal one.
                XYP0018(0) = LXXX4P0017 + (XSCAL * 2 + .MeasureString(W0018, FONTPG).Width - XSCAL / 2) * Math.Cos(Math.PI * (180 - T) / 180)
                XYP0018(1) = LYYY4P0017 + (YSCAL * 2 + .MeasureString(W0018, FONTPG).Width - YSCAL / 2 + .MeasureString(W0018, FONTPG).Height) * Math.Sin(Math.PI * (180 - T) / 180)
                .ResetTransform()
                .TranslateTransform(XYP0018(0), XYP0018(1))
                .RotateTransform(-LAS1)
                .DrawString(W0018, FONTPG, Brushes.Black, 0, 0)
                .ResetTransform()
            End If

            Dim W0019 As String = "φ=" & Format(A, "##0.##0") & "度"
            Dim XYP0019(1) As Integer
            XYP0019(0) = E_(0) * (SCAL + SCALPLUS) + XXX
            ' The four property labels are left-aligned at point 0's x. They are stacked above
            ' point 50's height at 5.5, 4, 2.5 and 1 times the height of the φ label, which serves
            ' as the line height for all four.
            XYP0019(1) = Y_(50) * (SCAL + SCALPLUS) + YYY - .MeasureString(W0019, FONTPG).Height * 5.5
            .DrawString(W0019, FONTPG, Brushes.Black, XYP0019(0), XYP0019(1), stringFormat03)

            Dim W0021 As String = "γ=" & Format(U, "##0.##0") & "kN/㎥"
            Dim XYP0021(1) As Integer
            XYP0021(0) = E_(0) * (SCAL + SCALPLUS) + XXX
            XYP0021(1) = Y_(50) * (SCAL + SCALPLUS) + YYY - .MeasureString(W0019, FONTPG).Height * 4
            .DrawString(W0021, FONTPG, Brushes.Black, XYP0021(0), XYP0021(1), stringFormat03)

            Dim W0023 As String = "C =" & Format(C, "##0.##0") & "kN/㎡"
            Dim XYP0023(1) As Integer
            XYP0023(0) = E_(0) * (SCAL + SCALPLUS) + XXX
            XYP0023(1) = Y_(50) * (SCAL + SCALPLUS) + YYY - .MeasureString(W0019, FONTPG).Height * 2.5
            .DrawString(W0023, FONTPG, Brushes.Black, XYP0023(0), XYP0023(1), stringFormat03)

            Dim W0022 As String = "δ=" & Format(T, "##0.##0") & "度"
            Dim XYP0022(1) As Integer
            XYP0022(0) = E_(0) * (SCAL + SCALPLUS) + XXX
            XYP0022(1) = Y_(50) * (SCAL + SCALPLUS) + YYY - .MeasureString(W0019, FONTPG).Height
            .DrawString(W0022, FONTPG, Brushes.Black, XYP0022(0), XYP0022(1), stringFormat03)

        End With

    End Sub


End Class
