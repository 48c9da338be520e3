' Handles key presses in a running project's Window1 text box and defines a structure that bundles
' split strings, texts and indices. The handler acts only while the project's isINITIALIZATED flag
' is false. It wraps each key event in a PropertysSobyt, whose key-name parameter picks an action
' on objects looked up by unique name. It ends that wrapper with Zavershit whichever key was
' pressed.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System
Imports System.Data.OleDb
Imports System.Math
Imports Kennedy.ManagedHooks
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports CodeObjects

Partial Module CodeAlg
  Public WithEvents Window10COUNTRY0 As runM
  Public WithEvents Window10Text10 As runT

  Public Sub Window10Text10_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Window10Text10.KeyDown
    If peremens.RunProj.isINITIALIZATED Then
    Else
      Dim sobyt As New PropertysSobyt(Window10Text10.MyObj, e, Nothing, "Key down")
      ' Both sides are upper-cased, so "Enter" and "ENTER" reach the same branch; keys other than
      ' the six listed do nothing beyond Zavershit.
      If peremens.returnBoolean(UCase(sobyt.ParamyUp(peremens.MyZnak & "KEY PRESSED")) = UCase("enter")) Then
        peremens.RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value = peremens.RunProj.GetObjFromUniqName("Window1.Text1").Props.Text
      ElseIf peremens.returnBoolean(UCase(sobyt.ParamyUp(peremens.MyZnak & "KEY PRESSED")) = UCase("escape")) Then
        peremens.RunProj.GetObjFromUniqName("Window1.Window1").Props.Close()
      ElseIf peremens.returnBoolean(UCase(sobyt.ParamyUp(peremens.MyZnak & "KEY PRESSED")) = UCase("f1")) Then
        peremens.RunProj.GetObjFromUniqName("Window1.Text1").Props.Text = "ENTER=Search object; F1=Help; F2=Clear console; F5=Refresh page; F8=Print page; ESCAPE=Quit"
      ElseIf peremens.returnBoolean(UCase(sobyt.ParamyUp(peremens.MyZnak & "KEY PRESSED")) = UCase("f2")) Then
        peremens.RunProj.GetObjFromUniqName("Window1.Text1").Props.Text = ""
      ElseIf peremens.returnBoolean(UCase(sobyt.ParamyUp(peremens.MyZnak & "KEY PRESSED")) = UCase("f5")) Then
        ' F5 reuses the COUNTRY change handler by calling it directly with Nothing as its event
        ' arguments.
        Window10COUNTRY0_Changedvalue(Window10COUNTRY0, Nothing)
      ElseIf peremens.returnBoolean(UCase(sobyt.ParamyUp(peremens.MyZnak & "KEY PRESSED")) = UCase("f8")) Then
        peremens.RunProj.GetObjFromUniqName("Window1.Print dialog1").Props.Printobject = "Window1.Window1[0]"
      End If
      sobyt.Zavershit()
    End If
  End Sub

End Module


Structure MySplitStruct
  Dim splity() As String
  Dim texty() As String
  Dim indexy() As Integer

  Sub New(ByVal splits() As String, ByVal texts() As String)
    splity = splits
    texty = texts
  End Sub

  ''' <summary>
  ''' The Boolean only selects this overload and is never read; splity stays Nothing and indexy
  ''' holds the single index 0.
  ''' </summary>
  Sub New(ByVal nennuzhnaya_peremennaya As Boolean, ByVal ParamArray texts As String())
    texty = texts
    ReDim indexy(0)
    indexy(0) = 0
  End Sub

  Sub New(ByVal splits() As String, ByVal texts() As String, ByVal indexs() As Integer)
    splity = splits
    texty = texts
    indexy = indexs
  End Sub

  ''' <summary>
  ''' Wraps one text as one-element arrays, with index 0.
  ''' </summary>
  Sub New(ByVal texts As String)
    ReDim splity(0)
    splity(0) = 0
    ReDim texty(0)
    texty(0) = texts
    ReDim indexy(0)
    indexy(0) = 0
  End Sub
End Structure
