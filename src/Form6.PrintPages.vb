' Draws a three-page printed report for a logarithmic spiral calculation, and handles how the
' dialog closes and which options are enabled. Each PrintPage handler follows the same order. It
' sets the alignments and fonts, stores the page geometry in form fields and adjusts units with
' PrinterUnit. It then draws the shared frame, date, page number and footer before its own
' content. Page one holds two boxed tables of inputs and results. The 51-point coordinate table
' and the spiral graphic go to page two or page three, depending on CheckBox1. GraphicOn and
' NextPage gate the graphic and page three, and Form6_Closing clears both flags.
Imports System.IO, System.Text, System.Globalization

Partial Public Class Form6
    Inherits System.Windows.Forms.Form

#Region "  Print A"

    ''' <summary>
    ''' Draws page one: the shared frame, two double-framed tables listing labelled inputs and
    ''' results, and the graphic when it belongs on this page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PrintDocument1.DefaultPageSettings = PPrintSetting

        ' The three formats are shared fields, so they are reset on every page. Center is used for
        ' headings and labels, Far (right) for symbols and values, and Near (left) for units.
        stringFormat01.Alignment = System.Drawing.StringAlignment.Center
        stringFormat02.Alignment = System.Drawing.StringAlignment.Far
        stringFormat03.Alignment = System.Drawing.StringAlignment.Near

        FONTPG = FontDialog2.Font
        FONTST = FontDialog1.Font
        FONTA = FontDialogA.Font
        FONTB = FontDialogB.Font
        FONTC = FontDialogC.Font
        ' FONTAP keeps the chosen family and size but drops any bold or italic. FONTSP is three
        ' units larger for the title, so a 10-point choice gives 13.
        FONTAP = New Font(FONTST.FontFamily.Name, FONTST.Size, FontStyle.Regular)
        FONTSP = New Font(FONTST.FontFamily.Name, FONTST.Size + 3, FontStyle.Regular)

        ' BPNON records which report page is being drawn: 1, 2 or 3 for the three documents.
        BPNON = 1

        XXTOP = e.MarginBounds.Left : YYTOP = e.MarginBounds.Top
        XXWIDTH = e.MarginBounds.Width : YYHEIGHT = e.MarginBounds.Height
        PAPERSIZEWIDTH = e.PageSettings.PaperSize.Width
        PAPERSIZEHEIGHT = e.PageSettings.PaperSize.Height
        ' The right and bottom margins are whatever paper is left after the left or top margin and
        ' the printable extent. For example, paper 827 wide with left 100 and width 627 gives 100.
        XXBOTTOM = e.PageSettings.PaperSize.Width - e.MarginBounds.Left - e.MarginBounds.Width
        YYBOTTOM = e.PageSettings.PaperSize.Height - e.MarginBounds.Top - e.MarginBounds.Height
        ' Runs after the geometry is stored and before any drawing, so every later draw call uses
        ' the adjusted unit.
        PrinterUnit(PrintDocument1, e.Graphics)

        With e.Graphics

            PrintArea(e.Graphics)
            GridLine(e.Graphics)
            ' GraphicD reads the row height NXXB, so it runs after GridLine has set it.
            GraphicD(e.Graphics)
            DateTime(e.Graphics)
            PageNomber(e.Graphics)
            PageFootor(e.Graphics)

            ' STPRINT holds texts and IPRINT holds coordinates by slot number. Both exist only for
            ' this page.
            Dim STPRINT(100) As String, IPRINT(1000) As Integer, IP As Integer


            ' Each box is a double frame. The outer rectangle starts 2 left of and 2 above the
            ' inner one and is 4 wider and 4 taller, leaving a 2-unit gap all round. With
            ' XXTOP=100, NYYB=20 and XOZ=0, the inner box spans x 160..660 and the outer box spans
            ' 158..662. The second box starts 13 rows lower, at row 17, and is 7 rows tall.
            IPRINT(200) = XXTOP + 3 * NYYB - 2 + XOZ : IPRINT(201) = YYTOP + 4 * NXXB - 3
            .DrawRectangle(Pens.Black, IPRINT(200), IPRINT(201), 25 * NYYB + 4, 12 * NXXB + 5)
            .DrawRectangle(Pens.Black, IPRINT(200), IPRINT(201) + 13 * NXXB, 25 * NYYB + 4, 7 * NXXB + 5)

            IPRINT(202) = XXTOP + 3 * NYYB + XOZ : IPRINT(203) = YYTOP + 4 * NXXB - 1
            .DrawRectangle(Pens.Black, IPRINT(202), IPRINT(203), 25 * NYYB, 12 * NXXB + 1)
            .DrawRectangle(Pens.Black, IPRINT(202), IPRINT(203) + 13 * NXXB, 25 * NYYB, 7 * NXXB + 1)

            ' The header rule is doubled, with one line at row 5 and one 2 units above it. The
            ' same pair is repeated 13 rows lower, under the second box's heading at row 18.
            IPRINT(204) = XXTOP + 3 * NYYB + XOZ : IPRINT(205) = XXTOP + 28 * NYYB + XOZ _
            : IPRINT(206) = YYTOP + 5 * NXXB : IPRINT(207) = YYTOP + 5 * NXXB - 2
            .DrawLine(Pens.Black, IPRINT(204), IPRINT(206), IPRINT(205), IPRINT(206))
            .DrawLine(Pens.Black, IPRINT(204), IPRINT(207), IPRINT(205), IPRINT(207))
            .DrawLine(Pens.Black, IPRINT(204), IPRINT(206) + 13 * NXXB, IPRINT(205), IPRINT(206) + 13 * NXXB)
            .DrawLine(Pens.Black, IPRINT(204), IPRINT(207) + 13 * NXXB, IPRINT(205), IPRINT(207) + 13 * NXXB)

            ' Row separators for the first box at rows 6 to 15; the next loop does rows 19 to 23
            ' for the second box.
            For IP = 6 To 15
                .DrawLine(Pens.Black, IPRINT(204), YYTOP + IP * NXXB, IPRINT(205), YYTOP + IP * NXXB)
            Next IP

            For IP = 19 To 23
                .DrawLine(Pens.Black, IPRINT(204), YYTOP + IP * NXXB, IPRINT(205), YYTOP + IP * NXXB)
            Next IP

            ' XXWIDTH / 2 is floating division, and storing it in an Integer slot rounds it. The
            ' title is centred over the printable width at row 2 in the larger font.
            IPRINT(0) = XXTOP + XXWIDTH / 2 : IPRINT(1) = YYTOP + 2 * NXXB
            .DrawString("対数らせんの計算", FONTSP, Brushes.Black, IPRINT(0), IPRINT(1), stringFormat01)

            IPRINT(2) = XXTOP + XXWIDTH / 2 : IPRINT(3) = YYTOP + 4 * NXXB - 1
            .DrawString(A000, FONTAP, Brushes.Black, IPRINT(2), IPRINT(3), stringFormat01)

            ' The eleven first-box labels are gathered into consecutive slots so one loop can
            ' place them.
            STPRINT(1) = A001 : STPRINT(2) = A002 : STPRINT(3) = A003 : STPRINT(4) = A004 : STPRINT(5) = A005 _
            : STPRINT(6) = A006 : STPRINT(7) = A007 : STPRINT(8) = A008 : STPRINT(9) = A009 : STPRINT(10) = A010 : STPRINT(11) = A011

            ' IP steps by 2 so each pass fills its own x,y slot pair while IP / 2 gives both the
            ' row offset and the text index. Because IP is even, that Double index is whole and
            ' converts exactly. For example, IP=6 puts STPRINT(4) on row 8.
            For IP = 0 To 20 Step 2
                IPRINT(IP + 4) = XXTOP + 11 * NYYB + XOZ
                IPRINT(IP + 5) = YYTOP + (5 + IP / 2) * NXXB
                .DrawString(STPRINT(IP / 2 + 1), FONTAP, Brushes.Black, IPRINT(IP + 4), IPRINT(IP + 5), stringFormat01)
            Next IP

            ' Heading of the second box, centred at row 17.
            IPRINT(25) = XXTOP + XXWIDTH / 2 : IPRINT(26) = YYTOP + 17 * NXXB - 1
            .DrawString(A012, FONTAP, Brushes.Black, IPRINT(25), IPRINT(26), stringFormat01)

            STPRINT(12) = A013 : STPRINT(13) = A014 : STPRINT(14) = A015 : STPRINT(15) = A016 : STPRINT(16) = A017 : STPRINT(17) = A018

            ' Same pattern as the first box, with rows counted from 18 and texts from STPRINT(12).
            For IP = 0 To 12 Step 2
                IPRINT(IP + 27) = XXTOP + 11 * NYYB + XOZ
                IPRINT(IP + 28) = YYTOP + (18 + IP / 2) * NXXB
                .DrawString(STPRINT(IP / 2 + 12), FONTAP, Brushes.Black, IPRINT(IP + 27), IPRINT(IP + 28), stringFormat01)
            Next IP

            ' The symbols are right-aligned at column 22, so the trailing "=" signs line up
            ' whatever their width. Row pairing is by index: STPRINT(18+n) shares a row with value
            ' STPRINT(35+n) and unit STPRINT(52+n), so reordering one list breaks the table.
            STPRINT(18) = ":  D  =" : STPRINT(19) = ":  φ =" : STPRINT(20) = ":  γ =" : STPRINT(21) = ":  C  =" : STPRINT(22) = ": ma =" _
            : STPRINT(23) = ":  δ =" : STPRINT(24) = ":  K  =" : STPRINT(25) = ":  q  =" : STPRINT(26) = ":L[1]=" : STPRINT(27) = ":L[2]=" _
            : STPRINT(28) = ":R[3]="

            For IP = 0 To 20 Step 2
                IPRINT(IP + 42) = XXTOP + 22 * NYYB + XOZ
                IPRINT(IP + 43) = YYTOP + (5 + IP / 2) * NXXB
                .DrawString(STPRINT(IP / 2 + 18), FONTAP, Brushes.Black, IPRINT(IP + 42), IPRINT(IP + 43), stringFormat02)
            Next IP

            STPRINT(29) = ":  L  =" : STPRINT(30) = ":  I   =" : STPRINT(31) = ":  P  =" _
            : STPRINT(32) = ": KH =" : STPRINT(33) = ": LR =" : STPRINT(34) = ": YR ="

            For IP = 0 To 12 Step 2
                IPRINT(IP + 64) = XXTOP + 22 * NYYB + XOZ
                IPRINT(IP + 65) = YYTOP + (18 + IP / 2) * NXXB
                .DrawString(STPRINT(IP / 2 + 29), FONTAP, Brushes.Black, IPRINT(IP + 64), IPRINT(IP + 65), stringFormat02)
            Next IP

            ' "##0.##0" always gives at least one integer digit and exactly three decimals, so
            ' 12.5 prints as "12.500" and 0 as "0.000". The order D, A, U, C, Q, T, K, Q11, L11,
            ' L22, R33 must match the symbol rows above.
            STPRINT(35) = Format$(D, "##0.##0") : STPRINT(36) = Format$(A, "##0.##0") : STPRINT(37) = Format$(U, "##0.##0") _
            : STPRINT(38) = Format$(C, "##0.##0") : STPRINT(39) = Format$(Q, "##0.##0") : STPRINT(40) = Format$(T, "##0.##0") _
            : STPRINT(41) = Format$(K, "##0.##0") : STPRINT(42) = Format$(Q11, "##0.##0") : STPRINT(43) = Format$(L11, "##0.##0") _
            : STPRINT(44) = Format$(L22, "##0.##0") : STPRINT(45) = Format$(R33, "##0.##0")

            For IP = 0 To 20 Step 2
                ' Values are right-aligned at column 25, so their last digits line up. The units
                ' start 3 units to the right of that edge.
                IPRINT(IP + 80) = XXTOP + 25 * NYYB + XOZ
                IPRINT(IP + 81) = YYTOP + (5 + IP / 2) * NXXB
                .DrawString(STPRINT(IP / 2 + 35), FONTAP, Brushes.Black, IPRINT(IP + 80), IPRINT(IP + 81), stringFormat02)
            Next IP

            ' Second-box values, in the row order of the symbols L, I, P, KH, LR, YR; S is the
            ' value printed beside KH.
            STPRINT(46) = Format$(L, "##0.##0") : STPRINT(47) = Format$(I, "##0.##0") : STPRINT(48) = Format$(P, "##0.##0") _
            : STPRINT(49) = Format$(S, "##0.##0") : STPRINT(50) = Format$(LR, "##0.##0") : STPRINT(51) = Format$(YR, "##0.##0")

            For IP = 0 To 12 Step 2
                IPRINT(IP + 83) = XXTOP + 25 * NYYB + XOZ
                IPRINT(IP + 84) = YYTOP + (18 + IP / 2) * NXXB
                .DrawString(STPRINT(IP / 2 + 46), FONTAP, Brushes.Black, IPRINT(IP + 83), IPRINT(IP + 84), stringFormat02)
            Next IP

            ' Empty unit strings mark dimensionless rows but keep their slot, so each following
            ' unit stays on its value's row.
            STPRINT(52) = "ｍ" : STPRINT(53) = "度" : STPRINT(54) = "kN/㎥" : STPRINT(55) = "kN/㎡" : STPRINT(56) = "" _
            : STPRINT(57) = "度" : STPRINT(58) = "" : STPRINT(59) = "kN/㎡" : STPRINT(60) = "ｍ" : STPRINT(61) = "ｍ" : STPRINT(62) = "ｍ"

            For IP = 0 To 20 Step 2
                IPRINT(IP + 100) = XXTOP + 25 * NYYB + 3 + XOZ
                IPRINT(IP + 101) = YYTOP + (5 + IP / 2) * NXXB
                .DrawString(STPRINT(IP / 2 + 52), FONTAP, Brushes.Black, IPRINT(IP + 100), IPRINT(IP + 101), stringFormat03)
            Next IP

            STPRINT(63) = "ｍ" : STPRINT(64) = "度" : STPRINT(65) = "kN" : STPRINT(66) = "" : STPRINT(67) = "ｍ" : STPRINT(68) = "ｍ"

            For IP = 0 To 12 Step 2
                IPRINT(IP + 126) = XXTOP + 25 * NYYB + 3 + XOZ
                IPRINT(IP + 127) = YYTOP + (18 + IP / 2) * NXXB
                .DrawString(STPRINT(IP / 2 + 63), FONTAP, Brushes.Black, IPRINT(IP + 126), IPRINT(IP + 127), stringFormat03)
            Next IP

        End With

        ' When CheckBox1 is checked, page one never draws the graphic, because page two carries
        ' it. Otherwise the graphic is drawn only if XXX and YYY are not both zero and GraphicOn
        ' is set.
        If CheckBox1.Checked Then
        Else
            If XXX = 0 And YYY = 0 Then
            Else
                If GraphicOn = True Then GraphicFromP4(e.Graphics)
            End If
        End If

    End Sub

#End Region

#Region "  Print B"

    ''' <summary>
    ''' Draws page two with the same setup as page one, then either the graphic or the 51-point
    ''' coordinate table.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        PrintDocument2.DefaultPageSettings = PPrintSetting

        stringFormat01.Alignment = System.Drawing.StringAlignment.Center
        stringFormat02.Alignment = System.Drawing.StringAlignment.Far
        stringFormat03.Alignment = System.Drawing.StringAlignment.Near

        FONTPG = FontDialog2.Font
        FONTST = FontDialog1.Font
        FONTA = FontDialogA.Font
        FONTB = FontDialogB.Font
        FONTC = FontDialogC.Font
        FONTAP = New Font(FONTST.FontFamily.Name, FONTST.Size, FontStyle.Regular)
        FONTSP = New Font(FONTST.FontFamily.Name, FONTST.Size + 3, FontStyle.Regular)

        BPNON = 2

        XXTOP = e.MarginBounds.Left : YYTOP = e.MarginBounds.Top
        XXWIDTH = e.MarginBounds.Width : YYHEIGHT = e.MarginBounds.Height
        PAPERSIZEWIDTH = e.PageSettings.PaperSize.Width
        PAPERSIZEHEIGHT = e.PageSettings.PaperSize.Height
        XXBOTTOM = e.PageSettings.PaperSize.Width - e.MarginBounds.Left - e.MarginBounds.Width
        YYBOTTOM = e.PageSettings.PaperSize.Height - e.MarginBounds.Top - e.MarginBounds.Height
        PrinterUnit(PrintDocument2, e.Graphics)

        With e.Graphics

            PrintArea(e.Graphics)
            GridLine(e.Graphics)
            ' GraphicD reads the row height NXXB, so it runs after GridLine has set it.
            GraphicD(e.Graphics)
            DateTime(e.Graphics)
            PageNomber(e.Graphics)
            PageFootor(e.Graphics)

        End With

        ' With CheckBox1 checked, page two holds the graphic and returns before the table, which
        ' then appears on page three instead.
        If CheckBox1.Checked Then

            If XXX = 0 And YYY = 0 Then
            Else
                If GraphicOn = True Then GraphicFromP4(e.Graphics)
            End If

            Exit Sub

        End If

        With e.Graphics

            ' The table frame spans rows 2 to 54, using the same 2-unit double-frame offsets as
            ' page one. It has a header at row 2, a doubled rule at row 3 and a rule under every
            ' row from 4 to 53.
            Dim STPRINT(100) As String, IPRINT(1000) As Integer, IP As Integer

            IPRINT(200) = XXTOP + 3 * NYYB - 2 + XOZ : IPRINT(201) = YYTOP + 2 * NXXB - 3
            .DrawRectangle(Pens.Black, IPRINT(200), IPRINT(201), 25 * NYYB + 4, 52 * NXXB + 5)
            IPRINT(202) = XXTOP + 3 * NYYB + XOZ : IPRINT(203) = YYTOP + 2 * NXXB - 1
            .DrawRectangle(Pens.Black, IPRINT(202), IPRINT(203), 25 * NYYB, 52 * NXXB + 1)

            IPRINT(204) = XXTOP + 3 * NYYB + XOZ : IPRINT(205) = XXTOP + 28 * NYYB + XOZ _
            : IPRINT(206) = YYTOP + 3 * NXXB : IPRINT(207) = YYTOP + 3 * NXXB - 2
            .DrawLine(Pens.Black, IPRINT(204), IPRINT(206), IPRINT(205), IPRINT(206))
            .DrawLine(Pens.Black, IPRINT(204), IPRINT(207), IPRINT(205), IPRINT(207))

            For IP = 4 To 53
                .DrawLine(Pens.Black, IPRINT(204), YYTOP + IP * NXXB, IPRINT(205), YYTOP + IP * NXXB)
            Next IP

            ' The column dividers at 6, 16, 20 and 24 split the span 3..28 into five columns of
            ' widths 3, 10, 4, 4 and 4.
            IPRINT(210) = XXTOP + 6 * NYYB + XOZ : IPRINT(211) = XXTOP + 16 * NYYB + XOZ _
            : IPRINT(212) = XXTOP + 20 * NYYB + XOZ : IPRINT(213) = XXTOP + 24 * NYYB + XOZ : IPRINT(220) = YYTOP + 2 * NXXB _
            : IPRINT(221) = YYTOP + 54 * NXXB

            .DrawLine(Pens.Black, IPRINT(210), IPRINT(220), IPRINT(210), IPRINT(221))
            .DrawLine(Pens.Black, IPRINT(211), IPRINT(220), IPRINT(211), IPRINT(221))
            .DrawLine(Pens.Black, IPRINT(212), IPRINT(220), IPRINT(212), IPRINT(221))
            .DrawLine(Pens.Black, IPRINT(213), IPRINT(220), IPRINT(213), IPRINT(221))

            ' Each header is centred on its column's midpoint: 4.5 between 3 and 6, 11 between 6
            ' and 16, then 18, 22 and 26.
            IPRINT(0) = XXTOP + 4.5 * NYYB + XOZ : IPRINT(1) = XXTOP + 11 * NYYB + XOZ : IPRINT(2) = XXTOP + 18 * NYYB + XOZ _
            : IPRINT(3) = XXTOP + 22 * NYYB + XOZ : IPRINT(4) = XXTOP + 26 * NYYB + XOZ : IPRINT(5) = YYTOP + 2 * NXXB - 1
            STPRINT(1) = "分割点" : STPRINT(2) = "対数らせんの角度(度)" : STPRINT(3) = "R(m)" : STPRINT(4) = "X(m)" : STPRINT(5) = "Y(m)"
            For IP = 0 To 4
                .DrawString(STPRINT(IP + 1), FONTAP, Brushes.Black, IPRINT(IP), IPRINT(5), stringFormat01)
            Next IP

            IPRINT(6) = XXTOP + 5 * NYYB + XOZ : IPRINT(7) = XXTOP + 12 * NYYB + XOZ : IPRINT(8) = XXTOP + 19 * NYYB + XOZ _
            : IPRINT(9) = XXTOP + 23 * NYYB + XOZ : IPRINT(10) = XXTOP + 27 * NYYB + XOZ
            ' The arrays are read at indices 0 to 50 but numbered 1 to 51 on paper. Point IP goes
            ' on row IP+3, so the first point sits just under the header rule and the last on row
            ' 53.
            For IP = 0 To 50
                IPRINT(IP + 11) = YYTOP + (IP + 3) * NXXB
                .DrawString(CStr(IP + 1), FONTAP, Brushes.Black, IPRINT(6), IPRINT(IP + 11), stringFormat02)
                ' Angles use "##0.#0" and print two decimals; R, X and Y use three.
                .DrawString(Format$(T_(IP), "##0.#0"), FONTAP, Brushes.Black, IPRINT(7), IPRINT(IP + 11), stringFormat02)
                .DrawString(Format$(G_(IP), "##0.##0"), FONTAP, Brushes.Black, IPRINT(8), IPRINT(IP + 11), stringFormat02)
                .DrawString(Format$(E_(IP), "##0.##0"), FONTAP, Brushes.Black, IPRINT(9), IPRINT(IP + 11), stringFormat02)
                .DrawString(Format$(Y_(IP), "##0.##0"), FONTAP, Brushes.Black, IPRINT(10), IPRINT(IP + 11), stringFormat02)
            Next IP

        End With

    End Sub

#End Region

#Region "  Print C"

    ''' <summary>
    ''' Draws page three: the same frame as the other pages and, when CheckBox1 is checked, the
    ''' coordinate table moved off page two.
    ''' </summary>
    Private Sub PrintDocument3_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        ' Without NextPage the handler returns before setting anything, so nothing is drawn for
        ' this page.
        If NextPage = True Then
        Else
            Exit Sub
        End If

        PrintDocument3.DefaultPageSettings = PPrintSetting

        stringFormat01.Alignment = System.Drawing.StringAlignment.Center
        stringFormat02.Alignment = System.Drawing.StringAlignment.Far
        stringFormat03.Alignment = System.Drawing.StringAlignment.Near

        FONTPG = FontDialog2.Font
        FONTST = FontDialog1.Font
        FONTA = FontDialogA.Font
        FONTB = FontDialogB.Font
        FONTC = FontDialogC.Font
        FONTAP = New Font(FONTST.FontFamily.Name, FONTST.Size, FontStyle.Regular)
        FONTSP = New Font(FONTST.FontFamily.Name, FONTST.Size + 3, FontStyle.Regular)

        BPNON = 3

        XXTOP = e.MarginBounds.Left : YYTOP = e.MarginBounds.Top
        XXWIDTH = e.MarginBounds.Width : YYHEIGHT = e.MarginBounds.Height
        PAPERSIZEWIDTH = e.PageSettings.PaperSize.Width
        PAPERSIZEHEIGHT = e.PageSettings.PaperSize.Height
        XXBOTTOM = e.PageSettings.PaperSize.Width - e.MarginBounds.Left - e.MarginBounds.Width
        YYBOTTOM = e.PageSettings.PaperSize.Height - e.MarginBounds.Top - e.MarginBounds.Height
        PrinterUnit(PrintDocument3, e.Graphics)

        With e.Graphics

            PrintArea(e.Graphics)
            ' Unlike pages one and two, GraphicD is not called here.
            GridLine(e.Graphics)
            DateTime(e.Graphics)
            PageNomber(e.Graphics)
            PageFootor(e.Graphics)

        End With

        ' With CheckBox1 unchecked, the table was already printed on page two, so this page keeps
        ' only the frame, date, page number and footer.
        If CheckBox1.Checked Then
        Else
            Exit Sub
        End If

        With e.Graphics

            Dim STPRINT(100) As String, IPRINT(1000) As Integer, IP As Integer

            ' This table drawing matches page two's line for line, so a layout change must be made
            ' in both handlers.
            IPRINT(200) = XXTOP + 3 * NYYB - 2 + XOZ : IPRINT(201) = YYTOP + 2 * NXXB - 3
            .DrawRectangle(Pens.Black, IPRINT(200), IPRINT(201), 25 * NYYB + 4, 52 * NXXB + 5)
            IPRINT(202) = XXTOP + 3 * NYYB + XOZ : IPRINT(203) = YYTOP + 2 * NXXB - 1
            .DrawRectangle(Pens.Black, IPRINT(202), IPRINT(203), 25 * NYYB, 52 * NXXB + 1)

            IPRINT(204) = XXTOP + 3 * NYYB + XOZ : IPRINT(205) = XXTOP + 28 * NYYB + XOZ _
            : IPRINT(206) = YYTOP + 3 * NXXB : IPRINT(207) = YYTOP + 3 * NXXB - 2
            .DrawLine(Pens.Black, IPRINT(204), IPRINT(206), IPRINT(205), IPRINT(206))
            .DrawLine(Pens.Black, IPRINT(204), IPRINT(207), IPRINT(205), IPRINT(207))

            For IP = 4 To 53
                .DrawLine(Pens.Black, IPRINT(204), YYTOP + IP * NXXB, IPRINT(205), YYTOP + IP * NXXB)
            Next IP

            IPRINT(210) = XXTOP + 6 * NYYB + XOZ : IPRINT(211) = XXTOP + 16 * NYYB + XOZ _
            : IPRINT(212) = XXTOP + 20 * NYYB + XOZ : IPRINT(213) = XXTOP + 24 * NYYB + XOZ _
            : IPRINT(220) = YYTOP + 2 * NXXB : IPRINT(221) = YYTOP + 54 * NXXB
            .DrawLine(Pens.Black, IPRINT(210), IPRINT(220), IPRINT(210), IPRINT(221))
            .DrawLine(Pens.Black, IPRINT(211), IPRINT(220), IPRINT(211), IPRINT(221))
            .DrawLine(Pens.Black, IPRINT(212), IPRINT(220), IPRINT(212), IPRINT(221))
            .DrawLine(Pens.Black, IPRINT(213), IPRINT(220), IPRINT(213), IPRINT(221))

            IPRINT(0) = XXTOP + 4.5 * NYYB + XOZ : IPRINT(1) = XXTOP + 11 * NYYB + XOZ : IPRINT(2) = XXTOP + 18 * NYYB + XOZ _
            : IPRINT(3) = XXTOP + 22 * NYYB + XOZ : IPRINT(4) = XXTOP + 26 * NYYB + XOZ : IPRINT(5) = YYTOP + 2 * NXXB - 1
            STPRINT(1) = "分割点" : STPRINT(2) = "対数らせんの角度(度)" : STPRINT(3) = "R(m)" : STPRINT(4) = "X(m)" : STPRINT(5) = "Y(m)"
            For IP = 0 To 4
                .DrawString(STPRINT(IP + 1), FONTAP, Brushes.Black, IPRINT(IP), IPRINT(5), stringFormat01)
            Next IP

            IPRINT(6) = XXTOP + 5 * NYYB + XOZ : IPRINT(7) = XXTOP + 12 * NYYB + XOZ : IPRINT(8) = XXTOP + 19 * NYYB + XOZ _
            : IPRINT(9) = XXTOP + 23 * NYYB + XOZ : IPRINT(10) = XXTOP + 27 * NYYB + XOZ
            For IP = 0 To 50
                IPRINT(IP + 11) = YYTOP + (IP + 3) * NXXB
                .DrawString(CStr(IP + 1), FONTAP, Brushes.Black, IPRINT(6), IPRINT(IP + 11), stringFormat02)
                .DrawString(Format$(T_(IP), "##0.#0"), FONTAP, Brushes.Black, IPRINT(7), IPRINT(IP + 11), stringFormat02)
                .DrawString(Format$(G_(IP), "##0.##0"), FONTAP, Brushes.Black, IPRINT(8), IPRINT(IP + 11), stringFormat02)
                .DrawString(Format$(E_(IP), "##0.##0"), FONTAP, Brushes.Black, IPRINT(9), IPRINT(IP + 11), stringFormat02)
                .DrawString(Format$(Y_(IP), "##0.##0"), FONTAP, Brushes.Black, IPRINT(10), IPRINT(IP + 11), stringFormat02)
            Next IP

        End With

    End Sub

#End Region

    ''' <summary>
    ''' On Mono's printer, the page is set to points scaled by 0.72, which is hundredths of an
    ''' inch again, inside a container so that ResetTransform keeps the scale. Mono's printer
    ''' graphics place text in other units than lines under the default Display unit. The preview
    ''' and other runtimes are left as they are.
    ''' </summary>
    Private Sub PrinterUnit(ByVal Doc As Printing.PrintDocument, ByVal G As Graphics)
        If Doc.PrintController.IsPreview OrElse Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        G.PageUnit = GraphicsUnit.Point
        ' With 0.72 applied to points, 100 drawing units become 72 points, which is one inch.
        ' Coordinates taken from MarginBounds, which are in hundredths of an inch, therefore keep
        ' their size.
        G.ScaleTransform(0.72, 0.72)
        G.BeginContainer()
        ' The unit is set again inside the new container, so drawing there is measured in points
        ' as well.
        G.PageUnit = GraphicsUnit.Point
    End Sub

    ''' <summary>
    ''' Closing the form runs Form6_Closing, which resets the print flags.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Neither branch sets e.Cancel, so the close goes ahead; the branches only decide what state
    ''' is left behind.
    ''' </summary>
    Private Sub Form6_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If ErrorNo000 = True Then
            Me.Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
        Else
            Me.WindowState = FormWindowState.Normal
            ' With GraphicOn and NextPage cleared, later prints skip the graphic and draw nothing
            ' for page three until both are set again.
            GraphicOn = False : NextPage = False : MFO6A = True
            ' The window is put back at its default position so it reopens there.
            Me.Left = DefX : Me.Top = DefY

            ' Mform6PRINT acts once: it is cleared here, and the form is made visible again.
            If Mform6PRINT = True Then
                Mform6PRINT = False
                Me.Visible = True
            End If
        End If

    End Sub

#Region "  CheckBox Changed"

    ''' <summary>
    ''' The A controls are enabled only while CheckBoxA is checked; unlike B and C, A also has a
    ''' date picker. Tooltips are refreshed after the enabled states change.
    ''' </summary>
    Private Sub CheckBoxA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxA.CheckedChanged

        GroupBoxA.Enabled = CheckBoxA.Checked
        GroupBoxA2.Enabled = CheckBoxA.Checked
        ButtonFA.Enabled = CheckBoxA.Checked
        DateTimePickerA.Enabled = CheckBoxA.Checked
        ToolTipSetUp001()

    End Sub

    ''' <summary>
    ''' Same rule for the B group: its boxes and font button follow CheckBoxB, then tooltips are
    ''' refreshed.
    ''' </summary>
    Private Sub CheckBoxB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxB.CheckedChanged

        GroupBoxB.Enabled = CheckBoxB.Checked
        GroupBoxB2.Enabled = CheckBoxB.Checked
        ButtonFB.Enabled = CheckBoxB.Checked
        ToolTipSetUp001()

    End Sub

    ''' <summary>
    ''' Same rule for the C group, driven by CheckBoxC.
    ''' </summary>
    Private Sub CheckBoxC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxC.CheckedChanged

        GroupBoxC.Enabled = CheckBoxC.Checked
        GroupBoxC2.Enabled = CheckBoxC.Checked
        ButtonFC.Enabled = CheckBoxC.Checked
        ToolTipSetUp001()

    End Sub

    ''' <summary>
    ''' The A X/Y up-downs can be edited only while CheckBoxAS is checked; the BS and CS handlers
    ''' below apply the same rule to their pairs.
    ''' </summary>
    Private Sub CheckBoxAS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAS.CheckedChanged

        NumericUpDownAX.Enabled = CheckBoxAS.Checked : NumericUpDownAY.Enabled = CheckBoxAS.Checked : ToolTipSetUp001()

    End Sub

    Private Sub CheckBoxBS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBS.CheckedChanged

        NumericUpDownBX.Enabled = CheckBoxBS.Checked : NumericUpDownBY.Enabled = CheckBoxBS.Checked : ToolTipSetUp001()

    End Sub

    Private Sub CheckBoxCS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCS.CheckedChanged

        NumericUpDownCX.Enabled = CheckBoxCS.Checked : NumericUpDownCY.Enabled = CheckBoxCS.Checked : ToolTipSetUp001()

    End Sub

#End Region

End Class
