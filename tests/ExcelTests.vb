''' <summary>
''' Checks the tab-separated sheet that an export writes by reading it back and matching its cells
''' against Form1's text boxes and DataTable. It also checks the messages shown when an export fails
''' partway or comes before any calculation. Each test builds its own Form1 and shuts it in Finally,
''' so a failed assertion still releases the window.
''' </summary>
Public Class ExcelTests
    ''' <summary>The cells C and D of a sheet row: the symbol without spaces and colons, and the value.</summary>
    Private Function SymbolAndValue(ByVal Row As String) As String()
        ' The sheet's symbols carry the full-width colon, while the form's labels are stripped of
        ' the ASCII colon at the call sites, so both sides reduce to the bare symbol before they
        ' are compared.
        Dim Cells() As String = Row.Split(ControlChars.Tab)
        Return {Cells(2).Replace(" ", "").Replace("：", ""), Cells(3)}
    End Function

    <Fact>
    Sub ExportWritesTheInputsResultsAndTableAsForm1ShowsThem()
        Dim F As Form1 = Calculated()
        Dim Sheet As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel_Book1_Sheet1.txt")
        Try
            File.Delete(Sheet)
            ' The answers are set up before Button12 is clicked, because that click opens Form4
            ' and a message box that the test cannot reach afterwards.
            Answer(Box(DialogResult.OK), OnForm(Of Form4)(Sub(G) G.MenuItem9.PerformClick()))
            F.Button12.PerformClick()
            Dim Rows() As String = File.ReadAllLines(Sheet)
            Dim Symbols() As TextBox = {F.TextBox02, F.TextBox05, F.TextBox08, F.TextBox11, F.TextBox14, F.TextBox16, F.TextBox19, F.TextBox21, F.TextBox24, F.TextBox27, F.TextBox30}
            Dim Boxes() As TextBox = {F.TextBox001, F.TextBox002, F.TextBox003, F.TextBox004, F.TextBox005, F.TextBox006, F.TextBox007, F.TextBox008, F.TextBox009, F.TextBox010, F.TextBox011}
            For N As Integer = 0 To 10
                ' Inputs sit on sheet rows 2 to 12 (N + 2 for N = 0 to 10), and results sit on
                ' rows 15 to 20 (N + 15 for N = 0 to 5).
                Assert.Equal({Symbols(N).Text.Replace(" ", "").Replace(":", ""), Boxes(N).Text}, SymbolAndValue(Rows(N + 2)))
            Next
            Symbols = {F.TextBox33, F.TextBox36, F.TextBox39, F.TextBox42, F.TextBox44, F.TextBox47}
            Boxes = {F.TextBox012, F.TextBox013, F.TextBox014, F.TextBox015, F.TextBox016, F.TextBox017}
            For N As Integer = 0 To 5
                Assert.Equal({Symbols(N).Text.Replace(" ", "").Replace(":", ""), Boxes(N).Text}, SymbolAndValue(Rows(N + 15)))
            Next
            For N As Integer = 0 To 50
                ' The 51 table rows share sheet rows 2 to 52 with the inputs. Their five values
                ' start at column index 8, so DataTable row N is sheet row N + 2.
                Assert.Equal(F.DataTable.Rows(N).ItemArray.Select(Function(V) CStr(V)), Rows(N + 2).Split(ControlChars.Tab).Skip(8).Take(5))
            Next
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub AnExportThatFailsPartwaySaysSo()
        Dim F As Form1 = Calculated()
        Try
            ' Setting the text directly skips the Leave formatting that would turn "1-2" into
            ' "1.000" in Form1Tests, so the malformed value reaches the export; only the start of
            ' the message is checked.
            F.TextBox001.Text = "5-1"
            Answer()
            F.MenuItem20.PerformClick()
            Assert.StartsWith("Excel へ出力できませんでした。", Messages.Last())
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub ExportBeforeACalculationAsksForOne()
        Dim F As Form1 = OpenForm1()
        Try
            Answer()
            F.MenuItem20.PerformClick()
            Assert.Equal({"計算してください。" & vbCrLf}, Messages)
        Finally
            Shut(F)
        End Try
    End Sub
End Class
