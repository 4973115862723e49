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

    ''' <summary>Calls a step of a wizard as its Next button does, and returns the message the step shows.</summary>
    Protected Shared Function CallStep(ByVal form As Form, ByVal stepName As String) As String
        Dim method As Reflection.MethodInfo = form.GetType().GetMethod(stepName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim shown As String = Nothing
        Ui.Run(Sub() Assert.Equal(-1, method.Invoke(form, Nothing)), Sub() shown = Ui.Message())
        Return shown
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(ApplicationFolder) Then Directory.Delete(ApplicationFolder, True)
        Dim publisherFolder As String = Path.GetDirectoryName(ApplicationFolder)
        If Directory.Exists(publisherFolder) AndAlso Not Directory.EnumerateFileSystemEntries(publisherFolder).Any() Then Directory.Delete(publisherFolder)
    End Sub

End Class
