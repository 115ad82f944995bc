' Registers the BELVATRO-VEVACH command, which shows a new Frm_vevachbe modelessly, so the command
' returns while the form stays open.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput

Public Module Module_Vevach

    <Autodesk.AutoCAD.Runtime.CommandMethod("BELVATRO-VEVACH")> _
    Public Sub ModulTIMKIEM()
        Dim frm As New Frm_vevachbe
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(frm)
    End Sub

End Module
