''' <summary>
''' Checks that showing a new Form1 records an Error:001.01 message and leaves the form disposed.
''' </summary>
Public Class StartTests
    <Fact>
    Sub WithoutALicenceTheStartShowsItsMessagesAndEnds()
        Answer()
        Dim F As New Form1
        F.Show()
        ' Pumps pending messages so the form's start-up runs before the checks.
        Application.DoEvents()
        Assert.Contains(Messages, Function(M) M.Contains("Error:001.01"))
        Assert.True(F.IsDisposed)
    End Sub
End Class
