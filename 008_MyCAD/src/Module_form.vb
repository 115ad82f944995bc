' Gives form code two small helpers: ChonDL and ChonDL2 select all the text in a text box or combo
' box, and sort orders an array in place by the leading number of each item, using getnumber to
' pull out that number.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors
Public Module Module_form
#Region "Module System"
    Public Sub ChonDL(ByVal ctlName As System.Windows.Forms.TextBox)
        Dim tb As System.Windows.Forms.TextBox
        tb = ctlName
        tb.SelectionStart = 0
        tb.SelectionLength = Len(ctlName.Text)
        tb = Nothing
    End Sub
    Public Sub ChonDL2(ByVal ctlName As System.Windows.Forms.ComboBox)
        Dim tb As System.Windows.Forms.ComboBox
        tb = ctlName
        tb.SelectionStart = 0
        tb.SelectionLength = Len(ctlName.Text)
        tb = Nothing
    End Sub
#End Region
#Region "Sort number up and down"
    ''' <summary>
    ''' Exchange sort in place: for each pair i&lt;j the leading numbers are compared, so "3b" goes
    ''' before "12a" because 3 &lt; 12. When the numbers match or either item has none, the whole
    ''' strings are compared instead. The array is passed as a reference, so the caller's array is
    ''' reordered.
    ''' </summary>
    Public Function sort(ByVal iparrary)
        Dim varu, varv, vart
        For i = 0 To UBound(iparrary)
            For j = i + 1 To UBound(iparrary)
                varu = getnumber(iparrary(i))
                varv = getnumber(iparrary(j))
                If varu <> "" And varv <> "" Then
                    If CInt(varu) > CInt(varv) Then
                        vart = iparrary(i)
                        iparrary(i) = iparrary(j)
                        iparrary(j) = vart
                    End If
                End If
                If varu = varv Or varu = "" Or varv = "" Then
                    If iparrary(i) > iparrary(j) Then
                        vart = iparrary(i)
                        iparrary(i) = iparrary(j)
                        iparrary(j) = vart
                    End If
                End If

            Next
        Next
    End Function
    ''' <summary>
    ''' Collects digits from the start of the string until the first non-digit, so "12a3" gives "12"
    ''' and an item starting with a letter gives an empty string.
    ''' </summary>
    Public Function getnumber(ByVal strnumber)
        Dim strtemp, strresult
        strresult = ""

        For k = 1 To Len(strnumber)
            strtemp = Mid(strnumber, k, 1)
            If IsNumeric(strtemp) Then
                strresult = strresult & strtemp
            Else
                Return strresult
            End If
        Next
        Return strresult
    End Function
#End Region
End Module
