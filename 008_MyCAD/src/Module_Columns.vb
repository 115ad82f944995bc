' Registers an AutoCAD command that opens the columns form as a modal dialog and waits until the
' user closes it.
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Public Module Module_Columns
    <Autodesk.AutoCAD.Runtime.CommandMethod("BELVATRO-VECOT")>
    Public Sub SUB_vecot()
        Dim frm As New Frm_Columns
        frm.ShowDialog()
    End Sub
End Module
