Public Class Form1Tests
    <Fact>
    Sub CalculateFillsTheResultsAndTheTable()
        Dim F As Form1 = Calculated()
        Try
            For Each Result In {F.TextBox012, F.TextBox013, F.TextBox014, F.TextBox015, F.TextBox016, F.TextBox017}
                Assert.NotEqual("0.000", Result.Text)
            Next
            Assert.Equal(51, F.DataTable.Rows.Count)
            Assert.Equal(L, E_(0), 6)
            Assert.Equal(0, Y_(0), 6)
            Assert.Equal(0, E_(50), 1)
            Assert.Equal(5, Y_(50), 1)
            Assert.Equal(2 * P / (18 * 5 ^ 2), Module1.S, 9)
        Finally
            Shut(F)
        End Try
    End Sub
End Class
