' A Windows form plus two AutoCAD commands. The ZM command opens the form modally. Its button
' saves the typed name, the combo index and the size to user settings, hides the form and asks for
' a selection. It then passes the three values, joined by "$", to SetXDataLINE for each selected
' object. On load, those settings refill the controls, and the combo choice switches the size
' label. The LV command is separate: it reads a picked polyline's vertices and shows a shape label
' and the area.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput

Public Class Frm_AddZamil

    Public Sub New()
        InitializeComponent()
        ' Button1_Click has no Handles clause, so it is wired here; without this line the button
        ' does nothing.
        AddHandler Button1.Click, AddressOf Button1_Click
    End Sub

    ''' <summary>
    ''' Gắn thuộc tính: the member name, its part (flange or web) and width or thickness go onto
    ''' the picked objects as XData, and are kept for the next time the form opens.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Settings are saved before the selection prompt, so they persist even if the user cancels
        ' the pick.
        My.Settings.ZamilTCK = Te_CK.Text
        My.Settings.ZamilCBBindex = ComboBox1.SelectedIndex
        My.Settings.ZamilT = Te_beday.Text
        My.Settings.Save()
        ' The form is hidden rather than closed so the user can pick objects in the drawing while
        ' it waits.
        Me.Hide()
        Dim status As PromptStatus
        Dim sset As SelectionSet = ChonDT("Chọn đối tượng gắn thuộc tính", status)
        If status = PromptStatus.OK Then
            For Each id As ObjectId In sset.GetObjectIds
                ' The stored string is name$part$size, for example "A1$<combo text>$200"; a "$"
                ' typed into a text box would add an extra field.
                SetXDataLINE(Nothing, id, Te_CK.Text & "$" & ComboBox1.Text & "$" & Te_beday.Text)
            Next
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    <Autodesk.AutoCAD.Runtime.CommandMethod("ZM")> _
    Public Shared Sub modZM()
        Dim frm As New Frm_AddZamil
        ' ShowDialog blocks until the form closes, so Dispose runs only after Button1 or Button2
        ' has closed it.
        frm.ShowDialog()
        frm.Dispose()

    End Sub
    <Autodesk.AutoCAD.Runtime.CommandMethod("LV")> _
    Public Shared Sub ListVertices()

        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database

        Dim pre As PromptEntityResult = ed.GetEntity("Select a polyline")
        If pre.Status = PromptStatus.OK Then
            Dim tr As Transaction = db.TransactionManager.StartTransaction
            Using tr
                Dim pl As Polyline = TryCast(tr.GetObject(pre.ObjectId, OpenMode.ForRead), Polyline)
                If Not pl Is Nothing Then
                    'Kiem tra loai doi tuong va tinh dien tich
                    Dim nov As Int32 = pl.NumberOfVertices
                    ' One Point2d per vertex; indices 0 to nov-1 match GetPoint2dAt.
                    Dim ve(nov - 1) As Point2d

                    For i As Integer = 0 To nov - 1
                        ve(i) = pl.GetPoint2dAt(i)
                    Next i

                    Dim cnhA, cnhB, cnhC, cnhD, dientich As Double
                    Dim dangDT As String

                    ' Only 4- or 5-vertex polylines are checked for opposite sides; any other
                    ' count goes straight to "Dagiac".
                    If nov = 4 Or nov = 5 Then
                        ' With five vertices the four sides are taken between consecutive vertices
                        ' 0 to 4, with no closing side back to vertex 0.
                        If nov = 5 Then
                            cnhA = Math.Round(Math.Sqrt((ve(1).X - ve(0).X) ^ 2 + (ve(1).Y - ve(0).Y) ^ 2), 2)
                            cnhC = Math.Round(Math.Sqrt((ve(2).X - ve(1).X) ^ 2 + (ve(2).Y - ve(1).Y) ^ 2), 2)
                            cnhB = Math.Round(Math.Sqrt((ve(3).X - ve(2).X) ^ 2 + (ve(3).Y - ve(2).Y) ^ 2), 2)
                            cnhD = Math.Round(Math.Sqrt((ve(4).X - ve(3).X) ^ 2 + (ve(4).Y - ve(3).Y) ^ 2), 2)
                        End If
                        ' With four vertices the fourth side, cnhD, runs from vertex 3 back to
                        ' vertex 0.
                        If nov = 4 Then
                            cnhA = Math.Round(Math.Sqrt((ve(1).X - ve(0).X) ^ 2 + (ve(1).Y - ve(0).Y) ^ 2), 2)
                            cnhC = Math.Round(Math.Sqrt((ve(2).X - ve(1).X) ^ 2 + (ve(2).Y - ve(1).Y) ^ 2), 2)
                            cnhB = Math.Round(Math.Sqrt((ve(3).X - ve(2).X) ^ 2 + (ve(3).Y - ve(2).Y) ^ 2), 2)
                            cnhD = Math.Round(Math.Sqrt((ve(0).X - ve(3).X) ^ 2 + (ve(0).Y - ve(3).Y) ^ 2), 2)
                        End If

                        ' cnhA and cnhB are opposite sides (0-1 and 2-3), as are cnhC and cnhD.
                        ' For points (0,0), (10,0), (10,5), (0,5): A=10, C=5, B=10, D=5, so the
                        ' result is "Vuong". Rounding to 2 decimals lets tiny differences still
                        ' match.
                        If cnhA = cnhB And cnhC = cnhD Then
                            dangDT = "Vuong"
                            dientich = CDbl(pl.Area.ToString())

                        Else
                            dangDT = "Dagiac"
                            dientich = CDbl(pl.Area.ToString())
                        End If
                    Else
                        dangDT = "Dagiac"
                        dientich = CDbl(pl.Area.ToString())
                    End If

                    MsgBox(dangDT)
                    MsgBox(dientich)

                End If
                ' Commit ends the transaction even though the polyline was only read.
                tr.Commit()
            End Using
        End If
    End Sub

    Private Sub Frm_AddZamil_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If My.Settings.ZamilTCK <> "" Then Te_CK.Text = My.Settings.ZamilTCK

        If My.Settings.ZamilCBBindex <> "" Then ComboBox1.SelectedIndex = My.Settings.ZamilCBBindex

        If My.Settings.ZamilT <> "" Then Te_beday.Text = My.Settings.ZamilT

        ' An empty saved name counts as a first run: the combo is reset to the first item and the
        ' label to width.
        If My.Settings.ZamilTCK = "" Then
            Te_CK.Text = ""
            ComboBox1.SelectedIndex = 0
            La_beday.Text = "Bề rộng (mm)"
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Index 0 labels the size as width; any other choice labels it as thickness.
        If ComboBox1.SelectedIndex = 0 Then
            La_beday.Text = "Bề rộng (mm)"
        Else
            La_beday.Text = "Bề dày (mm)"
        End If
    End Sub

    Private Sub Te_CK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Te_CK.KeyPress
        ' Every typed character is upper-cased before it reaches the text box.
        e.KeyChar = Char.Parse(e.KeyChar.ToString.ToUpper())

    End Sub
End Class
