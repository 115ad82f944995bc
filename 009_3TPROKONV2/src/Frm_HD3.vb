''' <summary>
''' Form class with no code of its own; it adds no behavior.
''' </summary>
Public Class Frm_HD3

End Class
