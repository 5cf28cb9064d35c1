''' <summary>
''' Lets the user drive two marquee controls by mouse: a single click on MarqueeBorder1 or
''' MarqueeText1 calls its StartMarquee, and a double click calls its StopMarquee, so whichever of
''' the two events is handled last decides whether that marquee runs.
''' </summary>
Public Class Form1


  Private Sub MarqueeBorder1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MarqueeBorder1.MouseClick
    MarqueeBorder1.StartMarquee()
  End Sub

  Private Sub MarqueeBorder1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MarqueeBorder1.MouseDoubleClick
    MarqueeBorder1.StopMarquee()
  End Sub

  Private Sub MarqueeBorder1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MarqueeBorder1.Paint

  End Sub

  Private Sub MarqueeText1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarqueeText1.Click
    MarqueeText1.StartMarquee()
  End Sub

  Private Sub MarqueeText1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarqueeText1.DoubleClick
    MarqueeText1.StopMarquee()
  End Sub
End Class
