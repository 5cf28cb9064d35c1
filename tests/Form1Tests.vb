Imports System.Reflection
Imports MarqueeControlLibrary

' Drives Form1 as the program makes it: events are raised on its controls, and what they draw is read back.
Public Class Form1Tests
  Implements IDisposable

  ''' <summary>
  ''' Each test gets a fresh Form1, since the test class is created anew per test and disposed after
  ''' it.
  ''' </summary>
  Private ReadOnly form As New MarqueeTest.Form1()
  ''' <summary>
  ''' Controls are looked up by their names on the form and converted to the library types.
  ''' </summary>
  Private ReadOnly border As MarqueeBorder = form.Controls("MarqueeBorder1")
  Private ReadOnly text As MarqueeText = form.Controls("MarqueeText1")

  Public Sub New()
    ' Showing the form gives its controls windows, so their timers can tick and they can paint.
    form.Show()
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    form.Close()
  End Sub

  Private Shared Sub Raise(control As Control, method As String, e As EventArgs)
    ' The protected On methods are reached by reflection; the call still dispatches to the
    ' control's own override, so Form1's handlers run as for a real click.
    GetType(Control).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {e})
  End Sub

  Private Shared Function Drawn(control As Control) As Bitmap
    ' The function's name serves as its result variable, so the bitmap filled on the next line is
    ' what is returned.
    Drawn = New Bitmap(control.Width, control.Height)
    control.DrawToBitmap(Drawn, New Rectangle(Point.Empty, control.Size))
  End Function

  ' The first six lights of the top edge, left to right: L lit (lime), D dark (red).
  Private Function TopLights() As String
    Using bitmap = Drawn(border)
      ' Samples one pixel per light, 18 px apart along the top edge; any colour other than lime or
      ' red gives "?".
      Return String.Concat(Enumerable.Range(0, 6).Select(Function(i) If(bitmap.GetPixel(4 + 18 * i, 4).ToArgb() = Color.Lime.ToArgb(), "L", If(bitmap.GetPixel(4 + 18 * i, 4).ToArgb() = Color.Red.ToArgb(), "D", "?"))))
    End Using
  End Function

  Private Function TextColours() As String
    Using bitmap = Drawn(text)
      Dim pixels = (From x In Enumerable.Range(0, bitmap.Width) From y In Enumerable.Range(0, bitmap.Height) Select bitmap.GetPixel(x, y).ToArgb()).ToList()
      ' Both colours give "redyellow"; neither gives "".
      Return If(pixels.Contains(Color.Red.ToArgb()), "red", "") & If(pixels.Contains(Color.Yellow.ToArgb()), "yellow", "")
    End Using
  End Function

  ' Pumps the form's messages until read gives another value than before, or the time runs out.
  Private Shared Function NextValue(read As Func(Of String), before As String, Optional milliseconds As Integer = 2000) As String
    Dim deadline = Date.Now.AddMilliseconds(milliseconds)
    Do
      ' DoEvents lets timer ticks and repaints run on this thread; the short sleep keeps the wait
      ' from spinning.
      Application.DoEvents()
      Threading.Thread.Sleep(5)
    Loop Until read() <> before OrElse Date.Now > deadline
    ' On timeout the unchanged value is returned, so the caller's assertion fails showing it.
    Return read()
  End Function

  <Fact>
  Public Sub OpensWithTheDesignersLightsAndText()
    ' "LDDLDD" is every third light lit, with lit index 0.
    Assert.Equal("LDDLDD", TopLights())
    Assert.Equal("red", TextColours())
  End Sub

  <Theory>
  <InlineData(MarqueeSpinDirection.Clockwise, "DLDDLD")>
  <InlineData(MarqueeSpinDirection.CounterClockwise, "DDLDDL")>
  Public Sub ClickChasesTheLightsOneStepAtATimeAndDoubleClickHoldsThem(direction As MarqueeSpinDirection, afterOneStep As String)
    border.SpinDirection = direction
    Raise(border, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 50, 50, 0))
    ' One tick clockwise moves the lit index from 0 to 1, giving "DLDDLD"; counter-clockwise it
    ' becomes (0 + 2) Mod 3 = 2, giving "DDLDDL".
    Assert.Equal(afterOneStep, NextValue(AddressOf TopLights, "LDDLDD"))
    Raise(border, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 50, 50, 0))
    Raise(border, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 50, 50, 0))
    Dim held = TopLights()
    ' Held lights must not change over 400 ms.
    Assert.Equal(held, NextValue(AddressOf TopLights, held, 400))
  End Sub

  <Fact>
  Public Sub ClickFlashesTheTextAndDoubleClickStopsIt()
    Raise(text, "OnClick", EventArgs.Empty)
    Assert.Equal("yellow", NextValue(AddressOf TextColours, "red"))
    ' The text then turns back to red, its opening colour.
    Assert.Equal("red", NextValue(AddressOf TextColours, "yellow"))
    Raise(text, "OnClick", EventArgs.Empty)
    Raise(text, "OnDoubleClick", EventArgs.Empty)
    Dim held = TextColours()
    Assert.Equal(held, NextValue(AddressOf TextColours, held, 400))
  End Sub
End Class
