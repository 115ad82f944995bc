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
        Dim o = Host(Nothing)
        Dim loaded = o.Split(ChrW(10)).First(Function(l) l.StartsWith("Loaded MyCAD:"))
        For Each c In {"LoadMe", "UnLoadMe", "BELVATRO-SETUP", "BELVATRO-HDSD", "BELVATRO-DINHVICOC", "BELVATRO-VEGIANGMONG2", "BELVATRO-VEVACH"}
            Assert.Contains(" " & c, loaded)
        Next
        Dim menu = o.Substring(o.IndexOf("Menu bar:"))
        Assert.StartsWith(String.Join(vbLf, {"Menu bar:", "[BELVATRO-Soft]", "  BELVATRO-Setup  -> BELVATRO-SETUP ", "  --",
                                             "  In ấn >", "    Plotter  -> BELVATRO-IN ", "    Nét Bo khung tên  -> 3t-Netbo ", "  --"}), menu)
        Assert.Contains("  Giằng móng >" & vbLf & "    Vẽ giằng móng  -> BELVATRO-VEGIANGMONG " & vbLf, menu)
        Assert.Contains("  --" & vbLf & "  Hướng dẫn  -> BELVATRO-HDSD " & vbLf & "Command:", menu)
        Assert.Equal(13, menu.Split(ChrW(10)).Count(Function(l) l = "  --"))
    End Sub

    <Fact>
    Public Sub LoadMeRegistersTheDllForAutoloadAndUnLoadMeRemovesIt()
        Registry.CurrentUser.CreateSubKey(Apps).DeleteSubKeyTree("MyCAD", False)
        Dim o = Host(Nothing, "LoadMe", "UnLoadMe")
        Dim key = "registry HKCU\" & Apps & "\MyCAD\"
        Dim loader = Path.Combine(Path.GetFullPath(Bin), "MyCAD.dll")
        For Each v In {"DESCRIPTION = MyCAD", "LOADCTRLS = 14", "LOADER = " & loader, "MANAGED = 1"}
            ' Mono's registry keeps key names in lower case.
            Assert.Contains("+ " & key & v, o, StringComparison.OrdinalIgnoreCase)
            Assert.Contains("- " & key & v.Split(" "c)(0), o, StringComparison.OrdinalIgnoreCase)
        Next
        Assert.Null(Registry.CurrentUser.OpenSubKey(Apps & "\MyCAD"))
    End Sub

    <Fact>
    Public Sub LVAsksForAPolylineAndTellsItsShapeAndArea()
        Dim dwg = Path.GetTempFileName()
        File.WriteAllText(dwg, "PLINE CLOSED 0,0 200,0 200,100 100,100 100,200 0,200" & vbLf)
        Dim o = Host(dwg, "LV", "last")
        File.Delete(dwg)
        Assert.Contains("Select a polyline", o)
        Assert.Contains("Dagiac", o)
        Assert.Contains("30000", o)
    End Sub

    <Fact>
    Public Sub TemplateGivesTheBlocksTheJobsInsertWithTheTagsTheyRead()
        Dim before = Directory.GetCurrentDirectory()
        Directory.SetCurrentDirectory(Root)
        Dim d As New Dialogs
        Try
            MyEntity.LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
            Dim names = {"BELVATRO-KHT", "BELVATRO-KHT-L", "00.TT-Title", "TT-Level Symbol-L", "BELVATRO-Thepchu", "00-BELVATRO-Thepdai",
                         "BELVATRO-Section-Up", "BELVATRO-Section-Right", "TT-Axis symbol", "TKT_TD", "TKT_B1", "TKT_B99", "TKH_B15",
                         "TKDM_TD", "TKDM_B", "TKCK_DM1", "TKCK_B1", "DVC_TD", "DVC_B", "BELVATRO-Cocvuong", "TT-SS-PIPE"}
            Dim rec As BlockTableRecord = BlockTable_open()
            Dim bt As BlockTable = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)
            Assert.Empty(names.Where(Function(n) Not bt.Has(n)))
            MyEntity.ChenBL(rec, True, {"3", "%%c16", "a200"}, New Point3d(10, 20, 0), "BELVATRO-KHT", 25, "TT-BlockKhung")
            Dim br = rec.Cast(Of ObjectId).Select(Function(id) acTrans.GetObject(id, OpenMode.ForRead)).OfType(Of BlockReference).Last()
            Dim tags = br.AttributeCollection.Cast(Of ObjectId).Select(Function(id) CType(acTrans.GetObject(id, OpenMode.ForRead), AttributeReference)).ToDictionary(Function(a) a.Tag, Function(a) a.TextString)
            Assert.Equal({"3", "%%c16", "a200"}, {tags("SH"), tags("DK"), tags("KC")})
            Assert.Empty(d.Shown)
        Finally
            d.Dispose()
            acTrans_close()
            Directory.SetCurrentDirectory(before)
        End Try
    End Sub
End Class
