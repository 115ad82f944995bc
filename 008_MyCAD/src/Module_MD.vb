' Registers two AutoCAD commands. Each creates a new form and shows it as a modeless dialog, so
' the drawing stays usable while the form is open.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Public Module Module_MD
    <CommandMethod("BELVATRO-VEMONGDON")> _
    Public Sub MODULVEMB()
        Dim frm As New Frm_MongDon
        Application.ShowModelessDialog(frm)
    End Sub
    <CommandMethod("BELVATRO-VEMONGBANG")> _
    Public Sub MODULVEMONGBANG()
        Application.ShowModelessDialog(New Frm_MongBang)
    End Sub

End Module
