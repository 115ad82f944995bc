' Shared helpers that turn bar and steel-section descriptions into lengths and masses for schedule
' blocks in the active drawing. Text specs are split into numbers in two ways: LocChuoiVanBan,
' which alternates ViTriSo and ViTriChu, or the dash-and-X parsers. The mass functions then either
' look a spec up in fixed tables or compute it from those numbers. Function_TK1 and Function_SUATK
' fill a 14-slot string array for a bar shape, taking hook lengths from CDMoc and lap multipliers
' from My.Settings, while Function_SUAThephinh fills an 8-slot array for a section; each hands its
' array and a block name to ChenBLha. F_sua_TKT separately rewrites the attribute texts of one
' block reference chosen by its handle.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
''' <summary>
''' Holds only Shared members and no fields; apart from arguments, everything read comes from
''' My.Settings and the active document.
''' </summary>
Public Class MyTKT
    ''' <summary>
    ''' Returns a hook length for a bar diameter: the twelve listed diameters read their own setting
    ''' and truncate it with Int, while any other diameter multiplies a factor by the diameter and
    ''' rounds down to a multiple of 10.
    ''' </summary>
    Public Shared Function CDMoc(ByVal DuongKinh As Double) As Integer
        ' With Resume Next, a setting that fails to convert skips the assignment, so the function
        ' returns Integer's default 0.
        On Error Resume Next
        ' Select Case compares the Double exactly, so 6.0 matches Case 6 but 6.01 falls to Case
        ' Else.
        Select Case DuongKinh

            Case 6
                CDMoc = Int(My.Settings.Lmoc_d6)

            Case 8
                CDMoc = Int(My.Settings.Lmoc_d8)

            Case 10
                CDMoc = Int(My.Settings.Lmoc_d10)

            Case 12
                CDMoc = Int(My.Settings.Lmoc_d12)

            Case 14
                CDMoc = Int(My.Settings.Lmoc_d14)

            Case 16
                CDMoc = Int(My.Settings.Lmoc_d16)

            Case 18
                CDMoc = Int(My.Settings.Lmoc_d18)

            Case 20
                CDMoc = Int(My.Settings.Lmoc_d20)

            Case 22
                CDMoc = Int(My.Settings.Lmoc_d22)

            Case 25
                CDMoc = Int(My.Settings.Lmoc_d25)

            Case 28
                CDMoc = Int(My.Settings.Lmoc_d28)

            Case 32
                CDMoc = Int(My.Settings.Lmoc_d32)

            Case Else
                ' Only heso is used; the other four outputs fill LocChuoiVanBan's ByRef slots and
                ' are discarded.
                Dim heso, cdai, cngan, tf, Wd As Double
                heso = 0
                ' The first number found in the Lmoc_dconlai text becomes heso; text with no digit
                ' or point leaves heso at 0, and the result is then 0.
                LocChuoiVanBan(My.Settings.Lmoc_dconlai, heso, cdai, cngan, tf, Wd)

                ' Rounds down to a multiple of 10: heso 12.5 and DuongKinh 30 give 37.5, Int gives
                ' 37, so the hook is 370.
                CDMoc = (Int(Int(heso * DuongKinh / 10)) * 10)
        End Select
    End Function

    ''' <summary>
    ''' A fixed hook table independent of My.Settings, including a 9.5 entry; any other diameter
    ''' uses 8 × DuongKinh rounded down to a multiple of 10.
    ''' </summary>
    Public Shared Function CDMoc2(ByVal DuongKinh As Double) As Integer
        On Error Resume Next
        Select Case DuongKinh
            Case 5
                CDMoc2 = 50
            Case 6
                CDMoc2 = 50
            Case 8
                CDMoc2 = 60
            Case 10
                CDMoc2 = 80
            Case 9.5
                CDMoc2 = 95
            Case 12
                CDMoc2 = 100
            Case 14
                CDMoc2 = 110
            Case 16
                CDMoc2 = 130
            Case 18
                CDMoc2 = 140
            Case 20
                CDMoc2 = 150
            Case 22
                CDMoc2 = 170
            Case Else
                ' For example DuongKinh 28 gives 22.4, truncated to 22, so 220; DuongKinh 7 gives
                ' 5.6, so 50.
                CDMoc2 = Int(Int(8 * DuongKinh / 10)) * 10

        End Select
    End Function
    ''' <summary>
    ''' Writes the Gtri texts into the attributes of the model-space block reference whose handle
    ''' text equals Ha, in AttributeCollection order, then commits; the return value is always
    ''' Nothing.
    ''' </summary>
    Public Shared Function F_sua_TKT(ByVal Gtri() As String, ByVal Ha As String)
        ' Works on the active document's database, so a document must be open and active when this
        ' is called.
        Dim db As Autodesk.AutoCAD.DatabaseServices.Database = _
        Application.DocumentManager.MdiActiveDocument.Database
        Using trans As Transaction = db.TransactionManager.StartTransaction()
            Dim bt As BlockTable
            bt = trans.GetObject(db.BlockTableId, _
                                 OpenMode.ForRead)
            Dim btr As BlockTableRecord
            ' Only the entities directly in model space are scanned, so references in paper-space
            ' layouts or nested inside other blocks are never matched.
            btr = trans.GetObject(bt(BlockTableRecord.ModelSpace), _
                                  OpenMode.ForWrite)
            Dim i As Integer
            ' i runs across every attribute written, so Gtri needs at least as many entries as the
            ' matched block has attributes; a shorter array throws before Commit, and the Using
            ' block then discards every change.
            i = 0
            For Each Bid As ObjectId In btr
                ' Handle.ToString gives the handle as hexadecimal text and the test is an exact
                ' string comparison, so Ha must be in that same form.
                If Bid.Handle.ToString = Ha Then
                    Dim bref As BlockReference = trans.GetObject(Bid, OpenMode.ForRead)
                    'Loop through the attributes in the block. 

                    For Each attOnId As ObjectId In bref.AttributeCollection

                        ' Open the child att reference. 
                        Dim attRef As AttributeReference = TryCast(trans.GetObject(attOnId, OpenMode.ForWrite), AttributeReference)

                        ' Update the child att reference's TextString 
                        ' member to the new string value. 
                        attRef.TextString = Gtri(i)
                        ' The counter is never reset; handles are unique within a database, so at
                        ' most one reference matches and Gtri(0) lands on its first attribute.
                        i = i + 1

                    Next attOnId

                Else : End If
            Next Bid
            ' Reached only when every write succeeded; leaving the Using block without Commit
            ' discards all changes.
            trans.Commit()
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Pulls up to five numbers out of free text, in order, into a to e1. Each round skips to the
    ''' first digit or point, takes the run of digits and points that follows, and continues after
    ''' it. Outputs past the last number found keep the value the caller passed, and each run is
    ''' converted to Double implicitly.
    ''' </summary>
    Public Shared Sub LocChuoiVanBan(ByVal ChuoiVanBan As String, ByRef a As Double, ByRef b As Double, ByRef c As Double, ByRef d As Double, ByRef e1 As Double)
        Dim KT As Long
        ' A minus sign counts as a separator like any letter, so "-5" is read as 5.
        KT = ViTriSo(ChuoiVanBan)
        ' KT = 0 means no digit or point is left, which ends parsing at this and every later
        ' level.
        If KT <> 0 Then
            ' For "L-75x50x6" the first digit is at 3, leaving "75x50x6"; the run stops at the "x"
            ' at 3, so a is 75 and "x50x6" remains; b becomes 50, and "6" has no separator left,
            ' so c is 6 and the sub exits.
            ChuoiVanBan = Mid(ChuoiVanBan, KT)

            KT = ViTriChu(ChuoiVanBan)
            If KT = 0 Then
                ' No separator follows, so the whole remainder is this number and no later output
                ' can be filled.
                a = ChuoiVanBan : Exit Sub
            Else
                ' Left takes the characters before the first separator, and Mid keeps the rest,
                ' starting at that separator, for the next round.
                a = Left(ChuoiVanBan, KT - 1)
                ChuoiVanBan = Mid(ChuoiVanBan, KT)
            End If

            KT = ViTriSo(ChuoiVanBan)
            If KT <> 0 Then
                ChuoiVanBan = Mid(ChuoiVanBan, KT)

                KT = ViTriChu(ChuoiVanBan)
                If KT = 0 Then
                    b = ChuoiVanBan : Exit Sub
                Else
                    b = Left(ChuoiVanBan, KT - 1)
                    ChuoiVanBan = Mid(ChuoiVanBan, KT)
                End If

                KT = ViTriSo(ChuoiVanBan)
                If KT <> 0 Then
                    ChuoiVanBan = Mid(ChuoiVanBan, KT)

                    KT = ViTriChu(ChuoiVanBan)
                    If KT = 0 Then
                        c = ChuoiVanBan : Exit Sub
                    Else
                        c = Left(ChuoiVanBan, KT - 1)
                        ChuoiVanBan = Mid(ChuoiVanBan, KT)
                    End If

                    KT = ViTriSo(ChuoiVanBan)
                    If KT <> 0 Then
                        ChuoiVanBan = Mid(ChuoiVanBan, KT)

                        KT = ViTriChu(ChuoiVanBan)
                        If KT = 0 Then
                            d = ChuoiVanBan : Exit Sub
                        Else
                            d = Left(ChuoiVanBan, KT - 1)
                            ChuoiVanBan = Mid(ChuoiVanBan, KT)
                        End If

                        KT = ViTriSo(ChuoiVanBan)
                        If KT <> 0 Then
                            ChuoiVanBan = Mid(ChuoiVanBan, KT)

                            KT = ViTriChu(ChuoiVanBan)
                            If KT = 0 Then
                                e1 = ChuoiVanBan : Exit Sub
                            Else
                                ' The fifth number is the last one read; any text after it is
                                ' ignored.
                                e1 = Left(ChuoiVanBan, KT - 1)
                            End If

                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Parses a spec of the form prefix-BxHxWxTF in any letter case: SH gets the text up to and
    ''' including the first dash, and the four numbers come from the pieces between X separators.
    ''' For example "h-300x300x10x12" gives SH "H-", B 300, H 300, W 10 and TF 12.
    ''' </summary>
    Public Shared Sub LocChuoiVanBanI(ByVal ChuoiVanBan As String, ByRef SH As String, ByRef B As Double, _
                                      ByRef H As Double, ByRef W As Double, ByRef TF As Double)
        On Error GoTo L0
        ' Empty input returns without touching any output and without a message.
        If ChuoiVanBan = "" Then : Exit Sub : End If

        Dim ss As String

        ss = UCase(ChuoiVanBan)
        Dim B_H_W_TF, H_W_TF, W_TF As String
        Dim N As Integer
        N = InStr(ss, "-")
        ' Left with N keeps the dash in SH; with no dash N is 0, SH becomes empty and the whole
        ' text is split.
        SH = Left(ss, N)

        B_H_W_TF = Right(ss, Len(ss) - N)
        N = InStr(B_H_W_TF, "X")
        ' When an X is missing, N is 0 and Left receives length −1, which throws and jumps to L0;
        ' outputs assigned before that point keep their new values.
        B = Left(B_H_W_TF, N - 1)

        H_W_TF = Right(B_H_W_TF, Len(B_H_W_TF) - N)
        N = InStr(H_W_TF, "X")
        H = Left(H_W_TF, N - 1)

        W_TF = Right(H_W_TF, Len(H_W_TF) - N)
        N = InStr(W_TF, "X")
        W = Left(W_TF, N - 1)

        ' Everything after the third X is taken as TF, so trailing text makes the conversion fail
        ' and also ends at L0.
        TF = Right(W_TF, Len(W_TF) - N)

        Exit Sub
' This message box is the only failure signal; the caller gets no error code or flag.
L0:     MsgBox("Kiểm tra lại định dạng thép ", vbInformation, "BELVATRO-Soft")

    End Sub

    ''' <summary>
    ''' Same dash-and-X parsing for a three-number spec: "L-75X50X6" gives SH "L-", B 75, H 50 and
    ''' TF 6, with failures going to the same message.
    ''' </summary>
    Public Shared Sub KhoiLuong1mThepHinhL1(ByVal ChuoiVanBan As String, ByRef SH As String, ByRef B As Double, _
                                      ByRef H As Double, ByRef TF As Double)
        On Error GoTo L0
        If ChuoiVanBan = "" Then : Exit Sub : End If

        Dim ss As String

        ss = UCase(ChuoiVanBan)
        Dim B_H, H_TF As String
        Dim N As Integer
        N = InStr(ss, "-")
        SH = Left(ss, N)

        B_H = Right(ss, Len(ss) - N)
        N = InStr(B_H, "X")
        B = Left(B_H, N - 1)

        H_TF = Right(B_H, Len(B_H) - N)
        N = InStr(H_TF, "X")
        H = Left(H_TF, N - 1)

        TF = Right(H_TF, Len(H_TF) - N)

        Exit Sub
L0:     MsgBox("Kiểm tra lại định dạng thép ", vbInformation, "BELVATRO-Soft")
    End Sub
    ''' <summary>
    ''' Two-number form: "L-75X6" gives SH "L-", B 75 and TF 6; H is never assigned, so it keeps the
    ''' caller's value.
    ''' </summary>
    Public Shared Sub KhoiLuong1mThepHinhL2(ByVal ChuoiVanBan As String, ByRef SH As String, ByRef B As Double, _
                                      ByRef H As Double, ByRef TF As Double)
        On Error GoTo L0
        If ChuoiVanBan = "" Then : Exit Sub : End If

        Dim ss As String

        ss = UCase(ChuoiVanBan)
        Dim B_H As String
        Dim N As Integer
        N = InStr(ss, "-")
        SH = Left(ss, N)

        B_H = Right(ss, Len(ss) - N)
        N = InStr(B_H, "X")
        B = Left(B_H, N - 1)

        TF = Right(B_H, Len(B_H) - N)

        Exit Sub
L0:     MsgBox("Kiểm tra lại định dạng thép ", vbInformation, "BELVATRO-Soft")
    End Sub

    ''' <summary>
    ''' Returns the 1-based position of the first digit (codes 48 to 57) or point (46), or 0 when
    ''' there is none, which includes the empty string.
    ''' </summary>
    Public Shared Function ViTriSo(ByVal ChuoiVanBan As String) As Long
        Dim KT As Long
        Dim i As Long
        Dim A As Long
        KT = 0
        For i = 1 To Len(ChuoiVanBan)
            A = Asc(Mid(ChuoiVanBan, i, 1))
            ' And binds tighter than Or, so this reads as (digit) Or (point).
            If A > 47 And A < 58 Or A = 46 Then
                KT = i : Exit For
            End If
        Next
        ViTriSo = KT
    End Function

    ''' <summary>
    ''' Mirror of ViTriSo: returns the 1-based position of the first character that is neither a
    ''' digit nor a point, or 0 when the text is all numeric or empty. LocChuoiVanBan alternates the
    ''' two to find where each number starts and stops.
    ''' </summary>
    Public Shared Function ViTriChu(ByVal ChuoiVanBan As String) As Long
        Dim KT As Long
        Dim i As Long
        Dim A As Long
        KT = 0
        For i = 1 To Len(ChuoiVanBan)
            A = Asc(Mid(ChuoiVanBan, i, 1))
            If (A < 48 Or A > 57) And A <> 46 Then
                KT = i : Exit For
            End If
        Next
        ViTriChu = KT
    End Function


    ''' <summary>
    ''' Looks up a per-metre mass by exact, case-sensitive text. Bare numbers such as "18a" and full
    ''' specs such as "H-300X300X10X12" are both keys, so "h-300x300x10x12" is not found. An unknown
    ''' key shows a message and returns 0.
    ''' </summary>
    Public Shared Function KhoiLuong1mThepHinhI(ByVal SoHieuThepI As String) As Double

        Select Case SoHieuThepI
            Case "10" : KhoiLuong1mThepHinhI = 9.46
            Case "I-100x55x3.6" : KhoiLuong1mThepHinhI = 6.72
            Case "I-200x100x8x6" : KhoiLuong1mThepHinhI = 26
            Case "I-200x200x8x12" : KhoiLuong1mThepHinhI = 49.9
            Case "12" : KhoiLuong1mThepHinhI = 11.5
            Case "14" : KhoiLuong1mThepHinhI = 13.7
            Case "16" : KhoiLuong1mThepHinhI = 15.9
            Case "18" : KhoiLuong1mThepHinhI = 18.4
            Case "18a" : KhoiLuong1mThepHinhI = 19.9
            Case "20" : KhoiLuong1mThepHinhI = 21
            Case "20a" : KhoiLuong1mThepHinhI = 22.7
            Case "22" : KhoiLuong1mThepHinhI = 24
            Case "22a" : KhoiLuong1mThepHinhI = 25.8
            Case "24" : KhoiLuong1mThepHinhI = 27.3
            Case "24a" : KhoiLuong1mThepHinhI = 29.4
            Case "27" : KhoiLuong1mThepHinhI = 31.5
            Case "27a" : KhoiLuong1mThepHinhI = 33.9
            Case "30" : KhoiLuong1mThepHinhI = 36.5
            Case "30a" : KhoiLuong1mThepHinhI = 39.2
            Case "33" : KhoiLuong1mThepHinhI = 42.2
            Case "36" : KhoiLuong1mThepHinhI = 48.6
            Case "40" : KhoiLuong1mThepHinhI = 57
            Case "45" : KhoiLuong1mThepHinhI = 66.5
            Case "50" : KhoiLuong1mThepHinhI = 78.5
            Case "55" : KhoiLuong1mThepHinhI = 92.6
            Case "60" : KhoiLuong1mThepHinhI = 108
            Case "150x75x5x7" : KhoiLuong1mThepHinhI = 14
            Case "400x200x8x13" : KhoiLuong1mThepHinhI = 66
            Case "300x200x8x12" : KhoiLuong1mThepHinhI = 56.8
            Case "300x150x6.5x9" : KhoiLuong1mThepHinhI = 36.5
            Case "350x175x7x11" : KhoiLuong1mThepHinhI = 49.65
            Case "I-150x75x5x7" : KhoiLuong1mThepHinhI = 14
            Case "I-200X100X5X7" : KhoiLuong1mThepHinhI = 21.7
            Case "H-300X300X10X12" : KhoiLuong1mThepHinhI = 73.186
            Case "H-250X250X10X12" : KhoiLuong1mThepHinhI = 64.841
            Case "H-350X350X10X15" : KhoiLuong1mThepHinhI = 107.545
            Case "H-350X350X16X20" : KhoiLuong1mThepHinhI = 148.836
            Case "H-300X300X12X15" : KhoiLuong1mThepHinhI = 96.084
            Case "H-300X200X8X12" : KhoiLuong1mThepHinhI = 54.52224
            Case "H-300X200X8X10" : KhoiLuong1mThepHinhI = 48.5472
            Case "H-250X200X8X10" : KhoiLuong1mThepHinhI = 45.4352
            Case "I-244X175X7X11" : KhoiLuong1mThepHinhI = 49.33
            Case Else : KhoiLuong1mThepHinhI = 0 : MsgBox("Không có số hiệu thép " & SoHieuThepI, vbInformation, "BELVATRO-Soft")
        End Select
    End Function

    ''' <summary>
    ''' Returns a per-metre mass for an angle: the first three numbers in the spec are rebuilt as
    ''' "axb" or "axbxc" and looked up, so "L75x6" gives 6.89 and "L75x50x6" gives 5.69; prefixes
    ''' and separators are lost in the parse.
    ''' </summary>
    Public Shared Function KhoiLuong1mThepHinhL(ByVal SoHieuThepL As String) As Double
        Dim a, b, c, d As Double
        Dim ThongTinThep As String

        ' Only three numbers are wanted; the literal zeros stand in for the last two ByRef slots.
        LocChuoiVanBan(SoHieuThepL, a, b, c, 0, 0)

        ' A missing or zero third number selects the two-number table.
        If c = 0 Then
            ' Doubles are turned back into text, so an input of "75.0x6" becomes "75x6" and still
            ' matches.
            ThongTinThep = a & "x" & b
        Else : ThongTinThep = a & "x" & b & "x" & c
        End If
        ' d stays 0 when neither table holds the key, which triggers the message below.
        d = 0

        If c = 0 Then
            Select Case ThongTinThep
                Case "40x3" : d = 1.85
                Case "120x5" : d = 7.63
                Case "40x4" : d = 2.42
                Case "40x5" : d = 2.97
                Case "45x3" : d = 2.08
                Case "45x4" : d = 2.73
                Case "45x5" : d = 3.37
                Case "50x3" : d = 2.32
                Case "50x4" : d = 3.05
                Case "50x5" : d = 3.77
                Case "56x4" : d = 3.44
                Case "56x5" : d = 4.25
                Case "50x6" : d = 3.8
                Case "63x4" : d = 3.9
                Case "63x5" : d = 4.81
                Case "63x6" : d = 5.72
                Case "70x4.5" : d = 4.87
                Case "70x5" : d = 5.38
                Case "70x6" : d = 6.39
                Case "70x7" : d = 7.39
                Case "70x8" : d = 8.37
                Case "75x5" : d = 5.8
                Case "75x6" : d = 6.89
                Case "75x7" : d = 7.96
                Case "75x8" : d = 9.02
                Case "75x9" : d = 10.1
                Case "80x5.5" : d = 6.78
                Case "80x6" : d = 7.36
                Case "80x7" : d = 8.51
                Case "80x8" : d = 9.65
                Case "90x6" : d = 8.33
                Case "90x7" : d = 9.64
                Case "90x8" : d = 10.9
                Case "90x9" : d = 12.2
                Case "100x6.5" : d = 10.1
                Case "100x7" : d = 10.8
                Case "100x8" : d = 12.2
                Case "100x10" : d = 15.1
                Case "100x12" : d = 17.9
                Case "100x14" : d = 20.6
                Case "100x16" : d = 23.3
                Case "110x7" : d = 11.9
                Case "110x8" : d = 13.5
                Case "125x8" : d = 15.5
                Case "125x9" : d = 17.3
                Case "125x10" : d = 19.1
                Case "125x12" : d = 22.7
                Case "125x14" : d = 26.2
                Case "125x16" : d = 29.6
                Case "140x9" : d = 19.4
                Case "140x10" : d = 21.5
                Case "140x12" : d = 25.5
                Case "150x12" : d = 30.53
                Case "160x10" : d = 24.7
                Case "160x11" : d = 27
                Case "160x12" : d = 29.4
                Case "160x14" : d = 34
                Case "160x16" : d = 38.5
                Case "160x18" : d = 43
                Case "160x20" : d = 47.4
                Case "180x11" : d = 30.5
                Case "180x12" : d = 33.1
                Case "200x12" : d = 37
                Case "200x13" : d = 39.9
                Case "200x14" : d = 42.8
                Case "200x16" : d = 48.7
                Case "200x20" : d = 60.1
                Case "200x25" : d = 74
                Case "200x30" : d = 87.6
                Case "220x14" : d = 47.4
                Case "220x16" : d = 53.8
                Case "250x16" : d = 61.5
                Case "250x18" : d = 68.9
                Case "250x20" : d = 76.1
                Case "250x22" : d = 83.3
                Case "250x25" : d = 94
                Case "250x28" : d = 104.5
                Case "250x30" : d = 111.4
            End Select
        Else
            Select Case ThongTinThep
                Case "56x36x4" : d = 2.81
                Case "56x36x5" : d = 3.46
                Case "63x40x4" : d = 3.17
                Case "63x40x5" : d = 3.91
                Case "63x40x6" : d = 4.63
                Case "63x40x8" : d = 6.03
                Case "i-100x55x3.6" : d = 6.72
                Case "70x45x5" : d = 4.39
                Case "75x50x5" : d = 4.79
                Case "75x50x6" : d = 5.69
                Case "75x50x8" : d = 7.43
                Case "80x50x5" : d = 4.99
                Case "80x50x6" : d = 5.92
                Case "90x56x5.5" : d = 6.17
                Case "90x56x6" : d = 6.7
                Case "90x56x8" : d = 8.77
                Case "100x63x6" : d = 7.53
                Case "100x63x7" : d = 8.7
                Case "100x63x8" : d = 9.87
                Case "100x63x10" : d = 12.1
                Case "110x70x6.5" : d = 8.98
                Case "110x70x8" : d = 10.9
                Case "125x80x7" : d = 11
                Case "125x80x8" : d = 12.5
                Case "125x80x10" : d = 15.5
                Case "125x80x12" : d = 18.3
                Case "140x90x8" : d = 14.1
                Case "140x90x10" : d = 17.5
                Case "160x100x9" : d = 18
                Case "160x100x10" : d = 19.8
                Case "160x100x12" : d = 23.6
                Case "160x100x14" : d = 27.3
                Case "180x110x10" : d = 22.2
                Case "180x110x12" : d = 26.4
                Case "200x125x11" : d = 27.4
                Case "200x125x12" : d = 29.7
                Case "200x125x14" : d = 34.4
                Case "200x125x16" : d = 39.1
                Case "250x160x12" : d = 37.9
                Case "250x160x16" : d = 49.9
                Case "250x160x18" : d = 55.8
                Case "250x160x20" : d = 61.7
            End Select
        End If
        ' The message and the 0 result are the only sign of an unknown size; callers that multiply
        ' by it get no mass.
        If d = 0 Then : MsgBox("Không có số hiệu thép " & ThongTinThep, vbInformation, "BELVATRO-Soft") : End If
        Return d
    End Function

    ''' <summary>
    ''' Per-metre mass of a channel: with three numbers B, H and W it is computed from the section,
    ''' and otherwise it is looked up by the first number.
    ''' </summary>
    Public Shared Function KhoiLuong1mThepHinhU(ByVal SoHieuThepU As String) As Double
        Dim B, H, W, Q As Double
        Dim ThongTinThep As String

        LocChuoiVanBan(SoHieuThepU, B, H, W, 0, 0)
        ' Both H and W must be non-zero to compute; a spec with one or two numbers goes to the
        ' table.
        If H * W <> 0 Then
            ' 0.00785 × (B + 2(H − W)) × W: "U-200x80x6" gives (200 + 148) × 6 = 2088, and 2088 ×
            ' 0.00785 is about 16.39.
            Return 0.00785 * (B + 2 * (H - W)) * W
        Else
            ' Only a lowercase trailing a selects the variant key, so "18a" looks up 17.4 while
            ' "18A" looks up "18" and gives 16.3.
            If Right(SoHieuThepU, 1) = "a" Then
                ThongTinThep = "a"
            Else : ThongTinThep = ""
            End If
            ThongTinThep = B & ThongTinThep
            Select Case ThongTinThep
                Case "5" : Q = 4.84
                Case "6.5" : Q = 5.9
                Case "8" : Q = 7.05
                Case "10" : Q = 8.59
                Case "12" : Q = 10.4
                Case "14" : Q = 12.3
                Case "14a" : Q = 13.3
                Case "16" : Q = 14.2
                Case "16a" : Q = 15.3
                Case "18" : Q = 16.3
                Case "18a" : Q = 17.4
                Case "20" : Q = 18.4
                Case "20a" : Q = 19.8
                Case "22" : Q = 21
                Case "22a" : Q = 22.6
                Case "24" : Q = 24
                Case "24a" : Q = 25.8
                Case "27" : Q = 27.7
                Case "30" : Q = 31.8
                Case "33" : Q = 36.5
                Case "36" : Q = 41.9
                Case "40" : Q = 48.3
                Case Else
                    ' An unknown size returns 0 after the message, so the caller's mass becomes 0.
                    Q = 0 : MsgBox("Không có số hiệu thép " & ThongTinThep, vbInformation, "BELVATRO-Soft")
            End Select
            Return Q
        End If


    End Function

    ''' <summary>
    ''' Per-metre mass of a box section from three numbers A, B and C: 0.0157 × (A + B − 2C) × C, so
    ''' "100x50x3" gives (150 − 6) × 3 = 432, about 6.78. There is no table and no message; missing
    ''' numbers count as 0.
    ''' </summary>
    Public Shared Function KhoiLuong1mThepHop(ByVal SoHieuThepHop As String) As Double
        Dim A, B, C As Double
        LocChuoiVanBan(SoHieuThepHop, A, B, C, 0, 0)
        Return (0.00785 * 2) * (A + B - 2 * C) * C

    End Function
    ''' <summary>
    ''' Per-metre mass of a lipped channel from four numbers, the fourth used as thickness R, with π
    ''' written as 4 × Atan(1). For example "C200x75x20x2" gives π × 12 ≈ 37.70, plus 200 + 150 +
    ''' 40, minus 16 and 40, which is 371.70; times 2 is 743.40, and times 0.00785 is about 5.84.
    ''' </summary>
    Public Shared Function KhoiLuong1mThepHinhC(ByVal SoHieuThepC As String) As Double
        Dim A, B, C, R As Double
        LocChuoiVanBan(SoHieuThepC, A, B, C, R, 0)
        Return 0.00785 * (4 * Math.Atan(1) * (R + 10) + A + 2 * B + 2 * C - 8 * R - 40) * R
    End Function
    ''' <summary>
    ''' Same pattern with five numbers, the fourth doubled and the fifth used as thickness:
    ''' "Z200x70x75x20x2" gives (37.70 + 385 − 56) × 2 = 733.40, about 5.76.
    ''' </summary>
    Public Shared Function KhoiLuong1mThepHinhZ(ByVal SoHieuThepZ As String) As Double
        Dim A, B, C, B1, R As Double
        LocChuoiVanBan(SoHieuThepZ, A, B, C, B1, R)
        Return 0.00785 * (4 * Math.Atan(1) * (R + 10) + A + B + C + 2 * B1 - 8 * R - 40) * R
    End Function

    ''' <summary>
    ''' Builds the schedule row for one bar and passes it to ChenBLha. KThep picks a block name and
    ''' how L1 to L3 and hooks add up to the cut length Cdai; a shared tail then adds laps, counts,
    ''' total metres and a mass placed in one of three columns by diameter. tItem slots hold: 0
    ''' mark, 1 to 3 and 12 to 13 segment values, 4 diameter, 5 cut length, 6 count per member, 7
    ''' total count, 8 total metres, 9 to 11 mass.
    ''' </summary>
    Public Shared Sub Function_TK1(ByVal rec As BlockTableRecord, ByVal KThep As Integer, ByVal SoHieu As String, ByVal L1 As Double, ByVal L2 As Double, ByVal L3 As Double, ByVal DuongKinh As Double, ByVal SL1 As Integer, ByVal b1 As Integer, ByVal hh1 As Integer, ByVal Dchen As Point3d, ByVal Tle As Double, ByVal So_ck As Double)
        ' Resume Next skips any failing step, and the row is still inserted with whatever slots
        ' were filled.
        On Error Resume Next
        Dim tItem() As String
        Dim Cdai As Double
        Dim L_luong As Double = 0
        Dim gR, gD As Double
        ' Indices 0 to 13; numbers written into slots become text and are read back with Val,
        ' which gives 0 for an empty slot.
        ReDim tItem(13)

        Dim Bsong, B_max As Long
        ' Both settings must be non-empty to be used, otherwise the multipliers are 30 and 40;
        ' assigning the text to Long converts it.
        If My.Settings.n1d <> "" And My.Settings.n2d <> "" Then
            Bsong = My.Settings.n1d
            B_max = My.Settings.n2d
        Else
            Bsong = 30
            B_max = 40
        End If

        Dim BU As Long
        ' Bars under 18 use the first multiplier and bars of 18 or more the second; BU × DuongKinh
        ' is the lap added by shapes 11 and 13 and by the lap step below.
        If DuongKinh < 18 Then
            BU = Bsong
        Else
            BU = B_max
        End If


        Dim Tenblk As String
        'Chọn hình dáng cốt thép
        Select Case KThep
            ' Shape 0 uses L1 as the length but shows 0 as the first segment.
            Case 0
                Cdai = L1
                tItem(1) = 0
                tItem(2) = ""
                tItem(3) = ""
                Tenblk = "TKT_B0"
                tItem(12) = ""
                tItem(13) = ""
            Case 1
                tItem(1) = L1
                Cdai = tItem(1)
                tItem(2) = ""
                tItem(3) = ""
                Tenblk = "TKT_B1"
                tItem(12) = ""
                tItem(13) = ""
            ' Adds one lap to L1 and shows the sum: L1 3000, DuongKinh 16 and the default BU 30
            ' give 3000 + 480 = 3480.
            Case 11
                tItem(1) = L1
                Cdai = tItem(1) + BU * DuongKinh
                tItem(1) = Cdai
                Tenblk = "TKT_B1"
                tItem(2) = ""
                tItem(3) = ""
                Tenblk = "TKT_B1"
                tItem(12) = ""
                tItem(13) = ""
            ' Deducts 20 from L1 and shows the reduced length.
            Case 12
                tItem(1) = L1
                tItem(1) = tItem(1) - 20
                Cdai = tItem(1)
                tItem(1) = Cdai
                Tenblk = "TKT_B1"
                tItem(2) = ""
                tItem(3) = ""
                Tenblk = "TKT_B1"
                tItem(12) = ""
                tItem(13) = ""
            ' L1 − 20 plus two laps held in segment 2: L1 5000, DuongKinh 20 and the default BU 40
            ' give 4980 + 1600 = 6580.
            Case 13
                tItem(1) = L1
                tItem(1) = tItem(1) - 20
                tItem(2) = 2 * BU * DuongKinh
                Cdai = Val(tItem(1)) + Val(tItem(2))
                Tenblk = "TKT_B3"
                tItem(3) = ""
                tItem(12) = ""
                tItem(13) = ""
            ' Deducts 40 from L1 and shows the reduced length.
            Case 14
                tItem(1) = L1
                tItem(1) = tItem(1) - 40
                Cdai = tItem(1)
                tItem(1) = Cdai
                Tenblk = "TKT_B1"
                tItem(2) = ""
                tItem(3) = ""
                Tenblk = "TKT_B1"
                tItem(12) = ""
                tItem(13) = ""
            Case 2
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3))
                Tenblk = "TKT_B2"
                tItem(12) = ""
                tItem(13) = ""
            Case 3
                tItem(1) = L1
                tItem(2) = L2
                Cdai = Val(tItem(1)) + Val(tItem(2))
                Tenblk = "TKT_B3A"
                tItem(3) = ""
                tItem(12) = ""
                tItem(13) = ""
            ' A straight length with a CDMoc hook at each end; the hook slots hold integer text,
            ' which VB converts back when adding.
            Case 4
                tItem(1) = L1
                tItem(2) = CDMoc(DuongKinh)
                tItem(3) = CDMoc(DuongKinh)
                Cdai = Val(tItem(1)) + tItem(2) + tItem(3)
                Tenblk = "TKT_B4"
                tItem(12) = ""
                tItem(13) = ""
            ' As shape 4, with 180 added to L1 before the hooks.
            Case 41
                tItem(1) = L1
                tItem(1) = tItem(1) + 180
                tItem(2) = CDMoc(DuongKinh)
                tItem(3) = CDMoc(DuongKinh)
                Cdai = Val(tItem(1)) + tItem(2) + tItem(3)
                Tenblk = "TKT_B4"
                tItem(12) = ""
                tItem(13) = ""
            ' Twice L1 plus L2 plus one hook: L1 300, L2 200 and a hook of 100 give 1200.
            Case 5
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = CDMoc(DuongKinh)
                Cdai = 2 * (Val(tItem(1)) + Val(tItem(2)) + tItem(3))
                Tenblk = "TKT_B5"
                tItem(12) = ""
                tItem(13) = ""
            ' π × L1 plus ten diameters: L1 400 and DuongKinh 8 give 1256.6 + 80 = 1336.6.
            Case 6
                tItem(1) = L1
                Cdai = Math.Atan(1) * 4 * Val(tItem(1)) + 10 * DuongKinh
                Tenblk = "TKT_B6"
                tItem(2) = ""
                tItem(3) = ""
                tItem(12) = ""
                tItem(13) = ""
            Case 7
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = 2 * Val(tItem(13)) + 2 * Val(tItem(2)) + 2 * Val(tItem(3))
                Tenblk = "TKT_B7"
            Case 8
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                ' L1 once, L2 and L3 twice each.
                Cdai = Val(tItem(1)) + Val(tItem(2)) * 2 + Val(tItem(3)) * 2
                Tenblk = "TKT_B8"
                tItem(12) = ""
                tItem(13) = ""
            Case 9 ' cốt thép gối dầm
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                ' This equals L1 + L3 + 2 × L2 + 2 × slot 12 + slot 13.
                Cdai = 2 * Val(tItem(1)) + 2 * Val(tItem(12)) + Val(tItem(13)) + 2 * Val(tItem(2)) - (Val(tItem(1)) - Val(tItem(3)))
                Tenblk = "TKT_B9"
            Case 10
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) * 2 + Val(tItem(3)) * 2
                Tenblk = "TKT_B10"
            Case 23
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3))
                Tenblk = "TKT_B23"
            Case 24
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3))
                Tenblk = "TKT_B24"
            Case 25
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(4))
                Tenblk = "TKT_B25"
            Case 26
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) * 2 + Val(tItem(3)) * 2
                Tenblk = "TKT_B26"
            Case 27
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B27"
            Case 28
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B28"
            Case 29
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B29"
            Case 30
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B30"
            Case 31
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B31"
            Case 32
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B32"
            ' Segment 2 is L2 + hh1 and segment 3 is L1 + b1, with a CDMoc hook in slots 12 and
            ' 13, and segment 2 is counted twice: L1 500, L2 300, hh1 50, b1 20 and hooks of 100
            ' give 500 + 700 + 520 + 200 = 1920.
            Case 322
                tItem(1) = L1
                tItem(2) = L2 + hh1
                tItem(3) = L1 + b1
                tItem(12) = CDMoc(DuongKinh)
                tItem(13) = CDMoc(DuongKinh)
                Cdai = Val(tItem(1)) + 2 * Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12)) + Val(tItem(13))
                Tenblk = "TKT_B322"
            Case 33
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3))
                Tenblk = "TKT_B33"
            Case 34
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = CDMoc(DuongKinh)
                tItem(13) = ""
                ' L1 and L2 twice each, plus L3 and one hook.
                Cdai = Val(tItem(1)) * 2 + Val(tItem(2)) * 2 + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B34"
            Case 51
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                ' L1 three times, L2 and L3 twice each.
                Cdai = Val(tItem(1)) * 3 + Val(tItem(2)) * 2 + Val(tItem(3)) * 2
                Tenblk = "TKT_B51"
            Case 99
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = gR
                tItem(13) = gD
                ' Twice the product of slots 12 and 3, plus twice slot 13.
                Cdai = Val(tItem(12)) * Val(tItem(3)) * 2 + 2 * Val(tItem(13))
                Tenblk = "TKT_B99"
        End Select
        tItem(0) = SoHieu
        tItem(4) = DuongKinh
        tItem(6) = SL1
        Dim SoCK As Double = So_ck
        ' Total count is pieces per member times members: SL1 4 and So_ck 3 give 12.
        tItem(7) = Val(tItem(6)) * SoCK
        ' From 10 up, except 12.7, CInt(Cdai / 11700 − 0.499) laps of BU × DuongKinh are added. For
        ' example, Cdai 20000, DuongKinh 20 and BU 40 give CInt(1.709 − 0.499) = 1 lap, so 20800.
        ' One lap starts near 11690 and two near 23390.
        If DuongKinh >= 10 And DuongKinh <> 12.7 Then
            tItem(5) = Cdai + (CInt(Cdai / 11700 - 0.499) * BU * DuongKinh)
        Else : tItem(5) = Cdai
        End If
        ' Total metres as two-decimal text: 12 pieces of 6000 give "72.00".
        tItem(8) = Format(Val(tItem(7)) * Val(tItem(5)) / 1000, "###0.00")
        If DuongKinh <> 12.7 Then
            ' Math.Atan(1) is π/4, so this is metres × π/4 × d² × 7850 / 10^6: 100 m of diameter
            ' 10 gives about 61.65.
            L_luong = Format((tItem(8) * Math.Atan(1) * DuongKinh * DuongKinh * 7850 / 1000000), "###0.00")
        Else
            ' Diameter 12.7 uses a flat 0.785 per metre and relabels slot 2; it also skipped the
            ' lap step above.
            L_luong = Format((tItem(8) * 0.785), "###0.00")
            tItem(2) = "T12.7"
        End If
        ' These labels overwrite segment 2 after Cdai is computed, so the length is unaffected.
        If DuongKinh = 5 Then tItem(2) = "T5"
        If DuongKinh = 7 Then tItem(2) = "T7"
        ' Mass goes to slot 11 above 18, to slot 10 above 10 up to 18, and to slot 9 for 10 and
        ' below; diameter 12 lands in slot 10.
        If Val(tItem(4)) > 18 Then
            tItem(9) = " "
            tItem(10) = " "
            tItem(11) = L_luong
        ElseIf Val(tItem(4)) > 10 Then
            tItem(9) = " "
            tItem(10) = L_luong
            tItem(11) = " "
        Else
            tItem(9) = L_luong
            tItem(10) = " "
            tItem(11) = " "
        End If

        ChenBLha(rec, True, tItem, Dchen, Tenblk, Tle, KThep)

    End Sub

    ''' <summary>
    ''' Builds the same row as Function_TK1 from edited values: L4 and L5 fill slots 12 and 13, and
    ''' SCK is an Integer member count. Some shapes add differently than in Function_TK1: 24 doubles
    ''' L2 and L3, 26 and 28 add slots 12 and 13, 51 adds L3 once plus slot 12, and 322 uses L2 and
    ''' L3 directly without hh1 or b1.
    ''' </summary>
    Public Shared Sub Function_SUATK(ByVal rec As BlockTableRecord, ByVal KThep As Integer, ByVal SoHieu As String, ByVal L1 As Double, ByVal L2 As Double, ByVal L3 As Double, ByVal DuongKinh As Double, ByVal SL1 As Integer, ByVal SCK As Integer, ByVal L4 As Double, ByVal L5 As Double, ByVal Dchen As Point3d, ByVal Tle As Double)
        On Error Resume Next
        Dim tItem() As String
        Dim Cdai As Double
        Dim L_luong As Double = 0
        ReDim tItem(13)

        Dim Bsong, B_max As Long
        If My.Settings.n1d <> "" And My.Settings.n2d <> "" Then
            Bsong = My.Settings.n1d
            B_max = My.Settings.n2d
        Else
            Bsong = 30
            B_max = 40
        End If

        Dim BU As Long
        If DuongKinh < 18 Then
            BU = Bsong
        Else
            BU = B_max
        End If


        Dim Tenblk As String
        'Chọn hình dáng cốt thép
        Select Case KThep
            Case 0
                Cdai = L1
                tItem(1) = 0
                tItem(2) = ""
                tItem(3) = ""
                Tenblk = "TKT_B0"
                tItem(12) = ""
                tItem(13) = ""
            Case 1
                tItem(1) = L1
                Cdai = tItem(1)
                tItem(2) = ""
                tItem(3) = ""
                Tenblk = "TKT_B1"
                tItem(12) = ""
                tItem(13) = ""
            Case 11
                tItem(1) = L1
                Cdai = tItem(1) + BU * DuongKinh
                tItem(1) = Cdai
                Tenblk = "TKT_B1"
                tItem(2) = ""
                tItem(3) = ""
                Tenblk = "TKT_B1"
                tItem(12) = ""
                tItem(13) = ""
            Case 12
                tItem(1) = L1
                tItem(1) = tItem(1) - 20
                Cdai = tItem(1)
                tItem(1) = Cdai
                Tenblk = "TKT_B1"
                tItem(2) = ""
                tItem(3) = ""
                Tenblk = "TKT_B1"
                tItem(12) = ""
                tItem(13) = ""
            Case 13
                tItem(1) = L1
                tItem(1) = tItem(1) - 20
                tItem(2) = 2 * BU * DuongKinh
                Cdai = Val(tItem(1)) + Val(tItem(2))
                Tenblk = "TKT_B3"
                tItem(3) = ""
                tItem(12) = ""
                tItem(13) = ""
            Case 14
                tItem(1) = L1
                tItem(1) = tItem(1) - 40
                Cdai = tItem(1)
                tItem(1) = Cdai
                Tenblk = "TKT_B1"
                tItem(2) = ""
                tItem(3) = ""
                Tenblk = "TKT_B1"
                tItem(12) = ""
                tItem(13) = ""
            Case 2
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3))
                Tenblk = "TKT_B2"
                tItem(12) = ""
                tItem(13) = ""
            Case 3
                tItem(1) = L1
                tItem(2) = L2
                Cdai = Val(tItem(1)) + Val(tItem(2))
                Tenblk = "TKT_B3A"
                tItem(3) = ""
                tItem(12) = ""
                tItem(13) = ""
            Case 4
                tItem(1) = L1
                tItem(2) = CDMoc(DuongKinh)
                tItem(3) = CDMoc(DuongKinh)
                Cdai = Val(tItem(1)) + tItem(2) + tItem(3)
                Tenblk = "TKT_B4"
                tItem(12) = ""
                tItem(13) = ""
            Case 41
                tItem(1) = L1
                tItem(1) = tItem(1) + 180
                tItem(2) = CDMoc(DuongKinh)
                tItem(3) = CDMoc(DuongKinh)
                Cdai = Val(tItem(1)) + tItem(2) + tItem(3)
                Tenblk = "TKT_B4"
                tItem(12) = ""
                tItem(13) = ""
            Case 5
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = CDMoc(DuongKinh)
                Cdai = 2 * (Val(tItem(1)) + Val(tItem(2)) + tItem(3))
                Tenblk = "TKT_B5"
                tItem(12) = ""
                tItem(13) = ""
            Case 6
                tItem(1) = L1
                Cdai = Math.Atan(1) * 4 * Val(tItem(1)) + 10 * DuongKinh
                Tenblk = "TKT_B6"
                tItem(2) = ""
                tItem(3) = ""
                tItem(12) = ""
                tItem(13) = ""
            ' L2, L3 and L5 count twice each, while L1 and L4 are shown but not added: L2 300, L3
            ' 200 and L5 100 give 1200.
            Case 7
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = L5
                Cdai = 2 * Val(tItem(13)) + 2 * Val(tItem(2)) + 2 * Val(tItem(3))
                Tenblk = "TKT_B7"
            Case 8
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                Cdai = Val(tItem(1)) + Val(tItem(2)) * 2 + Val(tItem(3)) * 2
                Tenblk = "TKT_B8"
                tItem(12) = ""
                tItem(13) = ""
            Case 9 ' cốt thép gối dầm
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = L5
                ' This equals L1 + L3 + 2 × L2 + 2 × L4 + L5.
                Cdai = 2 * Val(tItem(1)) + 2 * Val(tItem(12)) + Val(tItem(13)) + 2 * Val(tItem(2)) - (Val(tItem(1)) - Val(tItem(3)))
                Tenblk = "TKT_B9"
            Case 10
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = L5
                Cdai = Val(tItem(1)) + Val(tItem(2)) * 2 + Val(tItem(3)) * 2
                Tenblk = "TKT_B10"
            Case 23
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = ""
                tItem(13) = ""
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3))
                Tenblk = "TKT_B23"
            Case 24
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = ""
                tItem(13) = ""
                Cdai = Val(tItem(1)) + Val(tItem(2)) * 2 + Val(tItem(3)) * 2
                Tenblk = "TKT_B24"
            Case 25
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = ""
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B25"
            Case 26
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = L5
                ' Adds all five values once.
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12)) + Val(tItem(13))
                Tenblk = "TKT_B26"
            Case 27
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = ""
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B27"
            Case 28
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = L5
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12)) + Val(tItem(13))
                Tenblk = "TKT_B28"
            Case 29
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = L5
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B29"
            Case 30
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = ""
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B30"
            Case 31
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = L5
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B31"
            Case 32
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = L5
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B32"
            Case 322
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = CDMoc(DuongKinh)
                tItem(13) = CDMoc(DuongKinh)
                Cdai = Val(tItem(1)) + 2 * Val(tItem(2)) + Val(tItem(3)) + Val(tItem(12)) + Val(tItem(13))
                Tenblk = "TKT_B322"
            Case 33
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = L5
                Cdai = Val(tItem(1)) + Val(tItem(2)) + Val(tItem(3))
                Tenblk = "TKT_B33"
            Case 34
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = CDMoc(DuongKinh)
                tItem(13) = ""
                Cdai = Val(tItem(1)) * 2 + Val(tItem(2)) * 2 + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B34"
            Case 51
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = ""
                ' L1 three times, L2 twice, L3 and L4 once.
                Cdai = Val(tItem(1)) * 3 + Val(tItem(2)) * 2 + Val(tItem(3)) + Val(tItem(12))
                Tenblk = "TKT_B51"
            Case 99
                tItem(1) = L1
                tItem(2) = L2
                tItem(3) = L3
                tItem(12) = L4
                tItem(13) = L5
                ' With L3 2, L4 500 and L5 100 this gives 2000 + 200 = 2200.
                Cdai = Val(tItem(12)) * Val(tItem(3)) * 2 + 2 * Val(tItem(13))
                Tenblk = "TKT_B99"
        End Select
        tItem(0) = SoHieu
        tItem(4) = DuongKinh
        tItem(6) = SL1
        ' A member count of 0 makes the total count, total metres and mass all 0.
        Dim SoCK As Integer = SCK
        tItem(7) = Val(tItem(6)) * SoCK
        If DuongKinh >= 10 And DuongKinh <> 12.7 Then
            ' Same lap rule as in Function_TK1.
            tItem(5) = Cdai + (CInt(Cdai / 11700 - 0.499) * BU * DuongKinh)
        Else : tItem(5) = Cdai
        End If
        tItem(8) = Format(Val(tItem(7)) * Val(tItem(5)) / 1000, "###0.00")
        If DuongKinh <> 12.7 Then
            ' Same mass formula as in Function_TK1: metres × π/4 × d² × 7850 / 10^6.
            L_luong = Format((tItem(8) * Math.Atan(1) * DuongKinh * DuongKinh * 7850 / 1000000), "###0.00")
        Else
            L_luong = Format((tItem(8) * 0.785), "###0.00")
            tItem(2) = "T12.7"
        End If
        If DuongKinh = 5 Then tItem(2) = "T5"
        If DuongKinh = 7 Then tItem(2) = "T7"
        If Val(tItem(4)) > 18 Then
            tItem(9) = " "
            tItem(10) = " "
            tItem(11) = L_luong
        ElseIf Val(tItem(4)) > 10 Then
            tItem(9) = " "
            tItem(10) = L_luong
            tItem(11) = " "
        Else
            tItem(9) = L_luong
            tItem(10) = " "
            tItem(11) = " "
        End If

        ChenBLha(rec, True, tItem, Dchen, Tenblk, Tle, KThep)

    End Sub

    ''' <summary>
    ''' Builds the row for a steel section and passes it to ChenBLha. Slots hold: 0 mark, 1 size
    ''' text rewritten to a standard form, 2 length, 3 count per member, 4 total count, 5 total
    ''' metres, 6 mass of one piece, 7 total mass. KThep 501 to 515 chooses the block name, the
    ''' parser and the mass formula.
    ''' </summary>
    Public Shared Sub Function_SUAThephinh(ByVal rec As BlockTableRecord, ByVal KThep As Integer, ByVal SoHieu As String, ByVal Quycach As String, ByVal L As Double, ByVal SL1 As Integer, ByVal SCKH As Integer, ByVal Dchen As Point3d, ByVal Tle As Double)
        Try
            Dim a, b, c, d, eq, Wd, Q As Double
            Dim Chuoi As String
            Dim Tenblk As String
            Dim ThongTinThep() As String

            ' Slots 0 to 7; numbers assigned here become text and are read back with Val.
            ReDim ThongTinThep(7)
            ThongTinThep(0) = SoHieu
            ThongTinThep(1) = Quycach
            Chuoi = ThongTinThep(1)

            ThongTinThep(2) = L
            ThongTinThep(3) = SL1
            ' SCKH members times SL1 pieces per member.
            ThongTinThep(4) = SCKH * Val(ThongTinThep(3))
            ' Total metres: a length of 6000 and 4 pieces give 24.
            ThongTinThep(5) = Val(ThongTinThep(2)) * Val(ThongTinThep(4)) / 1000
            Select Case KThep
                ' Q only fills the parser's H slot and is not used by this case.
                Case 501 : Tenblk = "TKH_B1" : KhoiLuong1mThepHinhL2(ThongTinThep(1), Chuoi, b, Q, Wd)
                    ThongTinThep(1) = Chuoi & b & "X" & Wd
                    ' (b + |b − Wd|) × Wd square millimetres times length: L-75X6 with 1000 gives
                    ' (75 + 69) × 6 = 864, so about 6.78 kg.
                    ThongTinThep(6) = ((b + Math.Abs(b - Wd)) * Wd * 7850 * Val(ThongTinThep(2))) / (10 ^ 9)
                    ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                ' The area is first × second minus (second − third) × (first − 2 × fourth). For
                ' example, H-300X300X10X12 with L 1000 gives 90000 − 290 × 276 = 9960 mm², which
                ' is 78.19 kg.
                Case 502 : Tenblk = "TKH_B2" : LocChuoiVanBanI(ThongTinThep(1), Chuoi, b, Q, c, Wd)
                    ' The rebuilt text keeps the parsed prefix and joins the numbers with
                    ' uppercase X.
                    ThongTinThep(1) = Chuoi & b & "X" & Q & "X" & c & "X" & Wd
                    ThongTinThep(6) = ((b * Q - (Q - c) * (b - 2 * Wd)) * 7850 * Val(ThongTinThep(2))) / (10 ^ 9)
                    ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 503 : Tenblk = "TKH_B3" : KhoiLuong1mThepHinhL1(ThongTinThep(1), Chuoi, b, Q, Wd)
                    ThongTinThep(1) = Chuoi & b & "X" & Q & "X" & Wd
                    ' (b + |Q − Wd|) × Wd times length: L-75X50X6 with 1000 gives (75 + 44) × 6 =
                    ' 714, about 5.605 kg after rounding.
                    ThongTinThep(6) = ((b + Math.Abs(Q - Wd)) * Wd * 7850 * Val(ThongTinThep(2))) / (10 ^ 9)
                    ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 504 : Tenblk = "TKH_B4"
                    ' Per-metre mass from KhoiLuong1mThepHinhU times length in metres; an unknown
                    ' size gives 0 after that function's message.
                    ThongTinThep(6) = KhoiLuong1mThepHinhU(Quycach) * Val(ThongTinThep(2)) / 1000 : ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 505 : Tenblk = "TKH_B5" : LocChuoiVanBan(ThongTinThep(1), a, b, d, 0, 0)
                    ' (a + 2(b − d)) × d times length: C-100X50X5 over 6000 gives 950 square
                    ' millimetres, about 44.745 kg.
                    ThongTinThep(1) = "C-" & a & "X" & b & "X" & d : ThongTinThep(6) = ((a + 2 * (b - d)) * d / (1000 ^ 3)) * 7850 * Val(ThongTinThep(2))
                    ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 506 : Tenblk = "TKH_B6"
                    ThongTinThep(6) = KhoiLuong1mThepHop(Quycach) * Val(ThongTinThep(2)) / 1000 : ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 507 : Tenblk = "TKH_B7" : LocChuoiVanBan(ThongTinThep(1), a, b, d, eq, 0)
                    ThongTinThep(1) = "C-" & a & "X" & b & "X" & d & "X" & eq
                    ' (a + 2(b − 2eq) + 2d) × eq: C-200X75X20X2 gives 200 + 142 + 40 = 382, times
                    ' 2 is 764 square millimetres.
                    ThongTinThep(6) = ((a + 2 * (b - 2 * eq) + 2 * d) * eq * 7850 * Val(ThongTinThep(2))) / (10 ^ 9)
                    ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 508 : Tenblk = "TKH_B8" : LocChuoiVanBan(ThongTinThep(1), a, b, d, eq, Wd)
                    ThongTinThep(1) = "Z-" & a & "X" & b & "X" & d & "X" & eq & "X" & Wd
                    ' (a + (b − 2Wd) + (d − 2Wd) + 2eq) × Wd with the fifth number as thickness:
                    ' Z-200X70X75X20X2 gives 377 × 2 = 754 square millimetres.
                    ThongTinThep(6) = ((a + (b - 2 * Wd) + (d - 2 * Wd) + 2 * eq) * Wd * 7850 * Val(ThongTinThep(2))) / (10 ^ 9)
                    ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 509 : Tenblk = "TKH_B9" : LocChuoiVanBan(ThongTinThep(1), a, b, d, 0, 0)
                    ThongTinThep(1) = "CN-" & a & "X" & b & "X" & d
                    ' Cases 509 to 513 have no run length, so slots 2 and 5 show a blank and the
                    ' mass comes from the size numbers alone.
                    ThongTinThep(2) = " " : ThongTinThep(5) = " "
                    ' a × b × d as a volume: 200X300X10 gives 600000, about 4.71 kg each.
                    ThongTinThep(6) = (a * b * d * 7850) / (10 ^ 9) : ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 510 : Tenblk = "TKH_B10" : LocChuoiVanBan(ThongTinThep(1), a, b, d, 0, 0)
                    ThongTinThep(1) = "TG-" & a & "X" & b & "X" & d
                    ThongTinThep(2) = " " : ThongTinThep(5) = " "
                    ' Half of the same product.
                    ThongTinThep(6) = (a * b * d * 7850) / (10 ^ 9) / 2 : ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 511 : Tenblk = "TKH_B11" : LocChuoiVanBan(ThongTinThep(1), a, b, d, 0, 0)
                    ThongTinThep(1) = "BH-" & a & "X" & b & "X" & d
                    ThongTinThep(2) = " " : ThongTinThep(5) = " "
                    ThongTinThep(6) = (a * b * d * 7850) / (10 ^ 9) : ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 512 : Tenblk = "TKH_B12" : LocChuoiVanBan(ThongTinThep(1), a, b, 0, 0, 0)
                    ThongTinThep(1) = "TR-" & a & "X" & b
                    ThongTinThep(2) = " " : ThongTinThep(5) = " "
                    ' π a²/4 × b, with π as 3.1416: TR-20X100 gives 31416, about 0.247 kg.
                    ThongTinThep(6) = (3.1416 * (a ^ 2) * b / 4) * 7850 / (10 ^ 9) : ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 513 : Tenblk = "TKH_B13" : LocChuoiVanBan(ThongTinThep(1), a, b, d, eq, 0)
                    ThongTinThep(1) = "TH-" & a & "X" & b & "X" & d & "X" & eq
                    ThongTinThep(2) = " " : ThongTinThep(5) = " "
                    ' Half of (a + b) × d × eq.
                    ThongTinThep(6) = (((a + b) * d * eq) * 7850) / (10 ^ 9) / 2 : ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 514 : Tenblk = "TKH_B14" : LocChuoiVanBan(ThongTinThep(1), a, b, 0, 0, 0)
                    ThongTinThep(1) = "D" & a & "X" & b
                    ' Ring area π(a² − (a − 2b)²)/4 times a length read with CDbl: D60X3 gives
                    ' (3600 − 2916) × 0.7854 ≈ 537.2 square millimetres, about 4.22 kg per 1000.
                    ThongTinThep(6) = ((((3.1416 * (((a ^ 2) - (a - 2 * b) ^ 2) / 4))) * 7850) / (10 ^ 9)) * CDbl(ThongTinThep(2))
                    ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
                Case 515 : Tenblk = "TKH_B15" : LocChuoiVanBan(ThongTinThep(1), a, b, 0, 0, 0)
                    ThongTinThep(1) = a & "X" & b
                    ThongTinThep(6) = (a * b * 7850) / (10 ^ 9) : ThongTinThep(7) = Val(ThongTinThep(6)) * Val(ThongTinThep(4))
            End Select
            ' Both masses are rounded to three decimals only here, after every case.
            ThongTinThep(6) = Math.Round(Val(ThongTinThep(6)), 3)
            ThongTinThep(7) = Math.Round(Val(ThongTinThep(7)), 3)
            ChenBLha(rec, True, ThongTinThep, Dchen, Tenblk, Tle, KThep)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(ex.Message)
        End Try

    End Sub

End Class
