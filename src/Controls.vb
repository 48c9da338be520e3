' The controls that the descriptors build; each knows its descriptor through MyObj.

Public Class Lb
    Inherits Windows.Forms.Label
    ''' <summary>
    ''' MyObj is typed Object, so any member read through it is bound at run time, as the Iz checks
    ''' do with MyObj.obj. The same field recurs in each wrapper below.
    ''' </summary>
    Public MyObj As Object
End Class

Public Class Pb
    Inherits PictureBox
    Public MyObj As Object
End Class

Public Class Tb
    Inherits Windows.Forms.TrackBar
    Public MyObj As Object
End Class

Public Class CL
    Inherits CheckedListBox
    Public MyObj As Object
End Class

Public Class RB
    Inherits RadioButton
    Public MyObj As Object
End Class

Public Class MM
    Inherits MenuStrip
    Public MyObj As Object
End Class

Public Class L
    Inherits ListBox
    Public MyObj As Object
End Class

Public Class CB
    Inherits CheckBox
    Public MyObj As Object
End Class

Public Class W
    Inherits WebBrowser
    Public MyObj As Object
End Class

Public Class Tl
    Inherits DataGridView
    Public MyObj As Object
End Class

Public Class TP
    Inherits TabControl
    Public MyObj As Object
End Class

Public Class TPs
    Inherits TabPage
    Public MyObj As Object
End Class

Public Class CM
    Inherits ContextMenuStrip
    Public MyObj As Object
End Class

Public Class MMs
    Inherits ToolStripMenuItem
    Public MyObj As Object
End Class

Public Class RT
    Inherits RichTextBox
    Public MyObj As Object
End Class

Public Class Cr
    Inherits DateTimePicker
    Public MyObj As Object
End Class

Public Class C
    Inherits ComboBox
    Public MyObj As Object
End Class

Public Class F
    Inherits Form
    Public MyObj As Object
End Class

Public Class T
    Inherits TextBox
    Public MyObj As Object
End Class

Public Class B
    Inherits Windows.Forms.Button
    Public MyObj As Object
End Class

Public Class P
    Inherits Windows.Forms.Panel
    Public MyObj As Object
End Class

Public Class DP
    Inherits SplitContainer
    Public MyObj As Object
End Class

Public Class PrB
    Inherits Windows.Forms.ProgressBar
    Public MyObj As Object
End Class

Public Class TPl
    Inherits ToolStrip
    Public MyObj As Object

    Sub New()
        ' This only calls the base constructor, which is also what a default constructor would do.
        MyBase.New()
    End Sub
End Class

''' <summary>
''' A field beside its text: the control of Trial.
''' </summary>
Public Class Tr
    Inherits UserControl
    Public MyObj As Object
    ''' <summary>
    ''' TextB is created along with each Tr. The constructor adds it as the only child control, so
    ''' it is part of the control from the moment Tr exists.
    ''' </summary>
    Public TextB As New TextBox

    Sub New()
        Controls.Add(TextB)
    End Sub
End Class

''' <summary>
''' Stand-in for the media player host, which is not on this machine: a plain control that lets
''' Media objects be placed and sized.
''' </summary>
Public Class Md
    Inherits Control
    Public MyObj As Object
End Class

Public Class CD
    Inherits Windows.Forms.ColorDialog
    Public MyObj As Object
    ''' <summary>
    ''' ColorDialog is a component with no Name property, so Name is declared here. FD does the same
    ''' for FontDialog.
    ''' </summary>
    Public Name As String
End Class

Public Class FD
    Inherits Windows.Forms.FontDialog
    Public MyObj As Object
    Public Name As String
End Class

''' <summary>
''' A memory cell: raises ChangedValue when its Value changes.
''' </summary>
Public Class M
    Inherits System.ComponentModel.Component
    Public MyObj As Object
    ''' <summary>
    ''' M derives from Component rather than Control, so it has no Name of its own and none is given
    ''' by the base.
    ''' </summary>
    Public Name As String
    Public Event ChangedValue(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Value is the only state here that raises an event.
    ''' </summary>
    Property Value As String
        Get
            Return znach
        End Get
        Set(ByVal value As String)
            ' Assigning the current value returns before the event, so setting "a" twice raises
            ' ChangedValue once. Because znach starts as "", a first assignment of "" raises
            ' nothing.
            If value = znach Then Exit Property
            ' The field is stored before RaiseEvent, so handlers that read Value see the new text.
            znach = value
            RaiseEvent ChangedValue(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Starts as "", so Get returns an empty string, never Nothing, until the first change.
    ''' </summary>
    Private znach As String = ""
End Class

Public Class A
    Inherits System.ComponentModel.Component
    Public MyObj As Object
    Public Name As String
End Class

Public Class CS
    Inherits System.ComponentModel.Component
    Public MyObj As Object
    Public Name As String
End Class

Public Class I
    Inherits System.ComponentModel.Component
    Public MyObj As Object
    Public Name As String
End Class

Public Class PD
    Inherits System.ComponentModel.Component
    Public MyObj As Object
    Public Name As String
    ''' <summary>
    ''' Each PD owns its own FolderBrowserDialog, created when the PD is constructed. SD, OD and PrD
    ''' follow the same pattern with their own dialog types.
    ''' </summary>
    Public Dialog As New FolderBrowserDialog
End Class

Public Class SD
    Inherits System.ComponentModel.Component
    Public MyObj As Object
    Public Name As String
    Public Dialog As New SaveFileDialog
End Class

Public Class OD
    Inherits System.ComponentModel.Component
    Public MyObj As Object
    Public Name As String
    Public Dialog As New OpenFileDialog
End Class

Public Class PrD
    Inherits System.ComponentModel.Component
    Public MyObj As Object
    Public Name As String
    Public Dialog As New Windows.Forms.PrintDialog
End Class
