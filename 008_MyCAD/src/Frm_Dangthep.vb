''' <summary>
''' Lets the user pick one of a set of pictures and hands that choice back to the code that opened
''' the form, through two delegate fields. Each picture's click handler passes that picture's fixed
''' code string to mD, then the picture's image to mD2, and then closes the form. The caller must
''' assign both fields before any click. The values the delegates return are ignored.
''' </summary>
Public Class Frm_Dangthep
    ''' <summary>
    ''' Signature for the callback that receives the chosen code string; every handler here discards
    ''' its return value.
    ''' </summary>
    Public Delegate Function myDel(ByVal s As String) As String
    ''' <summary>
    ''' Signature for the callback that receives the chosen picture's image; its return value is
    ''' also discarded.
    ''' </summary>
    Public Delegate Function myDel2(ByVal s As Image) As Image

    Public mD As myDel
    Public mD2 As myDel2
#Region "Khai bao bien"

    Private Sub Pic1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic1.Click
        ' Invoking an unassigned delegate field throws NullReferenceException, so mD must be set
        ' before the form is shown.
        mD.Invoke("1")
        ' Runs after mD, so a caller handling both callbacks receives the code before the image.
        mD2.Invoke(Pic1.Image)
        ' Closing comes last, so both callbacks have finished before the form goes away.
        Me.Close()

    End Sub

    Private Sub Pic2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic2.Click
        mD.Invoke("2")
        mD2.Invoke(Pic2.Image)
        Me.Close()

    End Sub

    Private Sub Pic3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic3.Click
        mD.Invoke("3")
        mD2.Invoke(Pic3.Image)
        Me.Close()

    End Sub

    Private Sub Pic4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic4.Click
        mD.Invoke("4")
        mD2.Invoke(Pic4.Image)
        Me.Close()

    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, ties this handler to Pic5.
    ''' </summary>
    Private Sub Pci5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic5.Click
        mD.Invoke("5")
        mD2.Invoke(Pic5.Image)
        Me.Close()

    End Sub

    Private Sub Pic6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic6.Click
        mD.Invoke("6")
        mD2.Invoke(Pic6.Image)
        Me.Close()

    End Sub

    Private Sub Pic7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic7.Click
        mD.Invoke("7")
        mD2.Invoke(Pic7.Image)
        Me.Close()

    End Sub

    Private Sub Pic8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic8.Click
        mD.Invoke("8")
        mD2.Invoke(Pic8.Image)
        Me.Close()

    End Sub

    Private Sub Pic9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic9.Click
        mD.Invoke("9")
        mD2.Invoke(Pic9.Image)
        Me.Close()

    End Sub

    Private Sub Pic23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic23.Click
        mD.Invoke("23")
        mD2.Invoke(Pic23.Image)
        Me.Close()

    End Sub

    Private Sub Pic24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic24.Click
        mD.Invoke("24")
        mD2.Invoke(Pic24.Image)
        Me.Close()

    End Sub

    Private Sub Pic25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic25.Click
        mD.Invoke("25")
        mD2.Invoke(Pic25.Image)
        Me.Close()

    End Sub

    Private Sub Pic26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic26.Click
        mD.Invoke("26")
        mD2.Invoke(Pic26.Image)
        Me.Close()

    End Sub

    Private Sub Pic27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic27.Click
        mD.Invoke("27")
        mD2.Invoke(Pic27.Image)
        Me.Close()

    End Sub

    Private Sub Pic28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic28.Click
        mD.Invoke("28")
        mD2.Invoke(Pic28.Image)
        Me.Close()

    End Sub

    Private Sub Pic30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic30.Click
        mD.Invoke("30")
        mD2.Invoke(Pic30.Image)
        Me.Close()

    End Sub

    Private Sub Pic32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic32.Click
        ' Each code is a literal written in its handler rather than taken from the control's name;
        ' this one passes "322".
        mD.Invoke("322")
        mD2.Invoke(Pic32.Image)
        Me.Close()

    End Sub

    Private Sub Pic51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic51.Click
        mD.Invoke("51")
        mD2.Invoke(Pic51.Image)
        Me.Close()

    End Sub

#End Region
End Class
