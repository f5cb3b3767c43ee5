Imports System.Text.RegularExpressions

''' <summary>
''' Printing (Form6): the preview's pages, printing to the cups-pdf queue (a print becomes a PDF
''' under ~/PDF), the graphic on its own page, and the print settings file (save name + "p").
''' </summary>
Public Class PrintTests
    ''' <summary>
    ''' When this folder does not exist yet, PdfCount gives 0.
    ''' </summary>
    Private Shared ReadOnly PdfFolder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
    ''' <summary>
    ''' Code page 28591 is ISO-8859-1, which maps each byte to one char, so binary PDF streams
    ''' survive being read as text and GetBytes returns the same bytes.
    ''' </summary>
    Private Shared ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)

    <Fact>
    Sub ThePreviewShowsEachPageAndTheCloseGivesForm1Back()
        Dim F As Form1 = Calculated()
        Dim Drawn As New List(Of Integer)
        Try
            Answer(OnForm(Of Form6)(Sub(G)
                                        ' Each handler records which document drew a page, so the
                                        ' test can tell that page 2 was shown and that page 1 was
                                        ' drawn last.
                                        AddHandler G.PrintDocument1.PrintPage, Sub() Drawn.Add(1)
                                        AddHandler G.PrintDocument2.PrintPage, Sub() Drawn.Add(2)
                                        Pump(500)
                                        Assert.Same(G.PrintDocument1, G.PrintPreviewControl1.Document)
                                        ' The diagram shares the first page with 25 rows of text, from the first preview on.
                                        Assert.Equal(Field(G, "YYHEIGHT") - 25 * Field(G, "NXXB") - Field(G, "GraphUM") - Field(G, "GraphBM"), PictureSizeY)
                                        ' Setting the page to 2 swaps the preview to
                                        ' PrintDocument2. Going back to 1 restores PrintDocument1,
                                        ' which is why Drawn ends with 1.
                                        G.NumericUpDown1.Value = 2
                                        Pump(500)
                                        Assert.Same(G.PrintDocument2, G.PrintPreviewControl1.Document)
                                        G.NumericUpDown1.Value = 1
                                        Pump(500)
                                        G.Button2.PerformClick()
                                        ' MFO6A is set by closing with Button2.
                                        Assert.True(MFO6A)
                                    End Sub))
            F.Button7.PerformClick()
            Assert.Contains(2, Drawn)
            Assert.Equal(1, Drawn.Last())
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub PrintWritesTheInputsAndResultsPageAndTheTablePageAsPdf()
        Dim F As Form1 = Calculated()
        Try
            ' The count is taken before printing, so NewPdfs picks up only the files this test
            ' adds.
            Dim Before As Integer = PdfCount()
            Answer()
            F.MenuItem8.PerformClick()
            ' Two PDFs are awaited, and together they must hold two pages, one of them with the
            ' red spiral.
            Dim Printed As List(Of String) = NewPdfs(Before, 2)
            Assert.Equal(2, Pages(Printed))
            Assert.True(HasDiagram(Printed))
            ' MenuItem8 prints without leaving Form6 open, and Mform6PRINT is back to False.
            Assert.False(Mform6PRINT)
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(Open) TypeOf Open Is Form6)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub TheGraphicOnItsOwnPageAddsAThirdPage()
        Dim F As Form1 = Calculated()
        Dim Before As Integer = PdfCount()
        Try
            Answer(OnForm(Of Form6)(Sub(G)
                                        Pump(500)
                                        G.CheckBox1.Checked = True
                                        ' Ticking CheckBox1 raises the page count to 3, and
                                        ' unticking it below brings it back to 2.
                                        Assert.Equal(3D, G.NumericUpDown1.Maximum)
                                        Later(G.Button5)
                                    End Sub),
                   Function(Dlg)
                       ' Only the dialog whose type name is DialogForm is answered, and it is
                       ' closed with Cancel.
                       If Dlg.GetType().Name <> "DialogForm" Then Return False
                       Dlg.DialogResult = DialogResult.Cancel
                       Return True
                   End Function,
                   OnForm(Of Form6)(Sub(G)
                                        ' The page setup reaches the third page too, unseen in the preview.
                                        Assert.Same(G.PrintDocument1.DefaultPageSettings, G.PrintDocument3.DefaultPageSettings)
                                        ' Button1 prints while CheckBox1 is still ticked, so three
                                        ' pages result even though the box is unticked afterwards.
                                        G.Button1.PerformClick()
                                        G.CheckBox1.Checked = False
                                        Assert.Equal(2D, G.NumericUpDown1.Maximum)
                                        G.Button2.PerformClick()
                                    End Sub))
            F.Button7.PerformClick()
            Assert.Equal(3, Pages(NewPdfs(Before, 3)))
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub ThePrintSettingsAreSavedBesideTheResultFileAndLoadedBack()
        Dim F As Form1 = Calculated()
        Dim Saved As String = Path.Combine(Path.GetTempPath(), "print-settings-test.txt")
        ' The settings file is the save name plus "p". Removing it first makes the 20-line count
        ' below come from this run, and it keeps Button8 disabled at the start.
        File.Delete(Saved & "p")
        SavefileName001 = Saved
        Try
            Answer(OnForm(Of Form6)(Sub(G)
                                        Pump(500)
                                        Assert.False(G.Button8.Enabled)
                                        G.CheckBoxA.Checked = True
                                        G.DateTimePickerA.Value = Today.AddDays(-3)
                                        ' The ASCII comma would split a field, and it reads back
                                        ' as a full-width comma.
                                        G.TextBoxC.Text = "foot,er"
                                        G.CheckBox1.Checked = True
                                        G.FontDialog2.Font = New Font(G.FontDialog2.Font.FontFamily, 12)
                                        Run(G, "PageSet")
                                        Pump(500)
                                        ' The date picked three days back must survive PageSet.
                                        Assert.Equal(Today.AddDays(-3), G.DateTimePickerA.Value)
                                        Later(G.Button7)
                                    End Sub),
                   Box(DialogResult.OK),
                   OnForm(Of Form6)(Sub(G)
                                        Pump(500)
                                        Assert.True(G.Button8.Enabled, "Button8")
                                        G.Button2.PerformClick()
                                    End Sub))
            F.Button7.PerformClick()
            ' A full settings file has 20 lines.
            Assert.Equal(20, File.ReadAllLines(Saved & "p").Length)
            Answer(OnForm(Of Form6)(Sub(G)
                                        ' A new Form6 opens with its defaults, and only Button8
                                        ' loads the saved settings.
                                        Assert.False(G.CheckBoxA.Checked)
                                        Later(G.Button8)
                                    End Sub),
                   Box(DialogResult.OK),
                   OnForm(Of Form6)(Sub(G)
                                        Assert.True(G.CheckBoxA.Checked, "CheckBoxA")
                                        Assert.Equal("foot，er", G.TextBoxC.Text)
                                        Assert.Same(G.PrintDocument1.DefaultPageSettings, G.PrintDocument3.DefaultPageSettings)
                                        Assert.True(G.CheckBox1.Checked, "CheckBox1")
                                        ' NextPage follows the loaded CheckBox1.
                                        Assert.True(NextPage, "NextPage")
                                        Assert.Equal(12.0F, G.FontDialog2.Font.Size)
                                        G.Button2.PerformClick()
                                    End Sub))
            F.Button7.PerformClick()
            ' 14 lines whose footer holds a comma: one field too many.
            File.WriteAllLines(Saved & "p", File.ReadAllLines(Saved & "p").Take(14).Select(Function(Line) Line.Replace("，", ",")))
            Answer(OnForm(Of Form6)(Sub(G) Later(G.Button8)),
                   Box(DialogResult.OK),
                   OnForm(Of Form6)(Sub(G) G.Button2.PerformClick()))
            F.Button7.PerformClick()
            ' A file with too few lines and too many fields is refused with a message.
            Assert.Contains("このファイルは印刷用設定ファイルではありません。", Messages)
        Finally
            File.Delete(Saved & "p")
            Shut(F)
        End Try
    End Sub

    Private Shared Function Field(ByVal G As Form6, ByVal Name As String) As Integer
        ' The field is private, so it is reached through reflection. A wrong name makes GetField
        ' return Nothing, and GetValue then fails with a NullReferenceException.
        Return CInt(GetType(Form6).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(G))
    End Function

    Private Shared Function PdfCount() As Integer
        Return If(Directory.Exists(PdfFolder), Directory.GetFiles(PdfFolder, "*.pdf").Length, 0)
    End Function

    ''' <summary>Waits for the print jobs to land as PDFs and reads the new ones.</summary>
    Private Shared Function NewPdfs(ByVal Before As Integer, ByVal Jobs As Integer) As List(Of String)
        ' Polls every 500 ms for up to 60 s until Before + Jobs files exist. On timeout it goes on
        ' with whatever has arrived.
        Dim Waited As Integer = 0
        Do While PdfCount() < Before + Jobs AndAlso Waited < 60000
            Threading.Thread.Sleep(500) : Waited += 500
        Loop
        ' One more second gives the newest file time to be written out before it is read.
        Threading.Thread.Sleep(1000)
        ' Taking the newest files first, as many as were added since Before, selects only this
        ' run's output.
        Return New DirectoryInfo(PdfFolder).GetFiles("*.pdf").OrderByDescending(Function(P) P.LastWriteTimeUtc).Take(PdfCount() - Before).Select(Function(P) File.ReadAllText(P.FullName, Latin1)).ToList()
    End Function

    Private Shared Function Pages(ByVal Pdfs As List(Of String)) As Integer
        ' Counts page objects. The [^s] keeps "/Type /Pages", the page tree node, out of the
        ' count.
        Return Pdfs.Sum(Function(P) Regex.Matches(P, "/Type\s*/Page[^s]").Count)
    End Function

    ''' <summary>True when a page strokes in red, the colour of the spiral in the diagram.</summary>
    Private Shared Function HasDiagram(ByVal Pdfs As List(Of String)) As Boolean
        ' Each stream body between "stream" and "endstream" is tried in turn.
        For Each Content As Match In Regex.Matches(String.Join("", Pdfs), "stream\r?\n(.*?)endstream", RegexOptions.Singleline)
            Try
                ' Skipping two bytes drops the zlib header so that DeflateStream reads the raw
                ' deflate data. Streams that are not deflated throw and are passed over.
                Dim Packed As New MemoryStream(Latin1.GetBytes(Content.Groups(1).Value), 2, Content.Groups(1).Length - 2)
                ' "1 0 0 RG" sets the PDF stroke colour to pure red.
                If New StreamReader(New Compression.DeflateStream(Packed, Compression.CompressionMode.Decompress), Latin1).ReadToEnd().Contains("1 0 0 RG") Then Return True
            Catch NotDeflate As Exception
            End Try
        Next
        ' No stream stroked in red.
        Return False
    End Function
End Class
