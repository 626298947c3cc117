Public Class Form28
    Inherits System.Windows.Forms.Form

End Class
