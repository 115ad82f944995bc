''' <summary>
''' The Frm_TKC class body declares no fields, methods or event handlers.
''' </summary>
Public Class Frm_TKC

End Class
