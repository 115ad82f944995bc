' Stand-in for COM's running-object lookup of AutoCAD, compiled into a program that drives
' AutoCAD through CreateObject/GetObject (002): there is no COM here, so the AutoCAD that this
' program created is the running one that GetObject(, "AutoCAD.Application") finds; before that
' it fails as COM does. Every other call goes on to Visual Basic's own functions.
Public Module AutoCADObject
    Private running As Object

    Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
        If String.IsNullOrEmpty(PathName) AndAlso String.Equals([Class], "AutoCAD.Application", StringComparison.OrdinalIgnoreCase) Then
            If running Is Nothing Then Throw New Exception("Cannot create ActiveX component.")
            Return running
        End If
        Return Interaction.GetObject(PathName, [Class])
    End Function

    Public Function CreateObject(ProgId As String, Optional ServerName As String = "") As Object
        Dim o = Interaction.CreateObject(ProgId, ServerName)
        If String.Equals(ProgId, "AutoCAD.Application", StringComparison.OrdinalIgnoreCase) Then running = o
        Return o
    End Function
End Module
