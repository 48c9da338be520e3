''' <summary>
''' Runs the country search end to end: a country name is put into Text1 and Enter is pressed. The
''' first test then checks the window title, the colours read from the country's ini files, and the
''' guide text and picture. It also checks the file list, which is spread over the OBJ, OBJI and
''' OBJL slots. The second test uses a name with no folder, where the grey look applies and the file
''' list stays empty.
''' </summary>
Public Class SearchTests
    <Fact>
    Public Sub EnterFindsTheCountryFolder()
        Guide.Begin()
        ' The folder is the country name with a .png+ suffix. style.ini colours Image1 and the
        ' OBJI slots, and its trailing line break must be ignored. ascent.ini colours Text1 and
        ' the OBJL slots, and descent.ini colours Label1.
        Dim papka As String = MyPath("Explorerpedia\Countries\Testland.png+")
        Directory.CreateDirectory(papka)
        File.WriteAllText(Path.Combine(papka, "style.ini"), "Red" & vbCrLf)
        File.WriteAllText(Path.Combine(papka, "ascent.ini"), "Blue")
        File.WriteAllText(Path.Combine(papka, "descent.ini"), "Green")
        File.WriteAllText(Path.Combine(papka, "guide.txt"), "Grüße aus Testland", System.Text.Encoding.UTF8)
        File.WriteAllText(Path.Combine(papka, "notes.txt"), "no picture")
        Using kartinka As New Bitmap(8, 8)
            kartinka.Save(Path.Combine(papka, "guide.bmp"), Imaging.ImageFormat.Bmp)
            kartinka.Save(Path.Combine(papka, "flag.png"), Imaging.ImageFormat.Png)
        End Using

        Ob("Window1.Text1").Text = "Testland"
        Guide.Key(Keys.Enter)

        Assert.Equal("Testland - EXPLORER™ Country Guide", Ob("Window1.Window1").Text)
        Assert.Equal("Red", Ob("Window1.Image1").BackColor.Name)
        Assert.Equal("Blue", Ob("Window1.Text1").BackColor.Name)
        Assert.Equal("Green", Ob("Window1.Label1").BackColor.Name)
        Assert.Equal("Grüße aus Testland", Ob("Window1.Label1").Text)
        Assert.NotNull(Ob("Window1.Image1").Image)
        ' FILES holds the seven files joined by "; " and FILEQ their count. Each of the eight OBJ
        ' slots shows one of them, so at least one name appears twice.
        Dim files() As String = Split(Ob("Window1.FILES").Value, "; ")
        Assert.Equal(7, files.Length)
        Assert.Equal("7", Ob("Window1.FILEQ").Value)
        For i As Integer = 1 To 8
            Dim znach As String = Ob("Window1.OBJ" & i).Value
            Assert.Contains(znach, files)
            Assert.Equal("Red", Ob("Window1.OBJI" & i).BackColor.Name)
            Assert.Equal("Blue", Ob("Window1.OBJL" & i).BackColor.Name)
            Assert.Equal(Path.GetFileName(znach), Ob("Window1.OBJL" & i).Text)
            ' Only .bmp and .png entries get a picture in their OBJI slot.
            Assert.Equal({".bmp", ".png"}.Contains(Path.GetExtension(znach)), Ob("Window1.OBJI" & i).Image IsNot Nothing)
        Next
    End Sub

    <Fact>
    Public Sub ACountryWithoutFolderGetsTheGreyLook()
        Guide.Begin()
        ' Atlantis has no folder, so grey colours are used, Label1 falls back to its default text,
        ' and no picture or file list is set.
        Ob("Window1.Text1").Text = "Atlantis"
        Guide.Key(Keys.Enter)

        Assert.Equal("Atlantis - EXPLORER™ Country Guide", Ob("Window1.Window1").Text)
        Assert.Equal("Gray", Ob("Window1.OBJI1").BackColor.Name)
        Assert.Equal("Silver", Ob("Window1.Text1").BackColor.Name)
        Assert.Equal("Silver", Ob("Window1.OBJL8").BackColor.Name)
        Assert.Equal("DarkGray", Ob("Window1.Label1").BackColor.Name)
        Assert.Equal("You may encounter...", Ob("Window1.Label1").Text)
        Assert.Null(Ob("Window1.Image1").Image)
        Assert.Equal("", Ob("Window1.FILES").Value)
    End Sub
End Class
