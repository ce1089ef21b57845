' Field renderer for PDF output whose text factory override returns PdfTextEx for each field it
' draws.
Imports jp.co.systembase.report
Imports jp.co.systembase.report.renderer.pdf
Imports jp.co.systembase.report.renderer.pdf.elementrenderer

Public Class PdfFieldRenderer
  Inherits FieldRenderer


  Protected Overrides Function _GetPdfText() As PdfText
    Return New PdfTextEx

  End Function

End Class
