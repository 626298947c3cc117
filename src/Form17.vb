Public Class Form17
    Inherits System.Windows.Forms.Form

End Class
