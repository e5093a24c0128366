''' <summary>
''' Public class with no members of its own beyond the implicit constructor and those inherited from
''' Object.
''' </summary>
Public Class AboutWeb

End Class
