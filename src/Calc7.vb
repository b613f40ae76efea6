' Placeholder until its own issue writes this form.
Public Class Calc7
    Inherits System.Windows.Forms.Form
End Class
