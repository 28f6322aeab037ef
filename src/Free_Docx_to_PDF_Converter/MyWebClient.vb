' A WebClient whose every request gives up after 20,000 milliseconds, that is 20 seconds.
Imports System.Net

Namespace Free_Docx_to_PDF_Converter
Class MyWebClient
    Inherits WebClient

    Protected Overrides Function GetWebRequest(ByVal uri As Uri) As WebRequest
        Dim w As WebRequest = MyBase.GetWebRequest(uri)
        w.Timeout = 20000
        Return w
    End Function

End Class
End Namespace
