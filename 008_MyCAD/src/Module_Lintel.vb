' Registers an AutoCAD command that shows a palette set holding a Palette_lintel control. It also
' supplies string helpers that split text at the first "d" and "a", and declares structures and
' module-wide arrays. The palette set lives in the shared ps field, so it is built on the first
' call only and reused afterwards.
Imports System.Drawing
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime


Public Module Module_Lintel
    Public TKLT() As DLlintel
    Public DLLT() As DLlanhto
    Public GTK() As DLlanhto  'lưu thông số khi chọn nhiều lanh tô GTK.sl>0 chọn nhiều lanh tô
    Private Property Entity As Entity
    Public ps As Autodesk.AutoCAD.Windows.PaletteSet = Nothing
    Friend m_ps As Autodesk.AutoCAD.Windows.PaletteSet = Nothing
    Private Property Palette_lintel
    <CommandMethod("BELVATRO-VELANHTO")> Public Sub Velanhto()
        ' Later calls skip construction and just make the existing palette set visible again.
        If ps Is Nothing Then
            ps = New Autodesk.AutoCAD.Windows.PaletteSet("Vẽ Lanh tô <> BELVATRO-COP Trần Minh Khoa")
            Dim palette As New Palette_lintel() 'Palette là control
            ps.Add("Vẽ Lanh tô <> BELVATRO-COP Trần Minh Khoa", palette)
            ps.MinimumSize = New Size(300, 500)
            ps.Size = New Size(300, 600)
            ps.Opacity = 90
        End If
        ps.Visible = True
    End Sub
    ''' <summary>
    ''' Returns the text strictly between the first "d" and the first "a", for example "d12a200"
    ''' gives P2=1, P1=4, Mid(,2,2) = "12".
    ''' </summary>
    Public Function LOC_DK_D(ByVal Dai As String)
        Dim P1 As Integer
        Dim P2 As Integer
        Dim P3 As String
        P1 = InStr(Dai, "a")
        P2 = InStr(Dai, "d")
        P3 = Mid$(Dai, P2 + 1, P1 - P2 - 1)
        Return P3
    End Function
    ''' <summary>
    ''' Returns everything after the first "a", for example "d12a200" gives "200".
    ''' </summary>
    Public Function LOC_KC_D(ByVal Dai As String)
        Dim P1 As Integer
        Dim P2 As Integer

        P1 = InStr(Dai, "a")
        P2 = InStr(Dai, "d")
        Return Microsoft.VisualBasic.Right(Dai, Len(Dai) - P1)
    End Function

    ''' <summary>
    ''' With a "d", KD=1 returns the text after it and any other KD returns the text before it, so
    ''' "8d10" gives "10" or "8". Without a "d", KD=1 drops the first character and any other KD
    ''' keeps only that character, so "510" gives "10" or "5".
    ''' </summary>
    Public Function LOC_DK_T1(ByVal Dai As String, ByVal KD As Double)
        Dim P1 As Integer
        P1 = InStr(Dai, "d")
        If P1 <> 0 Then
            If KD = 1 Then
                Return Microsoft.VisualBasic.Right(Dai, Len(Dai) - P1) 'KD=1 nghia la rong
            Else
                Return Left(Dai, P1 - 1)
            End If
        Else
            If KD = 1 Then
                Return Microsoft.VisualBasic.Right(Dai, Len(Dai) - 1)
            Else
                Return Left(Dai, 1)
            End If
        End If
    End Function
    Public Structure DLlintel
        Dim Ten As Integer   '"Ten"
        Dim Xdata As String
        Dim ToadoX As String
        Dim ToadoY As String 'toa do Y
        Dim Handle As String
    End Structure
    Public Structure DLlanhto
        Dim Ten As String   '"Ten"
        Dim DuLieu As String
        Dim sl As String  'truyen gia tri so luong
    End Structure
End Module
