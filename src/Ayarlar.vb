''' <summary>
''' Lets the user move this form by dragging anywhere on its surface, and closes it from Button1 or
''' the Escape key. MouseDown records the grab point, MouseMove repositions the form while the flag
''' is set, and MouseUp clears the flag.
''' </summary>
Public Class Ayarlar
    Dim myFormDragging As Boolean = False
    Private myPointClicked As Point
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Ayarlar_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        myFormDragging = True
        myPointClicked = New Point(e.X, e.Y)
    End Sub

    Private Sub Ayarlar_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If myFormDragging Then
            Dim myPos As Point = PointToScreen(New Point(e.X, e.Y))
            ' Subtracting the grab point, plus caption and border height, keeps the clicked spot
            ' under the cursor. For example, a grab at (10,5) with caption 23 and border 1 moves
            ' the form's top-left to the cursor's screen point shifted by (-10,-29).
            myPos.Offset(myPointClicked.X * -1, (myPointClicked.Y + SystemInformation.CaptionHeight + SystemInformation.BorderSize.Height) * -1)
            Location = myPos
        End If
    End Sub

    Private Sub Ayarlar_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        myFormDragging = False
    End Sub

    Private Sub Ayarlar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
