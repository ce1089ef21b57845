' Does the library's part: TEXT as a field and a text element, turned by ROTATE.
Imports System.Drawing
Imports extension
Imports jp.co.systembase.report

Module Program
  Sub Main(args As String())
    Using bitmap As New Bitmap(300, 300), graphics As Graphics = Graphics.FromImage(bitmap)
      graphics.Clear(Color.White)
      Dim env As New RenderingEnv With {.Graphics = graphics}
      Dim design As New component.ElementDesign
      If args.Length > 1 Then design("rotate") = args(1)
      Call New GdiFieldRenderer().Render(env, New component.Region With {.Left = 100, .Top = 50}, design, args(0))
      Call New GdiTextRenderer().Render(env, New component.Region With {.Left = 100, .Top = 150}, design, args(0))
      bitmap.Save("example.png")
    End Using
  End Sub
End Module
