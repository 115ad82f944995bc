Imports System.IO
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports MyCAD
Imports MyCAD.MyCAD

' One drawing, one console and one set of open windows serve the whole test process.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Section to PROKON, rebar link, search, setup, lap settings, small commands.</summary>
Public Class LinkSearchSetupTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts in the repo root and the
    ''' relative "BELVATRO-Soft/..." paths below resolve there.
    ''' </summary>
    Public Sub New()
        Directory.SetCurrentDirectory(Root)
    End Sub

    ''' <summary>Adds an entity to model space; returns its handle as the prompts take it.</summary>
    Private Shared Function Add(e As Entity) As String
        ' The entity is appended and registered with acTrans before acTrans_close, and its handle
        ' is read last; the returned string is what the tests pass to Typed.
        Dim rec = BlockTable_open()
        rec.AppendEntity(e)
        acTrans.AddNewlyCreatedDBObject(e, True)
        acTrans_close()
        Return e.Handle.ToString()
    End Function

    ''' <summary>A bar of the template's BELVATRO-Thepchu (a circle of diameter 1) drawn 20 wide.</summary>
    Private Shared Function Bar(x As Double, y As Double) As String
        ' Brings the template's TT-TEMPLATE into the drawing, so that the block table holds
        ' "BELVATRO-Thepchu" before it is looked up by name below.
        MyEntity.LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
        BlockTable_open()
        Dim bt As BlockTable = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)
        ' Scale 20 on the unit-diameter circle gives a bar 20 wide, which shows up as the "b,20,"
        ' rows and the F20 count in the PROKON test.
        Return Add(New BlockReference(New Point3d(x, y, 0), bt("BELVATRO-Thepchu")) With {.ScaleFactors = New Scale3d(20, 20, 20)})
    End Function

    ''' <summary>
    ''' Every text from this helper sits at (0, 900), so tests tell texts apart by handle, never by
    ''' position.
    ''' </summary>
    Private Shared Function Text(s As String) As String
        Return Add(New DBText With {.TextString = s, .Position = New Point3d(0, 900, 0)})
    End Function

    ''' <summary>
    ''' Skips the grid's trailing new-row placeholder, so the array holds only real rows.
    ''' </summary>
    Private Shared Function Cells(grid As DataGridView, column As Integer) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(column).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Reads the "Thanh" xdata of the entity with this handle; after a link is removed the tests
    ''' expect it to be "0".
    ''' </summary>
    Private Shared Function XData(handle As String) As String
        Return MyProperty.GetXdataha(Nothing, handle, "Thanh")
    End Function

    ''' <summary>
    ''' Any status other than OK yields an empty array, so an empty pick-first set satisfies
    ''' Assert.Empty.
    ''' </summary>
    Private Shared Function PickFirst() As String()
        Dim r = acEd.SelectImplied()
        Return If(r.Status = PromptStatus.OK, r.Value.GetObjectIds().Select(Function(id) id.Handle.ToString()).ToArray(), {})
    End Function

    <Fact>
    Public Sub SectionToProkonListsOutlineAndBarsCountsThemAndCopies()
        ' A closed 300 by 500 rectangle whose first vertex is (1000, 0); the bars lie inside it.
        Dim outline As New Polyline With {.Closed = True}
        For Each p In {New Point2d(1000, 0), New Point2d(1300, 0), New Point2d(1300, 500), New Point2d(1000, 500)}
            outline.AddVertexAt(outline.NumberOfVertices, p, 0, 0, 0)
        Next
        ' The callback only records values; they are asserted after CAD_TO_PROKON returns and the
        ' Dialogs scope ends.
        Dim rows As String = Nothing, counts As String = Nothing, changed As String = Nothing, copied As String = Nothing
        Using s As New Dialogs
            ' CAD_TO_PROKON reads one console line: the outline handle first, then the three bar
            ' handles, separated by spaces.
            Typed(String.Join(" ", Add(outline), Bar(1050, 50), Bar(1250, 50), Bar(1250, 450)))
            ' The answer is registered before the command that shows Frm_Prokon.
            s.Answer(Of Frm_Prokon)(
                Sub(f)
                    rows = String.Join(";", f.DG_1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
                    counts = String.Join(" ", f.A_Con.Text, f.F20.Text, f.F_TONG.Text, f.A_s.Text, f.H_Luong.Text)
                    ' Changing diameter 20 to 25 turns all three bars into 25s: F20 becomes 0, F25
                    ' becomes 3, and As = 3·π·1.25² ≈ 14.73.
                    f.TextBox1.Text = "20" : f.TextBox2.Text = "25"
                    f.But_change.PerformClick()
                    changed = f.F20.Text & " " & f.F25.Text & " " & f.A_s.Text
                    ' Button1 copies behind the licence check (refusing here): the code behind it.
                    f.CopyDataGridViewToClipboard(f.DG_1)
                    copied = Clipboard.GetText()
                End Sub)
            Call New Prokon_V1().CAD_TO_PROKON()
        End Using
        ' Rows are relative to the outline's first vertex (1000, 0): that vertex is "+,0,0", then
        ' the edges 300,0 / 0,500 / -300,0. Bar (1050, 50) becomes "+,50,50", followed by its
        ' "b,20," row.
        Assert.Equal("+,0,0;,300,0;,0,500;,-300,0;+,50,50;b,20,;+,250,50;b,20,;+,250,450;b,20,", rows)
        ' Concrete area 300·500 mm² = 1500 cm². There are three bars of 20, As = 3·π·1² ≈ 9.42,
        ' and the ratio is 9.42/1500 ≈ 0.63%.
        Assert.Equal("1500 3 3 9.42 0.63%", counts)
        Assert.Equal("0 3 14.73", changed)
        Dim n = Environment.NewLine
        ' The copied text begins with a line break; cells are tab-joined and rows are separated by
        ' NewLine. The bar rows carry the changed diameter 25.
        Assert.StartsWith(n & "+" & vbTab & "0" & vbTab & "0" & n & vbTab & "300" & vbTab & "0" & n, copied)
        Assert.Contains(n & "b" & vbTab & "25" & vbTab & n, copied)
    End Sub

    <Fact>
    Public Sub RebarLinkPicksHeadingBarTagAndDimsThenWritesAndRemovesTheLink()
        Dim heading = Text("C7")
        Dim stirrup = Add(New Line(New Point3d(0, 0, 0), New Point3d(0, 800, 0)))
        Dim tag = Add(New Circle With {.Center = New Point3d(100, 400, 0), .Radius = 2.5})
        Dim dim1 = Add(New AlignedDimension With {.XLine2Point = New Point3d(0, 400, 0)})
        Dim dim2 = Add(New AlignedDimension With {.XLine1Point = New Point3d(0, 400, 0)})
        ' dim1 already holds a link with code 1203, which the new link must keep beside its own
        ' code.
        MyProperty.SetXData(Nothing, dim1, "TenCK:C2" & vbCrLf & "THEPDAI:1" & vbCrLf & "LK:1203" & vbCrLf & "SoTang:1")
        ' f and s are declared outside a Using block so that s.Shown can still be checked after
        ' Dispose.
        Dim f As New FRM_LINKTHEP, s As New Dialogs
        f.Show()
        Try
            f.ComboBox1.SelectedIndex = 1
            ' There is one console line per button, in the order they are clicked below: heading,
            ' stirrup, tag, then both dims and the heading on one line.
            Typed(heading, stirrup, tag, dim1 & " " & dim2 & " " & heading)
            For Each b In {f.Button1, f.B_Thep, f.Bu_Tag, f.But_Dim}
                b.PerformClick()
            Next
            Assert.Equal({"C7", heading, stirrup, tag}, {f.TenG.Text, f.Te_HandTencot.Text, f.Te_HandT.Text, f.Te_HandTag.Text})
            Assert.Equal({dim1, dim2}, Cells(f.DataGridView1, 0))
            ' DG2 lists the existing link code found on dim1, paired with dim1's handle.
            Assert.Equal({"1203", dim1}, {Cells(f.DG2, 0).Single(), Cells(f.DG2, 1).Single()})
            f.SoTang.Text = "3"
            f.Button4.PerformClick()
        Finally
            f.Close()
            s.Dispose()
        End Try
        ' Linking raises no message box.
        Assert.Empty(s.Shown)
        Dim link = XData(heading)
        ' The new link code is four digits, and the SoTang value typed above (3) is stored in it.
        Assert.Matches("^TenCK:C7\r\nTHEPDAI:1\r\nLK:\d{4}\r\nSoTang:3$", link)
        Assert.Equal({link, link}, {XData(stirrup), XData(tag)})
        ' Splitting on LF leaves "LK:nnnn\r" as the third line; Trim drops the CR and Substring(3)
        ' drops "LK:", leaving the code.
        Dim kh = link.Split(ChrW(10))(2).Trim().Substring(3)
        ' dim1 gets the new code joined to its old 1203, while dim2, which had no link, gets the
        ' new code and an empty tail.
        Assert.Contains("LK:" & kh & "-1203" & vbCrLf, XData(dim1))
        Assert.Contains("LK:" & kh & "-" & vbCrLf, XData(dim2))
        Typed(heading & " " & dim1)
        ' The removal works from the heading and dim1 only, so the stirrup keeps its link.
        Link_Columns.Modul_XoaLK()
        Assert.Equal({"0", "0", link}, {XData(heading), XData(dim1), XData(stirrup)})
    End Sub

    <Fact>
    Public Sub SearchListsTextsHoldingTheWordAndSelectsOneOrAll()
        ' All three hit texts contain "Zq-11" when case is ignored; "ZQ-12" does not, and it tests
        ' that non-matches stay out.
        Dim hits = {Text("ZQ-11"), Text("zq-11"), Text("Cột ZQ-11A")}
        Text("ZQ-12")
        Module_TIMKIEM.ModulTIMKIEM()
        Dim f = OpenForm(Of FRM_TIMKIEM)()
        Try
            f.Gtritimkiem.Text = "Zq-11"
            f.Button1.PerformClick()
            Assert.Equal({"ZQ-11", "zq-11", "Cột ZQ-11A"}, Cells(f.DataGridView1, 0))
            ' Row 1 holds "zq-11", so Button2 must select only hits(1); Button3 then selects every
            ' listed text.
            f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(0)
            f.Button2.PerformClick()
            Assert.Equal({hits(1)}, PickFirst())
            f.Button3.PerformClick()
            Assert.Equal(hits, PickFirst())
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SearchModesAreExactIgnoreCaseOrSubstringOverTextsAndAttributes()
        Text("ZQ-77") : Text("zq-77") : Text("Cột ZQ-77A")
        Using New Dialogs
            MyEntity.LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
            ' Inserts BELVATRO-KHT with three attribute values, one of which, "zq-77", differs
            ' from the search word only in case.
            MyEntity.ChenBL(BlockTable_open(), True, {"zq-77", "ZQ-77B", "a200"}, New Point3d(0, 0, 0), "BELVATRO-KHT", 25, "0")
            acTrans_close()
        End Using
        Dim f As New FRM_TIMKIEM
        f.Show()
        Try
            f.Gtritimkiem.Text = "ZQ-77"
            f.CheckBox2.Checked = True
            Dim found As New List(Of String)
            ' Modes 0, 1 and 2 are exact, ignore-case and substring. CheckBox2 adds block
            ' attributes, shown as "BlockAtt" rows.
            For Each mode In {0, 1, 2}
                f.ComboBox1.SelectedIndex = mode
                f.Button1.PerformClick()
                found.Add(String.Join(",", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "/" & r.Cells(1).Value)))
            Next
            Assert.Equal({"ZQ-77/Text",
                          "ZQ-77/Text,zq-77/Text,zq-77/BlockAtt",
                          "ZQ-77/Text,zq-77/Text,Cột ZQ-77A/Text,zq-77/BlockAtt"}, found)
            ' With CheckBox1 cleared only the attribute hits remain, so CheckBox1 governs plain
            ' texts.
            f.CheckBox1.Checked = False
            f.Button1.PerformClick()
            Assert.Equal({"BlockAtt"}, Cells(f.DataGridView1, 1))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SetupSavesTheLayerFileAndTheLayerSettings()
        Using s As New Dialogs
            ' The layer file is restored byte for byte in Finally, so later tests load the
            ' original.
            Dim saved = File.ReadAllBytes("BELVATRO-Soft/Autocad_Layer.txt")
            Try
                Module_layer.Setuplayer()
                Dim f = OpenForm(Of Frm_Layer)()
                ' Row 0's colour sets La_dim_mau to 5, and row 6's layer sets La_ThepDai; its
                ' colour stays 3.
                f.DGV_LAYER.Rows(0).Cells(2).Value = 5
                f.DGV_LAYER.Rows(6).Cells(1).Value = "TT-Dai2"
                Dim grid = f.DGV_LAYER.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToList()
                f.Button1.PerformClick()
                Assert.Equal({"Lưu thành công file Layer !"}, s.Shown)
                Assert.Equal({"TT-Dim", "5", "TT-Dai2", "3"}, {La_dim, CStr(La_dim_mau), La_ThepDai, CStr(La_ThepDai_mau)})
                ' Read back as Loadlayer reads it: every line but the last gives one row of the grid.
                Dim lines = File.ReadAllLines("BELVATRO-Soft/Autocad_Layer.txt")
                Dim back As New List(Of String)
                ' Runs to UBound - 1, so the last line is not parsed into a row.
                For i = 0 To UBound(lines) - 1
                    Dim name As String = Nothing, layer As String = Nothing, colour As String = Nothing
                    Module_layer.locgtrilayer(lines(i), name, layer, colour)
                    back.Add(name & "|" & layer & "|" & colour)
                Next
                Assert.Equal(11, grid.Count)
                Assert.Equal(grid, back)
                ' The next load applies the saved file, with no missing-file notice.
                La_dim_mau = 0 : La_ThepDai = Nothing
                Module_System.Loadlayer()
                Assert.Equal({"5", "TT-Dai2"}, {CStr(La_dim_mau), La_ThepDai})
                ' The only message is still the save notice from Button1.
                Assert.Single(s.Shown)
            Finally
                File.WriteAllBytes("BELVATRO-Soft/Autocad_Layer.txt", saved)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SetupRewritesAShortcutInTheLispFile()
        Using s As New Dialogs
            Dim saved = File.ReadAllBytes("BELVATRO-Soft/BELVATRO-soft.lsp")
            Try
                Dim f As New Frm_Layer
                f.Show()
                ' Tab 1 holds the command shortcuts, and LMC is the one written for
                ' BELVATRO-LINKTHEPCOT.
                f.TabControl1.SelectedIndex = 1
                f.LMC.Text = "LKG"
                f.Button1.PerformClick()
                f.Close()
                Dim lines = File.ReadAllLines("BELVATRO-Soft/BELVATRO-soft.lsp")
                ' Single also checks that the command has exactly one defun line after the
                ' rewrite.
                Dim line = lines.Single(Function(l) l.Contains("""BELVATRO-LINKTHEPCOT"""))
                Assert.Equal("(defun c:LKG() (command ""BELVATRO-LINKTHEPCOT""))", line)
                Assert.Equal("LKG", Module_layer.loclenhtat(line))
                ' A line written by hand with arguments has no "()": no name, and no exception.
                Assert.Null(Module_layer.loclenhtat("(defun c:LKG (/ a) (command ""BELVATRO-LINKTHEPCOT""))"))
                ' Other shortcuts keep their lines.
                Assert.Contains("(defun c:DV() (command ""BELVATRO-DinhViprokon""))", lines)
                Assert.Single(s.Shown)
            Finally
                File.WriteAllBytes("BELVATRO-Soft/BELVATRO-soft.lsp", saved)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LapAndHookSettingsAreSavedAndShownAgain()
        ' The settings are late bound, so the saved values are restored and saved again in Finally
        ' whatever the test did.
        Dim saved = {Settings.n1d, Settings.n2d, Settings.Lmoc_d6}
        Dim s As New Dialogs
        Try
            Dim f As New Frm_XL
            f.Show()
            f.Text1.Text = "35" : f.Text2.Text = "45"
            f.Btn_xaclap.PerformClick()
            ' A successful save hides the form.
            Assert.False(f.Visible)
            f = New Frm_XL
            f.Show()
            ' A new form reads the saved 35 and 45; row 0 of the grid shows the current Lmoc_d6
            ' value, 50.
            Assert.Equal({"35", "45", "50"}, {f.Text1.Text, f.Text2.Text, CStr(f.DataGridView1.Rows(0).Cells(1).Value)})
            f.TabControl1.SelectedIndex = 1
            f.DataGridView1.Rows(0).Cells(1).Value = "55"
            f.Btn_xaclap.PerformClick()
            ' The value typed as the string "55" is stored as the Double 55.0.
            Assert.Equal(55.0, Settings.Lmoc_d6)
        Finally
            Settings.n1d = saved(0) : Settings.n2d = saved(1) : Settings.Lmoc_d6 = saved(2)
            Settings.Save()
            s.Dispose()
        End Try
        Assert.Empty(s.Shown)
    End Sub

    <Fact>
    Public Sub SmallCommandsOpenTheGuideClearThePickFirstTagZamilPartsAndOpenTheTankWindow()
        Using s As New Dialogs
            Module_HDSD.hdsd()
            Dim web As New Line(New Point3d(0, 0, 0), New Point3d(0, 600, 0))
            Dim handle = Add(web)
            Typed(handle)
            s.Answer(Of Frm_AddZamil)(Sub(f)
                                          f.Te_CK.Text = "K1" : f.ComboBox1.SelectedIndex = 1 : f.Te_beday.Text = "8"
                                          f.Button1.PerformClick()
                                      End Sub)
            Frm_AddZamil.modZM()
            ' The xdata joins the name, the ComboBox item at index 1 and the thickness 8 with "$".
            Assert.Equal("K1$Bản bụng$8", XData(handle))
            acEd.SetImpliedSelection({web.ObjectId})
            Module_VD.ClearPickFirst()
            Assert.Empty(PickFirst())
            ' Despite its name, this call opens Frm_vevachbe, which OpenForm then picks up.
            Module_Vevach.ModulTIMKIEM()
            Dim tank = OpenForm(Of Frm_vevachbe)()
            Assert.True(tank.Visible)
            tank.Close()
            Assert.Empty(s.Shown)
        End Using
    End Sub
End Class
