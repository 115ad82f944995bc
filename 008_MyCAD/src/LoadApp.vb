Imports System
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Microsoft.Win32
Imports Autodesk.AutoCAD.EditorInput

<Assembly: ExtensionApplication(GetType(MyCAD))>
Public Class LoadApp

    ''' <summary>
    ''' CommandMethod needs a compile-time constant, so the command names are constants.
    ''' </summary>
    Private Const cm_LoadMe As String = "LoadMe" '  Constant for LoadMe function
    Private Const cm_UnLoadMe As String = "UnLoadMe" '  Constant for UnLoadMe function

    Public Sub New()
    End Sub

#Region " Load Application "
    ' Add Me to Load list
    <CommandMethod(cm_LoadMe)> _
    Public Sub subcm_LoadMe()

        ' Get applications key
        Dim key As RegistryKey = Nothing
        Dim keyApp As RegistryKey = Nothing
        Dim keyRoot As RegistryKey = Nothing

        Try
            ' Reg key strings
            Dim subkeys As String()
            Dim subkey As String

            ' Get the value of registry current user AutoCAD root 
            keyRoot = Registry.CurrentUser.OpenSubKey(MyCAD.RegistyRootKey)

            ' Open the applications key of AutoCAD
            key = keyRoot.OpenSubKey("Applications", True)

            ' Get the subkeys
            subkeys = key.GetSubKeyNames

            ' Loop through sub keys
            For Each subkey In subkeys

                ' Check the registry key name of the application
                If subkey.Equals(MyCAD.ThisName) Then

                    ' Delete subtree for applicaiton name
                    key.DeleteSubKeyTree(MyCAD.ThisName)

                    ' Exit loop 
                    Exit For

                End If

            Next

            ' Create registry key for the application
            keyApp = key.CreateSubKey(MyCAD.ThisName)
            keyApp.SetValue("DESCRIPTION", MyCAD.ThisName, RegistryValueKind.String)
            keyApp.SetValue("LOADCTRLS", 14, RegistryValueKind.DWord)
            keyApp.SetValue("LOADER", MyCAD.ThisFullName, RegistryValueKind.String)
            ' MANAGED = 1 marks LOADER as a .NET assembly. The entry takes effect from the next
            ' AutoCAD start.
            keyApp.SetValue("MANAGED", 1, RegistryValueKind.DWord)

            ' Close the sub key
            key.Close()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception

            ' Display exception 
            MsgBox(ex.Message)

        Finally
            If keyApp IsNot Nothing Then keyApp.Close()
            If key IsNot Nothing Then key.Close()
            If keyRoot IsNot Nothing Then keyRoot.Close()
        End Try

    End Sub
#End Region

#Region " UnLoad Application "
    ' Remove Me from Load list
    <CommandMethod(cm_UnLoadMe)> _
    Public Sub subcm_UnLoadMe()

        ' Get applications key
        Dim key As RegistryKey = Nothing
        Dim keyApp As RegistryKey = Nothing

        Try

            ' Get the value of registry current user AutoCAD root 
            keyApp = Registry.CurrentUser.OpenSubKey(MyCAD.RegistyRootKey)

            ' Open the applications key of AutoCAD
            key = keyApp.OpenSubKey("Applications", True)

            ' Delete application of subtree 
            key.DeleteSubKeyTree(MyCAD.ThisName)

            ' Close the subkey 
            key.Close()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        Catch ex As System.ArgumentException
            ' Application is not registered, nothing to remove
        Finally
            If key IsNot Nothing Then key.Close()
            If keyApp IsNot Nothing Then keyApp.Close()
        End Try

    End Sub


#End Region

End Class
