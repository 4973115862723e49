''' <summary>
''' Joins the library as the example host does, under an application name of its own so that test
''' runs share no licence files, and removes that application's folder afterwards.
''' </summary>
Public MustInherit Class HostTest
    Implements IDisposable

    Protected ReadOnly ApplicationFolder As String

    Protected Sub New()
        g_PublisherName = "Chronos Tests"
        g_ApplicationName = "Run " & Guid.NewGuid().ToString("N")
        g_IsFreeVersion = True
        SetLicenseManager(GetLicenseManager(g_PublisherName, g_ApplicationName))
        ApplicationFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), g_PublisherName, g_ApplicationName)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(ApplicationFolder) Then Directory.Delete(ApplicationFolder, True)
    End Sub

End Class
