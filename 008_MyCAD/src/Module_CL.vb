' Holds shared module-level state for the Module_CL partial module: a late-bound Excel handle,
' numeric and string fields, and a Toadothep array, all visible to the module's other parts.
#Region "imports"
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Security.Cryptography.Pkcs.SubjectIdentifier
Imports System.Environment
Imports System.Web
Imports system.Xml
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.BoundaryRepresentation
Imports System.Math
Imports Autodesk.AutoCAD.PlottingServices

#End Region
Partial Public Module Module_CL
    ''' <summary>
    ''' Having no As clause, this is typed Object, so calls on it bind late.
    ''' </summary>
    Public excelApp
    ''' <summary>
    ''' Starts at 25 rather than the Double default of zero.
    ''' </summary>
    Dim TLBVDam As Double = 25
    Dim Tendam As String
    Dim SoCkdam As Double
    Dim Berongdam As Double
    Dim Chieucaodam As Double
    Dim chieudaysan As Double
    Dim Caotrinh As String
    Dim Theptren1 As String
    Dim Thepduoi1 As String
    ''' <summary>
    ''' Stays Nothing until assigned, so indexing it before then throws.
    ''' </summary>
    Public TDT() As Toadothep
    ''' <summary>
    ''' Has the same default of 25 as TLBVDam, but is kept as a separate value.
    ''' </summary>
    Dim TLBVMatcat As Double = 25

End Module
