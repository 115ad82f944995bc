' Stand-in for the CalcEngine expression library that 008_MyCAD's grids and text boxes use:
' Evaluate works out the arithmetic typed in a cell ("2*1500" gives 3000). DataTable.Compute does
' the work; text that is no expression (a beam name) throws, and the callers keep it as typed.
Public Class CalcEngine
    Public Function Evaluate(ByVal expression As String) As Object
        Return New DataTable().Compute(expression, "")
    End Function
End Class
