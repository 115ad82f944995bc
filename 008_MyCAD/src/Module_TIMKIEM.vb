' Registers an AutoCAD command that opens the FRM_TIMKIEM form as a modeless dialog.
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.Runtime

Public Module Module_TIMKIEM
    <CommandMethod("BELVATRO-TIMKIEM")> _
    Public Sub ModulTIMKIEM()
        Dim frm As FRM_TIMKIEM = New FRM_TIMKIEM
        ' Modeless, so the drawing stays usable while the form is open.
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(frm)
    End Sub

End Module
