' Builds AutoCAD menus through the late-bound COM menu objects of the ACAD menu group. AddMainMenu
' finds or creates a top-level menu and places it in the menu bar, and the other methods add
' submenus, items and separators to a menu object the caller passes in. Every method catches all
' exceptions and returns Nothing or False instead.
Imports System
Imports Microsoft.VisualBasic
Public Class MyMenu
    Const GroupCAD = "ACAD"
    Public Shared Function AddMainMenu(ByVal strName As String, Optional ByVal vitri As Integer = 0) As Object
        Try
            Dim Menus = ThisDrawing.Application.MenuGroups.Item(GroupCAD)
            Dim objMenu As Object = Nothing
            ' Name matching ignores case, so asking for "tools" returns an existing "Tools" menu
            ' unchanged, without moving it in the menu bar.
            For i = 0 To Menus.Menus.Count - 1
                If (LCase(Menus.Menus(i).Name) = LCase(strName)) Then
                    objMenu = Menus.Menus(i)
                    Return objMenu
                End If
            Next
            ' Unless the caller gives a position, it is taken before Add, as the group's menu count plus one.
            Dim vt As Integer = If(vitri <> 0, vitri, Menus.Menus.Count + 1)
            objMenu = Menus.Menus.Add(strName)
            objMenu.InsertInMenuBar(vt)
            Return objMenu
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function AddSubMenu(ByVal menucha As Object, ByVal strmenucon As String) As Object
        Try
            Dim objPopup = menucha.AddSubMenu("", strmenucon)
            Return objPopup
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Shared Function AddMenuItem(ByVal menucha As Object, ByVal strmenuitem As String, ByVal strcommand As String) As Object
        Try
            ' The position is the parent's count plus one, so a menu with 3 entries gets the item
            ' at 4 and it is appended. The trailing space after the command acts as Enter in the
            ' menu macro.
            Dim objItem = menucha.AddMenuItem((menucha.count) + 1, strmenuitem, strcommand & " ")
            Return objItem
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Shared Function AddChia(ByVal menucha As Object, Optional ByVal vitri As Integer = 1) As Boolean
        Try
            menucha.AddSeparator(vitri)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
