' Lists the title-block frames in a selection set, orders them as sheets, and plots each one as a
' window through a scripted -PLOT command. Picking a sample frame with Laykhung sets the block
' name in Khungten and fills ComboBox1 with its attribute tags. Choosing a tag then scans ssetObj
' and fills DG1 with one row per matching frame: tag text, bounding corners and orientation. The
' rows are then reordered in bands by the layout chosen in ComboBox2. Button1 walks DG1 once per
' copy and calls Command_Plot for each row. Database reads go through the shared acTrans
' transaction, which acTrans_close ends.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Public Class Frm_Printer_new
    Public Obj As Object
    ''' <summary>
    ''' Holds the selection that ComboBox1's handler walks from the start on every tag pick, so it
    ''' must be set before a tag is chosen.
    ''' </summary>
    Public ssetObj As Autodesk.AutoCAD.EditorInput.SelectionSet

    Public Sub New()
        InitializeComponent()
        ' Laykhung is wired here instead of by a Handles clause, so this line is what connects the
        ' frame pick to the button.
        AddHandler Laykhung.Click, AddressOf Laykhung_Click
    End Sub

    ''' <summary>
    ''' Fills DG1 from ssetObj, then reorders the rows by the layout named in ComboBox2. Only
    ''' Autodesk.AutoCAD.Runtime.Exception is caught, so cast or null errors propagate to the
    ''' caller.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        Dim X1, X2, Y1, Y2 As Integer
        Dim X, Y As Point3d
        Dim Huong As String
        Try
            ' Each pick lists the frames afresh, and the band buffer starts empty.
            Me.DG1.Rows.Clear()
            Me.TD_mangphu.Rows.Clear()
            Dim ent As Entity
            ' Called for its side effect of opening acTrans, which every GetObject below reads
            ' through; the Finally closes it again.
            Dim btRecord As BlockTableRecord = BlockTable_open()

            Dim DemKT As Integer = 1
            Dim selObj As Autodesk.AutoCAD.EditorInput.SelectedObject
            For Each selObj In ssetObj
                ent = acTrans.GetObject(selObj.ObjectId, OpenMode.ForRead)
                If TypeOf ent Is BlockReference Then
                    Dim acBlkRef As BlockReference
                    acBlkRef = acTrans.GetObject(selObj.ObjectId, OpenMode.ForRead)
                    Dim acBlkTblRec As BlockTableRecord
                    ' The dynamic block record is used so a dynamic frame compares by its
                    ' definition name, the same name Laykhung_Click stores in Khungten.
                    acBlkTblRec = acTrans.GetObject(acBlkRef.DynamicBlockTableRecord, OpenMode.ForRead)
                    Dim acAttColl As AttributeCollection
                    acAttColl = acBlkRef.AttributeCollection
                    Dim acAttObjId As ObjectId
                    If acBlkTblRec.Name = Me.Khungten.Text Then
                        For Each acAttObjId In acAttColl
                            Dim acAttRef As AttributeReference
                            acAttRef = TryCast(acTrans.GetObject(acAttObjId, OpenMode.ForRead), AttributeReference)
                            ' A row is added for every attribute of the frame whose tag matches,
                            ' so a frame carrying the tag twice would be listed twice.
                            If acAttRef.Tag = Me.ComboBox1.Text Then
                                DemKT += 1
                                'Get the Extends of the selected block KhungTen'
                                Dim ent1 As Entity = TryCast(acTrans.GetObject(selObj.ObjectId, OpenMode.ForRead), Entity)
                                ' The bounding box comes from the COM object, called late-bound;
                                ' both arguments are marked by-reference so GetBoundingBox writes
                                ' the two corners back into args.
                                Dim ext As Object = ent1.AcadObject
                                ' Only need the low and high points
                                Dim args(1) As Object
                                args(0) = New VariantWrapper(0)
                                args(1) = New VariantWrapper(0)
                                Dim pModifier As System.Reflection.ParameterModifier = New System.Reflection.ParameterModifier(2)
                                pModifier(0) = True ' minPoint will be modified
                                pModifier(1) = True ' maxPoint will be modified
                                Dim pModifiers As System.Reflection.ParameterModifier() = {pModifier}
                                ' array of parameter modifiers
                                Dim propertyNames() As System.Reflection.ParameterModifier = pModifiers
                                ext.GetType().InvokeMember("GetBoundingBox", System.Reflection.BindingFlags.InvokeMethod, Nothing, ext, args, propertyNames, Nothing, Nothing)
                                ' After the call each argument holds a three-element coordinate
                                ' array: X is the lower-left corner and Y the upper-right.
                                X = New Point3d(CType(args(0), Double()))
                                Y = New Point3d(CType(args(1), Double()))
                                ' A frame 420 wide by 297 high gives "L"; a square frame gives "P"
                                ' because the test is strict.
                                If Math.Abs(Y.X - X.X) > Math.Abs(Y.Y - X.Y) Then
                                    Huong = "L"
                                Else
                                    Huong = "P"
                                End If
                                ' Column layout that the rest of the form relies on: 0 tag text, 1
                                ' minX, 2 minY, 3 maxX, 4 maxY, 5 orientation. Button1 reads cells
                                ' 1 to 5 in this order.
                                Me.DG1.Rows.Add(acAttRef.TextString, X.X, X.Y, Y.X, Y.Y, Huong)
                            End If
                        Next
                    End If
                End If
            Next

            ' Sorting on the tag text compares strings, so "10" comes before "2". This order is
            ' kept as-is when ComboBox2 matches neither layout text.
            DG1.Sort(DG1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MyCAD.SentMessage(ex.Message)
        Finally
            MyCAD.acTrans_close()
        End Try

        Try
            ' Rows are grouped into bands that share the same maxY, top band first, and each band
            ' is reordered by minX. For example, tops 100, 100, 50 with minX 200, 0, 0 end as
            ' 100/0, 100/200, 50/0.
            If Me.ComboBox2.Text = "Trên -> Dưới,Trái -> Phải" Then
                Me.DG1.Sort(Me.DG1.Columns(4), System.ComponentModel.ListSortDirection.Descending)
                Dim dong, chon, DemN, OK, Dem2 As Integer
                For dong = 0 To Me.DG1.RowCount - 1
                    ' A buffer RowCount of 1 is treated as empty, and the write-back loops stop at
                    ' RowCount - 2, so the grid is taken to hold one row beyond the buffered ones.
                    If Me.TD_mangphu.RowCount = 1 Then
                        Me.TD_mangphu.Rows.Add(Me.DG1.Rows(dong).Cells(0).Value, Me.DG1.Rows(dong).Cells(1).Value, Me.DG1.Rows(dong).Cells(2).Value, Me.DG1.Rows(dong).Cells(3).Value, Me.DG1.Rows(dong).Cells(4).Value, Me.DG1.Rows(dong).Cells(5).Value)
                        ' chon records the DG1 index where the first band starts, which is where
                        ' that band is written back.
                        chon = dong
                    Else
                        ' The match needs exact equality, so two frames whose tops differ by any
                        ' amount fall into separate bands.
                        If Me.DG1.Rows(dong).Cells(4).Value = Me.TD_mangphu.Rows(0).Cells(4).Value Then
                            Me.TD_mangphu.Rows.Add(Me.DG1.Rows(dong).Cells(0).Value, Me.DG1.Rows(dong).Cells(1).Value, Me.DG1.Rows(dong).Cells(2).Value, Me.DG1.Rows(dong).Cells(3).Value, Me.DG1.Rows(dong).Cells(4).Value, Me.DG1.Rows(dong).Cells(5).Value)
                        ElseIf Me.DG1.Rows(dong).Cells(4).Value <> Me.TD_mangphu.Rows(0).Cells(4).Value Then
                            'Tien hanh so sanh
                            Me.TD_mangphu.Sort(Me.TD_mangphu.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
                            ' The sorted band overwrites the DG1 rows it came from. Only cells 1
                            ' to 5 are rewritten, so column 0 keeps the text that the maxY sort
                            ' left in each row.
                            For DemN = 0 To TD_mangphu.RowCount - 2
                                ' chon equal to 10000 means the first band has already been
                                ' written back, so later bands are written from OK instead.
                                If Not chon = 10000 Then
                                    Me.DG1.Rows(chon + DemN).Cells(1).Value = Me.TD_mangphu.Rows(DemN).Cells(1).Value
                                    Me.DG1.Rows(chon + DemN).Cells(2).Value = Me.TD_mangphu.Rows(DemN).Cells(2).Value
                                    Me.DG1.Rows(chon + DemN).Cells(3).Value = Me.TD_mangphu.Rows(DemN).Cells(3).Value
                                    Me.DG1.Rows(chon + DemN).Cells(4).Value = Me.TD_mangphu.Rows(DemN).Cells(4).Value
                                    Me.DG1.Rows(chon + DemN).Cells(5).Value = Me.TD_mangphu.Rows(DemN).Cells(5).Value
                                Else
                                    'Lam' Lai
                                    For Dem2 = 0 To Me.TD_mangphu.RowCount - 2
                                        Me.DG1.Rows(OK + Dem2).Cells(1).Value = Me.TD_mangphu.Rows(Dem2).Cells(1).Value
                                        Me.DG1.Rows(OK + Dem2).Cells(2).Value = Me.TD_mangphu.Rows(Dem2).Cells(2).Value
                                        Me.DG1.Rows(OK + Dem2).Cells(3).Value = Me.TD_mangphu.Rows(Dem2).Cells(3).Value
                                        Me.DG1.Rows(OK + Dem2).Cells(4).Value = Me.TD_mangphu.Rows(Dem2).Cells(4).Value
                                        Me.DG1.Rows(OK + Dem2).Cells(5).Value = Me.TD_mangphu.Rows(Dem2).Cells(5).Value
                                    Next
                                End If
                            Next
                            ' The current row, which broke the band, starts the next band, and OK
                            ' remembers where that band starts in DG1.
                            Me.TD_mangphu.Rows.Clear()
                            Me.TD_mangphu.Rows.Add(Me.DG1.Rows(dong).Cells(0).Value, Me.DG1.Rows(dong).Cells(1).Value, Me.DG1.Rows(dong).Cells(2).Value, Me.DG1.Rows(dong).Cells(3).Value, Me.DG1.Rows(dong).Cells(4).Value, Me.DG1.Rows(dong).Cells(5).Value)
                            OK = dong
                            chon = 10000
                        End If
                        ' On the last row the open band is flushed. Without this step the final
                        ' band would never be reordered.
                        If dong = Me.DG1.RowCount - 1 Then
                            Me.TD_mangphu.Sort(Me.TD_mangphu.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
                            For DemN = 0 To TD_mangphu.RowCount - 2
                                Me.DG1.Rows(OK + DemN).Cells(1).Value = Me.TD_mangphu.Rows(DemN).Cells(1).Value
                                Me.DG1.Rows(OK + DemN).Cells(2).Value = Me.TD_mangphu.Rows(DemN).Cells(2).Value
                                Me.DG1.Rows(OK + DemN).Cells(3).Value = Me.TD_mangphu.Rows(DemN).Cells(3).Value
                                Me.DG1.Rows(OK + DemN).Cells(4).Value = Me.TD_mangphu.Rows(DemN).Cells(4).Value
                                Me.DG1.Rows(OK + DemN).Cells(5).Value = Me.TD_mangphu.Rows(DemN).Cells(5).Value
                            Next
                            Me.TD_mangphu.Rows.Clear()
                        End If
                    End If
                Next
            ElseIf Me.ComboBox2.Text = "Trái -> Phải,Trên -> Dưới" Then
                ' Mirror of the mode above: columns of frames that share the same minX are taken
                ' left to right, and each column is ordered by maxY descending, top first.
                Me.DG1.Sort(Me.DG1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
                Dim dong, chon, DemN, OK, Dem2 As Integer
                For dong = 0 To Me.DG1.RowCount - 1
                    If Me.TD_mangphu.RowCount = 1 Then
                        Me.TD_mangphu.Rows.Add(Me.DG1.Rows(dong).Cells(0).Value, Me.DG1.Rows(dong).Cells(1).Value, Me.DG1.Rows(dong).Cells(2).Value, Me.DG1.Rows(dong).Cells(3).Value, Me.DG1.Rows(dong).Cells(4).Value, Me.DG1.Rows(dong).Cells(5).Value)
                        chon = dong
                    Else
                        ' As above, column membership needs an exactly equal minX.
                        If Me.DG1.Rows(dong).Cells(1).Value = Me.TD_mangphu.Rows(0).Cells(1).Value Then
                            Me.TD_mangphu.Rows.Add(Me.DG1.Rows(dong).Cells(0).Value, Me.DG1.Rows(dong).Cells(1).Value, Me.DG1.Rows(dong).Cells(2).Value, Me.DG1.Rows(dong).Cells(3).Value, Me.DG1.Rows(dong).Cells(4).Value, Me.DG1.Rows(dong).Cells(5).Value)
                        ElseIf Me.DG1.Rows(dong).Cells(1).Value <> Me.TD_mangphu.Rows(0).Cells(1).Value Then
                            'Tien hanh so sanh
                            Me.TD_mangphu.Sort(Me.TD_mangphu.Columns(4), System.ComponentModel.ListSortDirection.Descending)
                            For DemN = 0 To TD_mangphu.RowCount - 2
                                If Not chon = 10000 Then
                                    Me.DG1.Rows(chon + DemN).Cells(1).Value = Me.TD_mangphu.Rows(DemN).Cells(1).Value
                                    Me.DG1.Rows(chon + DemN).Cells(2).Value = Me.TD_mangphu.Rows(DemN).Cells(2).Value
                                    Me.DG1.Rows(chon + DemN).Cells(3).Value = Me.TD_mangphu.Rows(DemN).Cells(3).Value
                                    Me.DG1.Rows(chon + DemN).Cells(4).Value = Me.TD_mangphu.Rows(DemN).Cells(4).Value
                                    Me.DG1.Rows(chon + DemN).Cells(5).Value = Me.TD_mangphu.Rows(DemN).Cells(5).Value
                                Else
                                    'Lam' Lai
                                    For Dem2 = 0 To Me.TD_mangphu.RowCount - 2
                                        Me.DG1.Rows(OK + Dem2).Cells(1).Value = Me.TD_mangphu.Rows(Dem2).Cells(1).Value
                                        Me.DG1.Rows(OK + Dem2).Cells(2).Value = Me.TD_mangphu.Rows(Dem2).Cells(2).Value
                                        Me.DG1.Rows(OK + Dem2).Cells(3).Value = Me.TD_mangphu.Rows(Dem2).Cells(3).Value
                                        Me.DG1.Rows(OK + Dem2).Cells(4).Value = Me.TD_mangphu.Rows(Dem2).Cells(4).Value
                                        Me.DG1.Rows(OK + Dem2).Cells(5).Value = Me.TD_mangphu.Rows(Dem2).Cells(5).Value
                                    Next
                                End If
                            Next
                            Me.TD_mangphu.Rows.Clear()
                            Me.TD_mangphu.Rows.Add(Me.DG1.Rows(dong).Cells(0).Value, Me.DG1.Rows(dong).Cells(1).Value, Me.DG1.Rows(dong).Cells(2).Value, Me.DG1.Rows(dong).Cells(3).Value, Me.DG1.Rows(dong).Cells(4).Value, Me.DG1.Rows(dong).Cells(5).Value)
                            OK = dong
                            chon = 10000
                        End If
                        If dong = Me.DG1.RowCount - 1 Then
                            Me.TD_mangphu.Sort(Me.TD_mangphu.Columns(4), System.ComponentModel.ListSortDirection.Descending)
                            For DemN = 0 To TD_mangphu.RowCount - 2
                                Me.DG1.Rows(OK + DemN).Cells(1).Value = Me.TD_mangphu.Rows(DemN).Cells(1).Value
                                Me.DG1.Rows(OK + DemN).Cells(2).Value = Me.TD_mangphu.Rows(DemN).Cells(2).Value
                                Me.DG1.Rows(OK + DemN).Cells(3).Value = Me.TD_mangphu.Rows(DemN).Cells(3).Value
                                Me.DG1.Rows(OK + DemN).Cells(4).Value = Me.TD_mangphu.Rows(DemN).Cells(4).Value
                                Me.DG1.Rows(OK + DemN).Cells(5).Value = Me.TD_mangphu.Rows(DemN).Cells(5).Value
                            Next
                            Me.TD_mangphu.Rows.Clear()
                        End If
                    End If
                Next
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MyCAD.SentMessage(ex.Message)
        Finally
            ' acTrans_close runs here too, after the first Finally has already closed the
            ' transaction once.
            MyCAD.acTrans_close()
        End Try

    End Sub

    ''' <summary>
    ''' Frame: the picked title-block frame gives the block name (Khungten) and its attribute tags
    ''' (ComboBox1), by which the sheets are then listed and ordered.
    ''' </summary>
    Private Sub Laykhung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The form is hidden so the user can pick the frame in the drawing, and it is shown again
        ' whatever the prompt returns.
        Me.Hide()
        Dim status As PromptStatus
        Dim id As ObjectId = GetEntity("Chọn khung tên", status)
        If status = PromptStatus.OK Then
            acTrans_open()
            ' TryCast leaves br as Nothing for anything that is not a block reference, and then
            ' the name and tag list stay unchanged.
            Dim br As BlockReference = TryCast(acTrans.GetObject(id, OpenMode.ForRead), BlockReference)
            If br IsNot Nothing Then
                Dim rec As BlockTableRecord = acTrans.GetObject(br.DynamicBlockTableRecord, OpenMode.ForRead)
                Me.Khungten.Text = rec.Name
                ' The tag list is rebuilt from the picked frame, and choosing one of these tags is
                ' what triggers the listing in ComboBox1_SelectedIndexChanged.
                Me.ComboBox1.Items.Clear()
                For Each attId As ObjectId In br.AttributeCollection
                    Me.ComboBox1.Items.Add(CType(acTrans.GetObject(attId, OpenMode.ForRead), AttributeReference).Tag)
                Next
            End If
            ' The transaction is opened and closed only when the prompt succeeds.
            acTrans_close()
        End If
        Me.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Lay ID ban Ve hien hanh
        Dim dtb As Autodesk.AutoCAD.DatabaseServices.Database
        dtb = MyCAD.acDoc.Database

        Dim btRecord As BlockTableRecord = BlockTable_open()
        Dim Device As PlotSettingsValidator = PlotSettingsValidator.Current
        Dim Mayin As System.Collections.Specialized.StringCollection = Device.GetPlotDeviceList
        Dim tl As Integer
        Dim BGPL As String
        ' The current BACKGROUNDPLOT value is kept as text and set to 0 so the plots run in the
        ' foreground. Both exit paths below put the kept value back.
        BGPL = Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("BACKGROUNDPLOT")
        Autodesk.AutoCAD.ApplicationServices.Application.SetSystemVariable("BACKGROUNDPLOT", 0)

        Dim Tong As Integer = DG1.RowCount
        tl = MsgBox("Bạn đã chọn in " & Tong & " Bản vẽ " & vbCrLf & "Chọn Yes để in, No để hủy bỏ", MsgBoxStyle.YesNo, "Thông báo in !")
        ' MsgBox returns 7 for No. No, or a copy count that is not a number, plots nothing and puts
        ' BACKGROUNDPLOT back.
        If tl = 7 Or Not IsNumeric(Me.SLBV.Text) Then
            Autodesk.AutoCAD.ApplicationServices.Application.SetSystemVariable("BACKGROUNDPLOT", CInt(BGPL))
            MyCAD.acTrans_close()
            Exit Sub
        End If
        Me.Hide()
        Dim X1, X2, Y1, Y2 As Double
        Dim Huong As String
        ' Copies are collated: with 2, the whole sheet list is plotted once, then again.
        Dim SoLuong As Double = Me.SLBV.Text
        For u = 1 To SoLuong
            For d = 0 To DG1.RowCount - 1
                X1 = Me.DG1.Rows(d).Cells(1).Value
                Y1 = Me.DG1.Rows(d).Cells(2).Value
                X2 = Me.DG1.Rows(d).Cells(3).Value
                Y2 = Me.DG1.Rows(d).Cells(4).Value
                Huong = Me.DG1.Rows(d).Cells(5).Value
                ' Each row becomes one -PLOT run, in the order DG1 now holds.
                Call Command_Plot(X1, X2, Y1, Y2, Huong)
            Next
        Next
        ' The printer, paper size and plot-style text are saved only after a confirmed run;
        ' Frm_Printer_new_Load reads them back the next time the form opens.
        My.Settings.Mayin = Me.Mayin.Text
        My.Settings.Khogiay = Me.Khogiay.Text
        My.Settings.Netin = Me.Netin.Text

        My.Settings.Save()
        Autodesk.AutoCAD.ApplicationServices.Application.SetSystemVariable("BACKGROUNDPLOT", CInt(BGPL))
        MyCAD.acTrans_close()

    End Sub

    ''' <summary>
    ''' Builds the answers to every -PLOT prompt as one string and hands it to SentCommand. The
    ''' window corners and orientation come from a DG1 row, and the printer, paper size and style
    ''' table come from the form's text boxes.
    ''' </summary>
    Public Sub Command_Plot(ByVal X1 As Double, ByVal X2 As Double, ByVal Y1 As Double, ByVal Y2 As Double, ByVal Huong As String)
        ' Points are typed as "x,y", for example X1=0, Y1=0 gives "0,0", with a decimal point
        ' whatever the culture. The window is given as the two opposite corners read from the grid.
        Dim point1 As String = X1.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + Y1.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Dim point2 As String = X2.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + Y2.ToString(System.Globalization.CultureInfo.InvariantCulture)

        Dim corner1(2) As Double
        Dim corner2(2) As Double

        corner1(0) = X1
        corner1(1) = Y1
        corner1(2) = 0.0
        corner2(0) = X2
        corner2(1) = Y2
        corner2(2) = 0.0

        Dim acCurDb As Autodesk.AutoCAD.DatabaseServices.Database
        acCurDb = MyCAD.acDoc.Database

        Dim blockModelSpaceID As Autodesk.AutoCAD.DatabaseServices.ObjectId
        blockModelSpaceID = SymbolUtilityServices.GetBlockModelSpaceId(acCurDb)

        Dim curSpaceID As Autodesk.AutoCAD.DatabaseServices.ObjectId
        curSpaceID = acCurDb.CurrentSpaceId

        ' The prompt sequence differs between model space and a layout, so there are two scripts.
        ' In model space the layout name is answered with "Model"; otherwise an empty answer
        ' accepts the current layout.
        If blockModelSpaceID = curSpaceID Then
            ' Huong answers the orientation prompt, then the window corners are given, and "Fit"
            ' and "Center" make the frame fill and centre on the paper. Netin names the plot-style
            ' table.
            SentCommand("-Plot" & vbCr & "Yes" & vbCr & "Model" & vbCr & Me.Mayin.Text & vbCr & Me.Khogiay.Text & vbCr & vbCr & Huong + vbCr & "No" & vbCr & "Window" & vbCr & point1 & vbCr & point2 & vbCr & "Fit" & vbCr & "Center" & vbCr & "Yes" & vbCr & Me.Netin.Text & vbCr & "Yes" & vbCr & vbCr & "No" & vbCr & "Y" & vbCr & "Y" & vbCr)
        Else
            ' Same answers up to the plot-style table; the trailing Yes/No answers follow the
            ' layout's own prompt sequence instead of model space's.
            SentCommand("-Plot" & vbCr & "Yes" & vbCr & vbCr & Me.Mayin.Text & vbCr & Me.Khogiay.Text & vbCr & vbCr & Huong + vbCr & "No" & vbCr & "Window" & vbCr & point1 & vbCr & point2 & vbCr & "Fit" & vbCr & "Center" & vbCr & "Yes" & vbCr & Me.Netin.Text & vbCr & "Yes" & vbCr & "No" & vbCr & "No" & vbCr & "No" & vbCr & "No" & vbCr & "Yes" & vbCr & "Yes" & vbCr)
        End If
    End Sub

    Private Sub Frm_Printer_new_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Restores the last confirmed printer, paper size and plot-style text, which Button1_Click
        ' saves.
        Me.Mayin.Text = My.Settings.Mayin
        Me.Khogiay.Text = My.Settings.Khogiay
        Me.Netin.Text = My.Settings.Netin
    End Sub

End Class
