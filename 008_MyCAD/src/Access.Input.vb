' Wraps the shared acEd prompts for points, numbers, text, keywords, one entity and a selection
' set, plus a pair of calls that save and restore osmode. Each prompt starts on a new line and
' reports its PromptStatus through a ByRef argument. Callers must check that status, because most
' functions return a type default when the prompt does not end OK.
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Public Class MyInput        ' Thuộc nhóm Nhập Input

    ''' <summary>
    ''' ppr is replaced by every GetEntity call, but acSSet only by a ChonDT call that ends OK.
    ''' </summary>
    Friend Shared acSSet As SelectionSet, acSSet_m As SelectionSet
    Friend Shared ppr As PromptEntityResult, pp3d As PromptPointResult
    ''' <summary>
    ''' On a non-OK status the function falls through and returns the default Point3d, the origin,
    ''' so a cancel looks like a pick at 0,0,0 unless status is checked.
    ''' </summary>
    Public Shared Function GetPoint3d(thongbao As String, Optional ByRef status As PromptStatus = PromptStatus.None) As Geometry.Point3d
        Dim prPoint As PromptPointResult = acEd.GetPoint(vbLf & thongbao)
        status = prPoint.Status     'valueByRef
        If status = PromptStatus.OK Then
            Return prPoint.Value    ' Value trả về
        End If
    End Function
    ''' <summary>
    ''' Drops the picked Z, so a pick at (3, 4, 7) returns (3, 4); a cancel returns (0, 0).
    ''' </summary>
    Public Shared Function GetPoint2d(thongbao As String, ByRef status As PromptStatus) As Geometry.Point2d
        Dim prPoint As PromptPointResult = acEd.GetPoint(vbLf & thongbao)
        status = prPoint.Status     'valueByRef
        If status = PromptStatus.OK Then
            Return New Geometry.Point2d(prPoint.Value.X, prPoint.Value.Y)     ' Value trả về
        End If
    End Function
    ''' <summary>
    ''' A cancel returns 0, the same as a typed 0, so only status tells them apart; GetDouble
    ''' behaves the same way.
    ''' </summary>
    Public Shared Function GetInteger(thongbao As String, ByRef status As PromptStatus) As Integer
        Dim prInteger As PromptIntegerResult = acEd.GetInteger(vbLf & thongbao)
        status = prInteger.Status     'valueByRef
        If status = PromptStatus.OK Then
            Return prInteger.Value
        End If
    End Function
    Public Shared Function GetDouble(thongbao As String, ByRef status As PromptStatus) As Double
        Dim prDouble As PromptDoubleResult = acEd.GetDouble(vbLf & thongbao)
        status = prDouble.Status     'valueByRef
        If status = PromptStatus.OK Then
            Return prDouble.Value
        End If
    End Function
    Public Shared Function GetString(thongbao As String, ByRef status As PromptStatus) As String
        Dim prString As PromptResult = acEd.GetString(vbLf & thongbao)
        status = prString.Status     'valueByRef
        If status = PromptStatus.OK Then
            Return prString.StringResult
        Else
            Return ""
        End If
    End Function
    Public Shared Function GetKeyWords(thongbao As String, listlenh() As String, ByRef status As PromptStatus) As String
        Dim prKeyWords As PromptResult = acEd.GetKeywords(vbLf & thongbao, listlenh)
        status = prKeyWords.Status     'valueByRef
        If status = PromptStatus.OK Then
            Return prKeyWords.StringResult
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' point is written only on OK; otherwise it keeps the caller's value and ObjectId.Null is
    ''' returned.
    ''' </summary>
    Public Shared Function GetEntity(thongbao As String, ByRef status As PromptStatus, Optional ByRef point As Geometry.Point3d = Nothing) As ObjectId
        ppr = acEd.GetEntity(vbLf & thongbao)
        status = ppr.Status
        If status = PromptStatus.OK Then
            point = ppr.PickedPoint
            Return ppr.ObjectId
        End If
    End Function
    ''' <summary>
    ''' Call this before Batbatdiem: it copies osmode into osm, then sets it to 0. If the read or
    ''' the Short cast throws, osm stays as passed and False is returned.
    ''' </summary>
    Public Shared Function Tatbatdiem(Optional ByRef osm As Short = 0) As Boolean
        Try
            osm = DirectCast(Application.GetSystemVariable("osmode"), Short)
            Application.SetSystemVariable("osmode", 0)
            Return True     ' Value trả về
        Catch AnError As System.Exception
            Return False   ' Value trả về
        End Try
    End Function
    Public Shared Function Batbatdiem(osm As Short) As Boolean
        Try
            Application.SetSystemVariable("osmode", osm)
            Return True    ' Value trả về
        Catch AnError As System.Exception
            Return False   ' Value trả về
        End Try
    End Function

    ''' <summary>
    ''' Returns the SelectionSet typed as Object, or Nothing, so callers cast it back.
    ''' </summary>
    Public Shared Function ChonDT(thongbao As String, ByRef status As PromptStatus) As Object
        Dim acSSPrompt As New PromptSelectionOptions
        acSSPrompt.MessageForAdding = vbLf & thongbao
        Dim acSSPrompt_result As PromptSelectionResult = acEd.GetSelection(acSSPrompt)
        status = acSSPrompt_result.Status     'valueByRef
        If status = PromptStatus.OK Then
            acSSet = acSSPrompt_result.Value
            Return acSSet   ' Value trả về
        Else
            Return Nothing
        End If
    End Function
End Class
