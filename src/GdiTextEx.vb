' Adds optional rotation to GDI text from the design's "rotate" value. Initialize moves the region
' to the origin and stores its old top-left corner, and Draw translates there, rotates, draws,
' then restores the transform.
Imports System.Drawing
Imports jp.co.systembase.report
Imports jp.co.systembase.report.component
Imports jp.co.systembase.report.renderer.gdi

Public Class GdiTextEx
  Inherits GdiText
  Private _Rotate As Single = 0
  Private _RotatePos As Point = Nothing
  Public Overrides Sub Initialize(env As RenderingEnv, reportDesign As ReportDesign, region As component.Region, design As ElementDesign, text As String)
    MyBase.Initialize(env, reportDesign, region, design, text)

    If Not design.IsNull("rotate") Then
      ' Rebuild the region at the origin with the same size, so rotation pivots on the old corner:
      ' left 10, top 20, 100 by 30 becomes 0,0 to 100,30, drawn after translating by 10,20.
      Dim newRegion As New component.Region()
      newRegion.Right = Me.Region.GetWidth()
      newRegion.Bottom = Me.Region.GetHeight()
      _RotatePos = New Point(CInt(Me.Region.Left), CInt(Me.Region.Top))
      Me.Region = newRegion
      _Rotate = CType(design.Get("rotate"), Single)
    End If
  End Sub

  Public Overrides Sub Draw()
    Dim old As Drawing2D.Matrix = Me.Graphics.Transform
    ' Without a rotate value _RotatePos stays at 0,0, so this translation changes nothing.
    Me.Graphics.TranslateTransform(_RotatePos.X, _RotatePos.Y)
    If _Rotate <> 0 Then
      Me.Graphics.RotateTransform(_Rotate)
    End If
    MyBase.Draw()
    ' Put back the saved matrix so later drawing on the shared Graphics is not shifted or rotated.
    Me.Graphics.Transform = old
    old.Dispose()
  End Sub

End Class
