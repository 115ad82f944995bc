' Stand-in for System.Data.OleDb: the Access database engine (Jet 4.0 / ACE 12.0) is not to be had under
' Mono, whose OleDbConnection throws NotImplementedException. Only the members the programs call.
' Tables of .mdb/.accdb files are read through mdbtools' mdb-export (Debian package mdbtools): its CSV
' keeps the file's column names and order; quoted fields are text (String), unquoted ones numbers (Double),
' empty unquoted ones NULL. A missing file, a file that is not an Access database or a missing table throws.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend DataSource As String

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ' "Provider=...;Data Source=<file>;" as the Jet and ACE providers take it.
        Public Sub Open()
            Dim m = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase)
            Dim file = m.Groups(1).Value.Trim()
            If Not m.Success OrElse Not IO.File.Exists(file) Then Throw New InvalidOperationException("Could not find file '" & file & "'.")
            MdbTool.Run("mdb-ver", file)
            DataSource = file
        End Sub

        Public Sub Close()
            DataSource = Nothing
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly tableName As String
        Private ReadOnly connection As OleDbConnection

        ' The SQL in use is SELECT * FROM [table].
        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            tableName = Regex.Match(selectCommandText, "FROM\s+\[([^\]]+)\]", RegexOptions.IgnoreCase).Groups(1).Value
            connection = selectConnection
        End Sub

        Public Function Fill(dataTable As DataTable) As Integer
            If connection.DataSource Is Nothing Then Throw New InvalidOperationException("Fill: the connection is not open.")
            Dim rows = ParseCsv(MdbTool.Run("mdb-export", connection.DataSource, tableName))
            Dim header = rows(0)
            For c = 0 To header.Count - 1
                Dim isText = rows.Skip(1).Any(Function(r) r(c).Quoted)
                Dim isNumber = rows.Skip(1).Any(Function(r) Not r(c).Quoted AndAlso r(c).Text <> "")
                dataTable.Columns.Add(header(c).Text, If(isNumber AndAlso Not isText, GetType(Double), GetType(String)))
            Next
            For Each r In rows.Skip(1)
                Dim values(header.Count - 1) As Object
                For c = 0 To header.Count - 1
                    If Not r(c).Quoted AndAlso r(c).Text = "" Then
                        values(c) = DBNull.Value
                    ElseIf dataTable.Columns(c).DataType Is GetType(Double) Then
                        values(c) = Double.Parse(r(c).Text, NumberStyles.Float, CultureInfo.InvariantCulture)
                    Else
                        values(c) = r(c).Text
                    End If
                Next
                dataTable.Rows.Add(values)
            Next
            Return rows.Count - 1
        End Function

        Private Structure Field
            Public Text As String
            Public Quoted As Boolean
        End Structure

        ' mdb-export's CSV: comma separated, text in double quotes (a quote inside doubled), one row a line.
        Private Shared Function ParseCsv(csv As String) As List(Of List(Of Field))
            Dim rows As New List(Of List(Of Field)), row As New List(Of Field)
            Dim text As New StringBuilder, quoted = False, inQuotes = False
            Dim i = 0
            While i < csv.Length
                Dim ch = csv(i)
                If inQuotes Then
                    If ch = """"c AndAlso i + 1 < csv.Length AndAlso csv(i + 1) = """"c Then
                        text.Append(ch) : i += 1
                    ElseIf ch = """"c Then
                        inQuotes = False
                    Else
                        text.Append(ch)
                    End If
                ElseIf ch = """"c Then
                    inQuotes = True : quoted = True
                ElseIf ch = ","c OrElse ch = vbLf Then
                    row.Add(New Field With {.Text = text.ToString(), .Quoted = quoted})
                    text.Clear() : quoted = False
                    If ch = vbLf Then rows.Add(row) : row = New List(Of Field)
                ElseIf ch <> vbCr Then
                    text.Append(ch)
                End If
                i += 1
            End While
            Return rows
        End Function
    End Class

    Friend Module MdbTool
        ' Runs an mdbtools command and returns its output; a failure throws with mdbtools' own message.
        Function Run(command As String, ParamArray args() As String) As String
            Dim info As New ProcessStartInfo(command, String.Join(" ", args.Select(Function(a) """" & a & """"))) With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True,
                .StandardOutputEncoding = Encoding.UTF8}
            Using p = Process.Start(info)
                Dim output = p.StandardOutput.ReadToEnd()
                Dim errors = p.StandardError.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New InvalidOperationException(command & ": " & errors.Trim())
                Return output
            End Using
        End Function
    End Module
End Namespace
