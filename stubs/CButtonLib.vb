' Stand-in for the CButtonLib button library, which no package registry serves. CButton is a
' Button that paints its face with the gradient held in ColorFillBlend and raises ClickButtonArea
' when it is clicked; only the members the editor uses are here.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace CButtonLib

    ''' <summary>
    ''' The colours of a gradient and where each one sits along it, from 0 to 1.
    ''' </summary>
    Public Class cBlendItems
        Public Property iColor As Color()
        Public Property iPoint As Single()

        Public Sub New(ByVal colors As Color(), ByVal points As Single())
            iColor = colors
            iPoint = points
        End Sub
    End Class

    Public Class CButton
        Inherits Button

        Private _blend As New cBlendItems(New Color() {Color.White, Color.Gray}, New Single() {0, 1})

        Public Event ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs)

        Public Property ColorFillBlend As cBlendItems
            Get
                Return _blend
            End Get
            Set(ByVal value As cBlendItems)
                _blend = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickButtonArea(Me, e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Width < 1 Or Height < 1 Then Exit Sub
            Using brush As New LinearGradientBrush(ClientRectangle, Color.Black, Color.Black, LinearGradientMode.Vertical)
                Dim blend As New ColorBlend
                blend.Colors = _blend.iColor
                blend.Positions = _blend.iPoint
                brush.InterpolationColors = blend
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
            If Image IsNot Nothing Then
                e.Graphics.DrawImage(Image, New Rectangle(Point.Empty, ClientSize))
            End If
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, _
                TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub
    End Class

End Namespace
