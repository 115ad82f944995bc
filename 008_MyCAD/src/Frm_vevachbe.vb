''' <summary>
''' The window of BELVATRO-VEVACH (tank walls). Nothing in the plug-in draws tank walls, so it
''' opens empty.
''' </summary>
Public Class Frm_vevachbe
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "BELVATRO-Soft| Vẽ vách bể"
    End Sub
End Class
