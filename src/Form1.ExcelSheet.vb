Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XS must be a live worksheet. Each text box's Text is written to column D as it stands, with
    ''' no check or conversion, so an empty box leaves an empty value cell.
    ''' </summary>
    Private Sub ExcelOut(ByVal XS As Excel.Worksheet)

        XS.Cells(2, 2) = "入力情報"
        XS.Cells(3, 2) = "地表面からすべり始点までの深さ"
        XS.Cells(3, 3) = "： D ="
        XS.Cells(3, 4) = TextBox001.Text
        XS.Cells(3, 5) = "m"
        XS.Cells(4, 2) = "内部摩擦角"
        XS.Cells(4, 3) = "： φ ="
        XS.Cells(4, 4) = TextBox002.Text
        XS.Cells(4, 5) = "度"
        XS.Cells(5, 2) = "単位重量"
        XS.Cells(5, 3) = "： γ ="
        XS.Cells(5, 4) = TextBox003.Text
        XS.Cells(5, 5) = "kN/㎥"
        XS.Cells(6, 2) = "粘着力"
        XS.Cells(6, 3) = "： C ="
        XS.Cells(6, 4) = TextBox004.Text
        XS.Cells(6, 5) = "kN/㎡"

        ' The coefficient and division-count rows have no unit, so column E is left blank on rows
        ' 7 and 9.
        XS.Cells(7, 2) = "土圧作用点までの係数（１以下）"
        XS.Cells(7, 3) = "： ma ="
        XS.Cells(7, 4) = TextBox005.Text
        XS.Cells(8, 2) = "壁面摩擦角"
        XS.Cells(8, 3) = "： δ ="
        XS.Cells(8, 4) = TextBox006.Text
        XS.Cells(8, 5) = "度"
        XS.Cells(9, 2) = "分割数（２０≧K≧　３）"
        XS.Cells(9, 3) = "： K ="
        XS.Cells(9, 4) = TextBox007.Text
        XS.Cells(10, 2) = "地表面上載荷重（等分布）"
        XS.Cells(10, 3) = "： q ="
        XS.Cells(10, 4) = TextBox008.Text
        XS.Cells(10, 5) = "kN/㎡"
        XS.Cells(11, 2) = "壁より上載荷重始点までの距離"
        XS.Cells(11, 3) = "： L[1] ="
        XS.Cells(11, 4) = TextBox009.Text
        XS.Cells(11, 5) = "m"
        XS.Cells(12, 2) = "壁より上載荷重終点までの距離"
        XS.Cells(12, 3) = "： L[2] ="
        XS.Cells(12, 4) = TextBox010.Text
        XS.Cells(12, 5) = "m"
        XS.Cells(13, 2) = "対数らせん初期半径の増分値"
        XS.Cells(13, 3) = "： R[3] ="
        XS.Cells(13, 4) = TextBox011.Text
        XS.Cells(13, 5) = "m"

        ' Row 14 is left blank to separate the input block (rows 2–13) from the results block
        ' (rows 15–21). The ranges used for formatting and borders below depend on these row
        ' numbers.
        XS.Cells(15, 2) = "計算結果"
        XS.Cells(16, 2) = "地表面と対数らせんの交点の壁面からの距離"
        XS.Cells(16, 3) = "： L ="
        XS.Cells(16, 4) = TextBox012.Text
        XS.Cells(16, 5) = "m"
        XS.Cells(17, 2) = "対数らせんの内角"
        XS.Cells(17, 3) = "： I ="
        XS.Cells(17, 4) = TextBox013.Text
        XS.Cells(17, 5) = "度"
        XS.Cells(18, 2) = "土圧"
        XS.Cells(18, 3) = "： P ="
        XS.Cells(18, 4) = TextBox014.Text
        XS.Cells(18, 5) = "kN"
        XS.Cells(19, 2) = "側圧係数"
        XS.Cells(19, 3) = "： KH ="
        XS.Cells(19, 4) = TextBox015.Text
        XS.Cells(20, 2) = "壁よりらせん中心までの距離"
        XS.Cells(20, 3) = "： LR ="
        XS.Cells(20, 4) = TextBox016.Text
        XS.Cells(20, 5) = "m"
        XS.Cells(21, 2) = "壁よりらせん中心までの距離"
        XS.Cells(21, 3) = "： YR ="
        XS.Cells(21, 4) = TextBox017.Text
        XS.Cells(21, 5) = "m"


        '----計算その他-------------------
        XS.Columns("B:B").ColumnWidth = 37
        XS.Columns("C:C").ColumnWidth = 7
        XS.Columns("D:D").ColumnWidth = 10
        XS.Columns("E:E").ColumnWidth = 7

        ' Merging B:E on each heading row lets the centred heading span the whole block width.
        XS.Range("B2:e2").MergeCells = True
        XS.Range("B15:e15").MergeCells = True

        ' The three-decimal format takes effect only for cells Excel holds as numbers; column D
        ' gets raw text-box strings.
        XS.Range("D3:D13").NumberFormat = "##0.000"
        XS.Range("D16:D21").NumberFormat = "##0.000"

        XS.Cells(2, 2).HorizontalAlignment = 3
        XS.Cells(15, 2).HorizontalAlignment = 3

        XS.Range("b3:b13").HorizontalAlignment = 3
        XS.Range("b16:b21").HorizontalAlignment = 3
        XS.Range("c3:c13").HorizontalAlignment = 8
        XS.Range("c16:c21").HorizontalAlignment = 8


        ' Each row is outlined on its own first, then the whole block is outlined last. Drawing
        ' the outer frame after the row frames keeps its line style on the perimeter, because a
        ' later BorderAround replaces the shared edges.
        XS.Range("b2:e2").BorderAround(9, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b3:e3").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b4:e4").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b5:e5").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b6:e6").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b7:e7").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b8:e8").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b9:e9").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b10:e10").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b11:e11").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b12:e12").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b13:e13").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b2:e13").BorderAround(9, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)

        ' The results block repeats the input block's pattern: heading frame, one frame per row,
        ' then the outer frame last.
        XS.Range("b15:e15").BorderAround(9, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b16:e16").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b17:e17").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b18:e18").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b19:e19").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b20:e20").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b21:e21").BorderAround(, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("b15:e21").BorderAround(9, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)

        XS.Cells(2, 9) = "分割点"
        XS.Cells(2, 10) = "対数らせんの角度(度)"
        XS.Cells(2, 11) = "R(m)"
        XS.Cells(2, 12) = "X(m)"
        XS.Cells(2, 13) = "Y(m)"
        ' Indexes 0 to 50 of each array go to rows 3 to 53, under the header in row 2. For
        ' example, Ki = 0 goes to row 3 labelled 1, and Ki = 50 goes to row 53 labelled 51. The
        ' arrays must therefore have at least 51 elements, or this loop throws.
        For Ki As Integer = 0 To 50
            XS.Cells(Ki + 3, 9) = (Ki + 1)
            ' Format$ rounds the value to text first; the NumberFormat on the next line sets how
            ' the cell displays.
            XS.Cells(Ki + 3, 10) = Format$(T_(Ki), "##0.#0")
            XS.Cells(Ki + 3, 10).NumberFormat = "##0.00"

            XS.Cells(Ki + 3, 11) = Format$(G_(Ki), "##0.##0")
            XS.Cells(Ki + 3, 11).NumberFormat = "##0.000"

            XS.Cells(Ki + 3, 12) = Format$(E_(Ki), "##0.##0")
            XS.Cells(Ki + 3, 12).NumberFormat = "##0.000"

            XS.Cells(Ki + 3, 13) = Format$(Y_(Ki), "##0.##0")
            XS.Cells(Ki + 3, 13).NumberFormat = "##0.000"
        Next

        XS.Cells(2, 9).HorizontalAlignment = 3
        XS.Cells(2, 10).HorizontalAlignment = 3
        XS.Cells(2, 11).HorizontalAlignment = 3
        XS.Cells(2, 12).HorizontalAlignment = 3
        XS.Cells(2, 13).HorizontalAlignment = 3
        XS.Columns("i:i").ColumnWidth = 6
        XS.Columns("j:j").ColumnWidth = 18
        XS.Columns("k:k").ColumnWidth = 7
        XS.Columns("l:l").ColumnWidth = 7
        XS.Columns("m:m").ColumnWidth = 7
        ' Every cell of the table gets a grid line first. The outer and header frames are drawn
        ' afterwards so that their style replaces the grid on those edges.
        XS.Range("i2:m53").Borders.LineStyle = 1
        XS.Range("i2:m2").BorderAround(9, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
        XS.Range("i2:m53").BorderAround(9, 2, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)


        ' Both helpers run before Protect, so any edits they make to the sheet happen while it is
        ' still unlocked.
        ExcelTextColor(XS)

        ExcelGraphic(XS)

        ' The note in B58 names the protection password, and it must be kept the same as the
        ' string passed to Protect on the next line.
        XS.Cells(58, 2) = "PassWord Is [Locked!]"
        ' With UserInterfaceOnly set, the lock stops the user from editing contents, drawing
        ' objects and scenarios, while automation code can still change the sheet.
        XS.Protect(Password:="Locked!", DrawingObjects:=True, Contents:=True, Scenarios:=True, UserInterfaceOnly:=True)
        ' Excel is made visible only after every write and the protection are done, so the user
        ' first sees the finished, locked sheet.
        XS.Application.Visible = True



    End Sub

End Class
