' A decoration on the desktop: a borderless window in the shape of its picture.
Public Class DesktopDecorations
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.Manual
    End Sub

    ' the picture becomes the window; its pixels of the transparent colour are cut away
    Public Sub SetBackgroundBitmap(ByVal bitmap As Bitmap, ByVal transparentColor As Color)
        Me.BackgroundImage = bitmap
        Me.ClientSize = bitmap.Size
        Dim shape As New Region(Rectangle.Empty)
        For y As Integer = 0 To bitmap.Height - 1
            Dim x As Integer = 0
            While x < bitmap.Width
                Dim start As Integer = x
                While x < bitmap.Width AndAlso bitmap.GetPixel(x, y).ToArgb <> transparentColor.ToArgb
                    x += 1
                End While
                If x > start Then shape.Union(New Rectangle(start, y, x - start, 1))
                x += 1
            End While
        Next
        Me.Region = shape
    End Sub

    ' show the window with its left edge at x, along the top of the primary screen's work area
    Public Overloads Sub Show(ByVal x As Integer)
        Me.Location = New Point(x, Screen.PrimaryScreen.WorkingArea.Top)
        Me.Show()
    End Sub
End Class
