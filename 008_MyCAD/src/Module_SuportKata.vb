' Registers the KX and KY AutoCAD commands beside a plain public routine, and declares a
' module-level entity field that can handle events.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Public Module Module_SuportKata
    Dim WithEvents Entity As Entity
    <Autodesk.AutoCAD.Runtime.CommandMethod("KX")> _
    Public Sub KataCADX()

    End Sub
    <Autodesk.AutoCAD.Runtime.CommandMethod("KY")> _
    Public Sub KataCADY()

    End Sub
    Public Sub KataTX()

    End Sub
End Module
