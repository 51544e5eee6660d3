Partial Public Class Parent
    Inherits System.Windows.Forms.Form

End Class
