''' <summary>
''' Closes itself when BtnKapat is clicked, through the Click handler below.
''' </summary>
Public Class Sonuc
    Private Sub BtnKapat_Click(sender As Object, e As EventArgs) Handles BtnKapat.Click
        Close()
    End Sub
End Class
