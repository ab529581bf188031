''' <summary>
''' Member-less attribute; without AttributeUsage it fits any target, once each.
''' </summary>
Public Class ChavePKAttribute
    Inherits Attribute
End Class
