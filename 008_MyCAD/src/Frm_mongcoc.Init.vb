Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Partial Public Class Frm_mongcoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is an ordinary method, not a constructor, so none of these steps run when the form is
    ''' created unless New1 is called. Protected limits callers to this class and subclasses.
    ''' BackColor is assigned after InitializeComponent, so white replaces any colour the designer
    ''' set.
    ''' </summary>
    Protected Sub New1()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        ' Ve lai form moi khi thay doi Size.
        Me.BackColor = Color.White ' Mau nen.
    End Sub

End Class
