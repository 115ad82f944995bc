' Windows form that sizes reinforced concrete beam sections in bending and keeps the results in a
' 17-column grid. The material pickers fill the Rb and RS text boxes. Dientichbotri turns the
' chosen bars into a provided area in Atk, and tinhtoan reads Rb, RS and Atk to get the required
' area and a pass/fail verdict. sumarife copies the form into a grid row and loadbeam copies a row
' back, both with the same column order. SAVEFILE writes the grid as tab-separated text to a path
' kept in the form's title.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the strength for the chosen concrete grade into Rb, which tinhtoan uses as the concrete
    ''' design strength; a grade not in the list leaves Rb as it was.
    ''' </summary>
    Private Sub Betong_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Betong.SelectedIndexChanged
        Select Case Betong.Text

            Case "B15" : Rb.Text = 8.5
            Case "B20" : Rb.Text = 11.5
            Case "B22.5" : Rb.Text = 13.0
            Case "B25" : Rb.Text = 14.5
            Case "B30" : Rb.Text = 17.0
            Case "B35" : Rb.Text = 19.5
            Case "B40" : Rb.Text = 22.0
            Case "B45" : Rb.Text = 25.0
            Case "B50" : Rb.Text = 27.5
            Case "B55" : Rb.Text = 30.0
            Case "B60" : Rb.Text = 33.0

        End Select

    End Sub

    ''' <summary>
    ''' Puts the strength for the chosen steel grade into RS, which tinhtoan uses both in the strain
    ''' limit and in the steel area formula.
    ''' </summary>
    Private Sub Cotthep_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cotthep.SelectedIndexChanged
        Select Case Cotthep.Text

            Case "CB-240T" : RS.Text = 210
            Case "CB-300V" : RS.Text = 260
            Case "CB-400V" : RS.Text = 350
            Case "CB-500V" : RS.Text = 435
            Case "CB-600V" : RS.Text = 520


        End Select

    End Sub


    ''' <summary>
    ''' Works in kN·m for M, cm for B, H and abv, and N/mm² for Rb and RS, giving areas in cm². Text
    ''' is converted implicitly and there is no handler, so non-numeric input throws to the caller.
    ''' </summary>
    Public Sub tinhtoan()
        Dim Mval, Kim1, amr, khang, Bval, Hval, ab, n1val, n2val, d1val, d2val, h01, k, ES, thep As Double
        Dim A_m1, kieu As Single
        Dim A_SYC1 As Object
        Mval = M.Text : Bval = B.Text : Hval = H.Text : ab = abv.Text
        n1val = n1.Text : n2val = n2.Text : d1val = d1.Text : d2val = d2.Text
        ' Effective depth is total height minus cover, e.g. 50 − 5 = 45 cm.
        h01 = Hval - ab
        ' The modulus depends on the steel grade, and it sets the yield strain used for the depth
        ' limit below.
        If Cotthep.Text = "CB-500V" Then
            ES = 1.9 * 100000
        ElseIf Cotthep.Text = "CB-400V" Then
            ES = 2.0 * 100000
        Else
            ES = 2.1 * 100000
        End If
        k = RS.Text / ES
        ' Limit relative depth of the compression zone from the steel yield strain and the 0.0035
        ' strain. For CB-400V, k = 350/200000 = 0.00175, so Kim1 = 0.8/1.5 ≈ 0.533.
        Kim1 = 0.8 / (1 + (k) / 0.0035)
        ' Limit moment coefficient for that depth, e.g. 0.533 × (1 − 0.267) ≈ 0.391.
        amr = Kim1 * (1 - (Kim1 / 2))
        ' Scales M to N·mm and B and h01 to mm so the coefficient has no unit. For M = 100, Rb =
        ' 11.5, B = 25 and h01 = 45 it gives about 0.172. A_m1 is a Single. A zero width or depth
        ' gives Infinity or NaN, and both take the Else branch.
        A_m1 = Abs(Mval) * 1000000 / Rb.Text / (Bval * 10) / (h01 * 10) / (h01 * 10)
        If A_m1 < amr Then
            kieu = 0.5 * (1 + (1 - (2 * A_m1)) ^ 0.5)
            ' Steel area from the coefficient: 11.5·250·450·(1 − √0.656)/350 ≈ 702 mm², and the
            ' final /100 makes it about 7.02 cm².
            thep = (Rb.Text * Bval * 10 * h01 * 10 * (1 - Sqrt(1 - (2 * A_m1)))) / RS.Text / 100
            ' Minimum area from the Hamluong percentage of B·h01.
            khang = Hamluong.Text * Bval * h01 / 100
            A_SYC1 = Math.Round(Math.Max(thep, khang), 2)
        Else
            ' When the coefficient reaches the limit, no area is computed and this text marker
            ' goes in its place.
            A_SYC1 = "T.T.D"
        End If
        la_M1.Text = M.Text : la_b1.Text = B.Text : La_h01.Text = h01 : la_am1.Text = Math.Round(A_m1, 3)
        La_xim1.Text = Math.Round(Kim1, 3) : la_ar.Text = Math.Round(amr, 3) : La_Asyc1.Text = A_SYC1

        ' With "T.T.D" there is no area to compare, so the section does not pass.
        If TypeOf A_SYC1 Is String Then la_uyc.Text = A_SYC1 : la_KL.Text = "K. Đạt" : la_hsat.Text = 0 : Exit Sub
        ' Required reinforcement as a percentage of B·h01.
        la_uyc.Text = Math.Round(((A_SYC1) / (Bval) / (h01)) * 100, 2)
        ' Compares against the provided area last written to Atk by Dientichbotri or loadbeam. The
        ' ratio shown is provided over required, so it is at least 1 exactly when the section
        ' passes.
        If A_SYC1 <= CDbl(Atk.Text) Then
            la_KL.Text = "Đạt"
            la_hsat.Text = Math.Round(CDbl(Atk.Text) / A_SYC1, 2)
        Else : la_KL.Text = "K. Đạt"
            la_hsat.Text = Math.Round(CDbl(Atk.Text) / A_SYC1, 2)
        End If

    End Sub

    Public Sub Dientichbotri()

        Try
            Dim n1val, n2val, d1val, d2val, Bval, Hval, ab, Atkval, h01 As Double
            n1val = n1.Text : n2val = n2.Text
            d1val = d1.Text : d2val = d2.Text
            Bval = B.Text : Hval = H.Text : ab = abv.Text
            h01 = Hval - ab
            ' Each group is n bars of diameter d in mm, with π taken as 3.14 and /100 giving cm².
            ' For example, 2d20 + 2d18 gives (628 + 508.68)/100 ≈ 11.37 cm².
            Atkval = Math.Round((((n1val * d1val ^ 2) * 3.14 / 4) + (n2val * d2val ^ 2) * 3.14 / 4) / 100, 2)
            ' On any conversion error the empty handler leaves Atk and la_utk unchanged.
            Atk.Text = Atkval : la_utk.Text = Math.Round(((Atkval / Bval / h01) * 100), 2)

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' A beam is identified by name (column 1) plus position (column 2). Only the first row that
    ''' matches is offered for overwrite.
    ''' </summary>
    Public Sub sumarife()
        ' The upper bound leaves out the grid's last row.
        For i As Integer = 0 To DataGridView1.RowCount - 2
            If Tendam.Text = DataGridView1.Rows(i).Cells(1).Value AndAlso Vitri.Text = DataGridView1.Rows(i).Cells(2).Value Then
                Dim ms As Object = MsgBox("Dầm " & Tendam.Text & " đã có !!!" & vbCrLf & "Bạn có muốn ghi đè không ???", vbQuestion + vbYesNo, "BELVATRO-Soft")
                If ms = vbYes Then
                    DataGridView1.Rows(i).Cells(0).Value = Tang.Text
                    DataGridView1.Rows(i).Cells(1).Value = Tendam.Text
                    DataGridView1.Rows(i).Cells(2).Value = Vitri.Text
                    DataGridView1.Rows(i).Cells(3).Value = B.Text
                    DataGridView1.Rows(i).Cells(4).Value = H.Text
                    DataGridView1.Rows(i).Cells(5).Value = abv.Text
                    DataGridView1.Rows(i).Cells(6).Value = H.Text - abv.Text
                    DataGridView1.Rows(i).Cells(7).Value = M.Text
                    DataGridView1.Rows(i).Cells(8).Value = la_am1.Text
                    DataGridView1.Rows(i).Cells(9).Value = La_Asyc1.Text
                    DataGridView1.Rows(i).Cells(10).Value = la_uyc.Text
                    DataGridView1.Rows(i).Cells(11).Value = n1.Text & "d" & d1.Text
                    DataGridView1.Rows(i).Cells(12).Value = n2.Text & "d" & d2.Text
                    DataGridView1.Rows(i).Cells(13).Value = Atk.Text
                    DataGridView1.Rows(i).Cells(14).Value = la_utk.Text
                    DataGridView1.Rows(i).Cells(15).Value = la_KL.Text
                    DataGridView1.Rows(i).Cells(16).Value = la_hsat.Text
                    ' After an overwrite, it skips adding a row and the saved message and goes
                    ' straight to recoloring.
                    GoTo Tomau
                ElseIf ms = vbNo Then
                    ' Declining leaves the grid unchanged and skips recoloring too.
                    Exit Sub
                End If
            End If
        Next
        ' Column 6 holds H − abv as a computed number rather than text; SAVEFILE relies on this.
        DataGridView1.Rows.Add(Tang.Text, Tendam.Text, Vitri.Text, B.Text, H.Text, abv.Text, H.Text - abv.Text,
                               M.Text, la_am1.Text, La_Asyc1.Text, la_uyc.Text, n1.Text & "d" & d1.Text,
                               n2.Text & "d" & d2.Text, Atk.Text, la_utk.Text, la_KL.Text, la_hsat.Text)
        MsgBox("Đã lưu xong dầm " & Tendam.Text, 64, "BELVATRO-Soft")

Tomau:
        For i As Integer = 0 To DataGridView1.RowCount - 2
            ' Rows whose position is "Trên" get an Azure background. Other rows are not reset, so
            ' earlier colors stay.
            If DataGridView1.Rows(i).Cells(2).Value = ("Trên") Then
                DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(3).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(4).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(5).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(6).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(7).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(8).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(9).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(10).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(11).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(12).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(13).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(14).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(15).Style.BackColor = Color.Azure
                DataGridView1.Rows(i).Cells(16).Style.BackColor = Color.Azure
            End If
            ' The verdict cell is green only when the ratio in column 16 is numeric and at least
            ' 1. The "0" written for the text marker shows red.
            If IsNumeric(DataGridView1.Rows(i).Cells(16).Value) AndAlso CDbl(DataGridView1.Rows(i).Cells(16).Value) >= 1 Then
                DataGridView1.Rows(i).Cells(15).Style.ForeColor = Color.Green
            Else : DataGridView1.Rows(i).Cells(15).Style.ForeColor = Color.Red
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reverses sumarife's column layout. Errors, such as no current row, are swallowed, and any
    ''' fields already filled stay filled.
    ''' </summary>
    Public Sub loadbeam()
        Try
            Dim vTempLocation As Integer
            Dim i As Integer = DataGridView1.CurrentRow.Index
            Tang.Text = DataGridView1.Rows(i).Cells(0).Value
            Tendam.Text = DataGridView1.Rows(i).Cells(1).Value
            Vitri.Text = DataGridView1.Rows(i).Cells(2).Value
            B.Text = DataGridView1.Rows(i).Cells(3).Value
            H.Text = DataGridView1.Rows(i).Cells(4).Value
            abv.Text = DataGridView1.Rows(i).Cells(5).Value
            ' The stored effective depth goes to the label directly rather than being recomputed.
            La_h01.Text = DataGridView1.Rows(i).Cells(6).Value
            M.Text = DataGridView1.Rows(i).Cells(7).Value
            la_am1.Text = DataGridView1.Rows(i).Cells(8).Value
            La_Asyc1.Text = DataGridView1.Rows(i).Cells(9).Value
            la_uyc.Text = DataGridView1.Rows(i).Cells(10).Value
            Dim s1 As String = DataGridView1.Rows(i).Cells(11).Value
            ' Splits text such as "3d20" at the first "d": InStr gives 2, Left takes "3", and
            ' Right takes the last 4 − 2 = 2 characters, "20". Without a "d", Left gets −1 and
            ' throws.
            vTempLocation = InStr(s1, "d")
            n1.Text = Microsoft.VisualBasic.Left(s1, vTempLocation - 1)
            d1.Text = Microsoft.VisualBasic.Right(s1, Len(s1) - vTempLocation)
            Dim s2 As String = DataGridView1.Rows(i).Cells(12).Value
            vTempLocation = InStr(s2, "d")
            n2.Text = Microsoft.VisualBasic.Left(s2, vTempLocation - 1)
            d2.Text = Microsoft.VisualBasic.Right(s2, Len(s2) - vTempLocation)
            Atk.Text = DataGridView1.Rows(i).Cells(13).Value
            la_utk.Text = DataGridView1.Rows(i).Cells(14).Value
            la_KL.Text = DataGridView1.Rows(i).Cells(15).Value
            la_hsat.Text = DataGridView1.Rows(i).Cells(16).Value
            TabControl1.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the current material choices and strengths to the second set of display fields.
    ''' </summary>
    Public Sub betongcothep()

        Try
            BT2.Text = Betong.Text
            CT2.Text = Cotthep.Text
            Muy2.Text = Hamluong.Text
            RB2.Text = Rb.Text
            Rs2.Text = RS.Text

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Builds one tab-separated line per grid row, with CRLF only between lines, in the same column
    ''' order as sumarife.
    ''' </summary>
    Public Sub SAVEFILE()
        Try
            Dim data As String
            data = ""
            With DataGridView1
                For i As Integer = 0 To DataGridView1.RowCount - 2
                    ' The first row starts the string and later rows are appended after a line
                    ' break.
                    If data <> "" Then
                        data = data + vbCrLf + .Rows(i).Cells(0).Value + vbTab + .Rows(i).Cells(1).Value +
                            vbTab + .Rows(i).Cells(2).Value + vbTab + .Rows(i).Cells(3).Value +
                            vbTab + .Rows(i).Cells(4).Value + vbTab + .Rows(i).Cells(5).Value +
                            vbTab + .Rows(i).Cells(6).Value.ToString + vbTab + .Rows(i).Cells(7).Value +
                            vbTab + .Rows(i).Cells(8).Value + vbTab + .Rows(i).Cells(9).Value +
                            vbTab + .Rows(i).Cells(10).Value + vbTab + .Rows(i).Cells(11).Value +
                            vbTab + .Rows(i).Cells(12).Value + vbTab + .Rows(i).Cells(13).Value +
                            vbTab + .Rows(i).Cells(14).Value + vbTab + .Rows(i).Cells(15).Value +
                            vbTab + .Rows(i).Cells(16).Value
                    Else
                        data = .Rows(i).Cells(0).Value + vbTab + .Rows(i).Cells(1).Value +
                            vbTab + .Rows(i).Cells(2).Value + vbTab + .Rows(i).Cells(3).Value +
                            vbTab + .Rows(i).Cells(4).Value + vbTab + .Rows(i).Cells(5).Value +
                            vbTab + .Rows(i).Cells(6).Value.ToString + vbTab + .Rows(i).Cells(7).Value +
                            vbTab + .Rows(i).Cells(8).Value + vbTab + .Rows(i).Cells(9).Value +
                            vbTab + .Rows(i).Cells(10).Value + vbTab + .Rows(i).Cells(11).Value +
                            vbTab + .Rows(i).Cells(12).Value + vbTab + .Rows(i).Cells(13).Value +
                            vbTab + .Rows(i).Cells(14).Value + vbTab + .Rows(i).Cells(15).Value +
                            vbTab + .Rows(i).Cells(16).Value
                    End If

                Next
            End With
            ' After a first save the title is "BELVATRO-Beam| " plus the path. Any other title is
            ' taken to hold a path, so the file is rewritten without a dialog.
            If Text <> "BELVATRO-Beam" Then
                ' Strips the 15-character "BELVATRO-Beam| " prefix to recover the path.
                Dim dir As String = Microsoft.VisualBasic.Right(Text, Microsoft.VisualBasic.Len(Text) - 15)
                Dim file As New System.IO.StreamWriter(dir)
                file.Write(data)
                file.Close()
            Else
                Dim SaveFileDialog1 As New SaveFileDialog
                SaveFileDialog1.Filter = "Beam Save (*.Beam)|*.Beam| All Files|*.*"
                SaveFileDialog1.ShowDialog()
                Dim dir As String
                dir = SaveFileDialog1.FileName
                ' A cancelled dialog leaves FileName empty, so nothing is written.
                If dir = "" Then Exit Sub
                Dim file As New System.IO.StreamWriter(dir)
                file.Write(data)
                file.Close()
                MsgBox("Đã lưu xong file !", 64, "BELVATRO-Soft")
                ' Storing the path in the title makes later saves go to this file without asking.
                Text = "BELVATRO-Beam| " & dir
            End If
        Catch ex As Exception
            ' Any failure while building or writing the data only shows this message, and the file
            ' may be left partly written.
            MsgBox("Vui lòng kiểm tra lại !", vbInformation, "BELVATRO-Soft")
        End Try
    End Sub


End Class
