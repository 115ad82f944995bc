Public Module TESTIN
    ''' <summary>
    ''' Nested in a module, so its full name is MyCAD.TESTIN.PlottingCommands.
    ''' </summary>
    Public Class PlottingCommands
        ''' <summary>
        ''' The selected objects are the sheets the plotter lists by their frame block.
        ''' </summary>
        <Autodesk.AutoCAD.Runtime.CommandMethod("BELVATRO-IN")> _
        Public Shared Sub Plotter()
            Dim acSSPrompt As Autodesk.AutoCAD.EditorInput.PromptSelectionResult = acEd.GetSelection()
            If acSSPrompt.Status <> Autodesk.AutoCAD.EditorInput.PromptStatus.OK Then Exit Sub
            Dim frm As New Frm_Printer_new
            frm.ssetObj = acSSPrompt.Value
            Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(frm)
        End Sub
    End Class
End Module
