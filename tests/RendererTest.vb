Imports System.Drawing
Imports extension
Imports jp.co.systembase.report
Imports Xunit

Public Class RendererTest

  ' Ink lies below the corner: right of it unturned, left of it turned a quarter.
  <Theory>
  <InlineData(Nothing)>
  <InlineData(0)>
  <InlineData(90)>
  Public Sub DrawsTurnedAboutTheCorner(rotate As Object)
    For Each gdiRenderer In {New GdiFieldRenderer, New GdiTextRenderer}
      Dim bitmap As New Bitmap(200, 200), graphics As Graphics = Graphics.FromImage(bitmap), design As New component.ElementDesign
      ' Leaving the key out when rotate is Nothing checks the renderers against a design with no
      ' rotate entry, next to an explicit 0.
      If rotate IsNot Nothing Then design("rotate") = rotate
      gdiRenderer.Render(New RenderingEnv With {.Graphics = graphics}, New component.Region With {.Left = 100, .Top = 100}, design, "Test")
      ' Drawing must leave the shared Graphics without a lingering rotation.
      Assert.True(graphics.Transform.IsIdentity)
      ' A new Bitmap starts fully transparent and is never cleared here, so only pixels the text
      ' painted can pass the alpha test above 127.
      Dim ink = From x In Enumerable.Range(0, 200), y In Enumerable.Range(0, 200) Where bitmap.GetPixel(x, y).A > 127
      Assert.True(ink.Any() And ink.All(Function(p) p.y >= 100 And If(rotate = 90, p.x < 100, p.x >= 100)))
    Next
  End Sub

End Class
