''' <summary>
''' Calls the web-service client directly against the local licence server, which EnsureAnswering
''' starts when nothing answers on its port. It checks that the client's Url comes from settings and
''' that each call is refused.
''' </summary>
Public Class WebServiceTests

    Public Sub New()
        LicenceServer.EnsureAnswering()
    End Sub

    <Fact>
    Public Sub ClientReachesTheLicenceServerAtTheSettingsUrlAndIsRefused()
        Dim client As New Chronos.LansaLor.Licensing.eStockOnlineActivation.Activation()
        Assert.Equal(Chronos.LansaLor.Licensing.My.MySettings.Default.clsActivationManager_com_lansalor_www_Activation, client.Url)
        ' Refusal shows as negative results and a Nothing member record.
        Assert.True(client.UserAuthentication("user@example.com", "secret", "ORDER") < 0)
        Assert.True(CInt(client.IsValidProductSerialNumber("A-12345")) < 0)
        Assert.Null(client.GetMemberRecord("user@example.com", "secret"))
    End Sub

End Class
