''' <summary>
''' Exercises the property layer of the running guide. It covers setting and reading properties by
''' display name, type checks on values, the ignore-errors mode and the name-to-kind table. It also
''' covers the file and text helpers and the late-bound Props members reached the way the generated
''' code writes them. Opis turns an object's unique name into the descriptor that SetPropertyMethod
''' and GetProperty take. SetPropertyMethod is expected to report a refused value through a
''' non-empty err field rather than by throwing.
''' </summary>
Public Class PropsTests
    ''' <summary>
    ''' Looks up the control by its unique name and returns the descriptor held in its MyObj.
    ''' </summary>
    Private Function Opis(ByVal uniqName As String) As Objetus
        Return Ob(uniqName).MyObj
    End Function

    <Fact>
    Public Sub ReadOnlyNamesAreRefusedAndUnlistedNamesSkipped()
        Guide.Begin()
        ' A name in the read-only list is refused. An unlisted name such as Nope is accepted
        ' without effect: SetProperty answers Yes, and GetProperty gives no string.
        Assert.NotEqual("", SetPropertyMethod(Opis("_Useful objects._Files and paths"), "#EXIST FILE", "x").err)
        Assert.Equal(MsgBoxResult.Yes, SetProperty(Opis("Window1.Label1"), "Nope", "1"))
        Assert.Null(GetProperty(Opis("Window1.Label1"), "Nope").str)
        ' Привязка with Top is refused on Label1 as well.
        Assert.NotEqual("", SetPropertyMethod(Opis("Window1.Label1"), "Привязка", "Top").err)
    End Sub

    <Fact>
    Public Sub ValuesAreCheckedByTheirType()
        Guide.Begin()
        Dim okno As Objetus = Opis("Window1.Window1")
        Dim kartinka As Objetus = Opis("Window1.Image1")
        ' Forbid close accepts "yes" in lower case but not Maybe, and Width rejects text.
        ' Backcolor needs a known colour name, and surrounding spaces are trimmed, so " Red " sets
        ' Color.Red.
        Assert.NotEqual("", SetPropertyMethod(okno, "Forbid close", "Maybe").err)
        Assert.Equal("", SetPropertyMethod(okno, "Forbid close", "yes").err)
        Assert.NotEqual("", SetPropertyMethod(okno, "Width", "wide").err)
        Assert.NotEqual("", SetPropertyMethod(okno, "Backcolor", "Reddish").err)
        Assert.Equal("", SetPropertyMethod(okno, "Backcolor", " Red ").err)
        Assert.Equal(Color.Red.ToArgb(), okno.obj.BackColor.ToArgb())

        ' Both a missing file and a file that merely ends in .png are refused. Only a real image
        ' loads, and the word Nothing clears the picture.
        File.WriteAllText("not a picture.png", "text")
        Using bmp As New Bitmap(4, 4)
            bmp.Save("real.png", Imaging.ImageFormat.Png)
        End Using
        Assert.NotEqual("", SetPropertyMethod(kartinka, "Image", "missing.png").err)
        Assert.NotEqual("", SetPropertyMethod(kartinka, "Image", "not a picture.png").err)
        Assert.Equal("", SetPropertyMethod(kartinka, "Image", "real.png").err)
        Assert.NotNull(kartinka.obj.Image)
        Assert.Equal("", SetPropertyMethod(kartinka, "Image", "Nothing").err)
        Assert.Null(kartinka.obj.Image)

        ' Print object must name an existing object, so Window1.Nobody is refused.
        Assert.NotEqual("", SetPropertyMethod(Opis("Window1.Print dialog1"), "Print object", "Window1.Nobody[0]").err)
    End Sub

    <Fact>
    Public Sub IgnoredErrorsShowNoBoxUntilTheEventEnds()
        Guide.Begin()
        Dim okno As Objetus = Opis("Window1.Window1")
        ' Creating a PropertysSobyt opens an event scope. Inside it, after Ignoreerrors, a bad
        ' value returns the marker "MsgBox ne nado" instead of an error, and a missing file reads
        ' as empty text.
        Dim sobyt As New PropertysSobyt(okno, Nothing)
        Ob("_Useful objects._Interrupts").Props.Ignoreerrors()
        Assert.Equal("MsgBox ne nado", SetPropertyMethod(okno, "Width", "wide").str)
        Assert.Equal("", Ob("_Useful objects._Files and paths").Props.Openfile("missing.txt", "UTF-8"))
        ' Zavershit ends the scope. The next bad value then gives an empty str, and the one after
        ' gives a non-empty err again.
        sobyt.Zavershit()
        Assert.Equal("", SetPropertyMethod(okno, "Width", "wide").str)
        Assert.NotEqual("", SetPropertyMethod(okno, "Width", "wide").err)
    End Sub

    <Fact>
    Public Sub GetTypePropertyNamesTheKindOfEachName()
        Guide.Begin()
        ' Each expected kind is passed through trans before comparing, so the test holds whatever
        ' wording trans yields. A name carrying the MyZnak prefix is also recognised, and an
        ' unlisted name gives UNKNOWN.
        Assert.Equal(trans("Текст"), GetTypeProperty("name"))
        Assert.Equal(trans("ДаНет"), GetTypeProperty("Main form"))
        Assert.Equal(trans("Рисунок"), GetTypeProperty("Icon"))
        Assert.Equal(trans("Файл"), GetTypeProperty("Файл проигрывания"))
        Assert.Equal(trans("Цвет"), GetTypeProperty("Backcolor"))
        Assert.Equal(trans("Число"), GetTypeProperty("Width"))
        Assert.Equal(trans("Положение"), GetTypeProperty("Положение текста"))
        Assert.Equal(trans("Всплывающее меню"), GetTypeProperty("Popup menu"))
        Assert.Equal(trans("Тип ключа"), GetTypeProperty(MyZnak & "Тип ключа"))
        Assert.Equal(trans("Расположение текста"), GetTypeProperty("Расположение текста"))
        Assert.Equal("UNKNOWN", GetTypeProperty("unknown"))
    End Sub

    <Fact>
    Public Sub UsefulFunctionsWorkOnBackslashPaths()
        Guide.Begin()
        ' The helpers take backslash paths relative to the guide's folder, and MyPath makes them
        ' absolute. Findfile is expected to return full paths joined by "; " in the order a, b.
        Directory.CreateDirectory(MyPath("data\sub"))
        File.WriteAllText(MyPath("data\a.txt"), "Grüße", System.Text.Encoding.UTF8)
        File.WriteAllText(MyPath("data\b.ini"), "Red")
        Dim faily As Object = Ob("_Useful objects._Files and paths").Props
        Dim tekst As Object = Ob("_Useful objects._Text").Props
        Assert.Equal("Yes", faily.Existfile("data\a.txt"))
        Assert.Equal("No", faily.Existfile("data\c.txt"))
        ' The umlauts come back intact only if Openfile reads the file with the named UTF-8
        ' encoding.
        Assert.Equal("Grüße", faily.Openfile("data\a.txt", "UTF-8"))
        Assert.Equal("Red", faily.Openfile("data\b.ini", "ascii"))
        Assert.Equal(MyPath("data\a.txt") & "; " & MyPath("data\b.ini"), faily.Findfile("data", "*.*"))
        Assert.Equal("a.txt", faily.Getfilename("data\a.txt"))
        Assert.Equal(".txt", faily.Getextension("data\a.txt"))
        ' Split numbers its pieces from 1, so piece 2 of "x; y; z" is y.
        Assert.Equal("3", tekst.Splitcount("x; y; z", "; "))
        Assert.Equal("y", tekst.Split("x; y; z", "; ", 2))
        Dim chisla As New HashSet(Of Integer)
        ' 200 draws of RandomNumber(3) are expected to hit exactly 1, 2 and 3, so the range is 1
        ' to 3 inclusive.
        For i As Integer = 1 To 200
            chisla.Add(Props.RandomNumber(3))
        Next
        Assert.Equal({1, 2, 3}, chisla.OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub PropertysRunReachesNamesAsTheGeneratedCodeWritesThem()
        Guide.Begin()
        Dim okno As Object = Ob("Window1.Window1")
        ' Names are written in the generated code's spelling (Backcolor, MainForm, ForbidClose).
        ' Setting Backcolor changes the real BackColor, and yes/no properties read back as Yes or
        ' No.
        okno.Props.Backcolor = "Green"
        Assert.Equal("Green", okno.BackColor.Name)
        Assert.Equal("Green", okno.Props.Backcolor)
        Assert.Equal("Yes", okno.Props.MainForm)
        Assert.Equal("No", okno.Props.ForbidClose)
        Dim useful As Object = Ob("_Useful objects._Useful objects")
        useful.Show()
        ' Calling Close through Props hides the useful-objects window just as Close on the form
        ' does.
        useful.Props.Close()
        Assert.False(useful.Visible)
    End Sub
End Class
