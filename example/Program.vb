' The example host: it links the licensing library as a host program does, reads the licence state
' and runs the job named by its first argument:
'   activate | new | pda <mac> | reactivate | id | package <code>
Module Program

    <STAThread()>
    Sub Main(ByVal args As String())
        SetLicenseManager(GetLicenseManager(g_PublisherName, g_ApplicationName))
        Console.WriteLine("RunLicenseReader: " & RunLicenseReader())
        Select Case If(args.Length > 0, args(0), String.Empty)
            Case "activate"
                Console.WriteLine("DOActivation: " & DOActivation())
            Case "new"
                Console.WriteLine("DONewActivation: " & DONewActivation())
                Console.WriteLine("ActivatedSuccess: " & ActivatedSuccess)
            Case "pda"
                RunPDALicenseActivator(args(1))
                Console.WriteLine("PDAActivationCode: " & PDAActivationCode)
                Console.WriteLine("ActivatedSuccess: " & ActivatedSuccess)
            Case "reactivate"
                ReactivateLicense()
                Console.WriteLine("ReactivateLicense: closed")
            Case "id"
                Console.WriteLine("GetIdentificationID: " & GetIdentificationID())
            Case "package"
                Console.WriteLine("CreatePackageModuleFile: " & CreatePackageModuleFile(args(1)))
                Console.WriteLine("IsPackageModuleFileThere: " & IsPackageModuleFileThere())
                Console.WriteLine("ReadPackageModule: """ & ReadPackageModule() & """")
                Console.WriteLine("DeletePackageModuleFile: " & DeletePackageModuleFile())
        End Select
    End Sub

End Module
