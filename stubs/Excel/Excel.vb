' Stand-in for Microsoft Excel's automation objects (ProgId "Excel.Application"), which are not to be had here.
' CreateObject("Excel.Application") makes the Application below; GetObject(, "Excel.Application") finds the
' running Excel, the one that shows the workbook named by the environment variable EXCEL_WORKBOOK.
' Workbooks are real .xls files read and written through NPOI. Only the members the programs call are here.
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Public Module ExcelGetObject
    ' Wins over Microsoft.VisualBasic's GetObject in the programs; every other class goes on to it.
    Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
        If String.IsNullOrEmpty(PathName) AndAlso String.Equals([Class], "Excel.Application", StringComparison.OrdinalIgnoreCase) Then
            Dim book As String = Environment.GetEnvironmentVariable("EXCEL_WORKBOOK")
            If String.IsNullOrEmpty(book) Then Throw New Exception("Cannot create ActiveX component.")
            Dim app As New Excel.Application
            app.Workbooks.Open(book)
            Return app
        End If
        Return Interaction.GetObject(PathName, [Class])
    End Function
End Module

Namespace Excel
    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return Workbooks.Last
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return ActiveWorkbook.ActiveSheet
            End Get
        End Property

        Public Sub Quit()
            Workbooks.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Inherits List(Of Workbook)

        Public Function Open(Filename As String) As Workbook
            Dim book As New Workbook(Filename)
            Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Path As String
        Friend ReadOnly Book As HSSFWorkbook

        Friend Sub New(Filename As String)
            ' C:\... is the drive that the start command links to the current folder.
            If System.IO.Path.DirectorySeparatorChar = "/"c AndAlso Filename Like "[A-Za-z]:\*" Then Filename = "./" & Filename.Substring(3).Replace("\", "/")
            Path = Filename
            Using s As New FileStream(Path, FileMode.Open, FileAccess.Read)
                Book = New HSSFWorkbook(s)
            End Using
        End Sub

        Public ReadOnly Property Worksheets(Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return New Worksheet(Book.GetSheet(Index))
                Return New Worksheet(Book.GetSheetAt(CInt(Index) - 1))
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return New Worksheet(Book.GetSheetAt(Book.ActiveSheetIndex))
            End Get
        End Property

        Public Sub Save()
            Using s As New FileStream(Path, FileMode.Create, FileAccess.Write)
                Book.Write(s)
            End Using
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing)
            Book.Close()
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly Sheet As ISheet

        Friend Sub New(Sheet As ISheet)
            Me.Sheet = Sheet
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Sheet.SheetName
            End Get
        End Property

        ' An address such as "D9".
        Public ReadOnly Property Range(Address As String) As Range
            Get
                Dim c As New CellReference(Address)
                Return New Range(Sheet, c.Row, c.Col)
            End Get
        End Property

        ' Row and column count from 1.
        Public ReadOnly Property Cells(RowIndex As Integer, ColumnIndex As Integer) As Range
            Get
                Return New Range(Sheet, RowIndex - 1, ColumnIndex - 1)
            End Get
        End Property

        ' Whole rows "a:b", counted from 1.
        Public ReadOnly Property Rows(Address As String) As Range
            Get
                Dim ab = Address.Split(":"c)
                Return New Range(Sheet, CInt(ab(0)) - 1, -1, CInt(ab(ab.Length - 1)) - 1)
            End Get
        End Property
    End Class

    Public Class Range
        Private ReadOnly Sheet As ISheet
        Private ReadOnly Row, Col, LastRow As Integer

        Friend Sub New(Sheet As ISheet, Row As Integer, Col As Integer, Optional LastRow As Integer = -1)
            Me.Sheet = Sheet : Me.Row = Row : Me.Col = Col : Me.LastRow = LastRow
        End Sub

        ' Numbers come back as Double, text as String, an empty cell as Nothing. Text that reads as a
        ' number is stored as a number, as Excel does with typed values.
        Public Property Value As Object
            Get
                Dim c = Sheet.GetRow(Row)?.GetCell(Col)
                If c Is Nothing Then Return Nothing
                Dim t = If(c.CellType = CellType.Formula, c.CachedFormulaResultType, c.CellType)
                Select Case t
                    Case CellType.Numeric : Return c.NumericCellValue
                    Case CellType.String : Return c.StringCellValue
                    Case CellType.Boolean : Return c.BooleanCellValue
                End Select
                Return Nothing
            End Get
            Set(v As Object)
                Dim r = If(Sheet.GetRow(Row), Sheet.CreateRow(Row))
                Dim c = If(r.GetCell(Col), r.CreateCell(Col))
                Dim d As Double
                If v Is Nothing OrElse TypeOf v Is DBNull Then
                    c.SetBlank()
                ElseIf TypeOf v Is Boolean Then
                    c.SetCellValue(CBool(v))
                ElseIf TypeOf v IsNot String AndAlso IsNumeric(v) Then
                    c.SetCellValue(CDbl(v))
                ElseIf Double.TryParse(CStr(v), Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, d) Then
                    c.SetCellValue(d)
                Else
                    c.SetCellValue(CStr(v))
                End If
            End Set
        End Property

        ' Deletes the rows and moves the rows below up.
        Public Sub Delete()
            Dim n = LastRow - Row + 1
            For i = Row To LastRow
                Dim r = Sheet.GetRow(i)
                If r IsNot Nothing Then Sheet.RemoveRow(r)
            Next
            If LastRow < Sheet.LastRowNum Then Sheet.ShiftRows(LastRow + 1, Sheet.LastRowNum, -n)
        End Sub
    End Class
End Namespace
