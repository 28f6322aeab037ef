''' <summary>
''' Reads the program's embedded resources.
''' </summary>
Public NotInheritable Class Helpers
    ''' <summary>
    ''' The text of the embedded resource of that full manifest name, for example
    ''' "Free_Docx_to_PDF_Converter.PublicKey.xml".
    ''' </summary>
    Public Shared Function GetResourceString(ByVal name As String) As String
        Using reader As New IO.StreamReader(GetType(Helpers).Assembly.GetManifestResourceStream(name))
            Return reader.ReadToEnd()
        End Using
    End Function
End Class
