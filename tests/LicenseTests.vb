''' <summary>
''' Checks the licence manager as it stands on a first run. Each test starts from HostTest's fresh
''' application folder, so it sees the free version, no licence file, failing verification codes and
''' an expired trial. The folder is deleted afterwards.
''' </summary>
Public Class LicenseTests
    Inherits HostTest

    <Fact>
    Public Sub CleanMachineHasNoLicenseFileUnderCommonApplicationData()
        Assert.Equal("No license file", RunLicenseReader())
        Assert.True(g_IsFreeVersion)
        Dim common As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        ' The expected folders are joined with a literal backslash, so these asserts pass only if
        ' the manager builds its folder paths with that separator.
        Assert.Equal(common & "\" & g_PublisherName & "\" & g_ApplicationName & "\bin", g_License.g_licenseFileFolder)
        Assert.Equal(common & "\" & g_PublisherName & "\" & g_ApplicationName & "\temp", g_License.g_CounterFileFolder)
    End Sub

    <Fact>
    Public Sub RemindToActivatedIsReadBackAfterARestart()
        Try
            RemindToActivated = False
            ' Reload drops the in-memory settings and reads the saved ones, which stands in for a
            ' restart, so False survives only if setting it also saved it.
            Chronos.LansaLor.Licensing.My.MySettings.Default.Reload()
            Assert.False(RemindToActivated)
        Finally
            ' Finally puts True back whether or not the assert failed, so later tests do not
            ' inherit the saved False.
            RemindToActivated = True
        End Try
    End Sub

    <Fact>
    Public Sub PackageModuleFileIsCreatedReadThroughTheCipherAndDeleted()
        Assert.False(IsPackageModuleFileThere())
        Assert.True(CreatePackageModuleFile("EVSP"))
        Assert.True(IsPackageModuleFileThere())
        ' The licence cipher's RSA key is a placeholder, so nothing can be read back.
        Assert.Equal(String.Empty, ReadPackageModule())
        Assert.True(DeletePackageModuleFile())
        Assert.False(IsPackageModuleFileThere())
    End Sub

    <Fact>
    Public Sub IdentificationCodeHoldsInstalledIdProductIdAndMachineIds()
        Dim id As String = Nothing
        ' A failed WMI read would show an error box, which Run closes and reports.
        Assert.Empty(Ui.Run(Sub() id = GetIdentificationID(), Sub()
                                                                End Sub))
        ' The identification code is colon-separated. Positions 3 and 5 hold machine-dependent
        ' values, so they are only checked to be non-empty.
        Dim parts As String() = id.Split(":"c)
        Assert.Equal({"0", "21", "BIOS ID", "HDD ID"}, {parts(0), parts(1), parts(2), parts(4)})
        Assert.NotEmpty(parts(3))
        Assert.NotEmpty(parts(5))
    End Sub

    <Fact>
    Public Sub VerificationFailsWithoutLicenceFiles()
        ' With no licence or activation file, both verifications give negative codes, and the
        ' exact values are asserted.
        Assert.Equal(-101, g_License.VerifyLicenseKey())
        Assert.Equal(-301, g_License.VerifyProductActivation())
    End Sub

    <Fact>
    Public Sub TrialIsExpiredWithoutATrialAndItsCreationIsRefused()
        Assert.True(g_License.GetTrialRemainingDays() < 0)
        Assert.True(g_License.VerifyTrialExpired())
        ' The refusal, together with the reader still reporting no file, shows that nothing was
        ' written.
        Assert.False(g_License.CreateTrialLicenseFile(clsLicenseManager.LicenseTypeStruct.Trial, Today, Today.AddDays(30)))
        Assert.Equal("No license file", RunLicenseReader())
    End Sub

    <Fact>
    Public Sub TransferFileIsWrittenAndAnIdNeverRecordedIsNotTransferred()
        Assert.True(g_License.UpdateTransferFile("7"))
        ' The transfer file lands under temp, the same folder as g_CounterFileFolder.
        Assert.True(File.Exists(Path.Combine(ApplicationFolder, "temp", "aclsvc.bin")))
        ' Only "7" was recorded, so ID 8 is reported as not transferred.
        Assert.False(g_License.IsLicenseTransferred(8))
    End Sub

End Class
