''' <summary>
''' Holds three settable string properties, hostname, docpath and doctitle, and no behaviour.
''' </summary>
Public Class Page
    Property hostname As String
    Property docpath As String
    Property doctitle As String
End Class
