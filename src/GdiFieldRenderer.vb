' Field renderer for GDI output that builds its text object as GdiTextEx, which supports the
' "rotate" setting.
Imports jp.co.systembase.report
Imports jp.co.systembase.report.renderer.gdi
Imports jp.co.systembase.report.renderer.gdi.elementrenderer

Public Class GdiFieldRenderer
  Inherits FieldRenderer

  Protected Overrides Function _GetGdiText() As GdiText
    Return New GdiTextEx
  End Function

End Class
