''' <summary>
''' The diagram window Form4, opened after a calculation from グラフィック表示 and from the grid's
''' context menu, drawn into a bitmap through its own DrawDiagram.
''' </summary>
Public Class DiagramTests
    ''' <summary>Opens Form4 through Start, runs Act on it while it is shown, then closes it.</summary>
    Private Sub OnDiagram(ByVal Start As MenuItem, ByVal Act As Action(Of Form4))
        Dim Fault As Exception = Nothing
        Answer(OnForm(Of Form4)(Sub(G)
                                    Try
                                        Act(G)
                                    Catch ex As Exception
                                        Fault = ex
                                    Finally
                                        G.Close()
                                    End Try
                                End Sub))
        Start.PerformClick()
        If Fault IsNot Nothing Then Throw New Exception("On Form4", Fault)
    End Sub

    ''' <summary>Redraws the form's view, then draws the diagram into a bitmap of the picture's size.</summary>
    Private Function Drawn(ByVal G As Form4) As Bitmap
        Run(G, "GraphicRedraw")
        Dim B As New Bitmap(G.PictureBox1.Width, G.PictureBox1.Height)
        Using Gr As Graphics = Graphics.FromImage(B)
            Gr.Clear(Color.White)
            Run(G, "DrawDiagram", Gr)
        End Using
        Return B
    End Function

    ''' <summary>The colour drawn at or next to the picture point (X, Y), if one of them has it.</summary>
    Private Function Near(ByVal B As Bitmap, ByVal X As Double, ByVal Y As Double, ByVal Wanted As Color) As Boolean
        For DX As Integer = -1 To 1
            For DY As Integer = -1 To 1
                If B.GetPixel(CInt(X) + DX, CInt(Y) + DY).ToArgb() = Wanted.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Sub TheDiagramDrawsTheSpiralAroundTheCentredOrigin()
        Dim F As Form1 = Calculated()
        Try
            Dim B As Bitmap = Nothing, W, X0, Y0 As Integer
            OnDiagram(F.MenuItem18, Sub(G)
                                        B = Drawn(G)
                                        W = G.PictureBox1.Width : X0 = XXX : Y0 = YYY
                                    End Sub)
            Assert.Equal(W \ 2, X0, 1)
            Assert.Equal(30, SCAL)
            For Each N In {10, 25, 40}
                Assert.True(Near(B, E_(N) * SCAL + X0, Y_(N) * SCAL + Y0, Color.Red), "point " & N)
            Next
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub ThePointViewDrawsTheChosenPointAndCloseClearsIt()
        Dim F As Form1 = Calculated()
        Try
            Dim B As Bitmap = Nothing, X0, Y0 As Integer
            F.DataGrid1.CurrentRowIndex = 9
            OnDiagram(F.MenuItem22, Sub(G)
                                        B = Drawn(G)
                                        X0 = XXX : Y0 = YYY
                                    End Sub)
            Assert.Equal(9, RowNo)
            Dim Apex As New PointF(CSng((E_(50) - LR) * SCAL + X0), CSng((Y_(50) - YR - D) * SCAL + Y0))
            Dim Chosen As New PointF(CSng(E_(9) * SCAL + X0), CSng(Y_(9) * SCAL + Y0))
            Assert.True(Near(B, Chosen.X, Chosen.Y, Color.DarkOrange))
            Assert.True(Near(B, (Apex.X + Chosen.X) / 2, (Apex.Y + Chosen.Y) / 2, Color.DarkOrange))
            Assert.False(MKFO4)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub AViewScaleScalesTheDrawingAboutTheSameScreenOrigin()
        Dim F As Form1 = Calculated()
        Try
            Dim B As Bitmap = Nothing, W, X0, Y0 As Integer
            OnDiagram(F.MenuItem18, Sub(G)
                                        G.MenuItemS200.PerformClick()
                                        B = Drawn(G)
                                        W = G.PictureBox1.Width : X0 = XXX : Y0 = YYY
                                    End Sub)
            Assert.Equal(W \ 4, X0, 1)
            Assert.True(Near(B, (E_(25) * SCAL + X0) * 2, (Y_(25) * SCAL + Y0) * 2, Color.Red))
        Finally
            Shut(F)
        End Try
    End Sub

    ''' <summary>
    ''' Alt+PrintScreen puts no picture on the clipboard here: each output item ends in its own
    ''' "no bitmap" branch, and gives the window back its border, scroll bars and menus.
    ''' </summary>
    <Fact>
    Sub TheOutputItemsEndInTheirNoBitmapBranch()
        Dim F As Form1 = Calculated()
        Try
            Dim Restored As Boolean, StillOpen As Boolean
            Dim Sheets As Integer = Directory.GetFiles(Application.StartupPath, "Excel_*.txt").Length
            OnDiagram(F.MenuItem18, Sub(G)
                                        G.MenuItem15.PerformClick()
                                        G.MenuItem8.PerformClick()
                                        G.MenuItem9.PerformClick()
                                        Restored = G.FormBorderStyle = FormBorderStyle.Sizable And G.HScrollBar1.Visible And G.MenuItem7.Visible
                                        StillOpen = G.Visible
                                    End Sub)
            Assert.True(Restored)
            Assert.True(StillOpen)
            Assert.Equal(Sheets, Directory.GetFiles(Application.StartupPath, "Excel_*.txt").Length)

            ExcelDefault = True
            OnDiagram(F.MenuItem18, Sub(G)
                                        G.MenuItem9.PerformClick()
                                        StillOpen = G.Visible
                                    End Sub)
            Assert.False(StillOpen)
            Assert.False(ExcelDefault)
        Finally
            ExcelDefault = False
            Shut(F)
        End Try
    End Sub
End Class
