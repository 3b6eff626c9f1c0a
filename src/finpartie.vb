''' <summary>
''' A form with no members of its own; it has only what Form gives it.
''' </summary>
Public Class finpartie
    Inherits System.Windows.Forms.Form

End Class
