''' <summary>
''' Declares a public class whose body is empty, adding no members, state or behavior.
''' </summary>
Public Class Form3

End Class
