Imports System.Reflection
Public Module Funcition_Wind
    Structure DLHSC
        Dim z As Integer
        Dim cA As Double
        Dim cB As Double
        Dim cC As Double
    End Structure
    Public HSC() As DLHSC
    ''' <summary>
    ''' Fills rows 1 to 13 and leaves index 0 at its default. Keep z ascending, because HesoCi takes
    ''' the first row whose z is not below the height.
    ''' </summary>
    Public Sub Dulieu_C()
        ' ReDim without Preserve rebuilds the table on every call, so changes made to HSC
        ' elsewhere are overwritten.
        ReDim HSC(13)
        HSC(1).z = 5
        HSC(1).cA = 0.318
        HSC(1).cB = 0.517
        HSC(1).cC = 0.754

        HSC(2).z = 10
        HSC(2).cA = 0.303
        HSC(2).cB = 0.486
        HSC(2).cC = 0.684

        HSC(3).z = 20
        HSC(3).cA = 0.289
        HSC(3).cB = 0.457
        HSC(3).cC = 0.621

        HSC(4).z = 40
        HSC(4).cA = 0.275
        HSC(4).cB = 0.429
        HSC(4).cC = 0.563

        HSC(5).z = 60
        HSC(5).cA = 0.267
        HSC(5).cB = 0.414
        HSC(5).cC = 0.532

        HSC(6).z = 80
        HSC(6).cA = 0.262
        HSC(6).cB = 0.403
        HSC(6).cC = 0.511

        HSC(7).z = 100
        HSC(7).cA = 0.258
        HSC(7).cB = 0.395
        HSC(7).cC = 0.496

        HSC(8).z = 150
        HSC(8).cA = 0.251
        HSC(8).cB = 0.381
        HSC(8).cC = 0.468

        HSC(9).z = 200
        HSC(9).cA = 0.246
        HSC(9).cB = 0.371
        HSC(9).cC = 0.45

        HSC(10).z = 250
        HSC(10).cA = 0.242
        HSC(10).cB = 0.364
        HSC(10).cC = 0.436

        HSC(11).z = 300
        HSC(11).cA = 0.239
        HSC(11).cB = 0.358
        HSC(11).cC = 0.425

        HSC(12).z = 350
        HSC(12).cA = 0.236
        HSC(12).cB = 0.353
        HSC(12).cC = 0.416

        HSC(13).z = 480
        HSC(13).cA = 0.231
        HSC(13).cB = 0.343
        HSC(13).cC = 0.398
    End Sub
    Structure DLHSDL
        Dim es As Double
        Dim cs As Double
    End Structure
    Public HSDL() As DLHSDL
    Public Sub Dulieu_DL()
        ReDim HSDL(10)
        HSDL(1).es = 0
        HSDL(1).cs = 1.2

        HSDL(2).es = 0.02
        HSDL(2).cs = 1.35

        HSDL(3).es = 0.04
        HSDL(3).cs = 1.5

        HSDL(4).es = 0.06
        HSDL(4).cs = 1.65

        HSDL(5).es = 0.08
        HSDL(5).cs = 1.78

        HSDL(6).es = 0.1
        HSDL(6).cs = 1.87

        HSDL(7).es = 0.13
        HSDL(7).cs = 2.0

        HSDL(8).es = 0.16
        HSDL(8).cs = 2.15

        HSDL(9).es = 0.18
        HSDL(9).cs = 2.16

        HSDL(10).es = 0.2
        HSDL(10).cs = 2.15
    End Sub
    ''' <summary>
    ''' Linear interpolation between the rows that bracket e. Example: e = 0.05 lies between 0.04
    ''' (1.5) and 0.06 (1.65), giving 1.5 + 0.01 * 0.15 / 0.02 = 1.575.
    ''' </summary>
    Public Function HesoDL(e As Double) As Double
        Dulieu_DL()
        For i = 1 To 10
            If e <= HSDL(i).es Then
                HesoDL = HSDL(i - 1).cs + ((e - HSDL(i - 1).es) * (HSDL(i).cs - HSDL(i - 1).cs) / (HSDL(i).es - HSDL(i - 1).es))
                Exit For
            End If
        Next
    End Function
    Structure DLHSK
        Dim z As Integer
        Dim kA As Double
        Dim kB As Double
        Dim kC As Double
    End Structure
    Public HSK() As DLHSK
    Public Function HesoCi(DiaHinh As String, Docao As Double) As Double
        'Tìm hệ số Ci theo chiều cao( Docao) địa hình( DiaHinh) tương ứng
        Dulieu_C()
        Dim k As Integer
        ' Heights at or below 5 and at or above 480 take the end rows, with no extrapolation. Only
        ' the trimmed letters A, B and C are matched.
        If Docao <= 5 Then
            Select Case Trim(DiaHinh)
                Case "A"
                    HesoCi = HSC(1).cA
                Case "B"
                    HesoCi = HSC(1).cB
                Case "C"
                    HesoCi = HSC(1).cC
            End Select
        ElseIf Docao >= 480 Then
            Select Case Trim(DiaHinh)
                Case "A"
                    HesoCi = HSC(13).cA
                Case "B"
                    HesoCi = HSC(13).cB
                Case "C"
                    HesoCi = HSC(13).cC
            End Select
        Else
            ' Example: height 15 on terrain B lies between z 10 (0.486) and z 20 (0.457), giving
            ' 0.486 - 5 * 0.029 / 10 = 0.4715.
            For k = 2 To 13
                If Docao <= HSC(k).z Then
                    Select Case Trim(DiaHinh)
                        Case "A"
                            HesoCi = HSC(k - 1).cA - (Docao - HSC(k - 1).z) * (-HSC(k).cA + HSC(k - 1).cA) / (HSC(k).z - HSC(k - 1).z)
                        Case "B"
                            HesoCi = HSC(k - 1).cB - (Docao - HSC(k - 1).z) * (-HSC(k).cB + HSC(k - 1).cB) / (HSC(k).z - HSC(k - 1).z)
                        Case "C"
                            HesoCi = HSC(k - 1).cC - (Docao - HSC(k - 1).z) * (-HSC(k).cC + HSC(k - 1).cC) / (HSC(k).z - HSC(k - 1).z)
                    End Select
                    Exit For
                End If
            Next
        End If
    End Function
    ''Ham xoa dong
    Public Sub Delete_Row(ByVal tSheet As Object, ByVal Row_Num1 As Integer, ByVal Row_Num2 As Integer)
        ' The address "n1:n2" covers whole rows n1 through n2 inclusive, and tSheet is late bound.
        Dim Tow As String = "" & Row_Num1 & ":" & Row_Num2
        tSheet.rows(Tow).Delete
    End Sub
    Public Sub Set_Range_Value(ByVal tSheet As Object, ByVal Column_Label As String, ByVal Row_Num As Integer, ByVal tValue As Object)
        ' For example, "C" and 12 give "C12".
        Dim Adr As String = Column_Label & Row_Num
        tSheet.Range(Adr).Value = tValue
    End Sub
End Module
