' Placeholder until its own issue writes this form.
Public Class SuccsPost1
    Inherits System.Windows.Forms.Form
End Class
