''' <summary>
''' Declares a single Reload function that returns a Boolean for implementers to supply.
''' </summary>
Public Interface FormParent

    Function Reload() As Boolean

End Interface
