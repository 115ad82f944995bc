''' <summary>
''' Decides whether the program may run. Kiemtra downloads a page, takes the text of its
''' og:description meta tag, splits it at "; " and looks for the given machine code among the
''' entries. The offline path reads a local text file: keyoffline allows use while the number on the
''' file's second line is under 100, and after that requires the first line to equal key(). key() is
''' a SHA-1 hex string built from the first non-blank physical-disk serial found by doc_ma_dia, a
''' fixed string and the file's fifth line. GhiFile writes such files and Kiemtratxt looks them up
''' by name.
''' </summary>
Public Class Sercurity
    Public Shared Function Kiemtra(ByVal mamay As String) As Boolean
        Try
            Dim myWc As System.Net.WebClient
            myWc = New System.Net.WebClient()
            Dim data = myWc.DownloadString("http://licensing.example/licence/")
            Dim s As String = "<meta property=""og:description"" content="""
            Dim e As String = ";"" />"
            Dim index = InStr(data, s)
            Dim index2 = InStr(data, e)
            ' s is 41 characters long and InStr is 1-based, so Mid starts right after the marker
            ' and stops just before e; any exception in this method returns False.
            Dim main = Mid(data, index + 41, index2 - index - 41)
            Dim index3 = InStr(main, "; ")
            ' The count is read from position 8 of main up to the first "; ".
            Dim somanguoi = Mid(main, 8, index3 - 8)
            Dim sn As Integer = CInt(somanguoi)
            Dim ma As String
            ' If none of the sn entries matches, the function ends with its default value, False.
            For i As Integer = 1 To sn
                Dim index5 = InStr(main, "; ")
                ma = Left(main, index5 - 1)
                ' Right keeps everything after the semicolon, including the space, so later
                ' entries begin with a space and are matched against " " + mamay; for example main
                ' "P; A; B" gives ma "P" and leaves " A; B".
                main = Right(main, Len(main) - (index5))
                If ma = " " + mamay Then
                    Kiemtra = True
                    Exit Function
                End If
            Next
        Catch ex As Exception
            Kiemtra = False
        End Try
    End Function
    Public Shared Function doc_ma_dia() As String
        Dim wmi As Object = GetObject("WINMGMTS:")
        Dim disks As Object = wmi.InstancesOf("Win32_PhysicalMedia")
        Dim disk As Object
        Dim diskSN As Object = ""
        For Each disk In disks
            diskSN = disk.SerialNumber
            ' The first disk with a non-blank serial wins; no disks or only blank serials give "".
            If Len(Trim(CStr(diskSN))) > 0 Then
                Exit For
            End If
        Next
        doc_ma_dia = Trim(CStr(diskSN))
    End Function

    Public Shared Function SHA1(ByVal number As String) As String
        Dim sha As New System.Text.ASCIIEncoding
        Dim SHA1Data() As Byte = sha.GetBytes(number)
        Dim sha1Code As String = Nothing
        Dim provider As New System.Security.Cryptography.SHA1CryptoServiceProvider
        Dim result As Byte() = provider.ComputeHash(SHA1Data)
        For Each b As Byte In result
            ' X8 pads each byte to eight hex digits, so the 20-byte SHA-1 result becomes 160
            ' characters; byte 0x1F becomes "0000001F".
            sha1Code &= b.ToString("X8")
        Next

        Return sha1Code
    End Function
    Public Shared Function key() As String
        Dim key1 As String = "<KEY_SALT>"
        Dim Sn1 As String() = IO.File.ReadAllLines("C:\ProgramData\Windownlog.txt")
        ' Sn1(4) is the fifth line; a missing file or a shorter file throws here, which
        ' keyoffline's Try turns into False.
        Return SHA1(doc_ma_dia.Trim & key1 & Sn1(4))
    End Function
    Public Shared Function keyoffline() As Boolean
        Try
            Dim Sn1 As String() = IO.File.ReadAllLines("C:\ProgramData\Windownlog.txt")
            Dim soluotdung As Integer = CInt(Sn1(1))
            If soluotdung < 100 Then
                keyoffline = True
            Else
                If Sn1(0) = key() Then
                    keyoffline = True
                Else
                    keyoffline = False
                End If
            End If
        Catch ex As Exception
            keyoffline = False
        End Try

    End Function
    '1.Kiem tra file trong thu muc. - Xu CAD
    Public Shared Function Kiemtratxt(ByVal duongdan As String, ByVal tenfile As String) As Boolean
        Dim l1 As String = duongdan
        Dim fs() As String = System.IO.Directory.GetFiles(l1)
        Dim s As String = tenfile
        Dim f As String

        ' Any path containing tenfile as a substring matches, including a match in the directory
        ' part; an empty directory gives False.
        For Each f In fs
            If f.Contains(s) Then
                Kiemtratxt = True
                Exit Function
            Else
                Kiemtratxt = False
            End If
        Next
    End Function
    Public Shared Function GhiFile(ByVal filename As String, ByVal DuongDan As String, ByVal Gtri As String) As Boolean
        Try
            ' DuongDan and filename are joined with no separator, so DuongDan needs a trailing
            ' backslash; False overwrites the file, and True is returned even when writing failed.
            Dim file = My.Computer.FileSystem.OpenTextFileWriter(DuongDan + filename, False)
            file.WriteLine(Gtri)
            file.Close()
        Catch ex As Exception

        End Try
        Return True
    End Function

End Class
