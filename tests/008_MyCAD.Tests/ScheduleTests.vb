Imports System.IO
Imports System.Reflection
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports MyCAD
Imports MyCAD.MyCAD
Imports MyCAD.MyEntity
Imports MyCAD.MyTKT
Imports MyCAD.MyProperty

''' <summary>Plot, component and drawing lists, rebar and section schedules, their edits and pickers.</summary>
Public Class ScheduleTests
    ''' <summary>The jobs open C:\BELVATRO-Soft\…: the runner starts in the test's folder, the code from the repo root.</summary>
    Public Sub New()
        Directory.SetCurrentDirectory(Root)
    End Sub

    ''' <summary>A picture box has no PerformClick: raise its Click as a mouse click does.</summary>
    Private Shared Sub Click(c As Control)
        ' OnClick is protected, so it is invoked by reflection; the Click handlers run
        ' synchronously before this returns.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function Cells(r As DataGridViewRow) As String
        ' Convert.ToString turns a Nothing value into "", so empty cells show as adjacent commas,
        ' for example "1,25000,,,16,...".
        Return String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))
    End Function

    Private Shared Function LastHandle() As String
        ' The last id in model space is the entity appended most recently, so called right after
        ' an insert this gives that entity's handle. The shared transaction is then closed so the
        ' next helper can open its own.
        Dim h = BlockTable_open().Cast(Of ObjectId).Last().Handle.ToString()
        acTrans_close()
        Return h
    End Function

    ''' <summary>Block references in model space: "x,y tag values|..." for the block named, or the one with the handle.</summary>
    Private Shared Function Rows(name As String, Optional handle As String = Nothing) As List(Of String)
        Dim r As New List(Of String)
        For Each id As ObjectId In BlockTable_open()
            Dim br = TryCast(acTrans.GetObject(id, OpenMode.ForRead), BlockReference)
            ' With handle Nothing or "", every block reference passes this filter; otherwise only
            ' the one with that exact handle passes.
            If br Is Nothing OrElse If(handle, "") <> "" AndAlso id.Handle.ToString() <> handle Then Continue For
            ' An empty name accepts a block reference of any definition.
            If name <> "" AndAlso CType(acTrans.GetObject(br.BlockTableRecord, OpenMode.ForRead), BlockTableRecord).Name <> name Then Continue For
            ' The result line is "x,y" of the insertion point, a space, then the attribute values
            ' joined by "|" in collection order, for example "0,-12000 2|L-50X5|...".
            r.Add(br.Position.X & "," & br.Position.Y & " " & String.Join("|", br.AttributeCollection.Cast(Of ObjectId).Select(Function(a) CType(acTrans.GetObject(a, OpenMode.ForRead), AttributeReference).TextString)))
        Next
        acTrans_close()
        Return r
    End Function

    Private Shared Function Atts(handle As String) As String
        ' Single throws unless exactly one block reference has the handle, so Atts fails when the
        ' row was erased.
        Return Rows("", handle).Single()
    End Function

    ''' <summary>Inserts a block of the drawing text given (or of Template.dwg) once per point; returns the handles.</summary>
    Private Shared Function Insert(block As String, dwg As String, values() As String, ParamArray xy() As Double) As String()
        Dim file = "C:\BELVATRO-Soft\Template.dwg"
        ' Given drawing text, the block is written to a temporary drawing as BLOCK name, the
        ' lines, END. Otherwise the template supplies it.
        If dwg IsNot Nothing Then file = Path.GetTempFileName() : IO.File.WriteAllText(file, "BLOCK " & block & vbLf & dwg & vbLf & "END" & vbLf)
        ' From the template the definition TT-TEMPLATE is loaded; from a temporary drawing, the
        ' block's own name.
        LayBlock(file, If(dwg Is Nothing, "TT-TEMPLATE", block))
        Dim h As New List(Of String)
        ' xy holds x and y pairs, so each pair gives one insert.
        For i = 0 To xy.Length - 1 Step 2
            ' Each "#" becomes the insert's 1-based number, because h.Count still excludes this
            ' insert: the first gets 1 and the second 2, so "MÓNG #" gives "MÓNG 1" and then "MÓNG
            ' 2".
            ChenBL(BlockTable_open(), True, values.Select(Function(v) v.Replace("#", CStr(h.Count + 1))).ToArray(), New Point3d(xy(i), xy(i + 1), 0), block, 1, "0")
            ' The handle must be read right after each insert, because LastHandle only reports the
            ' newest entity.
            h.Add(LastHandle())
        Next
        Return h.ToArray()
    End Function

    ''' <summary>A rebar schedule row as the edit form draws it (its shape code in XData).</summary>
    Private Shared Function BarRow(y As Double, shape As Integer, l1 As Double, l2 As Double, l3 As Double, d As Double, n As Integer, members As Integer) As String
        LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
        ' Each test passes its own y, so rows from different tests do not sit on one another. The
        ' handle returned is the row just drawn.
        Function_SUATK(BlockTable_open(), shape, "1", l1, l2, l3, d, n, members, 0, 0, New Point3d(0, y, 0), 1)
        Return LastHandle()
    End Function

    Private Shared Function SectionRow(y As Double) As String
        LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
        ' The values here come back in the section grid as "2,L-50X5,6000,2,3,handle,y,501".
        Function_SUAThephinh(BlockTable_open(), 501, "2", "L-50X5", 6000, 2, 3, New Point3d(0, y, 0), 1)
        Return LastHandle()
    End Function

    ''' <summary>What the jobs sent to the command line (SendStringToExecute), taken from the stand-in.</summary>
    Private Shared Function Sent() As List(Of String)
        ' The field is found by reflection on the CommandLine type in the same assembly as
        ' Document.
        Dim line = GetType(Autodesk.AutoCAD.ApplicationServices.Document).Assembly.GetType("Autodesk.AutoCAD.ApplicationServices.CommandLine")
        ' The live list is returned, so Clear on the result empties what later sends append to.
        Return CType(line.GetField("Sent", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), List(Of String))
    End Function

    ''' <summary>Lap lengths (bar diameters) below and from 18 mm, as the settings form keeps them.</summary>
    Private Shared Sub Laps(n1 As String, n2 As String)
        ' The settings object is reached through the non-public Settings property and declared As
        ' Object, so n1d and n2d are set by late binding.
        Dim s As Object = GetType(MyTKT).Assembly.GetType("MyCAD.My.MySettingsProperty").GetProperty("Settings", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        s.n1d = n1
        s.n2d = n2
    End Sub

    ''' <summary>Frames KHUNG-A3 (420 x 297) numbered by their attribute SO; picks the frame, lists by SO.</summary>
    Private Shared Function PlotList(order As String, ParamArray xy() As Double) As Frm_Printer_new
        ' Each frame is a 420 x 297 rectangle with attributes TEN and SO. The values give TEN
        ' "Sheet" and SO the insert number, so SO numbering follows insertion order.
        Dim h = Insert("KHUNG-A3", "PLINE CLOSED 0,0 420,0 420,297 0,297" & vbLf & "ATTDEF TEN 300,20 5" & vbLf & "ATTDEF SO 400,10 5", {"Sheet", "#"}, xy)
        ' The answers given are every frame's handle, then the first frame's handle alone for the
        ' frame pick.
        Typed(String.Join(" ", h), h(0))
        TESTIN.PlottingCommands.Plotter()
        Dim f = OpenForm(Of Frm_Printer_new)()
        ' Laykhung picks the sample frame; Khungten then shows its block name.
        f.Laykhung.PerformClick()
        f.ComboBox2.Text = order
        ' Choosing the attribute fills DG1, so the order text must already be set.
        f.ComboBox1.SelectedItem = "SO"
        Return f
    End Function

    <Fact>
    Public Sub PlotOrdersTheFramesTopDownLeftToRightAndSendsOnePlotEach()
        ' The frames are inserted at (500,400), (0,400) and (0,0). Top-down takes the y = 400 row
        ' first, left to right within it, then y = 0. Each upper corner is the lower one plus
        ' (420,297), so 0,400 gives 420,697.
        Dim f = PlotList("Trên -> Dưới,Trái -> Phải", 500, 400, 0, 400, 0, 0)
        Assert.Equal("KHUNG-A3", f.Khungten.Text)
        ' The first cell is dropped, leaving x1,y1,x2,y2 and the orientation.
        Assert.Equal({"0,400,420,697,L", "500,400,920,697,L", "0,0,420,297,L"}, f.DG1.Rows.Cast(Of DataGridViewRow).Select(Function(r) Cells(r).Substring(Cells(r).IndexOf(",") + 1)))
        f.Mayin.Text = "None" : f.Khogiay.Text = "A3" : f.Netin.Text = "monochrome.ctb"
        ' The list is static and shared, so it is cleared to compare only this plot's strings.
        Sent().Clear()
        Using d As New Dialogs
            f.Button1.PerformClick()
            Assert.Contains("Bạn đã chọn in 3 Bản vẽ " & vbCrLf & "Chọn Yes để in, No để hủy bỏ", d.Shown)
        End Using
        Dim s = Sent()
        ' The first 20 strings are the full -Plot sequence for the first frame: device, paper
        ' size, orientation, the window corners, then the plot style table.
        Assert.Equal({"-Plot", "Yes", "Model", "None", "A3", "", "L", "No", "Window", "0,400", "420,697", "Fit", "Center", "Yes", "monochrome.ctb", "Yes", "", "No", "Y", "Y"}, s.Take(20))
        ' Each "Window" is paired with the two strings after it, so three windows in list order
        ' means one plot per frame.
        Assert.Equal({"0,400 420,697", "500,400 920,697", "0,0 420,297"}, s.Select(Function(x, i) If(x = "Window", s(i + 1) & " " & s(i + 2), Nothing)).Where(Function(x) x IsNot Nothing))
        s.Clear()
    End Sub

    ' A second pick lists the frames once more, not twice; a count that is not a number plots nothing
    ' and puts BACKGROUNDPLOT back; under a comma-decimal culture the corners still type as x,y.
    <Fact>
    Public Sub PlotListsEachPickAfreshAndTypesPointsWithADecimalPoint()
        ' A single frame at (0.5, 0) has the corners 0.5,0 and 420.5,297; the fraction is what
        ' shows the decimal separator.
        Dim f = PlotList("Trên -> Dưới,Trái -> Phải", 0.5, 0)
        f.ComboBox1.SelectedItem = "TEN"
        f.ComboBox1.SelectedItem = "SO"
        ' Picking TEN and then SO must leave one row, not two.
        Assert.Equal({"1,0.5,0,420.5,297,L"}, f.DG1.Rows.Cast(Of DataGridViewRow).Select(AddressOf Cells))
        f.Mayin.Text = "None" : f.Khogiay.Text = "A3" : f.Netin.Text = "monochrome.ctb"
        ' The culture and BACKGROUNDPLOT are kept so Finally can put both back.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture, plot = Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("BACKGROUNDPLOT")
        ' BACKGROUNDPLOT is set to 2, so the test can see that the failed run puts this value
        ' back.
        Autodesk.AutoCAD.ApplicationServices.Application.SetSystemVariable("BACKGROUNDPLOT", 2)
        Sent().Clear()
        Try
            Using d As New Dialogs
                ' A non-numeric count must send nothing, restore BACKGROUNDPLOT and leave no
                ' transaction open.
                f.SLBV.Text = "x"
                f.Button1.PerformClick()
                Assert.Empty(Sent())
                Assert.Equal(2, CInt(Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("BACKGROUNDPLOT")))
                Assert.False(isOpen_acTrans)
                f.SLBV.Text = "1"
                ' vi-VN uses a comma as the decimal separator, so 0.5 written with the culture
                ' would read "0,5" and run into the x,y comma. The expected "0.5,0" shows the
                ' corners are written culture-invariantly.
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("vi-VN")
                f.Button1.PerformClick()
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Autodesk.AutoCAD.ApplicationServices.Application.SetSystemVariable("BACKGROUNDPLOT", plot)
        End Try
        Dim s = Sent()
        Assert.Equal({"0.5,0", "420.5,297"}, s.Skip(s.IndexOf("Window") + 1).Take(2))
        s.Clear()
    End Sub

    <Fact>
    Public Sub PlotOrderLeftToRightTakesColumnsTopDown()
        Dim f = PlotList("Trái -> Phải,Trên -> Dưới", 500, 1400, 0, 1400, 0, 1000)
        Assert.Equal({"0,1400,420,1697,L", "0,1000,420,1297,L", "500,1400,920,1697,L"}, f.DG1.Rows.Cast(Of DataGridViewRow).Select(Function(r) Cells(r).Substring(Cells(r).IndexOf(",") + 1)))
        f.Close()
    End Sub

    <Fact>
    Public Sub ComponentTableTakesRowsCopiedFromExcelAndDrawsThem()
        Module_TKCK.Thongkecaukien()
        Dim f = OpenForm(Of Frm_TKCK)()
        ' The clipboard holds tab-separated columns with rows ended by CRLF; the second row ends
        ' with an empty last field.
        Clipboard.SetText("Dầm D1" & vbTab & "d1" & vbTab & "2" & vbTab & "gối" & vbCrLf & "Cột C1" & vbTab & "c1" & vbTab & "4" & vbTab & vbCrLf)
        f.SapXep.PerformClick()
        ' A second paste goes below the first.
        Clipboard.SetText("Sàn S1" & vbTab & "s1" & vbTab & "1" & vbTab & vbCrLf)
        f.SapXep.PerformClick()
        f.TLBV.Text = "50"
        ' Rows already in the drawing are counted, so Skip(before) leaves only the rows drawn by
        ' this click.
        Dim before = Rows("TKCK_B1").Count
        Typed("1000,2000")
        Using d As New Dialogs
            f.VBTK.PerformClick()
            Assert.Empty(d.Shown)
        End Using
        ' The rows start at 1000 below the picked point, step down 500 each, and the second paste
        ' follows the first. Codes are upper-cased, so "d1" becomes "D1".
        Assert.Equal({"1000,1000 Dầm D1|D1|2|gối", "1000,500 Cột C1|C1|4|", "1000,0 Sàn S1|S1|1|"}, Rows("TKCK_B1").Skip(before))
        ' The heading block TKCK_DM1 is inserted at the picked point itself.
        Assert.Contains("1000,2000 ", Rows("TKCK_DM1"))
    End Sub

    <Fact>
    Public Sub DrawingListReadsTheTitleBlocksSortsThemByCodeAndDrawsIt()
        Dim h = Insert("KHUNG-TEN", "PLINE CLOSED 0,0 420,0 420,297 0,297" & vbLf & "ATTDEF KH 400,10 5" & vbLf & "ATTDEF TEN1 300,20 5" & vbLf & "ATTDEF TEN2 300,10 5", {"KC-0#", "MẶT BẰNG", "MÓNG #"}, 0, -3000, 500, -3000)
        ' The handles are given in reverse, so the list order must come from sorting by the KH
        ' code, not from the selection order.
        Typed(String.Join(" ", h.Reverse()))
        Module_TKCK.Thongkedanhmuc()
        Dim f = OpenForm(Of FrmTKDM)()
        ' The two title attributes are joined with a space into one name, for example "MẶT BẰNG
        ' MÓNG 1".
        f.Tenbanve1.SelectedItem = "TEN1"
        f.Tenbanve2.SelectedItem = "TEN2"
        f.Kyhieubanve.SelectedItem = "KH"
        ' The grid allows adding rows, so its empty new row is excluded.
        Assert.Equal({"1,MẶT BẰNG MÓNG 1,KC-01", "2,MẶT BẰNG MÓNG 2,KC-02"}, f.DGDM.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(AddressOf Cells))
        ' A row pasted from Excel goes below the listed ones.
        Clipboard.SetText("3" & vbTab & "CHI TIẾT" & vbTab & "KC-03" & vbCrLf)
        f.Paste.PerformClick()
        f.TLBV.Text = "100"
        Dim before = Rows("TKDM_B").Count
        Typed("0,-5000")
        f.But_OK.PerformClick()
        ' The rows are drawn 1000 apart from 2000 below the picked point: -7000, -8000, -9000,
        ' with the pasted row last.
        Assert.Equal({"0,-7000 1|MẶT BẰNG MÓNG 1|KC-01", "0,-8000 2|MẶT BẰNG MÓNG 2|KC-02", "0,-9000 3|CHI TIẾT|KC-03"}, Rows("TKDM_B").Skip(before))
    End Sub

    <Fact>
    Public Sub RebarTotalsRecomputeTheSelectedRowsWithLapsAndWeights()
        Laps("30", "40")
        ' A straight d16 bar, 25000 long, 4 bars per member and 3 members, drawn at y = -10000.
        Dim h = BarRow(-10000, 1, 25000, 0, 0, 16, 4, 3)
        Typed(h)
        Module_Suathep.Tinhtongthep()
        Dim f = OpenForm(Of Frm_TKT)()
        Assert.Equal("1,25000,,,16,4,3," & h & ",-10000,1,,,,,", Cells(f.DGTHEPTHANH.Rows(0)))
        ' Cell 6 is the member count, changed from 3 to 10.
        f.DGTHEPTHANH.Rows(0).Cells(6).Value = "10"
        Using d As New Dialogs
            f.But_OK.PerformClick()
            Assert.Empty(d.Shown)
        End Using
        ' 25000 gains 960, two laps of 30 x 16 = 480, giving 25960. There are 4 x 10 = 40 bars and
        ' 40 x 25.96 m = 1038.40 m. 1038.40 m x 1.5783 kg/m (7850 x π x 0.016² / 4) is about
        ' 1638.94 kg.
        Assert.Equal("0,-10000 1|25000|||16|25960|4|40|1038.40| |1638.94| ||", Atts(h))
        ' A count that is not a number is reported, not dropped in silence.
        Typed(h)
        Module_Suathep.Tinhtongthep()
        f = OpenForm(Of Frm_TKT)()
        ' The value "x" cannot be read as the member count.
        f.DGTHEPTHANH.Rows(0).Cells(6).Value = "x"
        Using d As New Dialogs
            f.But_OK.PerformClick()
            Assert.Equal({" Hãy kiểm tra lại block thống kê thép !!!"}, d.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub RebarTotalsAddTheHookForShape55()
        Laps("30", "40")
        Dim h = BarRow(-10500, 51, 100, 200, 300, 16, 1, 1)
        ' The XData is overwritten with "55", the shape code the totals read, and the transaction
        ' is closed.
        SetXData(BlockTable_open(), h, "55")
        acTrans_close()
        Typed(h)
        Module_Suathep.Tinhtongthep()
        Using d As New Dialogs
            OpenForm(Of Frm_TKT)().But_OK.PerformClick()
            Assert.Empty(d.Shown)
        End Using
        ' 3 x 100 + 2 x 200 + 300 and the d16 hook of 130.
        Assert.StartsWith("0,-10500 1|100|200|300|16|1130|1|1|1.13|", Atts(h))
    End Sub

    <Fact>
    Public Sub ScheduleLapsFollowTheDiameterAndWeightsGoToTheirClass()
        Laps("30", "40")
        ' Six rows 10 apart, each one bar in one member, so each row's total length equals its cut
        ' length.
        Dim h = {BarRow(-11000, 1, 12000, 0, 0, 20, 1, 1), BarRow(-11010, 1, 12000, 0, 0, 18, 1, 1), BarRow(-11020, 1, 12000, 0, 0, 12, 1, 1),
                 BarRow(-11030, 1, 12000, 0, 0, 8, 1, 1), BarRow(-11040, 1, 12000, 0, 0, 12.7, 1, 1), BarRow(-11050, 1, 11000, 0, 0, 25, 1, 1)}
        Typed(String.Join(" ", h))
        Module_Suathep.Tinhtongthep()
        Using d As New Dialogs
            OpenForm(Of Frm_TKT)().But_OK.PerformClick()
            Assert.Empty(d.Shown)
        End Using
        ' A 12000 bar gains one lap: 40 x 20 = 800 at d20, 40 x 18 = 720 at d18, 30 x 12 = 360 at
        ' d12. d8, d12.7 and the 11000 d25 keep their length. The weights land in three columns:
        ' d8 in the first, d12 to d18 and d12.7 in the second, d20 and d25 in the third.
        Assert.Equal({"12000|||20|12800|1|1|12.80| | |31.57||", "12000|||18|12720|1|1|12.72| |25.41| ||", "12000|||12|12360|1|1|12.36| |10.97| ||",
                      "12000|||8|12000|1|1|12.00|4.74| | ||", "12000|T12.7||12.7|12000|1|1|12.00| |9.42| ||", "11000|||25|11000|1|1|11.00| | |42.39||"},
                     h.Select(Function(x) Atts(x).Substring(Atts(x).IndexOf("|") + 1)))
    End Sub

    <Fact>
    Public Sub SectionTotalsRecomputeTheSelectedRowsWeights()
        Dim h = SectionRow(-12000)
        Typed(h)
        Module_Suathep.Tinhtongthep()
        Dim f = OpenForm(Of Frm_Thephinh)()
        ' The grid row reads number, name, length, count and members, then the handle, y and the
        ' section code 501.
        Assert.Equal("2,L-50X5,6000,2,3," & h & ",-12000,501", Cells(f.DGTHEPHINH.Rows(0)))
        ' Cell 3 is the count, changed from 2 to 4.
        f.DGTHEPHINH.Rows(0).Cells(3).Value = "4"
        f.But_OK_TH.PerformClick()
        ' There are 4 x 3 = 12 pieces and 12 x 6 m = 72 m. The total 268.47 is 12 times the 22.372
        ' per piece, to rounding.
        Assert.Equal("0,-12000 2|L-50X5|6000|4|12|72|22.372|268.47", Atts(h))
    End Sub

    <Fact>
    Public Sub ScheduleCellsTakeArithmetic()
        Dim t As New Frm_TKT, s As New Frm_Thephinh
        ' The values are set again once the row exists; read back, "2*600+50" gives 1250 and
        ' "(1+2)*2000" gives 6000, while a section name stays text.
        t.DGTHEPTHANH.Rows.Add("1", "2*600+50")
        s.DGTHEPHINH.Rows.Add("2", "L-50X5", "(1+2)*2000")
        t.DGTHEPTHANH.Rows(0).Cells(1).Value = "2*600+50"
        s.DGTHEPHINH.Rows(0).Cells(2).Value = "(1+2)*2000"
        s.DGTHEPHINH.Rows(0).Cells(1).Value = "L-50X5"
        ' A handle is hex, not arithmetic.
        t.DGTHEPTHANH.Rows(0).Cells(7).Value = "4E8"
        s.DGTHEPHINH.Rows(0).Cells(5).Value = "9E1"
        Assert.Equal({"1250", "6000", "L-50X5", "4E8", "9E1"}, {t.DGTHEPTHANH.Rows(0).Cells(1).Value, s.DGTHEPHINH.Rows(0).Cells(2).Value, s.DGTHEPHINH.Rows(0).Cells(1).Value,
                                                     t.DGTHEPTHANH.Rows(0).Cells(7).Value, s.DGTHEPHINH.Rows(0).Cells(5).Value})
    End Sub

    <Fact>
    Public Sub BarTagEditRewritesTheTagAndItsXData()
        LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
        ' The tag holds the number, the count with the diameter as "6%%c16", and an empty third
        ' value; its XData string carries member, bar, stirrup spacing and shape.
        ChenBLha(BlockTable_open(), True, {"3", "6%%c16", ""}, New Point3d(0, -13000, 0), "BELVATRO-KHT", 1, "D1-B1-BEKE100-SHAPE3")
        Dim h = LastHandle()
        Typed(h)
        Module_Suathep.Suathep()
        Dim f = OpenForm(Of Frm_Suathep)()
        ' The form splits "6%%c16" into the count 6 and the diameter 16, and takes D1, 100 and 3
        ' from the XData string.
        Assert.Equal({"3", "6", "16", "100", "D1", "3"}, {f.SH.Text, f.SL.Text, f.DK.Text, f.BEKE.Text, f.TCK.Text, f.Kthep.Text})
        f.SL.Text = "8" : f.DK.Text = "20" : f.BEKE.Text = "150"
        f.Button1.PerformClick()
        ' The tag is rewritten with an upper-case "%%C", and the XData spacing changes with BEKE.
        Assert.Equal("0,-13000 3|8%%C20|", Atts(h))
        Assert.Equal("D1-B1-BEKE150-SHAPE3", GetXdataha(Nothing, h, "Thanh"))
    End Sub

    <Fact>
    Public Sub BarRowReplaceDrawsTheNewRowInPlaceAndErasesTheOld()
        Laps("30", "40")
        Dim h = BarRow(-14000, 1, 5000, 0, 0, 10, 2, 1)
        Typed(h)
        Module_Suathep.Suathepthanh()
        Dim f = OpenForm(Of Frm_TKTmodifile)()
        f.SH.Text = "5" : f.Kthep.Text = "2" : f.DK.Text = "12" : f.L1.Text = "300" : f.L2.Text = "5000" : f.L3.Text = "300" : f.SL.Text = "4" : f.SCK.Text = "2"
        f.Button1.PerformClick()
        ' The old row must be erased, so no block reference keeps its handle.
        Assert.Empty(Rows("", h))
        ' 300 + 5000 + 300 = 5600 with no lap. There are 4 x 2 = 8 bars and 8 x 5.6 m = 44.80 m,
        ' and 44.80 m x 0.888 kg/m (d12) gives 39.77 kg.
        Assert.Equal("0,-14000 5|300|5000|300|12|5600|4|8|44.80| |39.77| ||", Atts(LastHandle()))
        ' The class number 2 from Kthep is stored in the new row's XData.
        Assert.Equal("2", GetXdataha(Nothing, LastHandle(), "Thanh"))
    End Sub

    <Fact>
    Public Sub SectionRowReplaceDrawsTheNewRowInPlaceAndErasesTheOld()
        Dim h = SectionRow(-15000)
        Typed(h)
        Module_Suathep.Suathephinh()
        Dim f = OpenForm(Of Frm_Suathephinh)()
        ' With L blank, the length and total-length cells print a single space.
        f.SH.Text = "7" : f.Kthep.Text = "512" : f.QC.Text = "20X100" : f.L.Text = "" : f.SL.Text = "4" : f.SCK.Text = "2"
        f.Button1.PerformClick()
        Assert.Empty(Rows("", h))
        Assert.Equal("0,-15000 7|TR-20X100| |4|8| |0.247|1.973", Atts(LastHandle()))
        ' An H section weighs by its depth and flange width: H-300X200X8X12 is 55.013 kg a metre.
        Function_SUAThephinh(BlockTable_open(), 502, "3", "H-300X200X8X12", 1000, 1, 1, New Point3d(0, -16000, 0), 1)
        ' One piece 1000 long gives 1 m, so both the per-piece weight and the total equal the
        ' per-metre weight.
        Assert.Equal("0,-16000 3|H-300X200X8X12|1000|1|1|1|55.013|55.013", Atts(LastHandle()))
    End Sub

    <Fact>
    Public Sub ColumnLinkEditSetsTheBarAndFloorsInTheLinkXData()
        ' A plain line is enough to carry the link XData.
        Dim l As New Line(New Point3d(0, -16000, 0), New Point3d(0, -13000, 0))
        Dim rec = BlockTable_open()
        rec.AppendEntity(l)
        acTrans.AddNewlyCreatedDBObject(l, True)
        acTrans_close()
        ' The link XData is "key:value" lines joined by CRLF.
        Dim link = "TenCK:C1" & vbCrLf & "THEPCHU:16" & vbCrLf & "LK:4821" & vbCrLf & "SoTang:2"
        SetXData(BlockTable_open(), l.Handle.ToString(), link)
        Dim f As New Frm_EditCol
        f.Handle.Text = l.Handle.ToString() : f.ChuoiXdata.Text = link : f.Kthep.Text = "20" : f.SoTang.Text = "3"
        f.Show()
        ' Button4 must replace only THEPCHU and SoTang, keeping the other lines and their order.
        f.Button4.PerformClick()
        Assert.Equal("TenCK:C1" & vbCrLf & "THEPCHU:20" & vbCrLf & "LK:4821" & vbCrLf & "SoTang:3", GetXdataha(Nothing, l.Handle.ToString(), "Thanh"))
    End Sub

    <Fact>
    Public Sub PickersReturnTheShapeAndItsPictureAndTheBarCount()
        Dim f As New Frm_TKTmodifile, s As New Frm_Suathephinh
        f.Show() : s.Show()
        Dim pic As Image = Nothing
        ' Each WhenShown action is set up before the click that opens its window. The picture is
        ' captured here so the test can check that the very same Image object comes back.
        WhenShown(Of Frm_Dangthep)(Sub(p)
                                       pic = p.Pic3.Image
                                       Click(p.Pic3)
                                   End Sub)
        Click(f.PictureBox1)
        WhenShown(Of Frm_Dangthephinh)(Sub(p) Click(p.Pic502))
        Click(s.PictureBox1)
        WhenShown(Of Frm_Tinhthep)(Sub(t)
                                       t.SC.Text = "125" : t.SBC.Text = "10" : t.congthem.Text = "2"
                                       t.Button1.PerformClick()
                                   End Sub)
        ' The expected 14.5 equals 125 / 10 + 2.
        f.Button3.PerformClick()
        Assert.Equal({"3", "502", "14.5"}, {f.Kthep.Text, s.Kthep.Text, f.SL.Text})
        Assert.Same(pic, f.PictureBox1.Image)
        f.Close() : s.Close()
    End Sub

    <Fact>
    Public Sub TieBeamTitleEditWritesTheNameLengthAndCountBack()
        ' The title values are the code "%%UGM1" and "(L=3000; SL=2)".
        Dim h = Insert("00.TT-Title", Nothing, {"%%UGM1", "(L=3000; SL=2)"}, 0, -18000)
        Typed(h(0))
        Module_Giangmong.Suablockgiang()
        Dim f = OpenForm(Of Frm_tilte)()
        ' The name is typed in lower case and reads back as "GM2"; 4500 and 3 replace L and SL.
        f.TextBox1.Text = "gm2" : f.TextBox2.Text = "4500" : f.TextBox3.Text = "3"
        f.Button1.PerformClick()
        Assert.False(f.Visible)
        Typed(h(0))
        Module_Giangmong.Suablockgiang()
        f = OpenForm(Of Frm_tilte)()
        ' Reopening reads the values from the block, proving they were written into its
        ' attributes.
        Assert.Equal({"GM2", "4500", "3", h(0)}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox3.Text, f.HA.Text})
        f.Close()
    End Sub

    <Fact>
    Public Sub TieBeamTitleEditGivesEachSelectedTitleItsOwnHandle()
        Dim h = Insert("00.TT-Title", Nothing, {"%%UGM#", "(L=3000; SL=2)"}, 0, -20000, 0, -21000)
        Typed(String.Join(" ", h))
        Module_Giangmong.Suablockgiang()
        ' One Frm_tilte opens per selected title; the last two are this selection's windows, in
        ' selection order.
        Dim forms = System.Windows.Forms.Application.OpenForms.OfType(Of Frm_tilte)().ToList()
        Dim last2 = forms.Skip(forms.Count - 2).ToList()
        Assert.Equal(h, last2.Select(Function(f) f.HA.Text).ToArray())
        last2.ForEach(Sub(f) f.Close())
    End Sub
End Class
