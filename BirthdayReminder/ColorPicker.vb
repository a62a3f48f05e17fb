Imports System.ComponentModel

''' <summary>
''' A colour swatch; a click opens the colour dialog, and a new colour raises ColorChanged.
''' </summary>
Public Class ColorPicker
    Inherits Control

    ''' <summary>
    ''' Starts black. The setter and OnClick both write through this field, and OnPaint reads it for
    ''' both the fill and the label.
    ''' </summary>
    Private _color As Color = System.Drawing.Color.Black

    Public Event ColorChanged As EventHandler

    Public Sub New()
        ' ResizeRedraw repaints the whole swatch on every resize, so the fill always covers the
        ' new client area. Double buffering keeps the fill and the text from flickering as they
        ' are drawn in turn.
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        Cursor = Cursors.Hand
    End Sub

    Public Property Color() As Color
        Get
            Return _color
        End Get
        Set(ByVal value As Color)
            _color = value
            ' Setting Color from code only repaints. ColorChanged is raised in OnClick alone, so
            ' callers that set the colour themselves get no event.
            Invalidate()
        End Set
    End Property

    ''' <summary>Whether the colour's name is written on the swatch.</summary>
    <DefaultValue(True)> Public Property TextDisplayed As Boolean = True

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        Using dialog As New ColorDialog()
            dialog.Color = _color
            ' The dialog opens on the current colour. Cancelling, or confirming the same colour,
            ' changes nothing and raises no event.
            If dialog.ShowDialog(Me) = DialogResult.OK AndAlso dialog.Color <> _color Then
                Color = dialog.Color
                RaiseEvent ColorChanged(Me, EventArgs.Empty)
            End If
        End Using
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Using brush As New SolidBrush(_color)
            e.Graphics.FillRectangle(brush, ClientRectangle)
        End Using
        ' The outline uses Width - 1 and Height - 1 because DrawRectangle's outline reaches one
        ' pixel past the given size. On a 50x20 control it runs from 0 to 49 across and 0 to 19
        ' down.
        e.Graphics.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
        If TextDisplayed Then
            ' The label shows the colour's name, or its ARGB value in hex for an unnamed colour.
            ' It is white on dark fills (brightness below 0.5) and black otherwise: Black has
            ' brightness 0 and gets white text.
            TextRenderer.DrawText(e.Graphics, _color.Name, Font, ClientRectangle, If(_color.GetBrightness() < 0.5, System.Drawing.Color.White, System.Drawing.Color.Black))
        End If
    End Sub
End Class
