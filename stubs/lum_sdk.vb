' Stand-in for lum_sdk, the Bright Data SDK that shows an offer (not served by NuGet). It shows
' nothing: Init returns 0 and the offer stays not accepted unless a test sets the choice.
Namespace lum_sdk.BrightDataWrapper

    Public NotInheritable Class BrightDataWrapper
        Public Shared Property App_Name As String
        Public Shared Property Benefit As String
        Public Shared Property Tos_link As String
        Public Shared Property Logo_link As String
        Public Shared Property Service As String
        Public Shared Property Message As String
        Public Shared Property Peer_TXT As String
        Public Shared Property Not_Peer_TXT As String
        Public Shared Property Type As Integer

        ''' <summary>The offer's choice; only a test sets it.</summary>
        Public Shared Property Accepted As Boolean

        Public Shared Sub Start()
        End Sub

        Public Shared Function Init() As Integer
            Return 0
        End Function

        Public Shared Function ChoiceState() As Boolean
            Return Accepted
        End Function

        Public Shared Sub [Resume]()
        End Sub
    End Class

End Namespace
