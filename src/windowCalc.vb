' Placeholder until its own issue writes this form.
Public Class windowCalc
    Inherits System.Windows.Forms.Form
End Class
