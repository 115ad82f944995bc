Imports System.IO
Imports System.Net.Sockets
Imports Microsoft.Win32

''' <summary>
''' What the tests run against, as the start command sets it up: the news stand-in on a free loopback
''' port with its own data (reached through http_proxy), the HKCU Run key, and the suite folder where
''' Mono looks for C:\BELVATRO-Soft\.
''' </summary>
Public Class NewsSite
    Implements IDisposable
    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "news" & Guid.NewGuid().ToString("N"))
    Private ReadOnly site As Process
    Private ReadOnly before As Dictionary(Of String, String) =
        {"PATH", "MONO_PATH", "http_proxy"}.ToDictionary(Function(n) n, Function(n) Environment.GetEnvironmentVariable(n))

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Dir, "Site"))
        Directory.CreateDirectory(Path.Combine(Dir, "bin"))
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Dir, "bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim suite As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../BELVATRO-Soft"))
        ' Mono starts C:\BELVATRO-Soft\X.exe as /BELVATRO-Soft/X.exe and finds X's libraries through MONO_PATH.
        If Not Directory.Exists("/BELVATRO-Soft") Then Process.Start("ln", "-sfn """ & suite & """ /BELVATRO-Soft").WaitForExit()
        Environment.SetEnvironmentVariable("MONO_PATH", suite)
        Using run As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
            run.DeleteValue("My App Soft", False)
            run.Flush()
        End Using
        Dim free As New TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Dim exe As String = Path.Combine(Path.GetDirectoryName(GetType(NewsSite).Assembly.Location), "News.exe")
        site = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port & " """ & Dir & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    ''' <summary>Posts 1..n, oldest first, each with the link given (by default its own page).</summary>
    Public Sub Posts(n As Integer, Optional link As String = Nothing)
        File.WriteAllLines(Path.Combine(Dir, "Site", "Baiviet.txt"),
                           Enumerable.Range(1, n).Select(Function(i) "Bài " & i & "|" & If(link, "http://news.example/Site/bai-" & i & ".html")))
    End Sub

    Public Sub Newest(version As String)
        File.WriteAllText(Path.Combine(Dir, "Site", "Update.txt"), version & vbLf)
    End Sub

    ''' <summary>
    ''' Makes an address something this machine can start: Mono looks the name Process.Start gets up on
    ''' the PATH, so a script named like the address in a PATH folder notes that it was started, and with what.
    ''' </summary>
    Public Sub Openable(address As String)
        ' Made through sh: a managed path here (MONO_IOMAP) would lose the colon of "http:".
        Dim make As String = "mkdir -p ""$(dirname ""$0"")"" && printf ""#!/bin/sh\necho %s \$* >> %s\n"" ""$1"" ""$2"" > ""$0"" && chmod +x ""$0"""
        Process.Start(New ProcessStartInfo("sh", "-c '" & make & "' """ & Dir & "/bin/" & address & """ """ & address & """ """ & Dir & "/opened.txt""") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ''' <summary>What was started so far (a started script runs on its own: waits a little for it).</summary>
    Public Function Opened() As String
        Dim f As String = Path.Combine(Dir, "opened.txt")
        For i As Integer = 1 To 20
            If File.Exists(f) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return If(File.Exists(f), File.ReadAllText(f).Trim(), "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        site.Kill()
        site.WaitForExit(5000)
        Directory.Delete(Dir, True)
        For Each v In before
            Environment.SetEnvironmentVariable(v.Key, v.Value)
        Next
    End Sub
End Class
