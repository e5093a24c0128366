Partial Public Class MainActivity

    Inherits System.Windows.Forms.Form

End Class
