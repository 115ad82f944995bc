' Stand-in for the maker's licence library (_3T_Sec), which is not to be had here.
' It always refuses: no key, setting or date passes it.
Public Class Updatenew
    Public Shared Function KTKO() As Boolean
        Return False
    End Function

    Public Shared Function KIEMTRAUPDATE() As Boolean
        Return False
    End Function
End Class

Public Class frmk
    Inherits Form

    Public Sub New()
        Text = "BELVATRO-Soft"
        Dim lb As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                  .Text = "Bản quyền không hợp lệ. / The licence is not valid."}
        Controls.Add(lb)
    End Sub
End Class
