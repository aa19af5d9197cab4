Partial Public Class Cylator
    Inherits System.Windows.Forms.Form


End Class
