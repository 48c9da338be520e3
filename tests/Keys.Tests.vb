''' <summary>
''' Drives the running guide through simulated key presses on Window1.Text1 and checks the effect of
''' each key: help text, clearing, rebuilding the window title, and hiding the window. It also
''' checks how the keypress filter for each input type lets characters through. The last test checks
''' which windows only hide on Close and which are disposed once the program is closing. Each test
''' first calls Guide.Begin, which starts the guide in a new temporary folder.
''' </summary>
Public Class KeysTests
    <Fact>
    Public Sub KeysHelpClearRefreshAndQuit()
        Dim main As Forms = Guide.Begin()
        main.obj.Show()
        Dim text1 As Object = Ob("Window1.Text1")

        Guide.Key(Keys.F1)
        Assert.StartsWith("ENTER=Search object; F1=Help", text1.Text)
        ' A plain letter key does not remove the help line. Only its start is checked here.
        Guide.Key(Keys.A)
        Assert.StartsWith("ENTER=Search object", text1.Text)
        Guide.Key(Keys.F2)
        Assert.Equal("", text1.Text)

        Ob("Window1.COUNTRY").Value = "Atlantis"
        ' The title is blanked first, so the assertion after F5 can pass only if F5 rebuilt the
        ' title from COUNTRY.
        main.obj.Text = ""
        Guide.Key(Keys.F5)
        Assert.Equal("Atlantis - EXPLORER™ Country Guide", main.obj.Text)

        Guide.Key(Keys.Escape)
        Assert.False(main.obj.Visible)
    End Sub

    <Fact>
    Public Sub InputTypesDropKeys()
        Guide.Begin()
        Dim text1 As Object = Ob("Window1.Text1")
        ' The separator comes from the current culture, so the test holds whether it is a point or
        ' a comma.
        Dim razd As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' passes reports whether the keypress handler let the character through. A handled event
        ' means the key was dropped.
        Dim passes = Function(c As Char) As Boolean
                         Dim e As New KeyPressEventArgs(c)
                         CodeAlg.Window10Text10_KeyPressNado(text1, e)
                         Return Not e.Handled
                     End Function
        Assert.True(passes("a"c))

        ' Under Number, digits, minus, the separator and backspace (ChrW(8)) pass, and letters are
        ' dropped.
        text1.Props.Inputtype = "Number"
        Assert.True(passes("7"c))
        Assert.False(passes("a"c))
        Assert.True(passes("-"c))
        Assert.True(passes(razd(0)))
        Assert.True(passes(ChrW(8)))
        ' With text "-1" plus the separator and the caret at position 3 after it, a second minus
        ' or a second separator is refused.
        text1.Text = "-1" & razd
        text1.SelectionStart = 3
        Assert.False(passes("-"c))
        Assert.False(passes(razd(0)))

        ' Digits refuses the minus but still passes backspace.
        text1.Props.Inputtype = "Digits"
        text1.Text = ""
        Assert.True(passes("7"c))
        Assert.False(passes("-"c))
        Assert.True(passes(ChrW(8)))
    End Sub

    <Fact>
    Public Sub ClosingRules()
        Dim main As Forms = Guide.Begin()
        Dim useful As Object = Ob("_Useful objects._Useful objects")
        main.obj.Show()
        useful.Show()

        ' While the program runs, Close only hides the useful-objects window, so it can be shown
        ' again.
        useful.Close()
        Assert.False(useful.Visible)
        Assert.False(useful.IsDisposed)
        useful.Show()
        Assert.True(useful.Visible)

        ' With Forbidclose at Yes, Close leaves the main window visible. It is set back to No
        ' before the window is disposed.
        main.obj.Props.Forbidclose = "Yes"
        main.obj.Close()
        Assert.True(main.obj.Visible)
        main.obj.Props.Forbidclose = "No"

        ' Disposing the main window sets RunProj.isCLOSING, and after that Close really disposes
        ' the useful-objects window.
        main.obj.Dispose()
        Assert.True(RunProj.isCLOSING)
        useful.Close()
        Assert.True(useful.IsDisposed)
    End Sub
End Class
