''' <summary>
''' Contract for a type with one parameterless method that returns Boolean.
''' </summary>
Public Interface IShowForm
    Function GfnShowFormMain() As Boolean

End Interface
