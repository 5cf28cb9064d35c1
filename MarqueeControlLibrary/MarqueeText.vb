''' <summary>
''' A label that shows in its ForeColor until StartMarquee, then turns LightColor and DarkColor by turns every UpdatePeriod ms.
''' </summary>
Public Class MarqueeText
  Inherits Label

  Private WithEvents Timer As New Timer()

  Public Property LightColor As Color
  Public Property DarkColor As Color
  Public Property UpdatePeriod As Integer

  Public Sub StartMarquee()
    Timer.Interval = UpdatePeriod
    Timer.Enabled = True
  End Sub

  Public Sub StopMarquee()
    Timer.Enabled = False
  End Sub

  Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
    ForeColor = If(ForeColor = LightColor, DarkColor, LightColor)
  End Sub
End Class
