''' <summary>
''' Reads three numbers from text boxes, divides the first by the second, rounds to one decimal,
''' adds the third, hands the sum to a caller-set delegate and closes.
''' </summary>
Public Class Frm_Tinhthep
    'Khai bao delegate 
    Public Delegate Function myDel3(ByVal s As String) As String
    ''' <summary>
    ''' The opener must assign this before the button is clicked.
    ''' </summary>
    Public mD3 As myDel3

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Rounds the ratio before adding: 125/10 gives 12.5, plus 2 gives 14.5.
        Dim soChia, soBiChia, soCong As Double
        ' Any box that fails to parse returns silently and leaves the form open.
        If Not Double.TryParse(SC.Text, soChia) OrElse Not Double.TryParse(SBC.Text, soBiChia) OrElse Not Double.TryParse(congthem.Text, soCong) Then Exit Sub
        ' A zero divisor yields Infinity or NaN, not an exception.
        Dim tong As Double = System.Math.Round(soChia / soBiChia, 1) + soCong
        mD3(tong)
        Me.Close()
    End Sub
End Class
