' Placeholder until its own issue writes this form.
Public Class WallDat
    Inherits System.Windows.Forms.Form
End Class
