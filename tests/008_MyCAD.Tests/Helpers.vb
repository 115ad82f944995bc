Imports System.IO
Imports System.Reflection
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices

''' <summary>What the MyCAD test classes share.</summary>
Module Helpers
    ''' <summary>The test's folder, beside the host acad.exe and MyCAD.dll.</summary>
    Public ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>The repo root: the jobs open C:\BELVATRO-Soft\... there, through the C: link.</summary>
    Public ReadOnly Root As String = Path.GetFullPath(Path.Combine(Bin, "../../../.."))
    ''' <summary>The suite's My.Settings (Friend in 003_My), late bound.</summary>
    Public ReadOnly Settings As Object = Type.GetType("My.MySettings, App").GetProperty("Default").GetValue(Nothing)
    Private ReadOnly Describe As MethodInfo = GetType(Entity).GetMethod("Describe", BindingFlags.NonPublic Or BindingFlags.Instance)

    ''' <summary>The lines the prompts read next.</summary>
    Sub Typed(ParamArray lines() As String)
        Console.SetIn(New StringReader(String.Join(vbLf, lines) & vbLf))
    End Sub

    Function OpenForm(Of T As Form)() As T
        Return System.Windows.Forms.Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Runs act on the first window of type T that opens modally, then closes it (if act has not).</summary>
    Sub WhenShown(Of T As Form)(act As Action(Of T))
        Dim tick As New Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub()
                                  Dim f = System.Windows.Forms.Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                  If f Is Nothing Then Return
                                  tick.Dispose()
                                  Try
                                      act(f)
                                  Finally
                                      f.Close()
                                  End Try
                              End Sub
        tick.Start()
    End Sub

    ''' <summary>Runs a job with its prompts answered by the lines; gives back what model space gained.</summary>
    Function Gained(job As Action, ParamArray lines() As String) As List(Of Entity)
        Dim db = Application.DocumentManager.MdiActiveDocument.Database
        Dim ids = Function()
                      Using tr = db.TransactionManager.StartTransaction()
                          Return CType(tr.GetObject(SymbolUtilityServices.GetBlockModelSpaceId(db), OpenMode.ForRead), BlockTableRecord).Cast(Of ObjectId).ToList()
                      End Using
                  End Function
        Dim before = ids()
        Typed(lines)
        job()
        Using tr = db.TransactionManager.StartTransaction()
            Return ids().Except(before).Select(Function(id) CType(tr.GetObject(id, OpenMode.ForRead), Entity)).ToList()
        End Using
    End Function

    ''' <summary>An entity's shape as the host prints it.</summary>
    Function Described(e As Entity) As String
        Return CStr(Describe.Invoke(e, Nothing))
    End Function

    ''' <summary>Runs the host on MyCAD.dll as AutoCAD loads it, with the lines typed; returns what it printed.</summary>
    Function Host(drawing As String, ParamArray lines() As String) As String
        Dim args = String.Join(" ", {Path.Combine(Bin, "acad.exe"), Path.Combine(Bin, "MyCAD.dll"), drawing}.Where(Function(a) a IsNot Nothing).Select(Function(a) """" & a & """"))
        Dim info As New ProcessStartInfo("mono", args) With {.UseShellExecute = False, .WorkingDirectory = Root,
            .RedirectStandardInput = True, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        Using p = Process.Start(info)
            For Each l In lines
                p.StandardInput.WriteLine(l)
            Next
            p.StandardInput.Close()
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function
End Module
