' Holds three independent groups of helpers with no shared state. SetDynamicBlkProperty asks the
' user to pick an entity in the active AutoCAD drawing and, inside one transaction, flips a
' dynamic block's Visibility parameter, then shows the new state in a message box. Tach_DK and
' Tach_KC pick pieces out of short text by its length and the position of an "a" or "A"; for
' "%%c12a34" Tach_DK gives "12" and Tach_KC gives "34". Lam_tron keeps a whole number that ends in
' 5 and otherwise rounds to the nearest ten.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Public Module Module_TKS

    Public Sub SetDynamicBlkProperty()
        ' Get the current document and database
        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database

        Dim acEd As Editor = acDoc.Editor
        Dim peo As New Autodesk.AutoCAD.EditorInput.PromptEntityOptions _
             ("Select a dynamic block reference...")
        Dim per As Autodesk.AutoCAD.EditorInput.PromptEntityResult = _
             acEd.GetEntity(peo)
        ' Cancelling or missing the pick (any status other than OK) ends the command before a
        ' transaction is opened.
        If per.Status <> Autodesk.AutoCAD.EditorInput.PromptStatus.OK Then
            acEd.WriteMessage("Error...")
            Exit Sub
        End If
        ' Starts a new transaction with the Transaction Manager
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            ' Open the selected object for write
            Dim acDBlkRef As BlockReference = TryCast(acTrans.GetObject(per.ObjectId, _
                                            OpenMode.ForWrite), BlockReference)
            ' Get the dynamic block's property collection
            If acDBlkRef IsNot Nothing AndAlso acDBlkRef.IsDynamicBlock = True Then
                Dim acDynPropCol As DynamicBlockReferencePropertyCollection = _
                            acDBlkRef.DynamicBlockReferencePropertyCollection
                ' Loop through and toggle the visibility state between the first two allowed values
                Dim pDynamicBlockReferenceProperty As DynamicBlockReferenceProperty
                Dim propAllowedValues() As Object
                ' GetAllowedValues is read for every property, but only a writable property named
                ' "Visibility" is changed.
                For Each pDynamicBlockReferenceProperty In acDynPropCol
                    propAllowedValues = pDynamicBlockReferenceProperty.GetAllowedValues()
                    If pDynamicBlockReferenceProperty.PropertyName = "Visibility" _
                         And pDynamicBlockReferenceProperty.ReadOnly = False Then
                        ' Only the first value switches to the second, when a second exists. Any other
                        ' state goes back to the first.
                        If pDynamicBlockReferenceProperty.Value.ToString = propAllowedValues(0).ToString _
                             AndAlso propAllowedValues.Length > 1 Then
                            pDynamicBlockReferenceProperty.Value = propAllowedValues(1)
                            ' The message box reads the value back after the assignment, so it
                            ' shows the state now stored on the reference.
                            MsgBox(pDynamicBlockReferenceProperty.Value)
                        Else
                            pDynamicBlockReferenceProperty.Value = propAllowedValues(0)
                            MsgBox(pDynamicBlockReferenceProperty.Value)
                        End If
                    End If
                Next
            End If
            ' Save the changes to the database
            acTrans.Commit()
        End Using
    End Sub


    ''' <summary>
    ''' Only text starting with "%" or "`" is cut, and other text comes back unchanged. Lengths 2 to
    ''' 5 return the last one or two characters, and length 7 returns character 4. Lengths 8 and 9
    ''' return character 4 when the first "a" or "A" is at position 5, and characters 4 to 5
    ''' otherwise. For example, "%%c12a34" has length 8 with "a" at 6, so it gives "12". Lengths 1,
    ''' 6 and above 9 match no case and return Nothing.
    ''' </summary>
    Function Tach_DK(ByVal c_h As String) As String
        Dim dai, vtA1, vtA2 As Integer
        If Left(c_h, 1) = "%" Or Left(c_h, 1) = "`" Then
            dai = Len(c_h)
            ' InStr gives the 1-based position of the first match or 0 when there is none, and
            ' both letters are looked up because either can mark the split.
            vtA1 = InStr(c_h, "a")
            vtA2 = InStr(c_h, "A")
            Select Case dai
                Case 2
                    Tach_DK = Right(c_h, 1)
                Case 3
                    Tach_DK = Right(c_h, 2)
                Case 4
                    Tach_DK = Right(c_h, 1)
                Case 5
                    Tach_DK = Right(c_h, 2)
                Case 7
                    Tach_DK = Mid(c_h, 4, 1)
                Case 8
                    If vtA1 = 5 Or vtA2 = 5 Then
                        Tach_DK = Mid(c_h, 4, 1)
                    ElseIf vtA1 = 6 Or vtA2 = 6 Then
                        Tach_DK = Mid(c_h, 4, 2)
                    Else
                        Tach_DK = Mid(c_h, 4, 2)
                    End If
                Case 9
                    If vtA1 = 5 Or vtA2 = 5 Then
                        Tach_DK = Mid(c_h, 4, 1)
                    ElseIf vtA1 = 6 Or vtA2 = 6 Then
                        Tach_DK = Mid(c_h, 4, 2)
                    Else
                        Tach_DK = Mid(c_h, 4, 2)
                    End If
            End Select
        Else
            Tach_DK = c_h
        End If
    End Function
    ''' <summary>
    ''' Text starting with "a" or "A" loses that letter for lengths 3 to 6, so "A125" gives "125".
    ''' Other text is cut from the right: length 7 keeps the last two characters, and lengths 8 and
    ''' 9 keep everything after the "a"/"A" when it sits at position 5 or 6. For example, "%%c12a34"
    ''' gives "34". Unmatched lengths, or a marker elsewhere, return Nothing.
    ''' </summary>
    Function Tach_KC(ByVal c_h As String) As String
        Dim dai, vtA1, vtA2 As Integer
        If Left(c_h, 1) = "a" Or Left(c_h, 1) = "A" Then
            Select Case Len(c_h)
                Case 3
                    Tach_KC = Right(c_h, 2)
                Case 4
                    Tach_KC = Right(c_h, 3)
                Case 5
                    Tach_KC = Right(c_h, 4)
                Case 6
                    Tach_KC = Right(c_h, 5)
            End Select
        Else
            dai = Len(c_h)
            vtA1 = InStr(c_h, "a")
            vtA2 = InStr(c_h, "A")
            Select Case dai
                Case 7
                    Tach_KC = Right(c_h, 2)
                Case 8
                    If vtA1 = 5 Or vtA2 = 5 Then
                        Tach_KC = Right(c_h, 3)
                    ElseIf vtA1 = 6 Or vtA2 = 6 Then
                        Tach_KC = Right(c_h, 2)
                    End If
                Case 9
                    If vtA1 = 5 Or vtA2 = 5 Then
                        Tach_KC = Right(c_h, 4)
                    ElseIf vtA1 = 6 Or vtA2 = 6 Then
                        Tach_KC = Right(c_h, 3)
                    End If
            End Select
        End If
    End Function

    ''' <summary>
    ''' Math.Round rounds halves to even by default, so 24.5 becomes 24 before the check. The whole
    ''' number is compared as text on its last character, so 24.7 becomes 25 and is kept. Otherwise
    ''' the value is rounded to the nearest ten: 23.2 becomes 23 and then 20, and 26.8 becomes 27
    ''' and then 30.
    ''' </summary>
    Function Lam_tron(ByVal c_h As Double) As Double
        If Right(Math.Round(c_h, 0), 1) = 5 Then
            Lam_tron = Math.Round(c_h, 0)
        Else
            Lam_tron = Math.Round(c_h / 10, 0) * 10
        End If
    End Function
End Module
