''' <summary>
''' Declares a Windows Forms window that adds no members of its own to Form.
''' </summary>
Public Class apropos
    Inherits System.Windows.Forms.Form
End Class
