Public Enum MarqueeLightShape
  Square
  Dot
End Enum

Public Enum MarqueeSpinDirection
  CounterClockwise
  Clockwise
End Enum

''' <summary>
''' A panel whose border is a ring of lights; one light in each LightPeriod is lit, and after
''' StartMarquee the lit lights move one place along the ring every UpdatePeriod ms.
''' </summary>
Public Class MarqueeBorder
  Inherits Panel

  Private WithEvents Timer As New Timer()
  Private litIndex As Integer

  Public Property LightSize As Integer
  Public Property LightSpacing As Integer
  Public Property LightPeriod As Integer
  Public Property LightColor As Color
  Public Property DarkColor As Color
  Public Property LightShape As MarqueeLightShape
  Public Property SpinDirection As MarqueeSpinDirection
  Public Property UpdatePeriod As Integer

  Public Sub StartMarquee()
    Timer.Interval = UpdatePeriod
    Timer.Enabled = True
  End Sub

  Public Sub StopMarquee()
    Timer.Enabled = False
  End Sub

  Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
    litIndex = (litIndex + If(SpinDirection = MarqueeSpinDirection.Clockwise, 1, LightPeriod - 1)) Mod LightPeriod
    Invalidate()
  End Sub

  ' The lights are laid clockwise from the top left corner, LightSize + LightSpacing apart.
  Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
    MyBase.OnPaint(e)
    Dim w = Width - LightSize, h = Height - LightSize, pitch = LightSize + LightSpacing
    For i = 0 To 2 * (w + h) \ pitch - 1
      Dim d = i * pitch
      Dim p = If(d < w, New Point(d, 0), If(d < w + h, New Point(w, d - w), If(d < 2 * w + h, New Point(2 * w + h - d, h), New Point(0, 2 * (w + h) - d))))
      Using brush As New SolidBrush(If(i Mod LightPeriod = litIndex, LightColor, DarkColor))
        If LightShape = MarqueeLightShape.Dot Then
          e.Graphics.FillEllipse(brush, p.X, p.Y, LightSize, LightSize)
        Else
          e.Graphics.FillRectangle(brush, p.X, p.Y, LightSize, LightSize)
        End If
      End Using
    Next
  End Sub
End Class
