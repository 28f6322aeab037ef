' Shows the activation dialog. On load it reads a stored license, and the Register button
' activates a typed product key online. Both paths send the resulting license status through the
' same Select Case to one of the Is* handlers. Each handler sets the message label, the button
' visibility and the limitText field. OnLoad copies limitText to lblLimit only after the handler
' has run, and valid or trial licenses are saved back under the same key that LoadLicense reads.
Imports Activatar
Imports System.IO
Imports System.ServiceModel

Namespace Free_Docx_to_PDF_Converter
Public Class frmActivation

#Region "Variable Declare / Intialize"
    ''' <summary>
    ''' Supplied by the constructor; its App_id and App_title form the license storage key and
    ''' appear in every message.
    ''' </summary>
    Dim info As AppInfo
    ''' <summary>
    ''' Built in OnLoad by InitializeLicenseManager, so btnRegister_Click depends on OnLoad having
    ''' run first.
    ''' </summary>
    Private _licenseManager As ProductLicenseManager
    ''' <summary>
    ''' Stays empty unless affiliate.txt exists; it is passed with each activation request.
    ''' </summary>
    Private affiliate_id As String = ""
    ''' <summary>
    ''' Filled by whichever status handler runs, then shown in lblLimit at the end of OnLoad.
    ''' </summary>
    Private limitText As String = ""
#End Region

#Region "Function"

    ''' <summary>
    ''' Reads the affiliate id from affiliate.txt beside the executable and keeps at most its first
    ''' 10 characters. For example, a 14-character file yields its first 10 characters. Without the
    ''' file, the id stays empty.
    ''' </summary>
    Sub injectAffiliate()
        Dim affiliate_file As String = Application.StartupPath & "\affiliate.txt"
        If File.Exists(affiliate_file) = True Then
            affiliate_id = File.ReadAllText(affiliate_file)
            affiliate_id = If(affiliate_id.Length <= 10, affiliate_id, affiliate_id.Substring(0, 10))
        End If
    End Sub

    ''' <summary>
    ''' The connection counts as present when a fixed address opens for reading. Any exception, such
    ''' as a DNS failure, yields False. The plain WebClient is used, so the 20-second timeout of
    ''' MyWebClient does not apply.
    ''' </summary>
    Public Shared Function InternetConnection() As Boolean
        Try
            Dim webClient As New Net.WebClient
            ' The stream is closed, so that each check gives its connection back.
            Using webClient.OpenRead("https://google.com")
            End Using
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The public key XML comes from an embedded resource and is handed to the license manager's
    ''' constructor.
    ''' </summary>
    Private Sub InitializeLicenseManager()
        Dim publicKey As String = Helpers.GetResourceString("Free_Docx_to_PDF_Converter.PublicKey.xml")
        _licenseManager = New ProductLicenseManager(publicKey)
    End Sub

#End Region

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        injectAffiliate()
        Me.Focus()

        Try
            InitializeLicenseManager()

            ' The storage key is the app id text followed directly by the title. For example, id 7
            ' and title Conv give 7Conv, and each SaveLicense call builds the same concatenation.
            Dim license As ProductLicense = _licenseManager.LoadLicense(info.App_id.ToString & info.App_title)

            Select Case license.Status
                Case LicenseStatus.Valid
                    IsValid(license)
                Case LicenseStatus.Trial
                    ' A trial is treated as paid only with exactly 365 trial days and as free with
                    ' 14 or fewer. Other lengths, or zero days left, reach no handler, so
                    ' limitText stays empty.
                    If license.TrialDays = 365 AndAlso license.TrialDaysLeft > 0 Then
                        IsTrial(license)
                    ElseIf license.TrialDays <= 14 AndAlso license.TrialDaysLeft > 0 Then
                        IsFreeTrial(license)
                    End If
                Case LicenseStatus.TrialExpired
                    IsExpiredTrial(license)
                Case LicenseStatus.NotFound
                    IsError(license.StatusReason)
                Case LicenseStatus.Invalid
                    IsInValid(license.StatusReason)
                Case Else
                    IsError(license.StatusReason)
            End Select

            ' This runs after the Select Case, so its message replaces whatever a handler showed,
            ' whatever the status was.
            If license.StatusReason.Contains("Your trial key expired") Then
                IsExpiredFreeTrial()
            End If

        Catch ex As Exception
            ' Any failure shows the full exception text, and limitText keeps whatever value was
            ' set before the failure.
            MessageBox.Show(ex.ToString)
        End Try
        ' Only OnLoad writes lblLimit, so limits set later by btnRegister_Click change limitText
        ' but not the label.
        lblLimit.Text = limitText

        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' Opens a channel from the endpoint configuration named trialKeyBinding and returns the
    ''' service's key. On failure it shows the exception message and returns the text Error.
    ''' </summary>
    Private Function GenerateTrialKey(ByVal productID As Short) As String
        Try
            Dim channelFactory = New ChannelFactory(Of ITrialProductKeyService)("trialKeyBinding")
            Dim clientChannel = channelFactory.CreateChannel()

            Return clientChannel.GenerateTrialKey(productID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return "Error"
        End Try
    End Function

#Region "Check License"

    ''' <summary>
    ''' Shows success, offers Continue, saves the license under the app key and lifts both limits.
    ''' </summary>
    Private Sub IsValid(ByVal license As ProductLicense)
        lblMessage.ForeColor = System.Drawing.Color.Green
        lblMessage.Text = "You activated " + info.App_title + " successfully."
        btnOK.Visible = True
        btnOK.Text = "Continue"
        btnRegister.Visible = False
        _licenseManager.SaveLicense(info.App_id.ToString & info.App_title, license)
        limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "Unlimited", "Unlimited", Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Restricts to 2MB and 5 pages. When ChoiceState() returns true, the file size becomes
    ''' Unlimited while the page limit stays at 5.
    ''' </summary>
    Private Sub IsInValid(ByVal e As String)

        lblMessage.ForeColor = System.Drawing.Color.Red
        lblMessage.Text = e
        btnOK.Visible = False
        btnRegister.Visible = True
        limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "2MB", "5 Pages", Environment.NewLine)
        If BrightDataWrapper.BrightDataWrapper.ChoiceState() Then
            limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "Unlimited", "5 Pages", Environment.NewLine)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same limits as IsInValid but also retitles the window; the license is not saved.
    ''' </summary>
    Private Sub IsExpiredTrial(ByVal license As ProductLicense)

        lblMessage.ForeColor = System.Drawing.Color.Red
        lblMessage.Text = "Trial Expired, Activate " & info.App_title & " Below."

        Me.Text = "Trial Expired, Activate " & info.App_title & "."

        btnRegister.Visible = True
        btnOK.Visible = False
        limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "2MB", "5 Pages", Environment.NewLine)
        If BrightDataWrapper.BrightDataWrapper.ChoiceState() Then
            limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "Unlimited", "5 Pages", Environment.NewLine)
        End If
    End Sub

    ''' <summary>
    ''' Takes no license because it is triggered by the status reason text rather than by the
    ''' status.
    ''' </summary>
    Private Sub IsExpiredFreeTrial()

        lblMessage.ForeColor = System.Drawing.Color.Red
        lblMessage.Text = "Free Trial Expired, Activate " & info.App_title & " Below."


        Me.Text = "Free Trial Expired, Activate " & info.App_title & "."


        btnRegister.Visible = True
        btnOK.Visible = False
        limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "2MB", "5 Pages", Environment.NewLine)
        If BrightDataWrapper.BrightDataWrapper.ChoiceState() Then
            limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "Unlimited", "5 Pages", Environment.NewLine)
        End If
    End Sub

    ''' <summary>
    ''' A free trial keeps Register visible and hides OK, yet it saves the license and grants
    ''' unlimited size and pages.
    ''' </summary>
    Private Sub IsFreeTrial(ByVal license As ProductLicense)

        lblMessage.ForeColor = System.Drawing.Color.Red
        lblMessage.Text = "You have " & license.TrialDaysLeft & " days left of your " & info.App_title & " free trial."

        btnRegister.Visible = True
        btnOK.Visible = False
        _licenseManager.SaveLicense(info.App_id.ToString & info.App_title, license)
        limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "Unlimited", "Unlimited", Environment.NewLine)
    End Sub

    ''' <summary>
    ''' A paid trial behaves like a valid license apart from the days-left message.
    ''' </summary>
    Private Sub IsTrial(ByVal license As ProductLicense)

        lblMessage.ForeColor = System.Drawing.Color.Green
        lblMessage.Text = "You have " & license.TrialDaysLeft & " days left of your " & info.App_title & " paid trial."

        btnOK.Visible = True
        btnOK.Text = "Continue"
        btnRegister.Visible = False
        _licenseManager.SaveLicense(info.App_id.ToString & info.App_title, license)
        limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "Unlimited", "Unlimited", Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Shows the reason in both the label and the title bar, with the same restricted limits as an
    ''' invalid license.
    ''' </summary>
    Private Sub IsError(ByVal e As String)

        lblMessage.ForeColor = System.Drawing.Color.Red
        lblMessage.Text = e
        Me.Text = e
        btnRegister.Visible = True
        btnOK.Visible = False
        limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "2MB", "5 Pages", Environment.NewLine)
        If BrightDataWrapper.BrightDataWrapper.ChoiceState() Then
            limitText = String.Format("Filesize limit: {0}{2}Pages limit: {1}", "Unlimited", "5 Pages", Environment.NewLine)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' info is assigned before anything else, since OnLoad reads it to build the storage key.
    ''' </summary>
    Public Sub New(ByVal _info As AppInfo)
        info = _info
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmActivation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

#Region "Button Click"
    ''' <summary>
    ''' Activates the typed key online, passing the affiliate id, then maps the returned status the
    ''' same way OnLoad does.
    ''' </summary>
    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        Try
            If InternetConnection() Then


                ' A key of any length other than 35 does nothing and leaves the previous message
                ' in place.
                If Not String.IsNullOrEmpty(txtProductKey.Text) AndAlso txtProductKey.Text.Length = 35 Then

                    lblMessage.Text = ""
                    lblMessage.Text = "Activating, please wait."


                    Dim license As ProductLicense = _licenseManager.ActivateProductWA(txtProductKey.Text, affiliate_id)


                    Me.Cursor = Cursors.Default

                    Select Case license.Status
                        Case LicenseStatus.Valid
                            IsValid(license)
                            ' PerformClick raises Click only while the button can be selected, and
                            ' IsValid has just made it visible.
                            btnOK.PerformClick()
                        Case LicenseStatus.Trial
                            If license.TrialDays = 365 AndAlso license.TrialDaysLeft > 0 Then
                                IsTrial(license)
                                btnOK.PerformClick()
                            ElseIf license.TrialDays <= 14 AndAlso license.TrialDaysLeft > 0 Then
                                IsFreeTrial(license)
                                btnOK.PerformClick()
                            End If
                        Case LicenseStatus.TrialExpired
                            IsExpiredTrial(license)
                        Case LicenseStatus.NotFound
                            IsError(license.StatusReason)
                        Case LicenseStatus.Invalid
                            IsInValid(license.StatusReason)
                        Case Else
                            IsError(license.StatusReason)
                    End Select

                    ' Applies the same expired-trial override as OnLoad, after activation.
                    If license.StatusReason.Contains("Your trial key expired") Then
                        IsExpiredFreeTrial()
                    End If

                End If
            Else
                IsError("Please connect to internet.")
            End If
        Catch ex As Exception
            ' The catch restores the cursor and shows only the exception message, unlike OnLoad,
            ' which shows the full exception text.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub btnBuyNow_Click(sender As Object, e As EventArgs) Handles btnBuyNow.Click
            ' Starts the named browser executable with a fixed shop address rather than the system
            ' default browser.
            System.Diagnostics.Process.Start("iexplore.exe", "https://shop.example/#pricing")
    End Sub

#End Region

    Private Sub frmActivation_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Every close, including the title-bar button, reports OK to whoever showed the dialog.
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Starts the same browser and address as btnBuyNow_Click.
    ''' </summary>
    Private Sub trail_Click(sender As Object, e As EventArgs)
        System.Diagnostics.Process.Start("iexplore.exe", "https://shop.example/#pricing")
    End Sub


End Class
End Namespace
