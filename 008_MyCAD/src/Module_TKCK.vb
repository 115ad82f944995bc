Imports Microsoft.VisualBasic
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Public Module Module_TKCK
    Public Structure DLTHONGKE
        Public Ten As String
        Public TenCK As String
        Public Dai As String
        Public Rong As String
        Public Cao As String
        Public SL1 As String
        Public SLTB As String
        Public GhiChu As String
        Public Handle As String
    End Structure
    Public Obj As Object, KtraUpdate As Boolean
    Private Property Entity As Autodesk.AutoCAD.DatabaseServices.Entity

    Public SoDT As Integer
    Public TK() As DLTHONGKE
    Public MTK() As DLTHONGKE
End Module
