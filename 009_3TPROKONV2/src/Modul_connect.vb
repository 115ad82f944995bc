' Opens an OleDb connection to a database file through the Jet or ACE provider and stores it in
' Form1.conn; Ngatketnoi later closes it.
Imports System.Data.OleDb

Module Modul_connect
    Public Function connectx86(duongdan As String) As Boolean
        Try
            Dim strKetnoi As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & duongdan & ";"
            Form1.conn = New OleDbConnection(strKetnoi)
            Form1.conn.Open()
            Return True
        Catch ex As Exception
            ' Any failure returns False silently; Form1.conn may still hold the unopened
            ' connection.
            Return False
        End Try

    End Function
    Public Function connectx64(duongdan As String) As Boolean
        Try
            Dim strKetnoi As String = " Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & duongdan & ""
            Form1.conn = New OleDbConnection(strKetnoi)
            Form1.conn.Open()
            Return True
        Catch ex As Exception
            Dim frm As New Frm_huongdan
            ' The modal guide dialog blocks until it is closed, and only then is failure reported.
            frm.ShowDialog()
            Return False
        End Try

    End Function
    Public Function Ngatketnoi()
        Form1.conn.Close()
    End Function
End Module
