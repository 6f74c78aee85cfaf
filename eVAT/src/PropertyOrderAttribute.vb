''' <summary>
''' The place of a setting within its category; a smaller number comes first.
''' </summary>
<AttributeUsage(AttributeTargets.Property)>
Public Class PropertyOrderAttribute
    Inherits Attribute

    Public ReadOnly Property Order As Integer

    Public Sub New(order As Integer)
        Me.Order = order
    End Sub
End Class
