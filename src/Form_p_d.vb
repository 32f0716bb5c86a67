''' <summary>
''' Declares the Form_p_d class with no members, fields or handlers of its own.
''' </summary>
Public Class Form_p_d

End Class
