Imports System.Runtime.CompilerServices

Public Module DateExtensions
    ''' <summary>
    ''' The same moment marked with the given kind; the clock value is not converted.
    ''' </summary>
    <Extension()>
    Public Function SetKind(value As Date, kind As DateTimeKind) As Date
        Return Date.SpecifyKind(value, kind)
    End Function
End Module
