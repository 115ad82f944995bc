' Three coefficient tables are kept as module-level arrays and read by piecewise-linear
' interpolation. Each lookup function (HesoDL, hesok, HesoCi) first calls its table's Dulieu_
' loader, which ReDims and refills the shared array, so callers need no separate setup and the
' table is rebuilt on every lookup. In each array, index 0 is left at default values, and the data
' run from index 1 with the key strictly ascending. An input outside the key range is clamped to
' the first or last row. Two small helpers delete rows from, or write a cell on, a late-bound
' sheet object by building an address string.
Imports System.Reflection
Public Module Funcition_Wind
    Structure DLHSC
        Dim z As Integer
        Dim cA As Double
        Dim cB As Double
        Dim cC As Double
    End Structure
    ''' <summary>
    ''' HSC is Nothing until Dulieu_C runs. After that it has rows 1 to 13 with z ascending and one
    ''' coefficient per terrain letter, and index 0 is never read.
    ''' </summary>
    Public HSC() As DLHSC
    Public Sub Dulieu_C()
        ' ReDim without Preserve throws away the earlier contents, so each call rebuilds the whole
        ' table from scratch.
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
    ''' The result is interpolated linearly between the two rows that bracket e. For e = 0.05 the
    ''' loop stops at row 4 (es 0.06), giving 1.5 + 0.01 × 0.15 / 0.02 = 1.575.
    ''' </summary>
    Public Function HesoDL(e As Double) As Double
        Dulieu_DL()
        ' Returning early for e at or below the first key means the loop test at i = 1 is never
        ' true, so HSDL(0) never enters the formula.
        If e <= HSDL(1).es Then Return HSDL(1).cs
        For i = 1 To 10
            If e <= HSDL(i).es Then
                HesoDL = HSDL(i - 1).cs + ((e - HSDL(i - 1).es) * (HSDL(i).cs - HSDL(i - 1).cs) / (HSDL(i).es - HSDL(i - 1).es))
                Exit For
            End If
        Next
        ' Above the last row the curve is read at its end value.
        If e > HSDL(10).es Then HesoDL = HSDL(10).cs
    End Function
    Structure DLHSK
        Dim z As Integer
        Dim kA As Double
        Dim kB As Double
        Dim kC As Double
    End Structure
    Public HSK() As DLHSK
    ''' <summary>
    ''' TCVN 2737-1995 table 5: k(z) for terrain A, B and C, rows 1 to 17 with z ascending.
    ''' </summary>
    Public Sub Dulieu_K()
        ReDim HSK(17)
        HSK(1).z = 3
        HSK(1).kA = 1.0
        HSK(1).kB = 0.8
        HSK(1).kC = 0.47
        HSK(2).z = 5
        HSK(2).kA = 1.07
        HSK(2).kB = 0.88
        HSK(2).kC = 0.54
        HSK(3).z = 10
        HSK(3).kA = 1.18
        HSK(3).kB = 1.0
        HSK(3).kC = 0.66
        HSK(4).z = 15
        HSK(4).kA = 1.24
        HSK(4).kB = 1.08
        HSK(4).kC = 0.74
        HSK(5).z = 20
        HSK(5).kA = 1.29
        HSK(5).kB = 1.13
        HSK(5).kC = 0.8
        HSK(6).z = 30
        HSK(6).kA = 1.37
        HSK(6).kB = 1.22
        HSK(6).kC = 0.89
        HSK(7).z = 40
        HSK(7).kA = 1.43
        HSK(7).kB = 1.28
        HSK(7).kC = 0.97
        HSK(8).z = 50
        HSK(8).kA = 1.47
        HSK(8).kB = 1.34
        HSK(8).kC = 1.03
        HSK(9).z = 60
        HSK(9).kA = 1.51
        HSK(9).kB = 1.38
        HSK(9).kC = 1.08
        HSK(10).z = 80
        HSK(10).kA = 1.57
        HSK(10).kB = 1.45
        HSK(10).kC = 1.18
        HSK(11).z = 100
        HSK(11).kA = 1.62
        HSK(11).kB = 1.51
        HSK(11).kC = 1.25
        HSK(12).z = 150
        HSK(12).kA = 1.72
        HSK(12).kB = 1.63
        HSK(12).kC = 1.4
        HSK(13).z = 200
        HSK(13).kA = 1.79
        HSK(13).kB = 1.71
        HSK(13).kC = 1.52
        HSK(14).z = 250
        HSK(14).kA = 1.84
        HSK(14).kB = 1.78
        HSK(14).kC = 1.62
        HSK(15).z = 300
        HSK(15).kA = 1.84
        HSK(15).kB = 1.84
        HSK(15).kC = 1.7
        HSK(16).z = 350
        HSK(16).kA = 1.84
        HSK(16).kB = 1.84
        HSK(16).kC = 1.78
        HSK(17).z = 480
        HSK(17).kA = 1.84
        HSK(17).kB = 1.84
        HSK(17).kC = 1.84
    End Sub
    ''' <summary>
    ''' After the search, k is the first row whose z is at least Docao, and the value is
    ''' interpolated between rows k - 1 and k. A clamped height is moved onto the end key, so the
    ''' formula returns that row's value exactly; for example, Docao 1 becomes 3 with k = 2, giving
    ''' HSK(1). Docao is ByVal, so the clamping does not change the caller's variable.
    ''' </summary>
    Public Function hesok(DiaHinh As String, Docao As Double) As Double
        'Tìm hệ số k theo chiều cao( Docao) địa hình( DiaHinh), nội suy như HesoCi
        Dulieu_K()
        Dim k As Integer
        If Docao <= HSK(1).z Then
            k = 2
            Docao = HSK(1).z
        ElseIf Docao >= HSK(17).z Then
            k = 17
            Docao = HSK(17).z
        Else
            k = 2
            Do While Docao > HSK(k).z
                k += 1
            Loop
        End If
        ' Trim accepts surrounding spaces, but the match is case-sensitive, and any other terrain
        ' string leaves the result at 0. Example for B at height 12: k = 4, so 1.0 + 2 × 0.08 / 5
        ' = 1.032.
        Select Case Trim(DiaHinh)
            Case "A"
                hesok = HSK(k - 1).kA + (Docao - HSK(k - 1).z) * (HSK(k).kA - HSK(k - 1).kA) / (HSK(k).z - HSK(k - 1).z)
            Case "B"
                hesok = HSK(k - 1).kB + (Docao - HSK(k - 1).z) * (HSK(k).kB - HSK(k - 1).kB) / (HSK(k).z - HSK(k - 1).z)
            Case "C"
                hesok = HSK(k - 1).kC + (Docao - HSK(k - 1).z) * (HSK(k).kC - HSK(k - 1).kC) / (HSK(k).z - HSK(k - 1).z)
        End Select
    End Function
    ''' <summary>
    ''' This uses the same clamp-and-interpolate scheme as hesok. The limits 5 and 480 are literals
    ''' that equal HSC(1).z and HSC(13).z, so they must change together with the table.
    ''' </summary>
    Public Function HesoCi(DiaHinh As String, Docao As Double) As Double
        'Tìm hệ số Ci theo chiều cao( Docao) địa hình( DiaHinh) tương ứng
        Dulieu_C()
        Dim k As Integer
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
            ' The loop stops at the first row at or above Docao. Subtracting a negated difference
            ' is ordinary linear interpolation; for terrain C at 30, k = 4 and 0.621 - 10 × (0.621
            ' - 0.563) / 20 = 0.592.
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
        ' tSheet is late-bound, so rows and Delete are resolved at run time. Row_Num1 = 3 and
        ' Row_Num2 = 5 give the address "3:5", which removes that whole block of rows.
        Dim Tow As String = "" & Row_Num1 & ":" & Row_Num2
        tSheet.rows(Tow).Delete
    End Sub
    Public Sub Set_Range_Value(ByVal tSheet As Object, ByVal Column_Label As String, ByVal Row_Num As Integer, ByVal tValue As Object)
        ' Column letter and row number are joined into one address, so "B" and 7 give "B7", and
        ' tValue is assigned to that cell through the late-bound Range call.
        Dim Adr As String = Column_Label & Row_Num
        tSheet.Range(Adr).Value = tValue
    End Sub
End Module
