''' <summary>
''' A combo box whose items show the image of the same index in its ImageList, scaled to the
''' item height, followed by the item text. DrawMode must be an owner-draw mode (the designer
''' sets OwnerDrawFixed).
''' </summary>
Public Class ImageComboBox
    Inherits ComboBox

    Public Property ImageList As ImageList

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 Then
            Dim x As Integer = e.Bounds.Left
            If ImageList IsNot Nothing AndAlso e.Index < ImageList.Images.Count Then
                Dim img As Image = ImageList.Images(e.Index)
                Dim w As Integer = img.Width * e.Bounds.Height \ img.Height
                e.Graphics.DrawImage(img, x, e.Bounds.Top, w, e.Bounds.Height)
                x += w + 4
            End If
            Using b As New SolidBrush(e.ForeColor)
                e.Graphics.DrawString(GetItemText(Items(e.Index)), e.Font, b, x, e.Bounds.Top)
            End Using
        End If
        e.DrawFocusRectangle()
        MyBase.OnDrawItem(e)
    End Sub

End Class
