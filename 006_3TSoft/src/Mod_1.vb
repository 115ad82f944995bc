Imports System.Net
''' <summary>
''' The news site holds Site/Baiviet.txt, one post a line, oldest first: title|link, and
''' Site/Update.txt, whose first line is the newest version of BELVATRO-Soft (e.g. 1.0.0.0).
''' </summary>
Module Mod_1
    Public Sub Postname(ByVal line As String, ByRef title As String, ByRef link As String)
        Dim i As Integer = line.LastIndexOf("|")
        If i < 0 Then
            title = line
            link = ""
        Else
            title = line.Substring(0, i)
            link = line.Substring(i + 1)
        End If
    End Sub

    ''' <summary>The newest version on the news site when it is newer than this one, else Nothing.</summary>
    Private Function Phienbanmoi() As String
        Dim client As New WebClient
        Dim v As String = client.DownloadString("http://news.example/Site/Update.txt").Split(vbLf)(0).Trim()
        If New Version(v) > My.Application.Info.Version Then Return v
        Return Nothing
    End Function

    ''' <summary>Menu Update: answers either way.</summary>
    Public Sub Laythongtinupdate()
        Try
            Dim v As String = Phienbanmoi()
            If v Is Nothing Then
                MsgBox("Bạn đang dùng bản mới nhất (" & My.Application.Info.Version.ToString & ").", MsgBoxStyle.Information, "BELVATRO-Soft")
            Else
                MsgBox("Đã có bản mới " & v & ", vui lòng Update bản mới nhất !", MsgBoxStyle.Information, "BELVATRO-Soft")
            End If
        Catch ex As Exception
            MsgBox("Không lấy được thông tin update.", MsgBoxStyle.Exclamation, "BELVATRO-Soft")
        End Try
    End Sub

    ''' <summary>On start: speaks only when there is a newer version.</summary>
    Public Sub Laythongtinupdate2()
        Try
            Dim v As String = Phienbanmoi()
            If v IsNot Nothing Then MsgBox("Đã có bản mới " & v & ", vui lòng Update bản mới nhất !", MsgBoxStyle.Information, "BELVATRO-Soft")
        Catch ex As Exception
        End Try
    End Sub
End Module
