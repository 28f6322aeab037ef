' Stand-in for GoogleMeasurementProtocol, the analytics client (not served by NuGet). No collector
' can be reached: each hit is built from its parameters and written to the console, not sent.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Net
Imports GoogleMeasurementProtocol.Parameters
Imports GoogleMeasurementProtocol.Parameters.User
Imports GoogleMeasurementProtocol.Requests

Namespace GoogleMeasurementProtocol

    Public Class GoogleAnalyticsRequestFactory
        Private ReadOnly trackingId As String
        Private ReadOnly useSsl As Boolean

        ''' <summary>
        ''' The proxy argument is ignored in this stub, where the library sends its requests through
        ''' it.
        ''' </summary>
        Public Sub New(ByVal trackingId As String, ByVal useSsl As Boolean, ByVal proxy As IWebProxy)
            Me.trackingId = trackingId
            Me.useSsl = useSsl
        End Sub

        Public Function CreateRequest(ByVal hitType As String, ByVal parameters As IEnumerable(Of Parameter)) As IGoogleAnalyticsRequest
            Dim request As New GoogleAnalyticsRequest(If(useSsl, "https", "http") & "://www.google-analytics.com/collect")
            request.Parameters.Add(New Parameter("v", "1"))
            request.Parameters.Add(New Parameter("tid", trackingId))
            request.Parameters.Add(New Parameter("t", hitType))
            If parameters IsNot Nothing Then request.Parameters.AddRange(parameters)
            Return request
        End Function
    End Class

End Namespace

Namespace GoogleMeasurementProtocol.Parameters

    Public Class Parameter
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As String

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

End Namespace

Namespace GoogleMeasurementProtocol.Parameters.ContentInformation

    Public Class DocumentHostName
        Inherits Parameter
        Public Sub New(ByVal value As String)
            MyBase.New("dh", value)
        End Sub
    End Class

    Public Class DocumentPath
        Inherits Parameter
        Public Sub New(ByVal value As String)
            MyBase.New("dp", value)
        End Sub
    End Class

    Public Class DocumentTitle
        Inherits Parameter
        Public Sub New(ByVal value As String)
            MyBase.New("dt", value)
        End Sub
    End Class

End Namespace

Namespace GoogleMeasurementProtocol.Parameters.User

    Public Class ClientId
        Inherits Parameter
        Public Sub New(ByVal value As Guid)
            MyBase.New("cid", value.ToString())
        End Sub
    End Class

End Namespace

Namespace GoogleMeasurementProtocol.Requests

    Public Interface IGoogleAnalyticsRequest
        ReadOnly Property Parameters As List(Of Parameter)
        Sub [Get](ByVal clientId As ClientId)
    End Interface

    Friend Class GoogleAnalyticsRequest
        Implements IGoogleAnalyticsRequest

        Private ReadOnly url As String

        Public Sub New(ByVal url As String)
            Me.url = url
        End Sub

        Public ReadOnly Property Parameters As New List(Of Parameter) Implements IGoogleAnalyticsRequest.Parameters

        Private Function Hit(ByVal clientId As ClientId) As String
            Return String.Join("&", Parameters.Concat({clientId}).Select(Function(p) p.Name & "=" & Uri.EscapeDataString(If(p.Value, ""))))
        End Function

        Public Sub [Get](ByVal clientId As ClientId) Implements IGoogleAnalyticsRequest.Get
            Console.WriteLine("GET {0}?{1}", url, Hit(clientId))
        End Sub
    End Class

End Namespace
