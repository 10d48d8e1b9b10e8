Partial Public Class IdentificationForm
    Inherits System.Windows.Forms.Form

End Class
