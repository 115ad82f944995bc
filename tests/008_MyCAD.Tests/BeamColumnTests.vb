Imports System.IO
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports MyCAD
Imports MyCAD.MyCAD

''' <summary>Beam sections, beam from Excel, column elevation, lintel, pile coordinates and numbering.</summary>
Public Class BeamColumnTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so the working directory is set again before
    ''' every test, and the relative paths the jobs and the workbook variable use resolve from it.
    ''' </summary>
    Public Sub New()
        ' The jobs open C:\BELVATRO-Soft\..., the repo's folder through the C: link.
        Directory.SetCurrentDirectory(Root)
    End Sub

    ''' <summary>Runs a job with its prompts answered by the lines; gives back what model space gained, one line each as the host prints it.</summary>
    Private Shared Function Drawn(job As Action, ParamArray lines() As String) As List(Of String)
        ' Each entity becomes its type name, the host's description and, if it carries extended
        ' data, every XData value joined by "|", so the application name comes first
        ' ("Thanh|..."). The tests compare these strings exactly, so any change to this format
        ' changes every expected line below.
        Return Gained(job, lines).Select(Function(e) e.GetType().Name & " " & Described(e) & If(e.XData Is Nothing, "", " " & String.Join("|", e.XData.Cast(Of TypedValue).Select(Function(v) v.Value)))).ToList()
    End Function

    ''' <summary>Puts a pile block and, beside it, its text into model space; gives back their handles as a selection line.</summary>
    Private Shared Function Pile(x As Double, y As Double, Optional text As String = Nothing, Optional tx As Double = 30, Optional ty As Double = 30) As String
        ' Runs before the block table is read, because the pile block is looked up by name in it
        ' on the next lines.
        MyEntity.LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
        Dim rec = BlockTable_open()
        Dim bt As BlockTable = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)
        ' The list holds the pile and, when text is given, its label, so the returned selection
        ' line names one or two handles per call.
        Dim es As New List(Of Entity) From {New BlockReference(New Point3d(x, y, 0), bt("BELVATRO-Cocvuong"))}
        ' The label sits at (tx, ty) from the pile's insertion point, 30,30 by default. For
        ' example, Pile(0, 0, "B", 50, 0) puts "B" at (50,0), 50 away from the pile.
        If text IsNot Nothing Then es.Add(New DBText With {.Position = New Point3d(x + tx, y + ty, 0), .TextString = text})
        For Each e In es
            ' Each entity is appended before it is registered with the transaction; a handle is
            ' only assigned once the object is in the database, and the return line reads those
            ' handles.
            rec.AppendEntity(e)
            acTrans.AddNewlyCreatedDBObject(e, True)
        Next
        ' Closed here so that the job run next, which takes these handles as its typed selection,
        ' starts with no transaction left open.
        acTrans_close()
        Return String.Join(" ", es.Select(Function(e) e.Handle.ToString()))
    End Function

    <Fact>
    Public Sub BeamSectionsDrawOneSectionPerRowAndTheSchedule()
        Using f As New Frm_DamMC
            f.Show()
            ' The picked length is the distance between the two points, √(3000² + 4000²) = 5000,
            ' which row 0 shows afterwards.
            Typed("0,0", "@3000,4000")
            f.Button3.PerformClick()
            ' A count of 2 is what the first title prints as "SL=2".
            f.DataGridView1.Rows(0).Cells(2).Value = 2
            f.DataGridView1.Rows.Add("d2", 4000, 1)
            ' The only prompt the drawing asks is its insertion point.
            Dim es = Drawn(AddressOf f.VEMATCAT, "1000,2000")
            Assert.Equal(5000.0, f.DataGridView1.Rows(0).Cells(1).Value)
            Assert.Contains("BlockReference ""00.TT-Title"" at (1670,2500,0) scale 25 00.TILE1=""%%U1"" 00.TILE2=""(L=5000; SL=2)""", es)
            Assert.Contains("BlockReference ""00.TT-Title"" at (3470,2500,0) scale 25 00.TILE1=""%%UD2"" 00.TILE2=""(L=4000; SL=1)""", es)
            ' This counts the bar blocks over both sections; Contains on the other lines allows
            ' any further entities.
            Assert.Equal(24, es.Where(Function(e) e.StartsWith("BlockReference ""BELVATRO-Thepchu""")).Count)
            Assert.Contains(es, Function(e) e.StartsWith("Polyline closed (1465,1525)b-0.414 (1445,1545) (1445,1955)b-0.414 (1465,1975) (1875,1975)b-0.414 (1895,1955) (1895,1545)b-0.414 (1875,1525) Thanh|"))
            Assert.Contains(es, Function(e) e.StartsWith("BlockReference ""TKT_B2"" at (-340,-500,0) scale 25 SH=""1"" L1=""4950"" L2=""200"" L3=""200"" DK=""18"""))
            Assert.Contains(es, Function(e) e.StartsWith("BlockReference ""TKT_B5"" at (-340,-1000,0) scale 25 SH=""D1"" L1=""450"" L2=""450"" L3=""60"" DK=""8"" CD=""1920"" SL=""34"""))
            Assert.Contains("DBText (-215,-1000,0) h 75 ""1""", es)
            Assert.Contains("DBText (-215,-2000,0) h 75 ""D2""", es)
        End Using
        ' With 8 bars top and bottom there are three inner ties: (6000 / 300 + 1) x 3.
        Using g As New Frm_DamMC
            g.Show()
            g.Te_SLT1.Text = "8" : g.Te_SLD1.Text = "8"
            ' The length is set straight in the grid here rather than picked, so no typed points
            ' are needed before drawing.
            g.DataGridView1.Rows(0).Cells(1).Value = 6000
            Drawn(AddressOf g.VEMATCAT, "1000,2000")
            Assert.Contains(g.DataGridView2.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "D2" AndAlso CDbl(r.Cells(6).Value) = 63)
        End Using
    End Sub

    <Fact>
    Public Sub BeamFromExcelDrawsTheSheetsBeamAndANewSectionWhereOnlyRow19Changes()
        Using d As New Dialogs
            ' With no workbook variable set, the job draws nothing and shows only its message
            ' asking for Excel.
            Assert.Empty(Drawn(AddressOf Module_VD.Modulvedam))
            Assert.Equal({"Bạn hãy bật exel lên đi nhé"}, d.Shown)
        End Using
        ' The workbook is named through this variable, relative to the working directory the
        ' constructor sets.
        Environment.SetEnvironmentVariable("EXCEL_WORKBOOK", "tests/008_MyCAD.Tests/Beams.xls")
        Dim es As List(Of String)
        Try
            es = Drawn(AddressOf Module_VD.Modulvedam)
        Finally
            Environment.SetEnvironmentVariable("EXCEL_WORKBOOK", Nothing)
        End Try
        ' The expected lines come from the sheet's two spans: 300 to 5300 is 5000 and 5600 to 9600
        ' is 4000, while the dimension from 5450 to 9750 measures 4300.
        For Each e In {"Polyline (300,150) (300,0) (5300,0) (5300,150)", "Polyline (5600,-650) (5600,-500) (9600,-500) (9600,-650)",
                       "BlockReference ""TT-Axis symbol"" at (5450,-1150,0) scale 25 TRUC=""2""", "RotatedDimension (5450,-750,0) (9750,-750,0) (7600,-1150,0) measures 4300",
                       "Polyline (50,-425) (50,-53)b-0.414 (70,-33) (9830,-33)b-0.414 (9850,-53) (9850,-425)",
                       "BlockReference ""00-BELVATRO-Thepdai"" at (2800,280,0) scale 25 SH=""D"" DK=""%%c8a200""",
                       "BlockReference ""BELVATRO-KHT"" at (6270,-640,0) scale 25 SH=""1"" DK=""2%%c16"" KC=""""",
                       "BlockReference ""BELVATRO-Section-Right"" at (2800,550,0) scale 25 MC=""2""",
                       "BlockReference ""BELVATRO-Section-Right"" at (7600,550,0) scale 25 MC=""3""",
                       "BlockReference ""00.TT-Title"" at (530,-2750,0) scale 25 00.TILE1=""%%U1-1"" 00.TILE2=""""",
                       "BlockReference ""BELVATRO-KHT"" at (940,-1500,0) scale 25 SH=""1"" DK=""2%%c18"" KC=""""",
                       "BlockReference ""BELVATRO-KHT"" at (170,-1790,0) scale 25 SH=""D1"" DK=""%%c8"" KC=""a150"""}
            Assert.Contains(e, es)
        Next
    End Sub

    <Fact>
    Public Sub VecotOpensTheColumnsFormThatFillsStoreysAndDraws()
        ' The form's action is registered before SUB_vecot runs, because the job opens the form
        ' itself and only then can the action fill and draw.
        Dim es = Drawn(Sub()
                           WhenShown(Of Frm_Columns)(
                               Sub(f)
                                   ' Two storeys of 3000 give the two closed outlines, one from 0
                                   ' to 3000 and one from 3000 to 6000.
                                   f.TXT_Htang.Text = "3000" : f.TXT_Sotang.Text = "2"
                                   f.Bu_Tang.PerformClick()
                                   f.TXT_DK.Text = "22"
                                   f.But_draw.PerformClick()
                               End Sub)
                           Module_Columns.SUB_vecot()
                       End Sub)
        ' Equal rather than Contains: the count and order of these four polylines are fixed as
        ' well.
        Assert.Equal({"Polyline closed (0,0) (0,2500) (-250,2500) (-250,2700) (-300,2700) (-200,2800) (-250,2800) (-250,3000) (750,3000) (750,2800) (800,2800) (700,2700) (750,2700) (750,2500) (500,2500) (500,0)",
                      "Polyline closed (0,3000) (0,5500) (-250,5500) (-250,5700) (-300,5700) (-200,5800) (-250,5800) (-250,6000) (750,6000) (750,5800) (800,5800) (700,5700) (750,5700) (750,5500) (500,5500) (500,3000)",
                      "Polyline (50,0) (50,880)",
                      "Polyline (100,0) (100,880) (80,1100) (80,2930)b-0.414 (100,2950) (500,2950)"}, es)
    End Sub

    <Fact>
    Public Sub LintelPaletteSavesItsValuesAndItsCommandDrawsFromThem()
        ' The palette is opened by the command, then found by control name among all open forms;
        ' Single fails if it is missing or appears twice.
        Module_Lintel.Velanhto()
        Dim p = System.Windows.Forms.Application.OpenForms.Cast(Of Form).SelectMany(Function(f) f.Controls.Find("Palette_lintel", True)).OfType(Of Palette_lintel).Single()
        p.RB2.Checked = True
        p.L2.Text = "150" : p.SH1.Text = "2d12" : p.TLBV.Text = "50"
        ' Settings out of step with the palette (another palette, a typed command) are brought back by Draw.
        Settings.TLBVlintel = "999"
        p.velanhto_3t()
        Assert.Equal("50", Settings.TLBVlintel)
        ' The assignments are shifted on purpose (SH1 takes SHD's text, and so on). The second
        ' call must write each setting back from its own box, so Lanhto_SH1 ends as "2d12", which
        ' is SH1's text.
        Settings.Lanhto_SH1 = p.SHD.Text : Settings.Lanhto_SH2 = p.SH1.Text : Settings.Lanhto_SH3 = p.SH2.Text
        p.velanhto_3t()
        Assert.Equal({"2", "150", "2d12", "2d10", "d6a200", "50"}, {Settings.Lanhto_Type, Settings.Lanhto_L2, Settings.Lanhto_SH1, Settings.Lanhto_SH2, Settings.Lanhto_SH3, Settings.TLBVlintel})
        ' The polyline runs from -100 to 1150, 1250 in all: the picked 1000 plus L1 100 and L2
        ' 150, as the text's data also records.
        Dim es = Drawn(AddressOf p.Velanhto1, "0,0", "@1000,0")
        Assert.Equal({"Polyline closed (-100,0)w70 (1150,0)w70", "DBText (525,0,0) h 150 ""LT-"" Thanh|1250-L1:100-L2:150-BR:220-H:100-A:d6a200-B:2d12-TYPE:2"}, es)
    End Sub

    <Fact>
    Public Sub PileCoordinatesPairEachPileWithTheNearestTextSortedByName()
        ' P10 is placed first and P2 has a y of 2000.123456, so both the sorting and the rounding
        ' are tested.
        Dim sel = String.Join(" ", Pile(1000, 2000, "P10"), Pile(3000, 2000.123456, "P2"), Pile(5000, 2000, "P1"))
        Dim rows As String() = Nothing
        ' The rows are read inside the form's action, while the form is still open.
        Dim es = Drawn(Sub() rows = PileRows(Sub(f)
                                                 f.T_Thapphan.Text = "2"
                                                 f.VEBANGTOADO()
                                             End Sub), sel, "100,200")
        ' Names sort by their number, so P10 comes after P2, as a plain string order would not
        ' have it. Two decimals turn 2000.123456 into 2000.12.
        Assert.Equal({"P1  5000.00 2000.00", "P2  3000.00 2000.12", "P10  1000.00 2000.00"}, rows)
        ' Table rows step down by 600 from -1000: -1000, -1600, -2200.
        Assert.Equal({"BlockReference ""DVC_TD"" at (100,200,0) scale 6",
                      "BlockReference ""DVC_B"" at (100,-1000,0) scale 6 TEN=""P1"" KT="""" X=""5000.00"" Y=""2000.00""",
                      "BlockReference ""DVC_B"" at (100,-1600,0) scale 6 TEN=""P2"" KT="""" X=""3000.00"" Y=""2000.12""",
                      "BlockReference ""DVC_B"" at (100,-2200,0) scale 6 TEN=""P10"" KT="""" X=""1000.00"" Y=""2000.00"""}, es)
    End Sub

    <Fact>
    Public Sub PileNumberingLabelsTheSelectedPilesTopToBottom()
        ' Order 0 takes the upper row from left to right (0, 200, 400 at y 100), then the lower
        ' row (0, 100 at y 0), numbering from 5. That is why Shcoc is saved as "10", the next free
        ' number, and TDC_SAPXEP as "A".
        Dim es = Numbered(String.Join(" ", Pile(200, 100), Pile(100, 0), Pile(0, 100), Pile(0, 0), Pile(400, 100)), "5", "C", "a", 0)
        Assert.Equal({"DBText (0,100,0) h 100 ""C5a""", "DBText (200,100,0) h 100 ""C6a""", "DBText (400,100,0) h 100 ""C7a""", "DBText (0,0,0) h 100 ""C8a""", "DBText (100,0,0) h 100 ""C9a"""}, es)
        Assert.Equal({"10", "C", "a", "100", "A"}, {Settings.Shcoc, Settings.Tiento, Settings.Hauto, Settings.TextHeight, Settings.TDC_SAPXEP})
    End Sub

    <Fact>
    Public Sub JobsBehindTheLicenceStopAtItsRefusal()
        ' Each Button1 is refused by the licence form. Dialogs records its type name "frmk"
        ' because that form has no msgbox_text field.
        Using d As New Dialogs, a As New Frm_DamMC, e As New Frm_dinhvicoc, f As New Frm_TDC
            Dim es = Drawn(Sub()
                               For Each w As Form In {a, e, f}
                                   w.Show()
                               Next
                               ' The decimals box is still saved into CocSoTP as 4, even though
                               ' the job itself is refused.
                               e.T_Thapphan.Text = "4"
                               a.Button1.PerformClick()
                               e.Button1.PerformClick()
                               f.Button1.PerformClick()
                           End Sub)
            Assert.Empty(es)
            Assert.Equal({"frmk", "frmk", "frmk"}, d.Shown)
            Assert.Equal(4, Settings.CocSoTP)
        End Using
    End Sub

    ''' <summary>Runs BELVATRO-DINHVICOC on the typed selection; gives the rows of its form after act.</summary>
    Private Shared Function PileRows(act As Action(Of Frm_dinhvicoc)) As String()
        Dim rows As String() = Nothing
        WhenShown(Of Frm_dinhvicoc)(
            Sub(f)
                act(f)
                ' Every cell of a row is joined with a space, so the empty KT cell makes the
                ' double space in "P1  5000.00".
                rows = f.DG_coc.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray()
            End Sub)
        ' The action is registered before this call, because the command opens Frm_dinhvicoc and
        ' only then is the action run on it.
        Module_Dinhvicoc.SUBDINHVICOC2()
        Return rows
    End Function

    ''' <summary>Numbers the typed selection of piles through BELVATRO-DANHSOCOC's form (text height 100); gives what it drew.</summary>
    Private Shared Function Numbered(sel As String, start As String, prefix As String, suffix As String, order As Integer) As List(Of String)
        ' The selection is the job's only typed answer; the form's fields supply the start number,
        ' prefix, suffix and order.
        Return Drawn(Sub()
                         WhenShown(Of Frm_TDC)(
                             Sub(f)
                                 f.Te_SHC.Text = start : f.Te_Tiento.Text = prefix : f.Te_Hauto.Text = suffix : f.Te_TextHeight.Text = "100"
                                 ' The index picks the order and is saved as a letter: 0 gives
                                 ' "A", 1 gives "B".
                                 f.CBB_sapxep.SelectedIndex = order
                                 f.DANHSOCOC()
                             End Sub)
                         Module_Dinhvicoc.SUBDanhsococ()
                     End Sub, sel)
    End Function

    <Fact>
    Public Sub PileTextAtEqualDistancesGoesToTheFirstSelectedAndTheSwapPutsYFirst()
        ' The pile at the origin has B and A both 50 away; A is its own pile's only near text.
        Dim sel = Pile(0, 0, "B", 50, 0) & " " & Pile(0, 100000, "A", 0, -99950)
        ' Two selection lines are queued, one for each PileRows run below: first the handles as
        ' made (pile, B, pile, A), then reversed. The origin pile gets B the first time and A the
        ' second, the first text met at equal distance.
        Typed(sel, String.Join(" ", sel.Split(" "c).Reverse()))
        ' One decimal place; the rows are sorted by name.
        Assert.Equal({"A  0.0 100000.0", "B  0.0 0.0"}, PileRows(Sub(f) f.T_Thapphan.Text = "1"))
        ' With CheckBox1 the coordinates print Y first, so the far pile reads "100000.0 0.0".
        Assert.Equal({"A  100000.0 0.0", "A  0.0 0.0"}, PileRows(Sub(f)
                                                                     f.T_Thapphan.Text = "1"
                                                                     f.CheckBox1.Checked = True
                                                                 End Sub))
    End Sub

    <Fact>
    Public Sub PileNumberingLeftToRightGoesDownEachColumn()
        ' Order 1 walks the columns by x and goes top to bottom within each: x 0 (y 100, then 0),
        ' x 100 (y 300, then 0), then x 200 and x 400, numbered from 1 with no prefix or suffix.
        Dim es = Numbered(String.Join(" ", Pile(200, 100), Pile(100, 0), Pile(0, 100), Pile(0, 0), Pile(400, 100), Pile(100, 300)), "1", "", "", 1)
        ' Type and text height are stripped so only position and text are compared.
        Assert.Equal({"(0,100,0) ""1""", "(0,0,0) ""2""", "(100,300,0) ""3""", "(100,0,0) ""4""", "(200,100,0) ""5""", "(400,100,0) ""6"""}, es.Select(Function(e) e.Replace("DBText ", "").Replace(" h 100", "")))
        Assert.Equal("B", Settings.TDC_SAPXEP)
    End Sub
End Class
