' Reads a selected cross-section drawing and turns it into grid rows, each holding a marker and
' two values, then shows them in a form with the net area. The selection is scanned three times in
' a fixed order. The first pass finds a dimension scale and numeric labels. The second picks the
' largest polyline or circle as the outer boundary and coordinate origin. The third appends holes
' and block references placed relative to that origin. Three parallel string arrays and the row
' counter SCC_X are shared across the passes, so each pass appends after the rows already written.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Public Class Prokon_V1
    <Autodesk.AutoCAD.Runtime.CommandMethod("BELVATRO-DinhViprokon")> _
    Public Sub CAD_TO_PROKON()
        Dim frm_P As Frm_Prokon
        Try
            Dim Max_Area As Double, LineType As String, Layer As String
            Dim List_Text() As String, List_Text_gX() As String, List_Text_gY() As String
            Dim Canh_X() As String, Canh_Y() As String
            Dim Toa_DoX As Double, Toa_DoY As Double
            Dim SCC_X As Double, SCC_Y As Double
            Dim SCTD_X As Double
            Dim Rs As Double
            Dim acDoc As Autodesk.AutoCAD.ApplicationServices.Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim acCurDb As Database = acDoc.Database
            Dim ED As Autodesk.AutoCAD.EditorInput.Editor = acDoc.Editor
            Dim TT = ED.SelectAll()
            Dim Layers_PK() As String
            Dim SelSet As Autodesk.AutoCAD.EditorInput.SelectionSet
            Dim BlockTableRecord1 As BlockTableRecord = BlockTable_open()

            Dim PSO As New Autodesk.AutoCAD.EditorInput.PromptSelectionOptions
            PSO.MessageForAdding = vbLf & "Bạn Hãy Chọn Mặt Cắt Tiết Diện !!! "
            ED.WriteMessage("BELVATRO-Soft" & vbLf & "Bạn Hãy Chọn Mặt Cắt Tiết Diện !!! ")
            Dim TD = ED.GetSelection(PSO)
            ' A cancelled or empty selection shows a message and leaves, and the Finally block
            ' still runs.
            If TD.Status = PromptStatus.OK Then SelSet = TD.Value Else MsgBox("Bạn chưa chọn đối tượng nào  !", vbInformation, "BELVATRO-Soft") : Exit Sub
            ' Scale stays 1 when no dimension is selected.
            Dim Scale = 1.0# : Rs = 0 : SCC_Y = 0 : SCTD_X = 0
            ' These are the sizes that measured block widths are snapped to in the third pass.
            Dim ListD = {10, 12, 14, 16, 18, 20, 22, 25, 28, 32}

            For Each Sel As SelectedObject In SelSet
                Dim ent As Entity = acTrans.GetObject(Sel.ObjectId, OpenMode.ForRead)
                If TypeOf (ent) Is Dimension Then
                    Dim [dim] As Dimension = ent
                    ' Lengths are later divided by Scale, which is the same as multiplying by
                    ' Dimlfac. With Dimlfac 0.5, Scale is 2 and a 2000-unit edge is stored as
                    ' 1000. If several dimensions are selected, the last one read wins, and a
                    ' negative factor falls back to 1.
                    Scale = 1 / [dim].Dimlfac
                    If Scale <= 0 Then Scale = 1
                End If
                If TypeOf (ent) Is DBText Then
                    Dim TX As DBText = ent
                    If IsNumeric(TX.TextString) Then
                        Rs += 1
                        ' The label arrays are 1-based, so slot 0 is never filled. Positions are
                        ' stored as text and converted back to numbers when distances are
                        ' measured.
                        ReDim Preserve List_Text(Rs), List_Text_gX(Rs), List_Text_gY(Rs)
                        List_Text(Rs) = TX.TextString
                        List_Text_gX(Rs) = TX.Position(0)
                        List_Text_gY(Rs) = TX.Position(1)
                    End If
                End If
            Next
            ' Whichever polyline or circle has the largest scaled area wins, and each new winner
            ' replaces the rows built for the previous one.
            For Each Sel As SelectedObject In SelSet
                Dim ent As Entity = acTrans.GetObject(Sel.ObjectId, OpenMode.ForRead)
                If TypeOf (ent) Is Polyline Then
                    Dim PL As Polyline = ent
                    If PL.Area / Scale ^ 2 > Max_Area Then
                        Max_Area = PL.Area / Scale ^ 2
                        Layer = PL.Layer
                        LineType = PL.Linetype
                        ' Setting the arrays to Nothing before ReDim Preserve starts fresh
                        ' two-slot arrays, which discards any rows from a smaller shape.
                        Layers_PK = Nothing : Canh_X = Nothing : Canh_Y = Nothing
                        ReDim Preserve Layers_PK(1), Canh_X(1), Canh_Y(1)
                        With PL.GetPoint2dAt(0)
                            Toa_DoX = .X
                            Toa_DoY = .Y
                        End With
                        SCC_X = 0
                        Layers_PK(SCC_X) = "+"
                        Canh_X(SCC_X) = CStr(0)
                        Canh_Y(SCC_X) = CStr(0)
                        For I As Integer = 1 To PL.NumberOfVertices - 1
                            ' Using the current Length as the new upper bound adds one slot. The
                            ' arrays stay one slot longer than the filled rows, but output stops
                            ' at SCC_X, so the spare slot is never shown.
                            ReDim Preserve Layers_PK(Layers_PK.Length), Canh_X(Layers_PK.Length), Canh_Y(Layers_PK.Length)
                            Dim P_2 As Autodesk.AutoCAD.Geometry.Point2d = PL.GetPoint2dAt(I)
                            Dim P_1 As Autodesk.AutoCAD.Geometry.Point2d = PL.GetPoint2dAt(I - 1)
                            SCC_X += 1
                            Layers_PK(SCC_X) = ""
                            ' Each row holds the step from the previous vertex, not the offset
                            ' from the origin. Vertices (0,0), (400,0), (400,600) at scale 1 give
                            ' the rows "+ 0 0", "400 0" and "0 600". No row is added for the
                            ' closing edge.
                            Canh_X(SCC_X) = CStr(Math.Round((P_2.X - P_1.X) / Scale, 0))
                            Canh_Y(SCC_X) = CStr(Math.Round((P_2.Y - P_1.Y) / Scale, 0))
                        Next
                    End If
                End If
                If TypeOf (ent) Is Circle Then
                    Dim PL As Circle = ent
                    If PL.Area / Scale ^ 2 > Max_Area Then
                        Max_Area = PL.Area / Scale ^ 2
                        Layer = PL.Layer
                        LineType = PL.Linetype
                        Layers_PK = Nothing : Canh_X = Nothing : Canh_Y = Nothing
                        ReDim Preserve Layers_PK(1), Canh_X(1), Canh_Y(1)
                        Toa_DoX = PL.Center.Coordinate(0)
                        Toa_DoY = PL.Center.Coordinate(1)
                        SCC_X = 0
                        Layers_PK(SCC_X) = "+"
                        Canh_X(SCC_X) = CStr(0)
                        Canh_Y(SCC_X) = CStr(0)
                        ReDim Preserve Layers_PK(Layers_PK.Length), Canh_X(Layers_PK.Length), Canh_Y(Layers_PK.Length)
                        SCC_X += 1
                        ' A circular boundary becomes its centre row, followed by a "c" row
                        ' holding the rounded radius and an empty Y.
                        Layers_PK(SCC_X) = "c"
                        Canh_X(SCC_X) = CStr(Math.Round(PL.Radius / Scale, 0))
                        Canh_Y(SCC_X) = ""
                    End If
                End If
            Next
            ' Max_Area is still 0 (Nothing for a Double) when no polyline or circle with positive
            ' area was selected.
            If Max_Area = Nothing Then MsgBox("Kiểm tra lại đường bao mặt cắt", vbOKOnly, "BELVATRO-Soft") : Exit Sub
            For Each Sel As SelectedObject In SelSet
                Dim ent As Entity = acTrans.GetObject(Sel.ObjectId, OpenMode.ForRead)
                If TypeOf (ent) Is Polyline Then
                    Dim PL As Polyline = ent
                    ' A hole is a shape on the boundary's layer with a different linetype. The
                    ' boundary itself, and any shape sharing its linetype, is skipped. Each hole's
                    ' area is subtracted from the total.
                    If PL.Linetype <> LineType And PL.Layer = Layer Then
                        Max_Area -= PL.Area / Scale ^ 2
                        ReDim Preserve Layers_PK(Layers_PK.Length), Canh_X(Layers_PK.Length), Canh_Y(Layers_PK.Length)
                        With PL.GetPoint2dAt(0)
                            SCC_X += 1
                            Layers_PK(SCC_X) = "-"
                            ' A hole's first row, marked "-", is its start point relative to the
                            ' boundary origin. Its later rows are vertex-to-vertex steps, as for
                            ' the boundary.
                            Canh_X(SCC_X) = CStr(Math.Round((.X - Toa_DoX) / Scale, 0))
                            Canh_Y(SCC_X) = CStr(Math.Round((.Y - Toa_DoY) / Scale, 0))
                        End With
                        For I As Integer = 1 To PL.NumberOfVertices - 1
                            ReDim Preserve Layers_PK(Layers_PK.Length), Canh_X(Layers_PK.Length), Canh_Y(Layers_PK.Length)
                            Dim P_2 As Autodesk.AutoCAD.Geometry.Point2d = PL.GetPoint2dAt(I)
                            Dim P_1 As Autodesk.AutoCAD.Geometry.Point2d = PL.GetPoint2dAt(I - 1)
                            SCC_X += 1
                            Layers_PK(SCC_X) = ""
                            Canh_X(SCC_X) = CStr(Math.Round((P_2.X - P_1.X) / Scale, 0))
                            Canh_Y(SCC_X) = CStr(Math.Round((P_2.Y - P_1.Y) / Scale, 0))
                        Next
                    End If
                End If
                If TypeOf (ent) Is Circle Then
                    Dim PL As Circle = ent
                    If PL.Linetype <> LineType And PL.Layer = Layer Then
                        Max_Area -= PL.Area / Scale ^ 2
                        ReDim Preserve Layers_PK(Layers_PK.Length), Canh_X(Layers_PK.Length), Canh_Y(Layers_PK.Length)
                        SCC_X += 1
                        ' A circular hole gives a "-" row at its centre offset, then a "c" row
                        ' with its radius.
                        Layers_PK(SCC_X) = "-"
                        Canh_X(SCC_X) = CStr(Math.Round((PL.Center.Coordinate(0) - Toa_DoX) / Scale, 0))
                        Canh_Y(SCC_X) = CStr(Math.Round((PL.Center.Coordinate(1) - Toa_DoY) / Scale, 0))
                        ReDim Preserve Layers_PK(Layers_PK.Length), Canh_X(Layers_PK.Length), Canh_Y(Layers_PK.Length)
                        SCC_X += 1
                        Layers_PK(SCC_X) = "c"
                        Canh_X(SCC_X) = CStr(Math.Round(PL.Radius / Scale, 0))
                        Canh_Y(SCC_X) = ""
                    End If
                End If
                ' Every selected block reference, on any layer, adds a "+" row at its insertion
                ' offset and then a "b" row with a size.
                If TypeOf (ent) Is Autodesk.AutoCAD.DatabaseServices.BlockReference Then
                    Dim PL As Autodesk.AutoCAD.DatabaseServices.BlockReference = ent
                    SCTD_X += 1
                    ReDim Preserve Layers_PK(Layers_PK.Length), Canh_X(Layers_PK.Length), Canh_Y(Layers_PK.Length)
                    SCC_X += 1
                    Layers_PK(SCC_X) = "+"
                    Canh_X(SCC_X) = CStr(Math.Round((PL.Position.Coordinate(0) - Toa_DoX) / Scale, 0))
                    Canh_Y(SCC_X) = CStr(Math.Round((PL.Position.Coordinate(1) - Toa_DoY) / Scale, 0))
                    ReDim Preserve Layers_PK(Layers_PK.Length), Canh_X(Layers_PK.Length), Canh_Y(Layers_PK.Length)
                    ' The size is the scaled width of the block's extents, snapped to the first
                    ' listed size within 1.5. For example, 15.8 becomes 16, while a width near
                    ' none of them stays unrounded.
                    Dim D As Double = Math.Abs(ent.GeometricExtents.MaxPoint.X - ent.GeometricExtents.MinPoint.X) / Scale
                    For I As Integer = 0 To 9
                        If Math.Abs(ListD(I) - D) < 1.5 Then D = ListD(I) : Exit For
                    Next
                    SCC_X += 1
                    Layers_PK(SCC_X) = "b"
                    Canh_X(SCC_X) = CStr(D)
                    Canh_Y(SCC_X) = ""
                    ' This large starting value ensures the first label distance replaces it.
                    Dim M_Min = 3.6972963764972678e+197
                    Dim M As Double
                    ' When numeric labels exist, the text of the label nearest the insertion point
                    ' replaces the snapped size in the "b" row.
                    If Rs > 0 Then
                        For I = 1 To Rs
                            M = KC2D(PL.Position.Coordinate(0), PL.Position.Coordinate(1), List_Text_gX(I), List_Text_gY(I))
                            If M < M_Min Then M_Min = M : Canh_X(SCC_X) = List_Text(I)
                        Next
                    End If
                End If
            Next
            frm_P = New Frm_Prokon
            For I = 0 To SCC_X
                Dim LST() As String = {Layers_PK(I), Canh_X(I), Canh_Y(I)}
                frm_P.DG_1.Rows.Add(LST)
            Next
            ' The net area is divided by 100 and rounded to two decimals, so 250000 shows as 2500.
            frm_P.A_Con.Text = CStr(Math.Round(Max_Area / 100, 2))
            ' Copying grid cells leaves out the header row.
            frm_P.DG_1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            frm_P.ShowDialog()
            ED.WriteMessage(vbLf & "BELVATRO-Trần Văn Bình: Thank for Using! ")
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MsgBox(ex.Message, vbCritical, "BELVATRO-Soft")
        Finally
            ' frm_P is still Nothing if the command left before the form was created.
            If frm_P IsNot Nothing Then frm_P.Dispose()
            acEd.WriteMessage(vbLf & "BELVATRO-Trần Văn Bình: Thanks for using ^^")
            acTrans_close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Euclidean distance between the two points. The return is untyped (Object), and
    ''' label coordinates passed in as strings are converted implicitly.
    ''' </summary>
    Public Function KC2D(P1X As Double, P1Y As Double, P2X As Double, P2Y As Double)
        Return Math.Sqrt(Math.Abs(P2X - P1X) ^ 2 + Math.Abs(P2Y - P1Y) ^ 2)
    End Function
End Class
