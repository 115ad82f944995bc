Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports MyCAD
Imports MyCAD.MyCAD
Imports MyCAD.MyEntity

''' <summary>Pile cap, pad and strip footings, column neck, tie beams, and the dimension directions they rest on.</summary>
Public Class FoundationTests
    Public Sub New()
        ' Jobs read C:\BELVATRO-Soft\ from the repo root, on the layers Initialize loads.
        IO.Directory.SetCurrentDirectory(Root)
        ' Loadlayer runs inside a Dialogs, so any window it opens is answered rather than blocking
        ' the test; the timer is disposed when the block ends.
        Using d As New Dialogs
            Loadlayer()
        End Using
    End Sub

    ''' <summary>Runs a job with its prompts answered by the lines; gives back what model space gained, one line
    ''' each as the host prints it (with the 'Thanh' data the bars carry).</summary>
    Private Shared Function Drawn(job As Action, ParamArray lines() As String) As List(Of String)
        ' Unlike the beam tests' version, this adds the entity's layer in brackets and keeps only
        ' the last value of the "Thanh" data rather than all of it.
        Return Gained(job, lines).Select(Function(e) e.GetType().Name & " [" & e.Layer & "] " & Described(e) &
            If(e.GetXDataForApplication("Thanh") Is Nothing, "", " Thanh=" & CStr(e.GetXDataForApplication("Thanh").Cast(Of TypedValue).Last().Value))).ToList()
    End Function

    Private Shared Sub Has(drawn As List(Of String), ParamArray lines() As String)
        ' The lines missing from the drawing are collected and checked for empty, so a failure
        ' lists all of them at once. Extra entities are allowed.
        Assert.Empty(lines.Where(Function(l) Not drawn.Contains(l)))
    End Sub

    ''' <summary>Clicks a button as a user does, on the tab page that holds it.</summary>
    Private Shared Sub Click(b As Button)
        Dim p As Control = b
        ' The loop walks every parent up to the form and selects each enclosing TabPage in its
        ' TabControl, nested ones included. PerformClick raises Click only for a control that can
        ' be selected, and a button on a hidden page is not visible.
        Do Until p Is Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = p
            p = p.Parent
        Loop
        b.PerformClick()
    End Sub

    <Fact>
    Public Sub PileCapDrawsPlanSectionStarterBarsAndScheduleBehindTheLicence()
        Using d As New Dialogs, f As New Frm_mongcoc
            f.Show()
            f.Te_matdai.Text = "-1.2" : f.Te_Tendai.Text = "DC1" : f.Te_SL.Text = "2"
            ' The form's Draw button goes through the licence and draws nothing; VEMONGCOC is then
            ' called directly to draw the cap.
            Assert.Empty(Drawn(AddressOf f.Draw.PerformClick, "1000,2000"))
            Assert.Equal({"frmk"}, d.Shown)
            Dim es = Drawn(AddressOf f.VEMONGCOC, "1000,2000")
            ' The plan runs from 1000 to 2100, which is the 1100 the dimension measures; the hatch
            ' outline lies 100 outside it on every side.
            Has(es, "Polyline [TT-NetThay] closed (1000,2000) (1000,2000) (2100,2000) (2100,3100) (1000,3100) (1000,2000)",
                "Polyline [TT-Hatch] closed (900,1900) (2200,1900) (2200,3200) (900,3200)",
                "BlockReference [TT-BlockKhung] ""BELVATRO-Cocvuong"" at (1250,2250,0) scale 300",
                "BlockReference [TT-BlockKhung] ""BELVATRO-Cocvuong"" at (1850,2850,0) scale 300",
                "RotatedDimension [TT-Dim] (1000,1700,0) (2100,1700,0) (1550,1550,0) measures 1100",
                "Polyline [TT-NetThay] closed (1000,-2000) (1000,-1200) (1400,-1200) (1400,0) (1700,0) (1700,-1200) (2100,-1200) (2100,-2000)",
                "BlockReference [0] ""TT-SS-PIPE"" at (1250,-2000,0) scale 1.5",
                "DBText [TT-Text] (2200,260,0) h 62.5 ""XEM CHI TIẾT THÉP CHỜ CỘT""",
                "BlockReference [TT-BlockKhung] ""TT-Level Symbol-L"" at (500,-1200,0) scale 25 CAODO=""-1.2""",
                "BlockReference [TT-BlockKhung] ""TT-Level Symbol-L"" at (500,0,0) scale 25 CAODO=""+0.000""",
                "BlockReference [TT-BlockKhung] ""00.TT-Title"" at (1550,3600,0) scale 25 00.TILE1=""%%UĐÀI CỌC DC1"" 00.TILE2=""(Sl= 2)""",
                "BlockReference [TT-BlockKhung] ""TKT_TD"" at (-575,-3500,0) scale 25 TIEUDE=""%%UBẢNG THỐNG KÊ CỐT THÉP""",
                "DBText [0] (-450,-4250,0) h 75 ""%%UDC1""")
            ' This counts the bar dots on the section at y -1850; there are seven.
            Assert.Equal(7, es.Where(Function(l) l.Contains("""BELVATRO-Thepchu"" at (") AndAlso l.Contains(",-1850,0)")).Count())
            ' Two schedule rows share this bar shape, each with SL 6 and TSL 12.
            Assert.Equal(2, es.Where(Function(l) l.StartsWith("BlockReference [0] ""TKT_B2""") AndAlso l.Contains("L1=""1040"" L2=""300"" L3=""300"" DK=""14""") AndAlso l.Contains("SL=""6"" TSL=""12""")).Count())
        End Using
    End Sub

    <Fact>
    Public Sub PileCapPickersFillOutlinePilesColumnAndMeasures()
        Using d As New Dialogs, f As New Frm_mongcoc
            f.Show()
            ' The answers are used in the order the four buttons are clicked below. The outline
            ' comes back relative to 100,100, so 1100,900 becomes 1000,800; in the same way the
            ' piles at 300,300 and 900,300 become 200,200 and 800,200.
            Typed("0,0", "1234,0", "100,100", "1100,100", "1100,900", "100,900", "100,100",
                  "100,100", "300,300", "900,300", "300,300",
                  "100,100", "500,400", "700,600")
            ' Click is used rather than PerformClick because these buttons sit on tab pages.
            For Each b In {f.Button4, f.Button8, f.Button7, f.Button9}
                Click(b)
            Next
            ' Cells are joined by commas and rows by spaces, leaving out the grid's new row.
            Dim rows = Function(g As DataGridView) String.Join(" ", g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
            Assert.Equal("0,0 1000,0 1000,800 0,800 0,0 0,0", rows(f.DG2))
            Assert.Equal("2", f.TH_MBMONG.Text)
            Assert.Equal("1,200,200 2,800,200", rows(f.DG1))
            Assert.Equal("500,400", rows(f.DG3))
            ' The picked distance of 1234 shows as 1230.
            Assert.Equal("1230", f.Te_Brong.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PadFootingDrawSavesItsSettingsAndDraws()
        Using d As New Dialogs, f As New Frm_MongDon
            f.Show()
            f.TB_Tenmong.Text = "MĐ7" : f.TB_BMONG.Text = "1800" : f.TB_COTDAYMONG.Text = "-1.650" : f.TB_KCTY.Text = "300"
            ' Unlike the pile cap, this Draw button reaches the drawing directly; the only prompt
            ' is the insertion point.
            Dim es = Drawn(AddressOf f.Button10.PerformClick, "1000,2000")
            ' The width of 1800 runs from 1000 to 2800, and the dimension measures the same.
            Has(es, "Polyline [TT-NetThay] closed (1000,2000) (2800,2000) (2800,500) (1000,500)",
                "BlockReference [TT-BlockKhung] ""00.TT-Title"" at (1900,2500,0) scale 25 00.TILE1=""%%UMÓNG MĐ7"" 00.TILE2=""(Sl= 1)""",
                "RotatedDimension [TT-Dim] (1000,250,0) (2800,250,0) (1900,100,0) measures 1800",
                "BlockReference [TT-BlockKhung] ""TKT_TD"" at (-225,-4650,0) scale 25 TIEUDE=""%%UBẢNG THỐNG KÊ CỐT THÉP""",
                "DBText [0] (-100,-5400,0) h 75 ""%%UMÓNG MĐ7""")
            Assert.Equal(2, es.Where(Function(l) l.StartsWith("BlockReference [0] ""TKT_B1""")).Count())
            ' Bar 2 is spaced by the y spacing, as its schedule row counts it: 1800 at 300 gives 7 dots.
            Assert.Equal(7, es.Where(Function(l) l.StartsWith("BlockReference [TT-ThepChu] ""BELVATRO-Thepchu""")).Count())
        End Using
        ' A new form's Load fills its boxes from the settings the Draw above saved.
        Using g As New Frm_MongDon
            g.Show()
            Assert.Equal({"MĐ7", "1800", "-1.650"}, {g.TB_Tenmong.Text, g.TB_BMONG.Text, g.TB_COTDAYMONG.Text})
        End Using
    End Sub

    ' A level that is not a number ends the drawing at that step, and its transaction is closed, not
    ' left open for the next command.
    <Fact>
    Public Sub PadFootingWithALevelThatIsNotANumberClosesItsTransaction()
        ' Both settings are kept before the run so the finally block can put them back.
        Dim saved = {Settings.MD_TENMONG, Settings.MD_COTGIANG}
        Using d As New Dialogs, f As New Frm_MongDon
            f.Show()
            f.TB_COTMATGIANG.Text = "x"
            Try
                Drawn(AddressOf f.Button10.PerformClick, "1000,2000")
            Finally
                ' Draw saved every MD_ setting: with the name back as it was, the next window's Load restores what it did before.
                Settings.MD_TENMONG = saved(0) : Settings.MD_COTGIANG = saved(1)
                Settings.Save()
            End Try
            ' The drawing stopped at the level, yet no transaction is left open for the next test.
            Assert.False(isOpen_acTrans)
        End Using
    End Sub

    <Fact>
    Public Sub StripFootingDrawSavesItsSettingsDrawsAndMeasures()
        Using d As New Dialogs, f As New Frm_MongBang
            f.Show()
            f.DataGridView1.Rows.Clear()
            f.DataGridView1.Rows.Add("M1", "6000", "2")
            f.DataGridView1.Rows.Add("M2", "4000", "1")
            ' The current cell sits on M2's row, so the length picked with Button3 goes to M2.
            f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(0)
            ' The pick from 0,0 to 0,3456 is stored as 3460, as the title's "L=3460" shows.
            Typed("0,0", "0,3456")
            f.Button3.PerformClick()
            f.Tb_caotrinh.Text = "-0.500" : f.TB_berongB.Text = "320" : f.CB_DKDM1.Text = "20" : f.TB_KCDAIGIA.Text = "250"
            f.CB_Thepbosung.Checked = True : f.CB_Thepso3.Text = "Uốn lên" : f.CHECKB_GOPMONG.Checked = False
            Dim es = Drawn(AddressOf f.Button1.PerformClick, "1000,2000")
            ' With merging off, each grid row gets its own closed outline, so there are two.
            Assert.Equal(2, es.Where(Function(l) l.StartsWith("Polyline [TT-NetThay] closed")).Count())
            Has(es, "BlockReference [TT-BlockKhung] ""00.TT-Title"" at (4010,2400,0) scale 25 00.TILE1=""%%UMÓNG M2"" 00.TILE2=""(L=3460; SL=1)""",
                "Polyline [TT-NetThay] closed (3500,1400) (3500,1600) (3850,1800) (3850,2000) (4170,2000) (4170,1800) (4520,1600) (4520,1400)",
                "Polyline [TT-ThepDai] (1030,1570) (1030,1450)b0.414 (1050,1430) (1970,1430)b0.414 (1990,1450) (1990,1570)",
                "BlockReference [TT-BlockKhung] ""BELVATRO-KHT"" at (1870,1800,0) scale 25 SH=""G"" DK=""2%%c12"" KC=""""",
                "BlockReference [TT-BlockKhung] ""TT-Level Symbol-L"" at (500,2000,0) scale 25 CAODO=""-0.500""",
                "RotatedDimension [TT-Dim] (1350,1050,0) (1670,1050,0) (950,900,0) measures 320",
                "DBText [0] (-490,-4725,0) h 75 ""%%UM2""")
            Assert.Equal(14, es.Where(Function(l) l.StartsWith("BlockReference [0] ""TKT_B")).Count())
        End Using
        Using f As New Frm_MongBang
            ' The reopened form shows the saved inputs and the grid with M2's picked length.
            ' TB_THEPGIA's Enabled follows the extra-bar check box.
            f.Show()
            Assert.Equal({"-0.500", "320", "20", "250", "Uốn lên"}, {f.Tb_caotrinh.Text, f.TB_berongB.Text, f.CB_DKDM1.Text, f.TB_KCDAIGIA.Text, f.CB_Thepso3.Text})
            Assert.True(f.CB_Thepbosung.Checked AndAlso f.TB_THEPGIA.Enabled)
            Assert.Equal({"M1", "6000", "2", "M2", "3460", "1"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell).Take(3).Select(Function(c) CStr(c.Value))))
            f.CHECKB_GOPMONG.Checked = True
            ' With merging on, one outline carries both footings, and each row keeps its own
            ' title.
            Dim es = Drawn(AddressOf f.Button1.PerformClick, "1000,2000")
            Assert.Equal(1, es.Where(Function(l) l.StartsWith("Polyline [TT-NetThay] closed")).Count())
            Has(es, "BlockReference [TT-BlockKhung] ""00.TT-Title"" at (1510,2750,0) scale 25 00.TILE1=""%%UMÓNG M1"" 00.TILE2=""(L=6000; SL=2)""",
                "BlockReference [TT-BlockKhung] ""00.TT-Title"" at (1510,2400,0) scale 25 00.TILE1=""%%UMÓNG M2"" 00.TILE2=""(L=3460; SL=1)""")
            Assert.Equal(14, es.Where(Function(l) l.StartsWith("BlockReference [0] ""TKT_B")).Count())
        End Using
    End Sub

    <Fact>
    Public Sub ColumnNeckDrawsElevationSectionsAndScheduleBehindTheLicence()
        Using d As New Dialogs, f As New Frm_CoCot
            f.Show()
            ' The grid is not cleared here, so the form's own CC1 row stays and both necks are
            ' drawn, CC1 with SL=1 and CC2 with SL=2.
            f.DataGridView1.Rows.Add("CC2", 2, 300, 400, 20, 1, 0)
            ' Button10 is refused by the licence and draws nothing; VE_CO_COT is then called
            ' directly.
            Assert.Empty(Drawn(AddressOf f.Button10.PerformClick, "1000,2000"))
            Assert.Equal({"frmk"}, d.Shown)
            Dim es = Drawn(AddressOf f.VE_CO_COT, "1000,2000")
            ' CC2's section spans 4720 to 5020 and 2600 to 3000, its 300 by 400 size.
            Has(es, "Polyline [TT-NetThay] closed (1000,2000) (2000,2000) (2000,2700) (1610,2700) (1610,3400) (1390,3400) (1390,2700) (1000,2700)",
                "BlockReference [TT-BlockKhung] ""00.TT-Title"" at (1500,4300,0) scale 25 00.TILE1=""%%UTHÉP CHỜ CỔ CỘT"" 00.TILE2=""""",
                "BlockReference [TT-BlockKhung] ""00.TT-Title"" at (3110,3600,0) scale 25 00.TILE1=""%%UMẶT CẮT A-A"" 00.TILE2=""CC1 (SL=1)""",
                "BlockReference [TT-BlockKhung] ""00.TT-Title"" at (4870,3600,0) scale 25 00.TILE1=""%%UMẶT CẮT A-A"" 00.TILE2=""CC2 (SL=2)""",
                "Polyline [TT-NetThay] closed (4720,3000) (5020,3000) (5020,2600) (4720,2600)",
                "BlockReference [TT-BlockKhung] ""BELVATRO-KHT"" at (5270,3150,0) scale 25 SH=""1"" DK=""6%%C20"" KC=""""",
                "BlockReference [TT-BlockKhung] ""TKT_TD"" at (6520,3500,0) scale 25 TIEUDE=""%%UBẢNG THỐNG KÊ CỐT THÉP""")
            Assert.Contains(es, Function(l) l.StartsWith("DBText [0]") AndAlso l.EndsWith("""%%UCC2"""))
            ' The bar dots are 4 in CC1's section and 6 in CC2's (CC2's tag reads 6%%C20).
            Assert.Equal(4 + 6, es.Where(Function(l) l.StartsWith("BlockReference [TT-ThepChu] ""BELVATRO-Thepchu""")).Count())
        End Using
    End Sub

    <Fact>
    Public Sub TieBeamsDrawOneSectionPerRow()
        Using d As New Dialogs, f As New Frm_Giangmong
            f.Show()
            ' Cleared first so that only the two rows added below are drawn and saved.
            f.DataGridView1.Rows.Clear()
            f.DataGridView1.Rows.Add("G1", 6000, 2)
            f.DataGridView1.Rows.Add("G2", 4000, 1)
            Dim es = Drawn(AddressOf f.Button1.PerformClick, "1000,2000")
            ' G2's section is 300 wide (2700 to 3000) and 500 high (2100 to 2600); the hatch runs
            ' 100 past each side.
            Has(es, "Polyline [TT-Hatch] closed (2600,2000) (2600,2100) (3100,2100) (3100,2000)",
                "Polyline [TT-NetThay] closed (2700,2100) (2700,2600) (3000,2600) (3000,2100)",
                "Polyline [TT-ThepDai] closed (2745,2125)b-0.414 (2725,2145) (2725,2555)b-0.414 (2745,2575) (2955,2575)b-0.414 (2975,2555) (2975,2145)b-0.414 (2955,2125) Thanh=G2-DAINGOAI",
                "BlockReference [0] ""BELVATRO-KHT"" at (3200,2700,0) scale 25 SH=""1"" DK=""3%%c18"" KC="""" Thanh=G2-TOP-BEKE200-SHAPE2",
                "RotatedDimension [TT-Dim] (2700,1800,0) (3000,1800,0) (2650,1650,0) measures 300",
                "BlockReference [TT-BlockKhung] ""TT-Level Symbol-L"" at (2310,2600,0) scale 25 CAODO=""+0.000""",
                "BlockReference [TT-BlockKhung] ""00.TT-Title"" at (1250,3000,0) scale 25 00.TILE1=""%%UG1"" 00.TILE2=""(L=6000; SL=2)""")
            Assert.Equal(12, es.Where(Function(l) l.Contains("""BELVATRO-Thepchu""")).Count())
        End Using
        ' The rows saved by the Draw above come back in a new form.
        Using f As New Frm_Giangmong
            f.Show()
            Assert.Equal({"G1", "6000", "2", "G2", "4000", "1"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value))))
        End Using
    End Sub

    <Fact>
    Public Sub DimensionsStandOnTheSideTheirDirectionNames()
        ' Opens the transaction that the finally block closes, whatever the assertions do.
        Dim rec = BlockTable_open()
        Try
            Dim p1 As New Point3d(0, 0, 0), p2 As New Point3d(100, 20, 0)
            ' With an offset of 10 from the points (0,0) and (100,20): Tren puts the line at y 20
            ' + 10 = 30 and x midway at 50, Duoi at y 0 - 10 = -10, Trai at x -10 with y midway at
            ' 10, and Phai at x 110.
            Dim at = Function(h As MyFunction.Ehuong) AddDimRotated(rec, p1, p2, h, 10).DimLinePoint.ToString()
            Assert.Equal({"(50,30,0)", "(50,-10,0)", "(-10,10,0)", "(110,10,0)"},
                         {at(Ehuong.Tren), at(Ehuong.Duoi), at(Ehuong.Trai), at(Ehuong.Phai)})
            ' With no offset given, only the angle is checked: π/2 for a side dimension and 0 for
            ' a top one.
            Assert.Equal(Math.PI / 2, AddDimRotated(rec, p1, p2, Ehuong.Trai).Rotation)
            Assert.Equal(0.0, AddDimRotated(rec, p1, p2, Ehuong.Tren).Rotation)
            Dim al = Function(h As MyFunction.Ehuong) AddDimAligned(rec, New Point3d(100, 0, 0), New Point3d(0, 0, 0), h, 10).DimLinePoint.ToString()
            Assert.Equal({"(0,10,0)", "(0,-10,0)"}, {al(Ehuong.TrenTrai), al(Ehuong.DuoiPhai)})
        Finally
            acTrans_close()
        End Try
    End Sub

    <Fact>
    Public Sub HostCommandsOpenTheirFormsAndDrawFromThem()
        ' The commands run in turn and each "PRESS" presses a button by its caption. Three forms
        ' are cancelled, the pile cap's Draw is refused and its form closed, and the pad footing
        ' draws at 1000,2000.
        Dim o = Host(Nothing, "BELVATRO-VEMONGBANG", "PRESS Cancel", "BELVATRO-VECOCOT", "PRESS Hủy", "BELVATRO-VEGIANGMONG2", "PRESS Hủy",
                     "BELVATRO-VEDAICOC", "PRESS Draw", "PRESS Hủy", "BELVATRO-VEMONGDON", "PRESS Draw", "1000,2000")
        ' The absence of "No button" means every PRESS found its button.
        Assert.DoesNotContain("No button", o)
        Assert.Contains("licence is not valid", o)
        ' Only the output after the last Draw is checked, which is the pad footing's drawing.
        Dim drawn = o.Substring(o.LastIndexOf("Command: PRESS Draw"))
        Assert.Contains("Polyline [TT-NetThay] closed (1000,2000) (", drawn)
        Assert.Contains("""TKT_TD"" at (", drawn)
    End Sub

    <Fact>
    Public Sub ColumnNeckScheduleTakesEachNecksOwnSizeCountAndTies()
        Using f As New Frm_CoCot
            f.Show()
            f.DataGridView1.Rows.Clear()
            ' The rows are CC1 with count 2 at 300 by 400, and CC2 with count 3 at 250 by 250; the
            ' other columns are taken from the expected rows below.
            f.DataGridView1.Rows.Add("CC1", 2, 300, 400, 20, 1, 20, 2, 20)
            f.DataGridView1.Rows.Add("CC2", 3, 250, 250, 16, 0, 16, 0, 16)
            Dim all = Drawn(AddressOf f.VE_CO_COT, "1000,2000")
            ' The regex keeps the mark, L1, L2, SL and TSL of each schedule row.
            Dim rows = all.Where(Function(l) l.StartsWith("BlockReference [0] ""TKT_B")).
                Select(Function(l) Text.RegularExpressions.Regex.Replace(l, ".* SH=""(\w+)"" L1=""(\d+)"" L2=""(\d+)"".* SL=""(\d+)"" TSL=""(\d+)"".*", "$1 $2 $3 $4 $5"))
            ' TSL is SL times the neck count: CC1's bar 1 gives 10 × 2 = 20, and CC2's gives 4 × 3
            ' = 12. The ties measure the neck less 60: 300 by 400 gives 240 by 340, and 250 by 250
            ' gives 190 by 190.
            Assert.Equal({"1 1850 300 10 20", "D 240 340 8 16", "C2 240 50 8 16", "1 1850 300 4 12", "D 190 190 8 24"}, rows)
            ' Only CC1's section has a cross tie and its tag; CC2 has no extra bars.
            Assert.Single(all.Where(Function(l) l.Contains("""BELVATRO-KHT""") AndAlso l.Contains("SH=""C2""")))
        End Using
    End Sub

    <Fact>
    Public Sub StripFootingGridKeepsAllFiveColumnsForTheNextOpen()
        Using d As New Dialogs, f As New Frm_MongBang
            f.Show()
            f.DataGridView1.Rows.Clear()
            ' The row fills all five columns, the last two included.
            f.DataGridView1.Rows.Add("M1", "6000", "2", "300", "500")
            ' The point is queued first because Button1 asks for it while drawing; the drawing is
            ' what saves the grid.
            Typed("1000,2000") : f.Button1.PerformClick()
        End Using
        Using f As New Frm_MongBang
            f.Show()
            ' All five cells come back in the next form, the last two included.
            Assert.Equal({"M1", "6000", "2", "300", "500"}, f.DataGridView1.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))
        End Using
    End Sub
End Class
