' Adds a command that opens a fixed PDF file with its associated viewer.
Imports Autodesk.AutoCAD.Runtime

Public Module Module_HDSD

    <CommandMethod("BELVATRO-HDSD")> _
    Public Sub hdsd()
        System.Diagnostics.Process.Start("C:\BELVATRO-Soft\HDSD\HDSD_3T_CAD.pdf")
    End Sub

End Module
