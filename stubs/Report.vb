' Stand-in for the report library: only what the renderers call.
Imports System.Drawing

Namespace jp.co.systembase.report
  Public Class ReportDesign
  End Class
  Public Class RenderingEnv
    Public Graphics As Graphics
  End Class
End Namespace

Namespace jp.co.systembase.report.component
  Public Class Region
    Public Left, Top, Right, Bottom As Single
    Public Function GetWidth() As Single
      Return Me.Right - Me.Left
    End Function
    Public Function GetHeight() As Single
      Return Me.Bottom - Me.Top
    End Function
  End Class
  Public Class ElementDesign
    Inherits Dictionary(Of String, Object)
    Public Function IsNull(key As String) As Boolean
      Return Not Me.ContainsKey(key)
    End Function
    Public Function [Get](key As String) As Object
      Return Me(key)
    End Function
  End Class
End Namespace

Namespace jp.co.systembase.report.renderer.gdi
  Public Class GdiText
    Public Graphics As Graphics
    Public Region As component.Region
    Private _Text As String
    Public Overridable Sub Initialize(env As RenderingEnv, reportDesign As ReportDesign, region As component.Region, design As component.ElementDesign, text As String)
      Me.Graphics = env.Graphics
      Me.Region = region
      Me._Text = text
    End Sub
    Public Overridable Sub Draw()
      Me.Graphics.DrawString(Me._Text, SystemFonts.DefaultFont, Brushes.Black, Me.Region.Left, Me.Region.Top)
    End Sub
  End Class
End Namespace

Namespace jp.co.systembase.report.renderer.gdi.elementrenderer
  Public Class FieldRenderer
    Public Sub Render(env As RenderingEnv, region As component.Region, design As component.ElementDesign, text As String)
      With Me._GetGdiText()
        .Initialize(env, Nothing, region, design, text)
        .Draw()
      End With
    End Sub
    Protected Overridable Function _GetGdiText() As GdiText
      Return New GdiText
    End Function
  End Class
  Public Class TextRenderer
    Inherits FieldRenderer
  End Class
End Namespace
