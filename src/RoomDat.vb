' Placeholder until its own issue writes this form.
Public Class RoomDat
    Inherits System.Windows.Forms.Form
End Class
