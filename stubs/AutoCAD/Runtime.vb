' Stand-in for AutoCAD's Autodesk.AutoCAD.Runtime, Colors, GraphicsInterface and Windows namespaces:
' the attributes the host reads, AutoCAD's exception, colours by index, fonts and a palette window.
Namespace Autodesk.AutoCAD.Runtime
    <AttributeUsage(AttributeTargets.Method, AllowMultiple:=True)>
    Public Class CommandMethodAttribute
        Inherits Attribute
        Public ReadOnly Property GlobalName As String
        Public ReadOnly Property Flags As CommandFlags
        Public Sub New(globalName As String)
            Me.GlobalName = globalName
        End Sub
        Public Sub New(globalName As String, flags As CommandFlags)
            Me.GlobalName = globalName : Me.Flags = flags
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Assembly)>
    Public Class ExtensionApplicationAttribute
        Inherits Attribute
        Public ReadOnly Property Type As Type
        Public Sub New(type As Type)
            Me.Type = type
        End Sub
    End Class

    Public Interface IExtensionApplication
        Sub Initialize()
        Sub Terminate()
    End Interface

    <Flags>
    Public Enum CommandFlags
        Modal = 0
        Transparent = 1
        UsePickSet = 2
        Redraw = 4
        Session = &H200000
    End Enum

    ''' <summary>
    ''' Made from a message here; AutoCAD's Runtime.Exception is made from an ErrorStatus, which its
    ''' ErrorStatus property gives back.
    ''' </summary>
    Public Class Exception
        Inherits System.Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class
End Namespace

Namespace Autodesk.AutoCAD.Colors
    Public Enum ColorMethod
        ByAci = 195
    End Enum

    Public Class Color
        Public ReadOnly Property ColorIndex As Short
        Private Sub New(index As Short)
            ColorIndex = index
        End Sub
        ''' <summary>
        ''' The method is ignored and not kept; AutoCAD's Color records it and returns it from its
        ''' ColorMethod property.
        ''' </summary>
        Public Shared Function FromColorIndex(method As ColorMethod, index As Short) As Color
            Return New Color(index)
        End Function
        Public Overrides Function ToString() As String
            Return ColorIndex.ToString()
        End Function
    End Class
End Namespace

Namespace Autodesk.AutoCAD.GraphicsInterface
    Public Structure FontDescriptor
        Public ReadOnly TypeFace As String, Bold As Boolean, Italic As Boolean, CharacterSet As Integer, PitchAndFamily As Integer
        Public Sub New(typeFace As String, bold As Boolean, italic As Boolean, characterSet As Integer, pitchAndFamily As Integer)
            Me.TypeFace = typeFace : Me.Bold = bold : Me.Italic = italic : Me.CharacterSet = characterSet : Me.PitchAndFamily = pitchAndFamily
        End Sub
    End Structure
End Namespace

Namespace Autodesk.AutoCAD.Windows
    ''' <summary>A palette set is a plain tool window holding its palettes as tabs.</summary>
    Public Class PaletteSet
        Private ReadOnly form As New Form With {.FormBorderStyle = FormBorderStyle.SizableToolWindow, .ShowInTaskbar = False}
        Private ReadOnly tabs As New TabControl With {.Dock = DockStyle.Fill}
        Public Sub New(name As String)
            form.Text = name
            form.Controls.Add(tabs)
        End Sub
        ''' <summary>
        ''' Returns the new TabPage; AutoCAD's PaletteSet.Add returns a Palette.
        ''' </summary>
        Public Function Add(name As String, control As Control) As Object
            Dim page As New TabPage(name)
            control.Dock = DockStyle.Fill
            page.Controls.Add(control)
            tabs.TabPages.Add(page)
            Return page
        End Function
        Public Property MinimumSize As Size
            Get
                Return form.MinimumSize
            End Get
            Set(value As Size)
                form.MinimumSize = value
            End Set
        End Property
        Public Property Size As Size
            Get
                Return form.Size
            End Get
            Set(value As Size)
                form.Size = value
            End Set
        End Property
        ''' <summary>Percent, 0 to 100.</summary>
        Public Property Opacity As Integer
            Get
                Return CInt(form.Opacity * 100)
            End Get
            Set(value As Integer)
                form.Opacity = value / 100
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return form.Visible
            End Get
            Set(value As Boolean)
                form.Visible = value
            End Set
        End Property
    End Class
End Namespace
