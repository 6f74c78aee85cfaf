''' <summary>
''' Declares a single parameterless routine with no return value that every implementer must supply.
''' </summary>
Public Interface NavBasic

    Sub CreateEmptyObject()


End Interface
