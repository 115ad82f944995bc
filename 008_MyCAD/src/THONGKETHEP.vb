' Defines an AutoCAD command that opens the Frm_XL form as a modal dialog. The module also holds
' fields and two record structures at module scope, so their values last across command runs while
' the assembly stays loaded.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common
Imports Autodesk.AutoCAD.EditorInput
Imports System.Reflection
Imports Microsoft.Office.Interop
Imports System.Data.OleDb

Public Module THONGKETHEP


    Dim Obj As Object, dcx As Double, DCY As Double, SoLT As Byte, SL1 As Integer, SoCk As Byte, KieuThep As Integer
    Dim SoHieu As String, DuongKinh As Double, TVKT() As Integer
    Dim Xmax As Double, YMax As Double, SoDT As Integer
    Structure DLTHONGKE
        ''' <summary>
        ''' Names in one Dim with no As clause of their own take the type of the next As, so L1
        ''' through LA4 and DAI are all Object.
        ''' </summary>
        Dim Dang As Integer, SHieu As String, d As Double, KT As Double, _
        QC As String, L1, L2, L3, L4, L5, L6, L7, L8, LA1, LA2, LA3, LA4, DAI As Object, _
        SL As Integer, SLTB As Integer, SCK As Integer, x As Double, y As Double, Handle As String
    End Structure
    ''' <summary>
    ''' Holds Nothing until it is sized with ReDim.
    ''' </summary>
    Dim TKS() As DLTHONGKE

    Structure DLXUAT
        Dim DangKieuThep As Integer
        Dim SHieu As String
        Dim SoLuong As Integer
        Dim ChieuDai As String
        Dim KhoiLuong As String
    End Structure
    Dim TKX() As DLXUAT
    Dim KtraUpdate As Boolean
    Dim TVDUONGKINH() As Double

    '================================================================================
    ' THONG KE CAP THEP TRONG DAM + CHE DO
    '================================================================================


    <CommandMethod("BELVATRO-XACLAPTHONGKE")> _
    Public Sub XLTK()
        ' ShowDialog blocks, so the command only returns after the form closes.
        Dim f As New Frm_XL
        f.ShowDialog()

    End Sub

End Module
