''' <summary>
''' A picker form in which clicking any of the twelve picture boxes sends a fixed three-digit code
''' string through mD, then sends that box's image through mD2, and closes the form. The caller must
''' set both delegate fields before showing the form, because every handler invokes them with no
''' checks. The values both delegates return are discarded.
''' </summary>
Public Class Frm_Dangthephinh
    ''' <summary>
    ''' mD receives the chosen code as text, for example "503" when Pic503 is clicked.
    ''' </summary>
    Public mD As myDel
    ''' <summary>
    ''' mD2 receives the Image of the clicked PictureBox itself.
    ''' </summary>
    Public mD2 As myDel2
    Public Delegate Function myDel(ByVal s As String) As String
    Public Delegate Function myDel2(ByVal s As System.Drawing.Image) As System.Drawing.Image
    Private Sub Pic501_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic501.Click
        ' The code is always sent before the image, so the receiver sees the string first.
        mD.Invoke("501")
        mD2.Invoke(Pic501.Image)
        ' Close runs only after both delegates return, so an exception in either one leaves the
        ' form open.
        Me.Close()
    End Sub
    Private Sub Pic503_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic503.Click
        mD.Invoke("503")
        mD2.Invoke(Pic503.Image)
        Me.Close()
    End Sub
    Private Sub Pic502_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic502.Click
        mD.Invoke("502")
        mD2.Invoke(Pic502.Image)
        Me.Close()
    End Sub
    Private Sub Pic505_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic505.Click
        mD.Invoke("505")
        mD2.Invoke(Pic505.Image)
        Me.Close()
    End Sub
    ''' <summary>
    ''' The Handles clause binds this handler to the control named pic506 in lower case, so the name
    ''' must match the designer's.
    ''' </summary>
    Private Sub pic506_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic506.Click
        mD.Invoke("506")
        mD2.Invoke(pic506.Image)
        Me.Close()
    End Sub
    Private Sub Pic507_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic507.Click
        mD.Invoke("507")
        mD2.Invoke(Pic507.Image)
        Me.Close()
    End Sub
    Private Sub Pic509_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic509.Click
        mD.Invoke("509")
        mD2.Invoke(Pic509.Image)
        Me.Close()
    End Sub
    Private Sub Pic510_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic510.Click
        mD.Invoke("510")
        mD2.Invoke(Pic510.Image)
        Me.Close()
    End Sub
    Private Sub Pic511_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic511.Click
        mD.Invoke("511")
        mD2.Invoke(Pic511.Image)
        Me.Close()
    End Sub
    Private Sub Pic512_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic512.Click
        mD.Invoke("512")
        mD2.Invoke(Pic512.Image)
        Me.Close()
    End Sub
    Private Sub Pic513_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic513.Click
        mD.Invoke("513")
        mD2.Invoke(Pic513.Image)
        Me.Close()
    End Sub
    Private Sub Pic514_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic514.Click
        mD.Invoke("514")
        mD2.Invoke(Pic514.Image)
        Me.Close()
    End Sub
End Class
