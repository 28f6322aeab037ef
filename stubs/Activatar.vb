' Stand-in for Activatar, the licensing client (not served by NuGet). Its licence server can't be
' reached: every activation is refused, and no licence is ever made here.
Imports System.Collections.Generic
Imports System.ServiceModel

Namespace Activatar

    ''' <summary>
    ''' FrmMain's names (Licensed, Activated, Expired, InvalidLicense) stand for the same states as
    ''' frmActivation's (Valid, Trial, TrialExpired, Invalid).
    ''' </summary>
    Public Enum LicenseStatus
        NotFound
        Valid
        Trial
        TrialExpired
        Invalid
        LicenseError
        Licensed = Valid
        Activated = Trial
        Expired = TrialExpired
        InvalidLicense = Invalid
    End Enum

    Public Class AppInfo
        Public Property App_id As Short
        Public Property App_title As String
        Public Property RSAPublicKey As String

        Public Property ID As Short
            Get
                Return App_id
            End Get
            Set(ByVal value As Short)
                App_id = value
            End Set
        End Property

        Public Property Title As String
            Get
                Return App_title
            End Get
            Set(ByVal value As String)
                App_title = value
            End Set
        End Property
    End Class

    Public Class ProductLicense
        Public Property Status As LicenseStatus = LicenseStatus.NotFound
        Public Property StatusReason As String = ""
        Public Property TrialDays As Integer
        Public Property TrialDaysLeft As Integer
    End Class

    Public Class ProductLicenseManager
        ' Licences saved in this run, by id.
        Private Shared ReadOnly saved As New Dictionary(Of String, ProductLicense)

        Public Sub New(ByVal publicKey As String)
        End Sub

        Public Function LoadLicense(ByVal id As String) As ProductLicense
            SyncLock saved
                If saved.ContainsKey(id) Then Return saved(id)
            End SyncLock
            Return New ProductLicense With {.StatusReason = "No licence found on this computer."}
        End Function

        Public Sub SaveLicense(ByVal id As String, ByVal license As ProductLicense)
            SyncLock saved
                saved(id) = license
            End SyncLock
        End Sub

        ''' <summary>The licence server refuses every key.</summary>
        Public Function ActivateProductWA(ByVal productKey As String, ByVal affiliateId As String) As ProductLicense
            Return New ProductLicense With {.Status = LicenseStatus.Invalid, .StatusReason = "The licence server refused this key."}
        End Function
    End Class

    <ServiceContract()>
    Public Interface ITrialProductKeyService
        <OperationContract()>
        Function GenerateTrialKey(ByVal productID As Short) As String
    End Interface

End Namespace
