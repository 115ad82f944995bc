Imports System.math
Imports Autodesk.AutoCAD
''' <summary>
''' Angle helpers work in radians. Polar takes its rotation in degrees and converts back to radians
''' for Cos and Sin.
''' </summary>
Public Module MyFunction
    'THUỘC NHÓM : SỐ HỌC________________________________________________
    Public Function Do_Radian(ByVal gocdo As Double) As Double 'Chuyen tu do sang radian
        Return gocdo * Math.PI / 180 'Value trả về
    End Function
    Public Function Radian_do(ByVal gocradian As Double) As Double 'Chuyen tu radian sang do
        Return gocradian * 180 / Math.PI 'Value trả về
    End Function
    Public Function IntegerPart(ByVal so As Double) As Double 'Phan nguyen cua so
        Return Fix(so) 'Value trả về
    End Function

    Public Function Angle2Point(diem1 As Geometry.Point2d, diem2 As Geometry.Point2d) As Double   'Tính góc 2 điểm  2D 
        Return diem1.GetVectorTo(diem2).Angle 'Value trả về
    End Function

    Public Function Angle2Point(diem1 As Geometry.Point3d, diem2 As Geometry.Point3d) As Double ''Tính góc 2 điểm 3D 
        ' Z is ignored, so the angle is measured in the XY plane only.
        Return Angle2Point(New Geometry.Point2d(diem1.X, diem1.Y), New Geometry.Point2d(diem2.X, diem2.Y)) 'Value trả về
    End Function

    Public Function PointTB(diem1 As Geometry.Point3d, diem2 As Geometry.Point3d) As Geometry.Point3d  'Tinh diem trung binh
        Return New Geometry.Point3d((diem1.X + diem2.X) / 2, (diem1.Y + diem2.Y) / 2, (diem1.Z + diem2.Z) / 2) 'Value trả về
    End Function

    Public Function Polar(diem1 As Geometry.Point2d, diem2 As Geometry.Point2d, khoangcach As Double, Optional xoay As Double = 90) As Geometry.Point2d 'Tao điểm bằng hàm Polar
        Dim goc As Double
        ' Direction from diem1 to diem2 in degrees, plus xoay. With diem1 (0,0), diem2 (10,0),
        ' khoangcach 5 and the default 90, the angle is 90 and the result is (0,5), to the left of
        ' the direction.
        goc = Radian_do(Angle2Point(diem1, diem2)) + xoay
        Return New Geometry.Point2d(diem1.X + khoangcach * Cos(Do_Radian(goc)), diem1.Y + khoangcach * Sin(Do_Radian(goc))) 'Value trả về
    End Function
    Public Function Polar(diem1 As Geometry.Point3d, diem2 As Geometry.Point3d, khoangcach As Double, Optional xoay As Double = 90) As Geometry.Point3d
        Dim pt As Geometry.Point2d = Polar(New Geometry.Point2d(diem1.X, diem1.Y), New Geometry.Point2d(diem2.X, diem2.Y), khoangcach, xoay)
        ' The result always has Z = 0. Input Z values are dropped.
        Return New Geometry.Point3d(pt.X, pt.Y, 0) 'Value trả về
    End Function
    'THUỘC NHÓM : CHUỖI________________________________________________
    Public Function Point3dLSP(point As Geometry.Point3d) As String
        ' The Double becomes text in the current culture. Any comma used as a decimal mark becomes
        ' a dot, so the pair keeps one comma: 1,5 and 2 give "1.5,2".
        Return Replace(point.X, ",", ".") + "," + Replace(point.Y, ",", ".") 'Value trả về
    End Function

    Public Function Joincommad(ParamArray Arr() As Object) As String
        Dim gt As String = ""
        For i = 0 To Arr.Length - 1
            gt = gt & " " & Arr(i).ToString
        Next i
        ' Each item adds a leading space, and LTrim removes the first one. No arguments give "". A
        ' Nothing item throws on ToString.
        Return LTrim$(gt)
    End Function
    'THUỘC NHÓM : ENUM________________________________________________
    Enum Ehuong
        Tren
        Duoi
        Trai
        Phai
        TrenTrai
        TrenPhai
        DuoiTrai
        DuoiPhai
        X_tuantuchieu = Tren
        X_nguocchieu = Duoi
        Y_tuantuchieu = Trai
        Y_nguocchieu = Phai
        Xien_X_nguocchieu = TrenTrai
        Xien_X_tuantuchieu = TrenPhai
        Xien_Y_nguocchieu = DuoiTrai
        Xien_Y_tuantuchieu = DuoiPhai
    End Enum
End Module
