' Stand-in for AutoCAD's COM side (Autodesk.AutoCAD.Interop): the application that
' CreateObject("AutoCAD.Application") makes and GetObject finds, its document's point prompt,
' the menu bar that plug-ins add pop-up menus to, and an entity's bounding box. A picked menu
' item sends its macro to the command line.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry

Namespace Autodesk.AutoCAD.Interop
    <ProgId("AutoCAD.Application"), ComVisible(True)>
    Public Class AcadApplication
        ''' <summary>The running application, made on first use.</summary>
        Friend Shared Running As AcadApplication
        ''' <summary>
        ''' Settable here and starts at a fixed text; in AutoCAD the application's Caption is
        ''' read-only and shows the window's title.
        ''' </summary>
        Public Property Caption As String = "AutoCAD"
        Public Property Visible As Boolean
        Public ReadOnly Property MenuGroups As New AcadMenuGroups
        Friend ReadOnly MenuBar As New List(Of AcadPopupMenu)
        Public ReadOnly Property ActiveDocument As AcadDocument

        Public Sub New()
            ActiveDocument = New AcadDocument(Me)
            Running = Me
        End Sub
        Friend Shared ReadOnly Property Instance As AcadApplication
            Get
                Return If(Running, New AcadApplication)
            End Get
        End Property
    End Class

    Public Class AcadDocument
        Public ReadOnly Property Application As AcadApplication
        Public ReadOnly Property Utility As New AcadUtility
        Friend Sub New(app As AcadApplication)
            Application = app
        End Sub
    End Class

    Public Class AcadUtility
        ''' <summary>A point typed on the command line, as X, Y, Z; the end of input cancels (an error, as COM gives).</summary>
        Public Function GetPoint(Optional point As Object = Nothing, Optional prompt As Object = Nothing) As Object
            Dim options As New EditorInput.PromptPointOptions(If(CStr(prompt), "Specify point:"))
            If point IsNot Nothing AndAlso TypeOf point Is Double() Then
                Dim b = CType(point, Double())
                options.BasePoint = New Point3d(b(0), b(1), b(2)) : options.UseBasePoint = True
            End If
            Dim r = DocumentManagerEditor().GetPoint(options)
            If r.Status <> EditorInput.PromptStatus.OK Then Throw New COMException("User input is a keyword or canceled", -2145320928)
            Return New Double() {r.Value.X, r.Value.Y, r.Value.Z}
        End Function
        Private Shared Function DocumentManagerEditor() As EditorInput.Editor
            Return ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        End Function
    End Class

    Public Class AcadMenuGroups
        Private ReadOnly groups As New Dictionary(Of String, AcadMenuGroup)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>
        ''' Any name gives a group here, made empty on first use, and a number is taken as its text,
        ''' so 0 names a group called "0"; AutoCAD's MenuGroups.Item takes a position or the name of
        ''' a loaded group and raises an error otherwise.
        ''' </summary>
        Public Function Item(index As Object) As AcadMenuGroup
            Dim name = CStr(index)
            If Not groups.ContainsKey(name) Then groups(name) = New AcadMenuGroup With {.Name = name}
            Return groups(name)
        End Function
    End Class

    Public Class AcadMenuGroup
        Public Property Name As String
        Public ReadOnly Property Menus As New AcadPopupMenus
    End Class

    Public Class AcadPopupMenus
        Friend ReadOnly List As New List(Of AcadPopupMenu)
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Object) As AcadPopupMenu
            Get
                If TypeOf index Is String Then Return List.First(Function(m) m.Name.Equals(CStr(index), StringComparison.OrdinalIgnoreCase))
                Return List(CInt(index))
            End Get
        End Property
        Public Function Add(name As String) As AcadPopupMenu
            Dim m As New AcadPopupMenu With {.Name = name}
            List.Add(m)
            Return m
        End Function
    End Class

    Public Class AcadPopupMenuItem
        Public Property Label As String
        Public Property Macro As String
        ''' <summary>Nothing, or the pop-up menu this item opens.</summary>
        Public Property SubMenu As AcadPopupMenu
        ''' <summary>Picking an item sends its macro to the command line.</summary>
        Friend Sub Pick()
            CommandLine.Send(Macro)
        End Sub
    End Class

    Public Class AcadPopupMenu
        Friend ReadOnly Items As New List(Of AcadPopupMenuItem)
        Public Property Name As String
        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Object) As AcadPopupMenuItem
            Get
                Return Items(CInt(index))
            End Get
        End Property
        ''' <summary>An index past the end (or not a number) appends.</summary>
        Private Function Insert(index As Object, item As AcadPopupMenuItem) As AcadPopupMenuItem
            Dim i As Integer
            If Integer.TryParse(Convert.ToString(index), i) AndAlso i >= 0 AndAlso i < Items.Count Then Items.Insert(i, item) Else Items.Add(item)
            Return item
        End Function
        Public Sub InsertInMenuBar(index As Object)
            Dim bar = AcadApplication.Instance.MenuBar, i As Integer
            bar.Remove(Me)
            If Integer.TryParse(Convert.ToString(index), i) AndAlso i >= 0 AndAlso i < bar.Count Then bar.Insert(i, Me) Else bar.Add(Me)
        End Sub
        Public Function AddMenuItem(index As Object, label As String, macro As String) As AcadPopupMenuItem
            Return Insert(index, New AcadPopupMenuItem With {.Label = label, .Macro = macro})
        End Function
        Public Function AddSubMenu(index As Object, label As String) As AcadPopupMenu
            Dim m As New AcadPopupMenu With {.Name = label}
            Insert(index, New AcadPopupMenuItem With {.Label = label, .SubMenu = m})
            Return m
        End Function
        Public Function AddSeparator(index As Object) As AcadPopupMenuItem
            Return Insert(index, New AcadPopupMenuItem With {.Label = "--"})
        End Function
    End Class

    ''' <summary>An entity's COM object.</summary>
    Public Class AcadEntity
        Private ReadOnly entity As DatabaseServices.Entity
        Friend Sub New(o As DatabaseServices.DBObject)
            entity = CType(o, DatabaseServices.Entity)
        End Sub
        Public Sub GetBoundingBox(ByRef MinPoint As Object, ByRef MaxPoint As Object)
            Dim e = entity.GeometricExtents
            MinPoint = New Double() {e.MinPoint.X, e.MinPoint.Y, e.MinPoint.Z}
            MaxPoint = New Double() {e.MaxPoint.X, e.MaxPoint.Y, e.MaxPoint.Z}
        End Sub
    End Class
End Namespace
