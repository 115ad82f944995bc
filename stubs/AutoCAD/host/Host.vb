' The host program standing in for AutoCAD (not rebuilt): loads a plug-in dll, starts it as AutoCAD
' does (ExtensionApplication's Initialize; CommandMethod commands of its types), prints the
' menu bar it built, then runs commands typed on standard input, menu picks
' ("MENU menu/submenu/item") and what SendStringToExecute sent. Prompts
' are answered by the next input lines (see stubs/AutoCAD/Editor.vb). After each command it prints
' what the drawing gained (entities with handle, type, layer, points, text, block and attributes;
' blocks; layers) and what changed under HKCU\<product root>\Applications.
' AutoCAD's own -PLOT is not rebuilt: it asks its prompts and records each plot as one "[plot]" line.
'   mono acad.exe <plug-in.dll> [drawing in the stand-in's text form]
Imports System.Reflection
Imports System.Collections.Concurrent
Imports Microsoft.Win32
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Runtime

Module Host
    Private ReadOnly typed As New BlockingCollection(Of String)
    Private ReadOnly commands As New Dictionary(Of String, MethodInfo)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly instances As New Dictionary(Of Type, Object)
    Private ReadOnly seen As New HashSet(Of DBObject)
    Private values As New Dictionary(Of String, String)
    Private ReadOnly appsKey As String = HostApplicationServices.Current.RegistryProductRootKey & "\Applications"

    <STAThread>
    Sub Main(args As String())
        Console.OutputEncoding = New Text.UTF8Encoding(False)
        Console.InputEncoding = New Text.UTF8Encoding(False)
        If args.Length = 0 Then Say("usage: mono acad.exe <plug-in.dll> [drawing]") : Environment.Exit(2)
        Registry.CurrentUser.CreateSubKey(appsKey).Close()
        Dim dir = IO.Path.GetDirectoryName(IO.Path.GetFullPath(args(0)))
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(s, e)
                Dim f = IO.Path.Combine(dir, New AssemblyName(e.Name).Name & ".dll")
                Return If(IO.File.Exists(f), Assembly.LoadFrom(f), Nothing)
            End Function
        Dim reader As New Threading.Thread(
            Sub()
                Do
                    Dim l = Console.ReadLine()
                    If l Is Nothing Then Exit Do
                    typed.Add(l)
                Loop
                typed.CompleteAdding()
            End Sub) With {.IsBackground = True}
        reader.Start()
        CommandLine.ReadTyped = Function() Typed_(False)
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")) Then
            Say("No display: windows cannot open.")
        Else
            Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, AddressOf AnswerDialog
            timer.Start()
        End If

        Dim db = Application.DocumentManager.MdiActiveDocument.Database
        If args.Length > 1 Then db.ReadDwgFile(args(1), IO.FileShare.Read, True, "")
        Report(True)
        Dim app = Load(Assembly.LoadFrom(args(0)))
        Report(False)
        PrintMenus()
        Do
            Dim entry = NextEntry()
            If entry Is Nothing Then Exit Do
            Run(entry.Trim())
            Report(False)
        Loop
        If app IsNot Nothing Then app.Terminate()
        Say("")
        Environment.Exit(0)
    End Sub

    Sub Say(line As String)
        CommandLine.WriteLine(line)
    End Sub

    ''' <summary>Registers the commands and calls Initialize, as AutoCAD does on NETLOAD.</summary>
    Function Load(plugin As Assembly) As IExtensionApplication
        For Each t In plugin.GetExportedTypes()
            For Each m In t.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static)
                For Each c In m.GetCustomAttributes(Of CommandMethodAttribute)()
                    commands(c.GlobalName) = m
                Next
            Next
        Next
        Say("Loaded " & plugin.GetName().Name & ": " & commands.Count & " commands: " & String.Join(" ", commands.Keys.OrderBy(Function(k) k)))
        Dim ext = plugin.GetCustomAttribute(Of ExtensionApplicationAttribute)()
        Dim appType = If(ext IsNot Nothing, ext.Type, plugin.GetExportedTypes().FirstOrDefault(Function(t) GetType(IExtensionApplication).IsAssignableFrom(t)))
        If appType Is Nothing OrElse Not GetType(IExtensionApplication).IsAssignableFrom(appType) Then
            Say("No IExtensionApplication to initialize.")
            Return Nothing
        End If
        Dim app = CType(Activator.CreateInstance(appType), IExtensionApplication)
        Try
            app.Initialize()
        Catch ex As System.Exception
            Say("Initialize failed: " & ex.ToString())
        End Try
        Return app
    End Function

    Sub Run(entry As String)
        If entry = "" Then Return
        If entry.StartsWith("MENU ", StringComparison.OrdinalIgnoreCase) Then
            Dim item = FindMenuItem(entry.Substring(5).Trim())
            If item Is Nothing Then Say("No menu item " & entry.Substring(5)) Else item.Pick()
            Return
        End If
        If entry.StartsWith("PRESS ", StringComparison.OrdinalIgnoreCase) Then
            ' A user's click on a button (named by its text) of the window shown last, such as a job's Draw.
            Dim f = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible)
            Dim b = If(f Is Nothing, Nothing, Descendants(f).OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "").Equals(entry.Substring(6).Trim(), StringComparison.OrdinalIgnoreCase)))
            If b Is Nothing Then Say("No button " & entry.Substring(6)) : Return
            Try
                b.PerformClick()
            Catch ex As System.Exception
                Say(vbLf & "Unhandled exception in " & entry & ": " & ex.ToString())
            End Try
            Return
        End If
        Dim name = entry.TrimStart("_"c, "."c)
        If name.Equals("-PLOT", StringComparison.OrdinalIgnoreCase) Then Plot() : Return
        If Not commands.ContainsKey(name) Then
            Say("Unknown command """ & entry & """.")
            CommandLine.Pending.Clear()
            Return
        End If
        Dim m = commands(name)
        Try
            Dim target As Object = Nothing
            If Not m.IsStatic Then
                If Not instances.ContainsKey(m.DeclaringType) Then instances(m.DeclaringType) = Activator.CreateInstance(m.DeclaringType)
                target = instances(m.DeclaringType)
            End If
            m.Invoke(target, Nothing)
        Catch ex As TargetInvocationException
            Say(vbLf & "Unhandled exception in " & name & ": " & ex.InnerException.ToString())
        End Try
    End Sub

    ''' <summary>AutoCAD's -PLOT in model space: its prompts in AutoCAD's order; the plot is recorded as one
    ''' line (no paper), naming the plot device list when the device is not in it.</summary>
    Sub Plot()
        Dim a = {"Detailed plot configuration? [Yes/No] <No>:", "Enter a layout name or [?] <Model>:",
                 "Enter an output device name or [?] <None>:", "Enter paper size or [?] <A4>:",
                 "Enter paper units [Inches/Millimeters] <Millimeters>:", "Enter drawing orientation [Portrait/Landscape] <Landscape>:",
                 "Plot upside down? [Yes/No] <No>:", "Enter plot area [Display/Extents/Limits/View/Window] <Display>:",
                 "Enter lower left corner <0,0>:", "Enter upper right corner <0,0>:",
                 "Enter plot scale (Plotted Millimeters=Drawing Units) or [Fit] <Fit>:", "Enter plot offset (x,y) or [Center] <Center>:",
                 "Plot with plot styles? [Yes/No] <Yes>:", "Enter plot style table name or [?] (enter . for none) <>:",
                 "Plot with lineweights? [Yes/No] <Yes>:", "Enter shade plot setting [As displayed/Wireframe/Hidden/Rendered] <As displayed>:",
                 "Write the plot to a file [Yes/No] <N>:", "Save changes to page setup [Yes/No]? <N>:", "Proceed with plot [Yes/No] <Y>:"}.
            Select(Function(p) CommandLine.Ask(p)).ToArray()
        If a.Contains(Nothing) OrElse a(18).StartsWith("N", StringComparison.OrdinalIgnoreCase) Then Return
        Dim devices = PlotSettingsValidator.Current.GetPlotDeviceList()
        Say("[plot] " & a(1) & " device """ & a(2) & """" & If(devices.Contains(a(2)), "", " (plot devices: " & String.Join(", ", devices.Cast(Of String)()) & ")") &
            " paper """ & a(3) & """ orientation " & a(5) & " " & a(7) & " (" & a(8) & ")-(" & a(9) & ") scale " & a(10) & " offset " & a(11) & " style """ & a(13) & """")
    End Sub

    ''' <summary>The next command entry: what was sent first, then a typed line ("Command:" shown).</summary>
    Function NextEntry() As String
        Do
            If CommandLine.Pending.Count > 0 Then
                Dim e = CommandLine.Pending.Dequeue()
                Say("")
                Say("Command: " & e)
                Return e
            End If
            MoveSent()
            If CommandLine.Pending.Count = 0 Then
                CommandLine.WriteLine("")
                CommandLine.Write("Command: ")
                Dim l = Typed_(True)
                If l Is Nothing Then
                    If CommandLine.Sent.Count = 0 Then Return Nothing
                    Say("")
                Else
                    If Console.IsInputRedirected Then CommandLine.Write(l)
                    CommandLine.Write(vbLf)
                    Return l
                End If
            End If
        Loop
    End Function

    Sub MoveSent()
        For Each s In CommandLine.Sent
            CommandLine.Pending.Enqueue(s)
        Next
        CommandLine.Sent.Clear()
    End Sub

    ''' <summary>Waits for a typed line while open windows stay alive; at the command prompt,
    ''' something sent by a window ends the wait (Nothing).</summary>
    Function Typed_(atCommand As Boolean) As String
        Dim l As String = held
        held = Nothing
        If l IsNot Nothing Then Return l
        Do
            If typed.TryTake(l, 50) Then Return l
            If typed.IsCompleted Then Return Nothing
            If System.Windows.Forms.Application.OpenForms.Count > 0 Then
                System.Windows.Forms.Application.DoEvents()
                If atCommand Then Report(False)
            End If
            If atCommand AndAlso CommandLine.Sent.Count > 0 Then Return Nothing
        Loop
    End Function

    Private shown As Form
    ''' <summary>A line that named no button of a window: it goes to what reads next.</summary>
    Private held As String
    ''' <summary>The window whose pressed button's handler is running (its prompts read the lines; a window it opens is answered).</summary>
    Private busy As Form
    ''' <summary>A modal window (a message box, a dialog) is answered by the next input line: the text of
    ''' the button to press, or an empty line for its default button (else it closes); any other line
    ''' presses the default button too and is kept for what reads next.</summary>
    Sub AnswerDialog(sender As Object, e As EventArgs)
        Dim modal = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If modal Is Nothing OrElse modal Is busy Then Return
        Dim buttons = Descendants(modal).OfType(Of Button)().Where(Function(b) b.Visible AndAlso b.Enabled).ToList()
        If modal IsNot shown Then
            shown = modal
            ' Mono's message box paints its text, kept in the field msgbox_text; other windows show labels.
            Dim message = modal.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim texts = Descendants(modal).OfType(Of Label)().Where(Function(l) l.Visible AndAlso l.Text <> "").Select(Function(l) l.Text)
            Say("[dialog """ & modal.Text & """] " & If(message Is Nothing, String.Join(" | ", texts), CStr(message.GetValue(modal))))
            CommandLine.Write("Press (" & String.Join("/", buttons.Select(Function(b) b.Text.Replace("&", ""))) & "): ")
        End If
        Dim answer As String = held
        held = Nothing
        If answer Is Nothing AndAlso Not typed.TryTake(answer) Then
            If typed.IsCompleted Then modal.Close()
            Return
        End If
        shown = Nothing
        Dim pick As IButtonControl = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "").Equals(answer.Trim(), StringComparison.OrdinalIgnoreCase))
        If pick Is Nothing AndAlso answer.Trim() <> "" Then
            held = answer
        ElseIf Console.IsInputRedirected Then
            CommandLine.Write(answer)
        End If
        If pick Is Nothing Then pick = modal.AcceptButton
        If held IsNot Nothing AndAlso TypeOf pick Is Button Then CommandLine.Write(CType(pick, Button).Text.Replace("&", ""))
        CommandLine.Write(vbLf)
        Dim outer = busy
        busy = modal
        ' Run after this tick returns: a window the handler opens then gets ticks of its own (Mono runs no tick inside a tick).
        modal.BeginInvoke(Sub()
                              Try
                                  If pick IsNot Nothing Then pick.PerformClick() Else modal.Close()
                              Finally
                                  busy = outer
                              End Try
                          End Sub)
    End Sub

    Function Descendants(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    ''' <summary>Prints what the drawing gained since the last report, and the registry's changes.</summary>
    Sub Report(quiet As Boolean)
        Dim db = Application.DocumentManager.MdiActiveDocument.Database
        For Each l As LayerTableRecord In db.Layers.Records
            If seen.Add(l) AndAlso Not quiet Then Say("+ layer " & l.Name & " colour " & l.Color.ColorIndex)
        Next
        For Each b As BlockTableRecord In db.Blocks.Records
            If seen.Add(b) AndAlso Not quiet Then Say("+ block " & b.Name & If(b.DynamicProperties.Count > 0, " (dynamic)", ""))
        Next
        For Each e In db.ModelSpace.Entities.Where(Function(x) Not x.Erased)
            If seen.Add(e) AndAlso Not quiet Then Say("+ " & e.Handle.ToString() & " " & e.GetType().Name & " [" & e.Layer & "] " & e.Describe() &
                String.Concat(e.XDataValues.Select(Function(v) If(v.TypeCode = DxfCode.ExtendedDataRegAppName, " xdata " & CStr(v.Value),
                                                                 " """ & Convert.ToString(v.Value).Replace(vbCr, "").Replace(vbLf, "\n") & """"))))
        Next
        Dim now As New Dictionary(Of String, String)
        Using k = Registry.CurrentUser.OpenSubKey(appsKey)
            For Each s In k.GetSubKeyNames()
                Using sk = k.OpenSubKey(s)
                    For Each v In sk.GetValueNames()
                        now(s & "\" & v) = Convert.ToString(sk.GetValue(v))
                    Next
                End Using
            Next
        End Using
        If Not quiet Then
            For Each kv In now.Where(Function(x) Not values.ContainsKey(x.Key) OrElse values(x.Key) <> x.Value)
                Say("+ registry HKCU\" & appsKey & "\" & kv.Key & " = " & kv.Value)
            Next
            For Each key In values.Keys.Where(Function(x) Not now.ContainsKey(x))
                Say("- registry HKCU\" & appsKey & "\" & key)
            Next
        End If
        values = now
    End Sub

    Sub PrintMenus()
        Dim bar = AcadApplication.Instance.MenuBar
        If bar.Count = 0 Then Return
        Say("Menu bar:")
        For Each m In bar
            Say(m.Name)
            PrintItems(m, "  ")
        Next
    End Sub

    Sub PrintItems(m As AcadPopupMenu, indent As String)
        For Each i In m.Items
            If i.SubMenu IsNot Nothing Then
                Say(indent & i.Label & " >")
                PrintItems(i.SubMenu, indent & "  ")
            Else
                Say(indent & i.Label & If(i.Macro Is Nothing, "", "  -> " & i.Macro))
            End If
        Next
    End Sub

    ''' <summary>A menu item by its labels from the menu bar, joined by "/".</summary>
    Function FindMenuItem(path As String) As AcadPopupMenuItem
        Dim names = path.Split("/"c).Select(Function(s) s.Trim()).ToArray()
        Dim menu = AcadApplication.Instance.MenuBar.FirstOrDefault(Function(m) m.Name.Equals(names(0), StringComparison.OrdinalIgnoreCase))
        Dim item As AcadPopupMenuItem = Nothing
        For Each n In names.Skip(1)
            If menu Is Nothing Then Return Nothing
            item = menu.Items.FirstOrDefault(Function(i) i.Label.Equals(n, StringComparison.OrdinalIgnoreCase))
            If item Is Nothing Then Return Nothing
            menu = item.SubMenu
        Next
        Return If(item IsNot Nothing AndAlso item.Macro IsNot Nothing, item, Nothing)
    End Function
End Module
