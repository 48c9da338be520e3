''' <summary>
''' Presses F8 and checks that the print dialog object targets Window1 and that a new PDF appears in
''' the profile's PDF folder.
''' </summary>
Public Class PrintTests
    <Fact>
    Public Sub F8PrintsTheWindowAsAPdfPage()
        Guide.Begin()
        Dim pdf As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' pered is set one second back, so a file written in the same second as the key press
        ' still counts.
        Dim pered As Date = Date.Now.AddSeconds(-1)
        Dim novye = Function() If(Directory.Exists(pdf), Directory.GetFiles(pdf, "*.pdf").Where(Function(f) File.GetLastWriteTime(f) >= pered).Count(), 0)

        Guide.Key(Keys.F8)

        Assert.Equal("Window1.Window1[0]", GetProperty(RunProj.Objects.First(Function(o) TypeOf o Is PrintDialog), "Print object").str)
        ' Polls up to 60 times every 500 ms, which gives the printer about 30 seconds.
        For i As Integer = 1 To 60
            If novye() > 0 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.Equal(1, novye())
    End Sub
End Class
