''' <summary>
''' What every run class offers its project: Created, Load after all objects exist, RaiseCreate.
''' </summary>
Public Interface MyEvents
    Event Created(ByVal sender As Object, ByVal e As EventArgs)
    Sub Load()
    Sub RaiseCreate()
End Interface

''' <summary>
''' Marks the non-visual run classes.
''' </summary>
Public Interface MyDialogs
End Interface
