''' <summary>
''' The part of MasterControl that keeps RealRect in step with Rect and draws image elements.
''' </summary>
Partial Public Class MasterControl

    ''' <summary>
    ''' Sets Rect and RealRect together. RealRect is one pixel smaller in width and height, so an
    ''' outline drawn on it stays inside the clip that PaintControl sets to Rect.
    ''' </summary>
    Public WriteOnly Property RectInternalAccess() As Rectangle
        Set(ByVal value As Rectangle)
            _rect = value
            _realrect = New Rectangle(value.X, value.Y, value.Width - 1, value.Height - 1)
        End Set
    End Property

    ''' <summary>
    ''' Draws the picture file named by Value in the element's size, or the 50 by 50 placeholder
    ''' when the file does not exist.
    ''' </summary>
    Private Sub _paintImage(ByVal g As Graphics)
        If _checkImage() Then
            Using bmp As Image = Image.FromFile(Value)
                g.DrawImage(bmp, _rect.X, _rect.Y, _rect.Width, _rect.Height)
            End Using
        Else
            g.DrawImage(My.Resources.image, _rect.X, _rect.Y, 50, 50)
        End If
    End Sub

End Class
