Imports System.IO
Imports Free_Docx_to_PDF_Converter.Free_Docx_to_PDF_Converter
Imports lum_sdk.BrightDataWrapper

''' <summary>Options, the activation dialog and the Bright Data offer.</summary>
Public Class ActivationTests
    Implements IDisposable

    ReadOnly dialogs As New Dialogs()
    Dim main As FrmMain = StartMain()

    Public Sub Dispose() Implements IDisposable.Dispose
        dialogs.Dispose()
        main.Dispose()
        BrightDataWrapper.Accepted = False
    End Sub

    Private Shared Function Text(ByVal form As Form, ByVal name As String) As String
        Return Ctl(Of Control)(form, name).Text
    End Function

    ' Protect PDF, the Allow options and "Open folder after completion", saved with Save, are
    ' back at the next start.
    <Fact>
    Public Sub OptionsAreBackAfterARestart()
        Dim names As String() = {"chkPP", "chkAP", "chkASR", "chkACC", "chkAMA", "chkAMC", "chkOFAC"}
        Dim chosen As Boolean() = {True, False, True, False, True, False, False}
        For i As Integer = 0 To names.Length - 1
            Ctl(Of CheckBox)(main, names(i)).Checked = chosen(i)
        Next
        Click(main, "Button5_Click")
        main.Dispose()
        Settings().Reload()
        main = StartMain()

        Assert.Equal(chosen, names.Select(Function(n) Ctl(Of CheckBox)(main, n).Checked))
        For Each name As String In {"PP", "AP", "ASR", "ACC", "AMA", "AMC", "OFAC"}
            Settings()(name) = name <> "PP"
        Next
        Settings().Save()
    End Sub

    ' The status link opens the dialog: no licence and the free limits; closing it reloads the
    ' main window's licence status.
    <Fact>
    Public Sub StatusLinkOpensTheActivationDialog()
        Dim shown As String() = Nothing
        dialogs.OnActivation = Sub(f) shown = {f.Text, Text(f, "lblMessage"), Text(f, "lblLimit")}
        Ctl(Of LinkLabel)(main, "btnActivationStatus").Text = ""
        Run(main, "btnActivationStatus_LinkClicked", main, Nothing)

        Assert.Equal(shown(0), shown(1))
        Assert.NotEmpty(shown(1))
        Assert.Equal("Filesize limit: 2MB" & Environment.NewLine & "Pages limit: 5 Pages", shown(2))
        Assert.Equal("Not Activated - Click to Activate now", Ctl(Of LinkLabel)(main, "btnActivationStatus").Text)
    End Sub

    ' A locked option and its Save open the dialog, and the option stays unchecked.
    <Fact>
    Public Sub LockedOptionsOpenTheActivationDialog()
        Dim locked As CheckBox = Ctl(Of CheckBox)(main, "CheckBox3")
        locked.Checked = True
        Click(main, "CheckBox3_Click")
        Click(main, "Button6_Click")

        Assert.Equal({"frmActivation", "frmActivation"}, dialogs.Seen)
        Assert.False(locked.Checked)
    End Sub

    ' Activate with a 35-character key asks for a connection while offline.
    <Fact>
    Public Sub ActivateOfflineAsksForAConnection()
        Dim shown As String() = Nothing
        dialogs.OnActivation = Sub(f)
                                   Ctl(Of TextBox)(f, "txtProductKey").Text = New String("A"c, 35)
                                   Ctl(Of Button)(f, "btnRegister").PerformClick()
                                   shown = {Text(f, "lblMessage"), f.Text}
                               End Sub
        Run(main, "btnActivationStatus_LinkClicked", main, Nothing)

        Assert.Equal({"Please connect to internet.", "Please connect to internet."}, shown)
    End Sub

    ' Buy Now opens the shop page in iexplore.exe; affiliate.txt beside the .exe is read and
    ' cut to 10 characters.
    <Fact>
    Public Sub BuyNowAndAffiliate()
        Dim calls As String = RecordCalls("iexplore.exe")
        Dim affiliateFile As String = Path.Combine(Application.StartupPath, "affiliate.txt")
        File.WriteAllText(affiliateFile, "partner-12345")
        Dim affiliate As String = Nothing
        dialogs.OnActivation = Sub(f)
                                   affiliate = CStr(Field(f, "affiliate_id"))
                                   Ctl(Of Button)(f, "btnBuyNow").PerformClick()
                               End Sub
        Try
            Run(main, "btnActivationStatus_LinkClicked", main, Nothing)
        Finally
            File.Delete(affiliateFile)
        End Try

        Assert.Equal("partner-12", affiliate)
        WaitFor(Function() File.Exists(calls), 10)
        Assert.EndsWith("iexplore.exe https://shop.example/#pricing", File.ReadAllText(calls).Trim())
    End Sub

    ' The offer is set up at Shown; once accepted, a file over 2 MB is no longer refused for its
    ' size and the dialog's limits read Unlimited.
    <Fact>
    Public Sub AcceptedOfferLiftsTheSizeLimit()
        Assert.Equal("Unlimited File Size", BrightDataWrapper.Benefit)
        BrightDataWrapper.Accepted = True
        Dim limits As String = Nothing
        dialogs.OnActivation = Sub(f) limits = Text(f, "lblLimit")
        Dim big As String = MakeDocx(Path.Combine(NewFolder(), "big.docx"), {"Big"}, 1, 2700000)
        AddFiles(main, dialogs, big)
        ConvertSelected(main)

        Assert.Equal("Filesize limit: Unlimited" & Environment.NewLine & "Pages limit: 5 Pages", limits)
        Assert.Equal("Completed!", Cell(main, 0, "Status"))
    End Sub
End Class
