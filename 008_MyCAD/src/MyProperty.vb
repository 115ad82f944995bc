' Reads and writes string extended data on drawing objects, keyed by a registered application
' name. The writers store one string under the application named in SYS_XData, registering that
' name first through AddRegAppTableRecord. The readers return the last string group found under a
' given application name. GetXdataha and SetXData find the object by scanning model space for a
' matching handle string, while GetXdata and SetXDataLINE take the object or its id directly.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Public Class MyProperty

    ''' <summary>
    ''' Application name under which SetXData and SetXDataLINE store their string; the readers take
    ''' the name as an argument instead.
    ''' </summary>
    Public Shared SYS_XData As String = "Thanh"
        
    Public Shared Function GetXdata(ByVal rec As BlockTableRecord, ByRef D_tuong As Object, ByRef ChuoiXdata As String) As String
        Try
            Dim rc As ResultBuffer
            If (rec Is Nothing) Then
                rec = BlockTable_open()
            End If
            Dim kq As Object = 0
            ' When the object has no data for that application, rc is Nothing and GetEnumerator
            ' throws, so the Catch returns Nothing.
            rc = D_tuong.GetXDataForApplication(ChuoiXdata)
            Dim enu As ResultBufferEnumerator = rc.GetEnumerator
            While enu.MoveNext
                Dim value = enu.Current
                ' Group code 1000 is a string, and each one overwrites kq. For (1001 app, 1000
                ' "A", 1000 "B") the result is "B", and with no string group it is "0".
                If (value.TypeCode = 1000) Then
                    kq = value.Value
                End If
            End While
            Return CStr(kq)
        Catch ex As System.Exception
            Return Nothing
        Finally
            acTrans_close()
        End Try
    End Function


    Public Shared Function GetXdataha(ByVal rec As BlockTableRecord, ByRef ha As String,  ByRef ChuoiXdata As String) As String
        Try
            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim db As Database = doc.Database
            Dim kq As Object = 0
            Using tr As Transaction = db.TransactionManager.StartTransaction()
                Dim bt As BlockTable = DirectCast(tr.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)
                Dim rec1 As BlockTableRecord = DirectCast(tr.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForRead), BlockTableRecord)
                Dim cnt = 0
                ' Compares each model-space entity's handle text to ha. Handles print as
                ' hexadecimal, so ha must be in that form, and objects outside model space are
                ' never found.
                For Each id As ObjectId In rec1
                    If id.Handle.ToString() = ha Then

                        Dim obj As DBObject = tr.GetObject(id, OpenMode.ForRead)
                        Using result As ResultBuffer = obj.GetXDataForApplication(ChuoiXdata)
                        If Not result Is Nothing Then


                            Dim enumerator As ResultBufferEnumerator = result.GetEnumerator
                            Do While enumerator.MoveNext
                                Dim value As TypedValue = enumerator.Current
                                If (value.TypeCode = 1000) Then
                                    kq = value.Value
                                End If
                            Loop
                        End If
                        End Using
                    Else
                    End If
                Next
                tr.Commit()
            End Using
            ' Returns "0" when no matching object or no string group was found.
            Return CStr(kq)
        Catch ex As System.Exception
        End Try
    End Function

    Public Shared Function SetXData(ByVal rec As BlockTableRecord, ByVal ha As String, ByRef Dlieu As String)

        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database

        Using tr As Transaction = db.TransactionManager.StartTransaction()
            Dim bt As BlockTable = DirectCast(tr.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)
            Dim rec1 As BlockTableRecord = DirectCast(tr.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)
            Dim cnt = 0
            For Each id As ObjectId In rec1
                ' Assigning XData that starts with a 1001 group replaces only that application's
                ' data on the object and leaves other applications' entries in place.
                If id.Handle.ToString() = ha Then
                    Dim obj As DBObject = tr.GetObject(id, OpenMode.ForWrite)
                    ' The application name must exist in the RegApp table before XData naming it
                    ' is assigned, otherwise AutoCAD rejects the assignment.
                    AddRegAppTableRecord(SYS_XData)
                    Dim rb As ResultBuffer = New ResultBuffer(New TypedValue(1001, SYS_XData), New TypedValue(1000, Dlieu))
                    obj.XData = rb
                Else
                End If
            Next
            ' If no handle matched, nothing was written and the commit changes nothing.
            tr.Commit()
        End Using
        Return Nothing
    End Function
    Public Shared Function SetXDataLINE(ByVal rec As BlockTableRecord, ByVal id As ObjectId, ByRef Dlieu As String)

        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database

        Using tr As Transaction = db.TransactionManager.StartTransaction()
            Dim bt As BlockTable = DirectCast(tr.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)
            Dim rec1 As BlockTableRecord = DirectCast(tr.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)
            Dim cnt = 0
            ' The object is opened straight from its id, so unlike SetXData this works for objects
            ' anywhere in the database, not only in model space.
            Dim obj As DBObject = tr.GetObject(id, OpenMode.ForWrite)
            AddRegAppTableRecord(SYS_XData)
            Dim rb As ResultBuffer = New ResultBuffer(New TypedValue(1001, SYS_XData), New TypedValue(1000, Dlieu))
            obj.XData = rb
            tr.Commit()
        End Using
        Return Nothing
    End Function

    Public Shared Sub AddRegAppTableRecord(ByVal regAppName As String)
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database
        ' When called from SetXData or SetXDataLINE, this transaction nests inside the caller's.
        ' The new record therefore becomes final only when the outer transaction also commits.
        Dim tr As Transaction = doc.TransactionManager.StartTransaction()
        Using tr
            Dim rat As RegAppTable = CType(tr.GetObject(db.RegAppTableId, OpenMode.ForRead, False), RegAppTable)
            If Not rat.Has(regAppName) Then
                rat.UpgradeOpen()
                Dim ratr As RegAppTableRecord = New RegAppTableRecord()
                ratr.Name = regAppName
                rat.Add(ratr)
                tr.AddNewlyCreatedDBObject(ratr, True)
                ' The commit runs only when a record was added. Otherwise the transaction is
                ' disposed unchanged, which aborts it with nothing lost.
                tr.Commit()
            End If
        End Using
    End Sub

End Class
