Imports System.IO
Imports Microsoft.Win32
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports MyCAD
Imports MyCAD.MyCAD

Public Class MyCADTests
    Private Shared ReadOnly Apps As String = HostApplicationServices.Current.RegistryProductRootKey & "\Applications"

    <Fact>
    Public Sub StartRegistersTheCommandsAndBuildsTheMenu()
        ' Host(Nothing) starts the host with no drawing and no commands, so its output holds only
        ' the startup report: a "Loaded MyCAD:" line listing the registered commands, then the
        ' printed menu.
        Dim o = Host(Nothing)
        Dim loaded = o.Split(ChrW(10)).First(Function(l) l.StartsWith("Loaded MyCAD:"))
        For Each c In {"LoadMe", "UnLoadMe", "BELVATRO-SETUP", "BELVATRO-HDSD", "BELVATRO-DINHVICOC", "BELVATRO-VEGIANGMONG2", "BELVATRO-VEVACH"}
            ' The leading space makes each name match as a separate word: without it, "LoadMe"
            ' would also be satisfied by the text inside "UnLoadMe".
            Assert.Contains(" " & c, loaded)
        Next
        ' The menu text runs from "Menu bar:" to the end of the output, so it also holds the
        ' "Command:" prompt that follows the menu, which the next assertions rely on.
        Dim menu = o.Substring(o.IndexOf("Menu bar:"))
        ' The top of the menu must match in order. A heading is in brackets, an item prints as
        ' "label  -> COMMAND " with a trailing space, a submenu ends with " >" and its items are
        ' indented two more spaces.
        Assert.StartsWith(String.Join(vbLf, {"Menu bar:", "[BELVATRO-Soft]", "  BELVATRO-Setup  -> BELVATRO-SETUP ", "  --",
                                             "  In ấn >", "    Plotter  -> BELVATRO-IN ", "    Nét Bo khung tên  -> 3t-Netbo ", "  --"}), menu)
        Assert.Contains("  Giằng móng >" & vbLf & "    Vẽ giằng móng  -> BELVATRO-VEGIANGMONG " & vbLf, menu)
        Assert.Contains("  --" & vbLf & "  Hướng dẫn  -> BELVATRO-HDSD " & vbLf & "Command:", menu)
        ' Only lines that are exactly the separator are counted, so the whole menu must hold 13 of
        ' them.
        Assert.Equal(13, menu.Split(ChrW(10)).Count(Function(l) l = "  --"))
    End Sub

    <Fact>
    Public Sub LoadMeRegistersTheDllForAutoloadAndUnLoadMeRemovesIt()
        ' CreateSubKey makes sure the Applications key exists, and DeleteSubKeyTree with False
        ' does not throw when MyCAD is absent, so every "+" line must come from this run.
        Registry.CurrentUser.CreateSubKey(Apps).DeleteSubKeyTree("MyCAD", False)
        ' LoadMe and UnLoadMe run in one session; the host prints each registry write as "+ path
        ' value" and each deletion as "- path name".
        Dim o = Host(Nothing, "LoadMe", "UnLoadMe")
        Dim key = "registry HKCU\" & Apps & "\MyCAD\"
        ' LOADER must be the absolute path of the dll in Bin, so GetFullPath resolves Bin before
        ' comparing.
        Dim loader = Path.Combine(Path.GetFullPath(Bin), "MyCAD.dll")
        For Each v In {"DESCRIPTION = MyCAD", "LOADCTRLS = 14", "LOADER = " & loader, "MANAGED = 1"}
            ' Mono's registry keeps key names in lower case.
            Assert.Contains("+ " & key & v, o, StringComparison.OrdinalIgnoreCase)
            ' A deletion line carries only the value name, the text before the first space of the
            ' write line.
            Assert.Contains("- " & key & v.Split(" "c)(0), o, StringComparison.OrdinalIgnoreCase)
        Next
        ' After UnLoadMe the MyCAD subkey itself is gone, not only its values.
        Assert.Null(Registry.CurrentUser.OpenSubKey(Apps & "\MyCAD"))
    End Sub

    <Fact>
    Public Sub LVAsksForAPolylineAndTellsItsShapeAndArea()
        Dim dwg = Path.GetTempFileName()
        ' The temporary drawing holds one closed L-shaped polyline: a 200 x 200 square minus a 100
        ' x 100 corner, so 40000 - 10000 = 30000, the area the output must contain.
        File.WriteAllText(dwg, "PLINE CLOSED 0,0 200,0 200,100 100,100 100,200 0,200" & vbLf)
        ' "last" answers the selection prompt with the most recent entity, which is the only
        ' polyline.
        Dim o = Host(dwg, "LV", "last")
        ' The file is deleted before the assertions, so it is removed even when one of them fails.
        File.Delete(dwg)
        Assert.Contains("Select a polyline", o)
        Assert.Contains("Dagiac", o)
        Assert.Contains("30000", o)
    End Sub

    ' The drawing helpers give back the id of what they drew.
    <Fact>
    Public Sub DrawingHelpersReturnTheIdOfTheirEntity()
        Dim p0 As New Point3d(0, 0, 0), p1 As New Point3d(100, 0, 0)
        Dim ids = {MyEntity.AddlineN(p0, p1), MyEntity.AddlineN_Hidden(p0, p1, 5), MyEntity.AddLineWithlayer(Nothing, p0, p1, "TT-Test-Hidden", 67, "CENTER", 5),
                   MyEntity.Addcicle(Nothing, p0, 50), MyEntity.Addciclewithhatch(Nothing, p0, 50, "SOLID", 20, "0")}
        ' The shared transaction is closed first, so the ids are read back through a new
        ' transaction on the active document's database.
        acTrans_close()
        Using tr = Application.DocumentManager.MdiActiveDocument.Database.TransactionManager.StartTransaction()
            ' Each entity's runtime type name is checked in the order the helpers ran: three
            ' lines, then two circles.
            Assert.Equal({"Line", "Line", "Line", "Circle", "Circle"}, ids.Select(Function(id) tr.GetObject(id, OpenMode.ForRead).GetType().Name))
        End Using
    End Sub

    <Fact>
    Public Sub AButtonThatThrowsIsReportedAndTheHostReadsTheNextLine()
        ' The host and the form code resolve their files from the repository root.
        Directory.SetCurrentDirectory(Root)
        ' Run lives on the host type in the acad assembly and takes one command-line string per
        ' call.
        Dim run = Type.GetType("Host, acad").GetMethod("Run")
        ' Run reports the exception on the console, so output is redirected into a StringWriter.
        ' The two MD_ settings are kept so they can be put back after Draw saves its own values.
        Dim out As New StringWriter, console = System.Console.Out, saved = {Settings.MD_TENMONG, Settings.MD_SOLUONG}
        ' PRESS clicks a button of the window shown last.
        For Each o In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
            ' Every open window is closed so that the last one shown is the window opened next.
            o.Close()
        Next
        Module_MD.MODULVEMB()
        Dim f = OpenForm(Of Frm_MongDon)()
        ' An empty count is what makes Draw throw the InvalidCastException asserted below.
        f.TB_SLMONG.Text = ""
        System.Console.SetOut(out)
        Try
            run.Invoke(Nothing, {"PRESS Draw"})
            ' This second command proves that the host keeps reading after the failure; Hủy must
            ' close and dispose the form.
            run.Invoke(Nothing, {"PRESS Hủy"})
        Finally
            ' The console is restored in Finally so that later tests are not captured even if Run
            ' throws.
            System.Console.SetOut(console)
            ' Draw saved every MD_ setting: with the name back as it was, the next window's Load restores what it did before.
            Settings.MD_TENMONG = saved(0) : Settings.MD_SOLUONG = saved(1)
            ' Save writes the restored values, so the next run starts from the earlier settings.
            Settings.Save()
        End Try
        Assert.Contains("Unhandled exception in PRESS Draw: System.InvalidCastException", out.ToString())
        Assert.True(f.IsDisposed)
    End Sub
End Class
