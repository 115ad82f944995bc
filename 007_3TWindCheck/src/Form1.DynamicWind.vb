' Builds the per-story table DGGD and the list of selectable modes in DangDD for the chosen
' direction. Tinhgiodong copies story values from DGStory, DG2 and DGCentermass and picks a mass
' column by its header. It derives column 5 from DG_Start heights, Parapet, Goctoado and a width
' column that depends on Phuong. Changing Phuong rebuilds DangDD from DGDD, using a cutoff taken
' from the roman-numeral prefix of vunggio. Choosing a DangDD entry runs the whole calculation
' chain in a fixed order inside one Try, and any failure ends in a single message box.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds DGGD from scratch on each call. Output row Cp reads row Cp of DGStory, DG2,
    ''' DGCentermass and DG_Start, so these grids must list stories in the same order and have at
    ''' least as many rows as the loop visits.
    ''' </summary>
    Public Sub Tinhgiodong()
        Dim Ccm As Integer, Cp As Integer
        Dim Ccmphiy As Integer
        DGGD.Rows.Clear()
        Dim L2 As Double, bangtang As Double
        Dim Dautang As Boolean
        ' An empty or "0" Goctoado gives 0. Any other text is converted implicitly, so non-numeric
        ' text throws, which ends in the message box of Mode_SelectedIndexChanged.
        If Goctoado.Text = "0" Then
            bangtang = 0.0
        ElseIf Goctoado.Text = "" Then
            bangtang = 0.0
        Else
            bangtang = Goctoado.Text
        End If
        ' Dautang selects the last-row formula below: False adds half the last row's own height
        ' and half of bangtang, while True adds its full height and the full bangtang.
        If My.Settings.FullTang1 = False Then
            Dautang = False
        Else
            Dautang = True
        End If
        ' The branches differ in the mass header they accept, where columns 1 and 3 come from, and
        ' how many rows they fill. "9.7.4" and "2016" loop to DGStory.RowCount - 3, and the other
        ' branch loops to RowCount - 2.
        If ETABS.Text = "9.7.4" Then
            ' The first column whose upper-cased header is "MASSX" wins, and GoTo leaves the loop
            ' on that match.
            For Ccm = 0 To DGCentermass.ColumnCount - 1
                If UCase(DGCentermass.Columns(Ccm).HeaderText) = "MASSX" Then
                    Ccmphiy = Ccm
                    GoTo DenCcmphiy1
                End If
            Next
DenCcmphiy1:
            ' Column 0 gets the 1-based row number, and column 5 gets a height sum times a width,
            ' rounded to 2 decimals.
            For Cp = 0 To DGStory.RowCount - 3
                DGGD.Rows.Add(CStr(Cp + 1))
                DGGD.Rows(Cp).Cells(1).Value = DGStory.Rows(Cp).Cells(0).Value
                DGGD.Rows(Cp).Cells(2).Value = DGCentermass.Rows(Cp).Cells(1).Value
                DGGD.Rows(Cp).Cells(3).Value = CDbl(DG2.Rows(Cp).Cells(3).Value)
                DGGD.Rows(Cp).Cells(4).Value = Math.Round(DGCentermass.Rows(Cp).Cells(Ccmphiy).Value, 2)
                ' In "Phương X" the width is DG_Start column 2, and in any other direction it is
                ' column 3. Example with DG_Start column 1 heights 3.6, 3.3, 4.5, Parapet 1.2 and
                ' width 20: row 0 gives (1.8 + 1.2) * 20 = 60, and row 1 gives (1.8 + 1.65) * 20 =
                ' 69.
                If Phuong.Text = "Phương X" Then
                    If Cp = 0 Then
                        ' Row 0 adds Parapet to half its own height. The + operator converts
                        ' Parapet.Text to Double, so that text must be numeric.
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2 + Parapet.Text) * DG_Start.Rows(Cp).Cells(2).Value, 2)
                    ElseIf Cp = DG_Start.RowCount - 2 Then
                        ' In this direction the last row is matched against DG_Start.RowCount - 2,
                        ' and in the other against DG2.RowCount - 2. Continuing the example with
                        ' bangtang 1.0: False gives 1.65 + 2.25 + 0.5 = 4.4, times 20 = 88, and
                        ' True gives 1.65 + 4.5 + 1.0 = 7.15, times 20 = 143.
                        If Dautang = False Then
                            L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) + bangtang / 2
                        Else
                            L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value)) + bangtang
                        End If
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round(L2 * CDbl(DG_Start.Rows(Cp).Cells(2).Value), 2)
                    Else
                        ' A middle row takes half the previous row's height plus half of its own.
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) * CDbl(DG_Start.Rows(Cp).Cells(2).Value), 2)
                    End If
                ElseIf Cp = 0 Then
                    DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2 + Parapet.Text) * DG_Start.Rows(Cp).Cells(3).Value, 2)
                ElseIf Cp = DG2.RowCount - 2 Then
                    ' Same last-row rule as above, with the width from column 3.
                    If Dautang = False Then
                        L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) + bangtang / 2
                    Else
                        L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value)) + bangtang
                    End If
                    DGGD.Rows(Cp).Cells(5).Value = Math.Round(L2 * CDbl(DG_Start.Rows(Cp).Cells(3).Value), 2)
                Else
                    DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) * CDbl(DG_Start.Rows(Cp).Cells(3).Value), 2)
                End If
            Next
        ElseIf ETABS.Text = "2016" Then
            For Ccm = 0 To DGCentermass.ColumnCount - 1
                If UCase(DGCentermass.Columns(Ccm).HeaderText) = "MASSX" Then
                    Ccmphiy = Ccm
                    GoTo DenCcmphiy2
                End If
            Next
DenCcmphiy2:
            ' Same layout as the "9.7.4" branch, except that column 3 is copied unconverted from
            ' DGStory column 2.
            For Cp = 0 To DGStory.RowCount - 3
                DGGD.Rows.Add(CStr(Cp + 1))
                DGGD.Rows(Cp).Cells(1).Value = DGStory.Rows(Cp).Cells(0).Value
                DGGD.Rows(Cp).Cells(2).Value = DGCentermass.Rows(Cp).Cells(1).Value
                DGGD.Rows(Cp).Cells(3).Value = DGStory.Rows(Cp).Cells(2).Value
                DGGD.Rows(Cp).Cells(4).Value = Math.Round(DGCentermass.Rows(Cp).Cells(Ccmphiy).Value, 2)
                If Phuong.Text = "Phương X" Then
                    If Cp = 0 Then
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2 + Parapet.Text) * DG_Start.Rows(Cp).Cells(2).Value, 2)
                    ElseIf Cp = DG_Start.RowCount - 2 Then
                        If Dautang = False Then
                            L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) + bangtang / 2
                        Else
                            L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value)) + bangtang
                        End If
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round(L2 * CDbl(DG_Start.Rows(Cp).Cells(2).Value), 2)

                    Else
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) * CDbl(DG_Start.Rows(Cp).Cells(2).Value), 2)
                    End If
                Else
                    If Cp = 0 Then
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2 + Parapet.Text) * DG_Start.Rows(Cp).Cells(3).Value, 2)
                    ElseIf Cp = DG2.RowCount - 2 Then
                        If Dautang = False Then
                            L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) + bangtang / 2
                        Else
                            L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value)) + bangtang
                        End If
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round(L2 * CDbl(DG_Start.Rows(Cp).Cells(3).Value), 2)
                    Else
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) * CDbl(DG_Start.Rows(Cp).Cells(3).Value), 2)
                    End If
                End If
            Next
        Else
            ' This branch also accepts the header "MASS X" with a space.
            For Ccm = 0 To DGCentermass.ColumnCount - 1
                If UCase(DGCentermass.Columns(Ccm).HeaderText) = "MASS X" Or UCase(DGCentermass.Columns(Ccm).HeaderText) = "MASSX" Then
                    Ccmphiy = Ccm
                    GoTo DenCcmphiy3
                End If
            Next
DenCcmphiy3:
            ' Fills one row more than the other branches and takes the story name and column 3
            ' from DG2.
            For Cp = 0 To DGStory.RowCount - 2
                DGGD.Rows.Add(CStr(Cp + 1))
                DGGD.Rows(Cp).Cells(1).Value = DG2.Rows(Cp).Cells(1).Value
                DGGD.Rows(Cp).Cells(2).Value = DGCentermass.Rows(Cp).Cells(1).Value
                DGGD.Rows(Cp).Cells(3).Value = DG2.Rows(Cp).Cells(3).Value
                DGGD.Rows(Cp).Cells(4).Value = Math.Round(DGCentermass.Rows(Cp).Cells(Ccmphiy).Value, 2)
                If Phuong.Text = "Phương X" Then
                    If Cp = 0 Then
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2 + Parapet.Text) * DG_Start.Rows(Cp).Cells(2).Value, 2)

                    ElseIf Cp = DG_Start.RowCount - 2 Then
                        If Dautang = False Then
                            L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) + bangtang / 2
                        Else
                            L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value)) + bangtang
                        End If
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round(L2 * CDbl(DG_Start.Rows(Cp).Cells(2).Value), 2)
                    Else
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) * CDbl(DG_Start.Rows(Cp).Cells(2).Value), 2)
                    End If
                Else
                    If Cp = 0 Then
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2 + Parapet.Text) * DG_Start.Rows(Cp).Cells(3).Value, 2)
                    ElseIf Cp = DG2.RowCount - 2 Then
                        If Dautang = False Then
                            L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) + bangtang / 2
                        Else
                            L2 = (CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value)) + bangtang
                        End If
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round(L2 * CDbl(DG_Start.Rows(Cp).Cells(3).Value), 2)
                    Else
                        DGGD.Rows(Cp).Cells(5).Value = Math.Round((CDbl(DG_Start.Rows(Cp - 1).Cells(1).Value) / 2 + CDbl(DG_Start.Rows(Cp).Cells(1).Value) / 2) * CDbl(DG_Start.Rows(Cp).Cells(3).Value), 2)
                    End If
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Besides rebuilding the DangDD list, also empties DGPHIY and the DangDD text.
    ''' </summary>
    Private Sub Phuong_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Phuong.SelectedIndexChanged

        DGPHIY.Rows.Clear()
        DangDD.Items.Clear()
        DangDD.Text = ""
        ' vunggio.Text must have a "." after the roman numeral. With none, InStr returns 0, Left
        ' gets a length of -1 and throws.
        Dim B As Integer = InStr(vunggio.Text, ".")
        Dim romanphiy As String = Microsoft.VisualBasic.Left(vunggio.Text, B - 1), Vung As Double
        If romanphiy = "I" Then
            Vung = 1.1
        ElseIf romanphiy = "II" Then
            Vung = 1.3
        ElseIf romanphiy = "III" Then
            Vung = 1.6
        ElseIf romanphiy = "IV" Then
            Vung = 1.7
        ElseIf romanphiy = "V" Then
            Vung = 1.9
        End If
        ' B is reused here as the row index over DGDD.
        For B = 0 To DGDD.RowCount - 1
            ' Keeps rows whose column 6 starts with the last character of Phuong.Text ("X" for
            ' "Phương X") and whose column 5 is below Vung. Example: "X1" with 0.8 in zone II
            ' passes, since 0.8 < 1.3, and is listed as "Dạng 1".
            If Microsoft.VisualBasic.Left(DGDD.Rows(B).Cells(6).Value, 1) = Microsoft.VisualBasic.Right(Phuong.Text, 1) Then
                If CDbl(DGDD.Rows(B).Cells(5).Value) < Vung Then
                    ' The label uses only the last character of column 6.
                    DangDD.Items.Add("Dạng " & Microsoft.VisualBasic.Right(DGDD.Rows(B).Cells(6).Value, 1))
                End If
            End If
        Next
    End Sub
    Private Sub Mode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DangDD.SelectedIndexChanged
        ' The steps run in this order. An exception in any step skips the rest, leaves the grids
        ' as filled so far, and shows one generic message.
        Try
            RadioButton2.Checked = True
            Tinhgiotinh()
            TabControl1.SelectedIndex = 2
            DGPHIY.Rows.Clear()
            ' DGPHIY is emptied just before Tinhgiodong rebuilds DGGD, so both tables start empty
            ' for this pass.
            Tinhgiodong()
            Xacdinhmode()
            Timuxuy()
            xacdinhphiy()
            HSKKG()
            TinhWindloaddong()
        Catch ex As Exception
            MsgBox(" Vui lòng kiểm tra lại !", MsgBoxStyle.Information, "BELVATRO-Winload")
        End Try

    End Sub


End Class
