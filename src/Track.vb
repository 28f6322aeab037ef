' Sends Google Analytics Measurement Protocol pageview hits on a background thread. Callers set
' the shared factory, clientGuid and host first. Action then starts a thread that runs start,
' which builds a pageview request from those shared values and the page string and sends it with
' Get. Any exception inside start is caught and written to the console.
Imports GoogleMeasurementProtocol
Imports GoogleMeasurementProtocol.Parameters.User
Imports GoogleMeasurementProtocol.Requests

Public NotInheritable Class Track
    Public Shared Property factory() As GoogleAnalyticsRequestFactory
        Get
            Return m_factory
        End Get
        Set(ByVal value As GoogleAnalyticsRequestFactory)
            m_factory = value
        End Set
    End Property
    Private Shared m_factory As GoogleAnalyticsRequestFactory
    Public Shared Property clientGuid() As Guid
        Get
            Return m_clientGuid
        End Get
        Set(ByVal value As Guid)
            m_clientGuid = value
        End Set
    End Property
    Private Shared m_clientGuid As Guid
    Public Shared Property host() As String
        Get
            Return m_host
        End Get
        Set(ByVal value As String)
            m_host = value
        End Set
    End Property
    Private Shared m_host As String
    ''' <summary>
    ''' Returns at once; as a background thread it does not keep the process alive, so a hit still
    ''' pending at exit may be lost.
    ''' </summary>
    Public Shared Sub Action(ByVal page As String)
        Dim thr As New System.Threading.Thread(New System.Threading.ThreadStart(Sub()
                                                                                    start(page)
                                                                                End Sub))
        thr.IsBackground = True
        thr.Start()
    End Sub
    Public Shared Sub start(ByVal page As String)
        Try
            Dim request As IGoogleAnalyticsRequest = factory.CreateRequest("pageview", Nothing) 'Using string directly
            request.Parameters.Add(New GoogleMeasurementProtocol.Parameters.ContentInformation.DocumentHostName(host))
            ' The path is the page lower-cased with spaces turned to hyphens, so "About Us"
            ' becomes "about-us", while the title keeps the original text.
            request.Parameters.Add(New GoogleMeasurementProtocol.Parameters.ContentInformation.DocumentPath(page.ToLower.Replace(" ", "-")))
            request.Parameters.Add(New GoogleMeasurementProtocol.Parameters.ContentInformation.DocumentTitle(page))
            Dim client = New ClientId(clientGuid)
            request.Get(client)
        Catch ex As Exception
            Console.WriteLine(ex)
        End Try
    End Sub
End Class
