' Draws polylines into a block table record and copies existing entities with a fixed offset. Each
' drawing method takes the record passed in, or opens one with BlockTable_open when it is Nothing.
' It builds a Point2dCollection, hands it to AddPolyLinearcN or AddPolyLine, and attaches the
' Xdata string through SetXDataLINE only when that string is non-empty. The first three methods
' hold a lock on acDoc and call SetLayer3 before drawing. Any exception in a drawing method is
' swallowed, and the caller gets a null ObjectId instead.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports System.Math
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common
Imports Autodesk.AutoCAD.GraphicsInterface
Imports Autodesk.AutoCAD.EditorInput

Partial Public Class MyEntity
	''' <summary>
	''' Draws a six-vertex open polyline: a long edge between the two ends, where each end turns 40
	''' units across and then runs 50 units back inward. With Ngang, x1=0, x2=1000, y1=0 and abv=25
	''' give (95,-20),(45,-20),(45,20),(955,20),(955,-20),(905,-20). The other branch uses the same
	''' 20 and 50 offsets along y.
	''' </summary>
	Public Shared Function VedaiC(ByVal rec As BlockTableRecord, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal abv As Double, ByVal Xdata As String, ByVal Ngang As Boolean) As ObjectId ' Hinh ve 5 canh
		Dim oid, ID_PLINE As ObjectId
		Dim Point2dCollection1 As Point2dCollection
		Dim iArray() As Integer
		Try
			If rec Is Nothing Then
				rec = BlockTable_open()
			End If
			Point2dCollection1 = New Point2dCollection
			Using lock = acDoc.LockDocument
				SetLayer3(La_ThepDai, La_ThepDai_mau, True)
				Dim x11, y11, x22, y22, x33, y33, x44, y44, x55, y55, x66, y66 As Double
				If Ngang Then
					x11 = x1 + abv + 20 + 50 : y11 = y1 - 20
					x22 = x1 + abv + 20 : y22 = y1 - 20
					x33 = x1 + abv + 20 : y33 = y1 + 20
					x44 = x2 - abv - 20 : y44 = y1 + 20
					x55 = x2 - abv - 20 : y55 = y1 - 20
					x66 = x2 - abv - 20 - 50 : y66 = y1 - 20
				Else
					x11 = x1 + 20 : y11 = y1 - abv - 20 - 50
					x22 = x1 + 20 : y22 = y1 - abv - 20
					x33 = x1 - 20 : y33 = y1 - abv - 20
					x44 = x2 - 20 : y44 = y1 + abv + 20
					x55 = x2 + 20 : y55 = y1 + abv + 20
					x66 = x2 + 20 : y66 = y1 + abv + 20 + 50
				End If
				Point2dCollection1.Add(New Point2d(x11, y11))
				Point2dCollection1.Add(New Point2d(x22, y22))
				Point2dCollection1.Add(New Point2d(x33, y33))
				Point2dCollection1.Add(New Point2d(x44, y44))
				Point2dCollection1.Add(New Point2d(x55, y55))
				Point2dCollection1.Add(New Point2d(x66, y66))

				' Besides the points, AddPolyLinearcN receives the index array {1, 3} and the
				' value 3. VedaiC_Down passes the same indices with 4.
				ReDim iArray(1)
				iArray(0) = 1
				iArray(1) = 3
				ID_PLINE = AddPolyLinearcN(rec, Point2dCollection1, iArray, 3, False)
				' In VB, Nothing compares equal to "", so an empty or Nothing Xdata leaves the
				' polyline without extended data.
				If Xdata = "" Then
				Else
					SetXDataLINE(rec, ID_PLINE, Xdata)
				End If
				Return ID_PLINE
			End Using

		Catch ex As Exception
			' oid is never assigned, so any failure returns ObjectId.Null. Callers can detect
			' failure only by testing for it.
			Return oid
		End Try
	End Function

	''' <summary>
	''' Same construction as VedaiC, but with 15-unit offsets and 30-unit tails, and in the Ngang
	''' case the tails sit on the other side of the long edge. With x1=0, x2=1000, y1=0 and abv=25,
	''' the points are (70,15),(40,15),(40,-15),(960,-15),(960,15),(930,15).
	''' </summary>
	Public Shared Function VedaiC_Down(ByVal rec As BlockTableRecord, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal abv As Double, ByVal Xdata As String, ByVal Ngang As Boolean) As ObjectId ' Hinh ve 5 canh
		Dim oid, ID_PLINE As ObjectId
		Dim Point2dCollection1 As Point2dCollection
		Dim iArray() As Integer
		Try
			If rec Is Nothing Then
				rec = BlockTable_open()
			End If
			Point2dCollection1 = New Point2dCollection
			Point2dCollection1.Clear()
			Using lock = acDoc.LockDocument
				SetLayer3(La_ThepDai, La_ThepDai_mau, True)
				Dim x11, y11, x22, y22, x33, y33, x44, y44, x55, y55, x66, y66 As Double
				If Ngang Then
					x11 = x1 + abv + 15 + 30 : y11 = y1 + 15
					x22 = x1 + abv + 15 : y22 = y1 + 15
					x33 = x1 + abv + 15 : y33 = y1 - 15
					x44 = x2 - abv - 15 : y44 = y1 - 15
					x55 = x2 - abv - 15 : y55 = y1 + 15
					x66 = x2 - abv - 15 - 30 : y66 = y1 + 15

				Else
					x11 = x1 + 15 : y11 = y1 - abv - 15 - 30
					x22 = x1 + 15 : y22 = y1 - abv - 15
					x33 = x1 - 15 : y33 = y1 - abv - 15
					x44 = x2 - 15 : y44 = y1 + abv + 15
					x55 = x2 + 15 : y55 = y1 + abv + 15
					x66 = x2 + 15 : y66 = y1 + abv + 15 + 30
				End If
				Point2dCollection1.Add(New Point2d(x11, y11))
				Point2dCollection1.Add(New Point2d(x22, y22))
				Point2dCollection1.Add(New Point2d(x33, y33))
				Point2dCollection1.Add(New Point2d(x44, y44))
				Point2dCollection1.Add(New Point2d(x55, y55))
				Point2dCollection1.Add(New Point2d(x66, y66))

				ReDim iArray(1)
				iArray(0) = 1
				iArray(1) = 3
				ID_PLINE = AddPolyLinearcN(rec, Point2dCollection1, iArray, 4, False)
				If Xdata = "" Then
				Else
					SetXDataLINE(rec, ID_PLINE, Xdata)
				End If
				Return ID_PLINE
			End Using
		Catch ex As Exception
			Return oid
		End Try
	End Function

	''' <summary>
	''' Draws a four-vertex bent bar from (x1,y1) through the corner (x2,y2) to (x3,y3). The corner
	''' itself is replaced by two vertices, each 20 units back along one leg. The branch is chosen
	''' by the quadrant (x3,y3) lies in relative to (x1,y1). If x3 equals x1, y3 equals y1, or
	''' HinhDang is neither "Ngang" nor "Dung", nothing is drawn and the default ObjectId is
	''' returned. The Catch has no Return, so exceptions also yield the default ObjectId.
	''' </summary>
	Public Shared Function VeThanhL(rec As BlockTableRecord, x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double, Xdata As String, HinhDang As String) As ObjectId
		Try
			If rec Is Nothing Then
				rec = BlockTable_open()
			End If
			Dim Point2dCollection1 As New Point2dCollection
			Using lock = acDoc.LockDocument
				SetLayer3(La_ThepChu, La_ThepChu_mau, True)
				Dim oid As ObjectId
				' Here the points always start from the end with the smaller x. AddPolyLinearcN
				' gets 2 when y3 > y1 and 1 when y3 < y1. Example: (0,0), corner (0,500),
				' (800,500) gives (0,0),(0,480),(20,500),(800,500).
				If HinhDang = "Ngang" Then
					If x3 > x1 And y1 < y3 Then
						Point2dCollection1.Add(New Point2d(x1, y1))
						Point2dCollection1.Add(New Point2d(x2, y2 - 20))
						Point2dCollection1.Add(New Point2d(x2 + 20, y2))
						Point2dCollection1.Add(New Point2d(x3, y3))
						Dim iArray(0) As Integer
						iArray(0) = 1
						oid = AddPolyLinearcN(rec, Point2dCollection1, iArray, 2, False)
						If Xdata = "" Then
						Else
							SetXDataLINE(rec, oid, Xdata)
						End If
					ElseIf x3 > x1 And y1 > y3 Then
						Point2dCollection1.Add(New Point2d(x1, y1))
						Point2dCollection1.Add(New Point2d(x2, y2 + 20))
						Point2dCollection1.Add(New Point2d(x2 + 20, y2))
						Point2dCollection1.Add(New Point2d(x3, y3))
						Dim iArray(0) As Integer
						iArray(0) = 1
						oid = AddPolyLinearcN(rec, Point2dCollection1, iArray, 1, False)
						If Xdata = "" Then
						Else
							SetXDataLINE(rec, oid, Xdata)
						End If
					ElseIf x3 < x1 And y1 < y3 Then
						' Starting from (x3,y3) keeps the left-to-right order, so the corner
						' offsets flip sign compared with the branches above.
						Point2dCollection1.Add(New Point2d(x3, y3))
						Point2dCollection1.Add(New Point2d(x2 - 20, y2))
						Point2dCollection1.Add(New Point2d(x2, y2 - 20))
						Point2dCollection1.Add(New Point2d(x1, y1))
						Dim iArray(0) As Integer
						iArray(0) = 1
						oid = AddPolyLinearcN(rec, Point2dCollection1, iArray, 2, False)
						If Xdata = "" Then
						Else
							SetXDataLINE(rec, oid, Xdata)
						End If
					ElseIf x3 < x1 And y1 > y3 Then
						Point2dCollection1.Add(New Point2d(x3, y3))
						Point2dCollection1.Add(New Point2d(x2 - 20, y2))
						Point2dCollection1.Add(New Point2d(x2, y2 + 20))
						Point2dCollection1.Add(New Point2d(x1, y1))
						Dim iArray(0) As Integer
						iArray(0) = 1
						oid = AddPolyLinearcN(rec, Point2dCollection1, iArray, 1, False)
						If Xdata = "" Then
						Else
							SetXDataLINE(rec, oid, Xdata)
						End If
					End If
				ElseIf HinhDang = "Dung" Then
					If x3 > x1 And y1 > y3 Then
						Point2dCollection1.Add(New Point2d(x1, y1))
						Point2dCollection1.Add(New Point2d(x2 - 20, y2))
						Point2dCollection1.Add(New Point2d(x2, y2 - 20))
						Point2dCollection1.Add(New Point2d(x3, y3))
						Dim iArray(0) As Integer
						iArray(0) = 1
						oid = AddPolyLinearcN(rec, Point2dCollection1, iArray, 2, False)
						If Xdata = "" Then
						Else
							SetXDataLINE(rec, oid, Xdata)
						End If
					ElseIf x3 < x1 And y1 > y3 Then
						Point2dCollection1.Add(New Point2d(x1, y1))
						Point2dCollection1.Add(New Point2d(x2 + 20, y2))
						Point2dCollection1.Add(New Point2d(x2, y2 - 20))
						Point2dCollection1.Add(New Point2d(x3, y3))
						Dim iArray(0) As Integer
						iArray(0) = 1
						oid = AddPolyLinearcN(rec, Point2dCollection1, iArray, 1, False)
						If Xdata = "" Then
						Else
							SetXDataLINE(rec, oid, Xdata)
						End If
					ElseIf x3 > x1 And y1 < y3 Then
						Point2dCollection1.Add(New Point2d(x3, y3))
						Point2dCollection1.Add(New Point2d(x2, y2 + 20))
						Point2dCollection1.Add(New Point2d(x2 - 20, y2))
						Point2dCollection1.Add(New Point2d(x1, y1))
						Dim iArray(0) As Integer
						iArray(0) = 1
						oid = AddPolyLinearcN(rec, Point2dCollection1, iArray, 2, False)
						If Xdata = "" Then
						Else
							SetXDataLINE(rec, oid, Xdata)
						End If
					ElseIf x3 < x1 And y1 < y3 Then
						Point2dCollection1.Add(New Point2d(x3, y3))
						Point2dCollection1.Add(New Point2d(x2, y2 + 20))
						Point2dCollection1.Add(New Point2d(x2 + 20, y2))
						Point2dCollection1.Add(New Point2d(x1, y1))
						Dim iArray(0) As Integer
						iArray(0) = 1
						oid = AddPolyLinearcN(rec, Point2dCollection1, iArray, 1, False)
						If Xdata = "" Then
						Else
							SetXDataLINE(rec, oid, Xdata)
						End If
					End If
				End If
				Return oid
			End Using
		Catch ex As Exception

		End Try

	End Function

	''' <summary>
	''' Draws a closed rectangle with (x1,y1) as its top-left corner, B to the right and H downward.
	''' For example, x1=0, y1=0, B=300, H=500 gives (0,0),(300,0),(300,-500),(0,-500). It returns
	''' Nothing, which is a null ObjectId, on any exception.
	''' </summary>
	Public Shared Function VEHINHCHUNHAT(rec As BlockTableRecord, x1 As Double, y1 As Double, B As Double, H As Double, abv As Double, Xdata As String) As ObjectId
		Dim ID_PLINE As ObjectId
		Try
			If rec Is Nothing Then rec = BlockTable_open()
			Dim Pts As New Point2dCollection
			Pts.Add(New Point2d(x1, y1))
			Pts.Add(New Point2d(x1 + B, y1))
			Pts.Add(New Point2d(x1 + B, y1 - H))
			Pts.Add(New Point2d(x1, y1 - H))
			ID_PLINE = AddPolyLine(rec, Pts, True)
			If Xdata = "" Then
			Else
				SetXDataLINE(rec, ID_PLINE, Xdata)
			End If
			Return ID_PLINE
		Catch ex As Exception
			Return Nothing
		End Try

	End Function

	''' <summary>
	''' Deep-clones the given ids into the current space and moves only the copies by the vector
	''' from origin to endpt. The originals stay where they are.
	''' </summary>
	Public Shared Sub COPYDT(ids As ObjectIdCollection)
		Dim doc As Document = Application.DocumentManager.MdiActiveDocument
		Dim Db As Database = doc.Database
		Dim ed As Editor = doc.Editor
		Dim Psr As PromptSelectionResult = ed.GetSelection()
		Using trans As Transaction = Db.TransactionManager.StartTransaction()
			' Create the translation vector (200, 100, 0)
			Dim origin As New Point3d(0, 0, 0)
			Dim endpt As New Point3d(200, 100, 0)
			Dim vec As Matrix3d = Matrix3d.Displacement(origin.GetVectorTo(endpt))
			Dim map As New IdMapping()
			' With deferTranslation False, references are translated during this call. The map
			' gets a pair for every object copied, including owned ones, which is why the loop
			' keeps only primary, cloned pairs.
			Db.DeepCloneObjects(ids, Db.CurrentSpaceId, map, False)
			' - Transform the cloned primary entities
			For Each dp As IdPair In map
				' In case our object cloned more than one entity. In this case
				' we are interested in primary entities only:
				If dp.IsPrimary AndAlso dp.IsCloned Then
					' Open the cloned primary entity from the current space
					Dim ent As Entity = trans.GetObject(dp.Value, OpenMode.ForWrite)
					' Apply the translation to it
					ent.TransformBy(vec)
				End If

			Next

			' The moves are kept only if this Commit runs. Disposing an uncommitted transaction
			' aborts it and rolls back the transforms.
			trans.Commit()

		End Using

	End Sub

End Class
