' Text renderer for GDI output that builds its text object as GdiTextEx, so text elements can be
' rotated.
Imports jp.co.systembase.report
Imports jp.co.systembase.report.renderer.gdi
Imports jp.co.systembase.report.renderer.gdi.elementrenderer

Public Class GdiTextRenderer
  Inherits TextRenderer

  Protected Overrides Function _GetGdiText() As GdiText
    Return New GdiTextEx
  End Function

End Class
