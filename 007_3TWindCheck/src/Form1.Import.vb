' Loads ETABS output tables from an Access database through OLE DB into the form's DataGridViews,
' fills DG_Start with story names and heights, and computes each story's plan extents. import2018
' and import974 follow the same path: they offer to clear old data with Del_all, then ask for a
' file. Next they read seven named tables in a fixed order into DGStory, DGDV, DGPOINTC, DGPONTS,
' DGBuild, DGCentermass and DGMoldal, check the unit text in DGDV, and copy story rows into
' DG_Start. Each import writes its layout tag into ETABS.Text, and TIML branches on that tag, so
' an import must run before TIML.
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports the newer .accdb output layout. Thieu is reset at the start and set True on the
    ''' cancel and missing-table paths.
    ''' </summary>
    Sub import2018()
        Dim Table_name As String
        Dim Int_Col_Szx As Integer
        Dim Index_Name As Integer
        Dim Index_Height As Integer
        Thieu = False
        ' The "2018" tag sends TIML to its final Else branch, which reads point coordinates from
        ' fixed columns 2 and 3.
        ETABS.Text = "2018"
        ' When the story grid already holds data, the user must agree to clear it before the
        ' import continues; answering No leaves the method with the old data untouched.
        If DGStory.Rows.Count > 0 Then
            Dim del2 As Integer = MsgBox(" Bạn có muốn xóa hết dữ liệu cũ ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "BELVATRO-Windload")
            If Not (del2 = vbNo) Then
                Call Del_all()
            Else
                Exit Sub
            End If
        End If

        Dim OpenFile As New OpenFileDialog()
        OpenFile.Filter = " Etabs 2018-202x Output (*.accdb)|*.accdb| All Files|*.*"
        OpenFile.ShowDialog()
        ' FileName is an empty string when the dialog is cancelled, which ends the import here.
        Dim connectionPath As String = OpenFile.FileName
        If connectionPath = "" Then
            Thieu = True
            Exit Sub
        End If
        Dim HT As New Form1
        ' Index 0 is unused. Slots 1 to 7 line up with the Select Case branches below and with the
        ' table named in the Catch message.
        Dim Table_array(7) As String
        Table_array(1) = "Story Definitions"
        Table_array(2) = "Program Control"
        Table_array(3) = "Point Bays"
        Table_array(4) = "Joint Assignments - Summary"
        Table_array(5) = "Diaphragm Center of Mass Displacements"
        Table_array(6) = "Centers Of Mass and Rigidity"
        Table_array(7) = "Modal Participation Factors"
        If DGStory.Rows.Count > 0 Then
            Dim del2 As Integer = MsgBox("Bạn có muốn xóa hết dữ liệu cũ ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "BELVATRO-WindLoad")
            If Not (del2 = vbNo) Then
                Call Del_all()
            Else
                Exit Sub
            End If
        End If
        If connectionPath <> "" Then
            Try
                Dim connectionString As String = System.String.Concat("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=", connectionPath, "")
                ' conn is a form field rather than a local, so the Catch block can reach it to
                ' close it.
                conn = New OleDbConnection(connectionString)
                conn.Open()
                For i = 1 To 7
                    Table_name = Table_array(i)
                    ' T_count.Text records which table is being read, so a Fill that throws can be
                    ' reported by name. For example, a failure at i = 5 makes the message name
                    ' "Diaphragm Center of Mass Displacements".
                    T_count.Text = i
                    ' The table name is bracketed because ETABS table names contain spaces and
                    ' hyphens.
                    Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM [" + Table_name + "]", conn)
                    Dim dt As New DataTable(Table_name)
                    da.Fill(dt)
                    Select Case i
                        Case 1
                            DGStory.DataSource = dt
                        Case 2
                            DGDV.DataSource = dt
                        Case 3
                            DGPOINTC.DataSource = dt
                        Case 4
                            DGPONTS.DataSource = dt
                        Case 5
                            DGBuild.DataSource = dt
                        Case 6
                            DGCentermass.DataSource = dt
                        Case 7
                            DGMoldal.DataSource = dt
                    End Select
                Next
                ' The units are taken from the fifth column of the first Program Control row and
                ' must match "kN, m, C" exactly. Any other text clears every grid and ends the
                ' import.
                If DGDV.Rows(0).Cells(4).Value <> "kN, m, C" Then
                    Call Del_all()
                    MsgBox("Kiểm tra lại đơn vị (Đổi về KN-m) !", MsgBoxStyle.Information, "BELVATRO-WindLoad")
                    Exit Sub
                Else
                    MsgBox("Import dữ liệu thành công !", MsgBoxStyle.Information, "BELVATRO-WindLoad")
                End If

                conn.Close()
                '------------Fit_dong-------
                Dim soct As Integer = DGStory.ColumnCount
                ' The Name and Height columns are found by header text, not by position. If a
                ' header is absent, its index keeps its default of 0.
                For j = 0 To soct - 1
                    If DGStory.Columns(j).HeaderText = "Name" Then Index_Name = j
                    If DGStory.Columns(j).HeaderText = "Height" Then Index_Height = j
                Next
                ' The upper bound RowCount - 2 leaves out the grid's last row. For example, a
                ' DGStory grid with 6 rows gives j = 0 to 4, so five stories are copied.
                For j = 0 To DGStory.RowCount - 2
                    ' Rows are added in story order, so index j refers to the same story in
                    ' DG_Start and in DGStory: the name goes in cell 0 and the height in cell 1.
                    DG_Start.Rows.Add(DGStory.Rows(j).Cells(Index_Name).Value)
                    DG_Start.Rows(j).Cells(1).Value = DGStory.Rows(j).Cells(Index_Height).Value
                Next
                ' Goctoado takes cell 2 of the last story row that was copied into DG_Start.
                Goctoado.Text = DGStory.Rows(DGStory.RowCount - 2).Cells(2).Value
            Catch ex As Exception
                ' Every exception in the Try block ends up here, and the message names Table_array
                ' at the current T_count value. An error after the loop therefore names the
                ' seventh table.
                Dim Loidt As String = " Thiếu bảng "" " + Table_array((Int(T_count.Text))) + " "" , kiểm tra lại nhé! "
                MsgBox(Loidt, MsgBoxStyle.Critical, "BELVATRO-WindLoad")
                conn.Close()
                Call Del_all()
                Thieu = True
                Exit Sub
            End Try

            ' The window title shows the file path only after a complete import.
            Me.Text = "BELVATRO-Soft| WindLoad - [" & connectionPath & "]"
        Else
            MessageBox.Show(" Bạn chưa chọn file .mdb!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Thieu = True
            Thieu = True
        End If
    End Sub

    ''' <summary>
    ''' Opens an older .mdb output. It first tries the Jet 4.0 provider with all seven tables. If
    ''' anything fails it jumps to Dead1 and retries with the ACE provider. ETABS.Text becomes
    ''' "9.7.4", which TIML, TTdaodong and Timuxuy read.
    ''' </summary>
    Sub import974()
        Dim Form_Nhanvat As New Form1
        ETABS.Text = "9.7.4"
        Dim Table_array(7) As String
        Table_array(1) = "Story Data"
        Table_array(2) = "Control Parameters"
        Table_array(3) = "Point Coordinates"
        Table_array(4) = "Point Assignments Summary"
        Table_array(5) = "Building Modes"
        Table_array(6) = "Center Mass Rigidity"
        Table_array(7) = "Modal Participation Factors"
        If DGStory.Rows.Count > 0 Then
            Dim del2 As Integer = MsgBox("Bạn có muốn xóa hết dữ liệu cũ ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "BELVATRO-WindLoad")
            If Not (del2 = vbNo) Then
                Call Del_all()
            Else
                Exit Sub
            End If
        End If

        ' The filter accepts both .mdb and .accdb, although Jet 4.0 cannot open .accdb, so those
        ' files always go on to Dead1.
        Dim OpenFile As New OpenFileDialog()
        OpenFile.Filter = "Etabs Output (*.mdb)|*.mdb;*.accdb| All Files|*.*"
        OpenFile.ShowDialog()
        Dim connocpath As String = OpenFile.FileName

        On Error GoTo Dead1
        If connocpath <> "" Then
            Dim table_name As String
            Dim connString As String = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & connocpath & ";")
            Dim myConnction As New OleDbConnection(connString)
            myConnction.Open()
            Dim ii As Integer
            For ii = 1 To 7
                table_name = Table_array(ii)
                Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM [" & table_name & "]", myConnction)
                Dim dt As New DataTable(table_name)
                da.Fill(dt)
                Select Case ii
                    Case 1
                        DGStory.DataSource = dt
                    Case 2
                        DGDV.DataSource = dt
                    Case 3
                        DGPOINTC.DataSource = dt
                    Case 4
                        DGPONTS.DataSource = dt
                    Case 5
                        DGBuild.DataSource = dt
                    Case 6
                        DGCentermass.DataSource = dt
                    Case 7
                        DGMoldal.DataSource = dt
                End Select
            Next
            ' In this layout the unit text is in the third column of DGDV and must equal "KN-m".
            If DGDV.Rows(0).Cells(2).Value <> "KN-m" Then
                Call Del_all()
                MsgBox("Kiểm tra lại đơn vị (Đổi về KN-m) !", MsgBoxStyle.Information, "BELVATRO-WindLoad")
                Exit Sub
            Else
                MsgBox("Import dữ liệu thành công !", MsgBoxStyle.Information, "BELVATRO-WindLoad")
            End If
            myConnction.Close()
            '------------Fit_dong-------
            For j = 0 To DGStory.RowCount - 3
                DG_Start.Rows.Add(DGStory.Rows(j).Cells(0).Value)
                DG_Start.Rows(j).Cells(1).Value = DGStory.Rows(j).Cells(1).Value
            Next
            ' This Exit Sub stops the successful Jet path from falling through into the Dead1
            ' retry code.
            Exit Sub
        Else
            MessageBox.Show("Bạn chưa chọn file .mdb!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
Dead1:
        ' A second failure goes to Dead2, which only shows a message. The first error is
        ' cleared first, or the new handler would not take effect.
        On Error GoTo -1
        On Error GoTo Dead2
        If connocpath <> "" Then
            Dim table_name As String
            ' The ACE retry reads only the first four tables, so this attempt does not load
            ' DGBuild, DGCentermass or DGMoldal.
            Dim connString As String = (" Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & connocpath & "")
            Dim myConnction As New OleDbConnection(connString)
            myConnction.Open()
            Dim ii As Integer
            For ii = 1 To 4
                table_name = Table_array(ii)
                Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM [" & table_name & "]", myConnction)
                Dim dt As New DataTable(table_name)
                da.Fill(dt)
                Select Case ii
                    Case 1
                        DGStory.DataSource = dt
                    Case 2
                        DGDV.DataSource = dt
                    Case 3
                        DGPOINTC.DataSource = dt
                    Case 4
                        DGPONTS.DataSource = dt
                End Select
            Next
            If DGDV.Rows(0).Cells(2).Value <> "KN-m" Then
                Call Del_all()
                MsgBox("Kiểm tra lại đơn vị (Đổi về KN, m, C) !", MsgBoxStyle.Information, "BELVATRO-WindLoad")
                Exit Sub
            Else
                MsgBox("Import dữ liệu thành công !", MsgBoxStyle.Information, "BELVATRO-WindLoad")
            End If
            myConnction.Close()
            '------------Fit_dong-------
            For j = 0 To DGStory.RowCount - 3
                DG_Start.Rows.Add(DGStory.Rows(j).Cells(0).Value)
                DG_Start.Rows(j).Cells(1).Value = DGStory.Rows(j).Cells(1).Value
            Next
            Exit Sub
        Else
            MessageBox.Show("Bạn chưa chọn file .mdb!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
' Dead2 is reached on any error during the retry. The grids keep whatever had been bound before
' the error happened.
Dead2:
        MsgBox("Kiểm tra lại dữ liệu đầu vào !", MsgBoxStyle.Information, "BELVATRO-WindLoad")
    End Sub

    ''' <summary>
    ''' Unbinds the nine data-bound grids and empties the rows of DGDD, DGGD and DG_Start, which are
    ''' filled row by row. Any exception is caught and ignored, so the statements after a failing
    ''' one do not run.
    ''' </summary>
    Sub Del_all()
        Try
            DGStory.DataSource = Nothing
            DGDV.DataSource = Nothing
            DGPOINTC.DataSource = Nothing
            DGPONTS.DataSource = Nothing
            DG2.DataSource = Nothing
            DG3.DataSource = Nothing
            DGBuild.DataSource = Nothing
            DGCentermass.DataSource = Nothing
            DGMoldal.DataSource = Nothing
            DGDD.Rows.Clear()
            DGGD.Rows.Clear()
            DG_Start.Rows.Clear()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' For each story in DG_Start, it collects the points that DGPONTS assigns to that story (story
    ''' in column 0, point label in column 1). It looks up each point's coordinates in DGPOINTC and
    ''' stores the span of the two plan coordinates, rounded to 2 decimals. For example, points with
    ''' first coordinates 0, 12.5 and 30 and second coordinates 0 and 18 give cell 3 = 30 and cell 2
    ''' = 18. Which columns hold the coordinates depends on ETABS.Text.
    ''' </summary>
    Sub TIML()
        If ETABS.Text = "9.7.4" Then
            For j = 0 To DG_Start.RowCount - 2
                ' Static1 and Static2 track the minimum and maximum of the first coordinate, and
                ' Static3 and Static4 those of the second. They are reset for each story, so a
                ' story with no matched points gets 0.
                Dim Static1 As Double = 0
                Dim Static2 As Double = 0
                Dim Static3 As Double = 0
                Dim Static4 As Double = 0
                ' The first matched point seeds all four extremes, so the minimum is not held at
                ' the initial 0 when every coordinate is positive.
                Dim kiemtratruc As Boolean = False
                For i = 0 To DGPONTS.RowCount - 2
                    If DGPONTS.Rows(i).Cells(0).Value = DG_Start.Rows(j).Cells(0).Value Then
                        Dim Namepoint As String = CStr(DGPONTS.Rows(i).Cells(1).Value)
                        For k = 0 To DGPOINTC.RowCount - 2
                            If DGPOINTC.Rows(k).Cells(0).Value = Namepoint Then
                                If kiemtratruc = False Then
                                    Static1 = DGPOINTC.Rows(k).Cells(1).Value
                                    Static2 = DGPOINTC.Rows(k).Cells(1).Value
                                    Static3 = DGPOINTC.Rows(k).Cells(2).Value
                                    Static4 = DGPOINTC.Rows(k).Cells(2).Value
                                    kiemtratruc = True
                                End If
                                If Static1 > DGPOINTC.Rows(k).Cells(1).Value Then Static1 = DGPOINTC.Rows(k).Cells(1).Value
                                If Static2 < DGPOINTC.Rows(k).Cells(1).Value Then Static2 = DGPOINTC.Rows(k).Cells(1).Value
                                If Static3 > DGPOINTC.Rows(k).Cells(2).Value Then Static3 = DGPOINTC.Rows(k).Cells(2).Value
                                If Static4 < DGPOINTC.Rows(k).Cells(2).Value Then Static4 = DGPOINTC.Rows(k).Cells(2).Value
                                ' Only the first DGPOINTC row with this label counts; later rows
                                ' with the same label are ignored.
                                Exit For
                            End If
                        Next
                    End If
                Next
                ' Cell 3 gets the span of the first coordinate column and cell 2 the span of the
                ' second, even though the cells are written in the reverse order.
                DG_Start.Rows(j).Cells(3).Value = Math.Round(Math.Abs(Static2 - Static1), 2)
                DG_Start.Rows(j).Cells(2).Value = Math.Round(Math.Abs(Static4 - Static3), 2)
            Next
        ElseIf ETABS.Text = "2016" Then
            For j = 0 To DG_Start.RowCount - 2
                Dim Static1 As Double = 0
                Dim Static2 As Double = 0
                Dim Static3 As Double = 0
                Dim Static4 As Double = 0
                Dim kiemtratruc As Boolean = False
                Dim Index_Col_X, Index_Col_Name As Integer
                ' The coordinate columns are found by header text: the column headed "X" and the
                ' one right after it. If no "X" header exists, the index stays 0.
                For i = 0 To DGPOINTC.ColumnCount - 1
                    If DGPOINTC.Columns(i).HeaderText = "X" Then
                        Index_Col_X = i
                        Exit For
                    End If
                Next
                For i = 0 To DGPOINTC.ColumnCount - 1
                    ' UCase makes the label header match regardless of case.
                    If UCase(DGPOINTC.Columns(i).HeaderText) = "LABEL" Then
                        Index_Col_Name = i
                        Exit For
                    End If
                Next
                For i = 0 To DGPONTS.RowCount - 2
                    If DGPONTS.Rows(i).Cells(0).Value = DG_Start.Rows(j).Cells(0).Value Then
                        Dim Namepoint As String = CStr(DGPONTS.Rows(i).Cells(1).Value)
                        For k = 0 To DGPOINTC.RowCount - 2
                            If DGPOINTC.Rows(k).Cells(Index_Col_Name).Value = Namepoint Then
                                If kiemtratruc = False Then
                                    Static1 = DGPOINTC.Rows(k).Cells(Index_Col_X).Value
                                    Static2 = DGPOINTC.Rows(k).Cells(Index_Col_X).Value
                                    Static3 = DGPOINTC.Rows(k).Cells(Index_Col_X + 1).Value
                                    Static4 = DGPOINTC.Rows(k).Cells(Index_Col_X + 1).Value
                                    kiemtratruc = True
                                End If
                                If Static1 > DGPOINTC.Rows(k).Cells(Index_Col_X).Value Then Static1 = DGPOINTC.Rows(k).Cells(Index_Col_X).Value
                                If Static2 < DGPOINTC.Rows(k).Cells(Index_Col_X).Value Then Static2 = DGPOINTC.Rows(k).Cells(Index_Col_X).Value
                                If Static3 > DGPOINTC.Rows(k).Cells(Index_Col_X + 1).Value Then Static3 = DGPOINTC.Rows(k).Cells(Index_Col_X + 1).Value
                                If Static4 < DGPOINTC.Rows(k).Cells(Index_Col_X + 1).Value Then Static4 = DGPOINTC.Rows(k).Cells(Index_Col_X + 1).Value
                                Exit For
                            End If
                        Next
                    End If
                Next
                DG_Start.Rows(j).Cells(3).Value = Math.Round(Math.Abs(Static2 - Static1), 2)
                DG_Start.Rows(j).Cells(2).Value = Math.Round(Math.Abs(Static4 - Static3), 2)
            Next
        Else
            ' This branch handles "2018" and any other tag. The label is in column 0, and the
            ' coordinates are in fixed columns 2 and 3.
            For j = 0 To DG_Start.RowCount - 2
                Dim Static1 As Double = 0
                Dim Static2 As Double = 0
                Dim Static3 As Double = 0
                Dim Static4 As Double = 0
                Dim kiemtratruc As Boolean = False
                For i = 0 To DGPONTS.RowCount - 2
                    If DGPONTS.Rows(i).Cells(0).Value = DG_Start.Rows(j).Cells(0).Value Then
                        Dim Namepoint As String = CStr(DGPONTS.Rows(i).Cells(1).Value)
                        For k = 0 To DGPOINTC.RowCount - 2
                            If DGPOINTC.Rows(k).Cells(0).Value = Namepoint Then
                                If kiemtratruc = False Then
                                    Static1 = DGPOINTC.Rows(k).Cells(2).Value
                                    Static2 = DGPOINTC.Rows(k).Cells(2).Value
                                    Static3 = DGPOINTC.Rows(k).Cells(3).Value
                                    Static4 = DGPOINTC.Rows(k).Cells(3).Value
                                    kiemtratruc = True
                                End If
                                If Static1 > DGPOINTC.Rows(k).Cells(2).Value Then Static1 = DGPOINTC.Rows(k).Cells(2).Value
                                If Static2 < DGPOINTC.Rows(k).Cells(2).Value Then Static2 = DGPOINTC.Rows(k).Cells(2).Value
                                If Static3 > DGPOINTC.Rows(k).Cells(3).Value Then Static3 = DGPOINTC.Rows(k).Cells(3).Value
                                If Static4 < DGPOINTC.Rows(k).Cells(3).Value Then Static4 = DGPOINTC.Rows(k).Cells(3).Value
                                Exit For
                            End If
                        Next
                    End If
                Next
                DG_Start.Rows(j).Cells(3).Value = Math.Round(Math.Abs(Static2 - Static1), 2)
                DG_Start.Rows(j).Cells(2).Value = Math.Round(Math.Abs(Static4 - Static3), 2)
            Next
        End If
    End Sub
End Class
