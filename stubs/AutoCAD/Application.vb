' Stand-in for AutoCAD's Autodesk.AutoCAD.ApplicationServices: one document over an in-memory
' database, system variables, alerts and modeless dialogs as plain windows, and the command line
' that the host reads (typed lines, menu macros and SendStringToExecute).
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Namespace Autodesk.AutoCAD.ApplicationServices
    Public Class Application
        Private Shared ReadOnly variables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"DIMBLK", ""}, {"OSMODE", 0S}, {"BACKGROUNDPLOT", 2S}}
        Public Shared ReadOnly Property DocumentManager As New DocumentCollection
        ''' <summary>The COM application (Autodesk.AutoCAD.Interop.AcadApplication).</summary>
        Public Shared ReadOnly Property AcadApplication As Object
            Get
                Return Interop.AcadApplication.Instance
            End Get
        End Property
        Public Shared Function GetSystemVariable(name As String) As Object
            If Not variables.ContainsKey(name) Then Throw New ArgumentException("eInvalidInput: " & name)
            Return variables(name)
        End Function
        ''' <summary>Setting DIMBLK to an arrow name makes that arrow's block, as AutoCAD does.</summary>
        Public Shared Sub SetSystemVariable(name As String, value As Object)
            If variables.ContainsKey(name) AndAlso variables(name) IsNot Nothing AndAlso value IsNot Nothing Then value = Convert.ChangeType(value, variables(name).GetType())
            variables(name) = value
            Dim blocks = DocumentManager.MdiActiveDocument.Database.Blocks
            If name.ToUpperInvariant() = "DIMBLK" AndAlso CStr(value) <> "" AndAlso Not blocks.Has(CStr(value)) Then
                blocks.Add(New BlockTableRecord With {.Name = CStr(value)})
            End If
        End Sub
        Public Shared Sub ShowAlertDialog(message As String)
            CommandLine.WriteLine("[alert] " & message)
        End Sub
        Public Shared Sub ShowModelessDialog(form As Form)
            form.Show()
        End Sub
    End Class

    Public Class DocumentCollection
        Public ReadOnly Property MdiActiveDocument As New Document
    End Class

    Public Class Document
        Public ReadOnly Property Database As New Database(True, False)
        Public ReadOnly Property Editor As New Editor
        Public ReadOnly Property TransactionManager As DatabaseServices.TransactionManager
            Get
                Return Database.TransactionManager
            End Get
        End Property
        Public Function LockDocument() As DocumentLock
            Return New DocumentLock
        End Function
        ''' <summary>Queued: the string runs as typed input after the current command ends.</summary>
        Public Sub SendStringToExecute(command As String, activate As Boolean, wrapUpInactiveDoc As Boolean, echoCommand As Boolean)
            CommandLine.Send(command)
        End Sub
    End Class

    Public Class DocumentLock
        Implements IDisposable
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class HostApplicationServices
        Public Shared ReadOnly Property Current As New HostApplicationServices
        ''' <summary>The product's key under HKEY_CURRENT_USER; the host makes its Applications key.</summary>
        Public ReadOnly Property RegistryProductRootKey As String = "Software\Autodesk\AutoCAD\R24.0\ACAD-4101:409"
        Public Shared ReadOnly Property WorkingDatabase As Database
            Get
                Return Application.DocumentManager.MdiActiveDocument.Database
            End Get
        End Property
    End Class

    ''' <summary>The command line: the lines typed on standard input, with what SendStringToExecute
    ''' and menu macros sent taking their turn first once the current command has ended.</summary>
    Friend Class CommandLine
        ''' <summary>Input the current command may still read (the rest of a sent string).</summary>
        Friend Shared ReadOnly Pending As New Queue(Of String)
        ''' <summary>Sent while a command runs: moved to Pending when it ends.</summary>
        Friend Shared ReadOnly Sent As New List(Of String)
        ''' <summary>Waits for the next typed line (Nothing at the end); the host keeps windows alive meanwhile.</summary>
        Friend Shared ReadTyped As Func(Of String) = AddressOf Console.ReadLine

        Private Shared atLineStart As Boolean = True
        Friend Shared Sub Write(text As String)
            If atLineStart AndAlso text.StartsWith(vbLf) Then text = text.Substring(1)
            If text = "" Then Return
            Console.Write(text)
            atLineStart = text.EndsWith(vbLf)
        End Sub
        ''' <summary>Writes a whole line, beginning a new one first where needed.</summary>
        Friend Shared Sub WriteLine(text As String)
            Write(If(atLineStart, "", vbLf) & text & vbLf)
        End Sub

        ''' <summary>Space, Return and ";" each end one entry; "^C" cancels nothing here and is dropped.</summary>
        Friend Shared Sub Send(text As String)
            Dim token As New Text.StringBuilder
            text = text.Replace("^C", "").Replace(vbCrLf, vbCr).Replace(";", vbCr)
            For Each c In text
                If c = " "c OrElse c = vbCr OrElse c = vbLf Then
                    Sent.Add(token.ToString()) : token.Clear()
                Else
                    token.Append(c)
                End If
            Next
            If token.Length > 0 Then Sent.Add(token.ToString())
        End Sub

        ''' <summary>Shows the prompt and returns the answer: sent input first, then a typed line.</summary>
        Friend Shared Function Ask(prompt As String) As String
            Write(If(atLineStart, "", vbLf) & prompt.TrimStart(ChrW(10), ChrW(13)) & " ")
            Dim answer As String
            If Pending.Count > 0 Then
                answer = Pending.Dequeue()
                Write(answer & vbLf)
            Else
                answer = ReadTyped()
                If answer IsNot Nothing AndAlso Console.IsInputRedirected Then Write(answer)
                Write(vbLf)
            End If
            Return answer
        End Function
    End Class
End Namespace
