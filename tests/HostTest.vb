''' <summary>
''' Joins the library as the example host does, under an application name of its own so that test
''' runs share no licence files, and removes that application's folder afterwards.
''' </summary>
Public MustInherit Class HostTest
    Implements IDisposable

    Protected ReadOnly ApplicationFolder As String

    Protected Sub New()
        LicenceServer.EnsureAnswering()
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

''' <summary>
''' Starts the licence-server stand-in (stubs/LicenseServer) under mono when nothing answers on its
''' port, and ends that process when the test run ends. A server already answering is left as it is.
''' </summary>
Friend Module LicenceServer

    Private Const Port As Integer = 8731
    Private started As Process

    Public Sub EnsureAnswering()
        If started IsNot Nothing OrElse IsAnswering() Then Return
        Dim testFolder As String = Path.GetDirectoryName(GetType(LicenceServer).Assembly.Location)
        Dim server As String = Path.GetFullPath(Path.Combine(testFolder, "..", "..", "..", "..", "stubs", "LicenseServer", "bin", "Debug", "net48", "LicenseServer.exe"))
        started = Process.Start(New ProcessStartInfo("mono", """" & server & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        started.BeginOutputReadLine()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not started.HasExited Then started.Kill()
        Ui.WaitUntil(Function() started.HasExited OrElse IsAnswering())
        If started.HasExited Then Throw New InvalidOperationException("The licence-server stand-in did not start: " & server)
    End Sub

    Private Function IsAnswering() As Boolean
        Try
            Using client As New Net.Sockets.TcpClient("localhost", Port)
                Return True
            End Using
        Catch ex As Net.Sockets.SocketException
            Return False
        End Try
    End Function

End Module
