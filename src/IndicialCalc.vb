' Placeholder until its own issue writes this form.
Public Class IndicialCalc
    Inherits System.Windows.Forms.Form
End Class
