' Wraps a raw window handle in an IWin32Window so that window can be passed where Windows Forms
' expects an owner window.
Imports System.Windows.Forms
Public Class WindowWrapper
    Implements IWin32Window

    Private _hwnd As IntPtr
    Public Sub New(handle As IntPtr)
        _hwnd = handle
    End Sub
    Public ReadOnly Property Handle() As System.IntPtr Implements System.Windows.Forms.IWin32Window.Handle
        Get
            Return _hwnd
        End Get
    End Property
End Class
