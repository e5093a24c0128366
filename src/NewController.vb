''' <summary>
''' Placeholder window for adding a controller. Nothing in this program adds controllers; only
''' ExitApp refers to it, to dispose it with the other windows.
''' </summary>
Public Class NewController

End Class
