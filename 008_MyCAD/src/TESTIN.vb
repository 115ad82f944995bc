Module TESTIN
    ''' <summary>
    ''' Nested in a module, so its full name is MyCAD.TESTIN.PlottingCommands.
    ''' </summary>
    Public Class PlottingCommands
    End Class
End Module
