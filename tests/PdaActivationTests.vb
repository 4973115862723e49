Imports Res = Chronos.LansaLor.Licensing.My.Resources.Resources

Public Class PdaActivationTests
    Inherits HostTest

    ''' <summary>
    ''' The MAC is handed to the wizard as the device's identification. It must appear in
    ''' txtIdentificationID and in the saved request.
    ''' </summary>
    Private Const Mac As String = "00:1A:2B:3C:4D:5E"

    <Fact>
    Public Sub WizardShowsTheDevicesMacStopsEmptyFieldsAndTheServerRefusesTheCode()
        ' This wizard saves its request as .rtf, unlike the .txt of the desktop wizard.
        Dim requestFile As String = Path.Combine(Path.GetTempPath(), g_ApplicationName & ".rtf")
        Ui.Run(Sub() RunPDALicenseActivator(Mac),
               Sub()
                   Dim form As XtraFrmPDAActivation = Ui.WaitFor(Of XtraFrmPDAActivation)()
                   Dim nextButton As Button = Ui.ButtonOf(form, "&Next >")
                   Ui.Click(nextButton)
                   Ui.WaitUntil(Function() Ui.OnUi(form, Function() form.WizardControlActivation.SelectedPage Is form.FirstPage))
                   Assert.Equal(Mac, Ui.OnUi(form, Function() form.txtIdentificationID.Text))
                   Ui.Click(nextButton)
                   ' These messages are literal English texts rather than resource strings, so
                   ' they are compared as written.
                   Assert.Equal("Please Enter Serial No.", Ui.Message())
                   Ui.Type(form.txtProductSerialNo, "P-24680-QRST")
                   Ui.Click(form.cmdSaveAsText)
                   Ui.SaveAs(requestFile)
                   Ui.WaitUntil(Function() File.Exists(requestFile))
                   Ui.OnUi(form, Sub() form.chkProceedWithActivation.Checked = True)
                   Ui.Click(nextButton)
                   ' Only the message's start is checked, since the wizard then goes offline to
                   ' ThirdPage whatever follows.
                   Assert.StartsWith("Unable get activation information", Ui.Message())
                   Ui.WaitUntil(Function() Ui.OnUi(form, Function() form.WizardControlActivation.SelectedPage Is form.ThirdPage))
                   Ui.Click(nextButton)
                   Assert.Equal("Please Enter Activation Code.", Ui.Message())
                   Ui.Type(form.txtActivationCode, "PDA-MADE-UP-CODE")
                   Ui.Click(nextButton)
                   ' The licence server refuses the code, so the wizard stays on the code's step.
                   Threading.Thread.Sleep(1500)
                   Assert.False(Ui.IsMessageShown())
                   Assert.True(Ui.OnUi(form, Function() form.WizardControlActivation.SelectedPage Is form.ThirdPage))
                   Ui.Click(Ui.ButtonOf(form, "Cancel"))
               End Sub)
        ' PDAActivationCode stays empty because no code was accepted.
        Assert.Equal(String.Empty, PDAActivationCode)
        Assert.False(ActivatedSuccess)
        Dim request As String = File.ReadAllText(requestFile)
        File.Delete(requestFile)
        ' The PDA request uses "label: value" lines, unlike the key=value lines of the desktop
        ' request.
        Assert.Contains("Product Serial No: P-24680-QRST", request)
        Assert.Contains("Identification ID: " & Mac, request)
    End Sub

    <Fact>
    Public Sub OnlineSignInIsStoppedWhenEmptyAndRefusedByTheLicenceServer()
        ' Without internet the wizard goes offline, so the sign-in step is called as Next would call it.
        Using form As New XtraFrmPDAActivation
            form.txtEmail.Text = "user@example.com"
            ' With an email but no password, ValidateStep2 stops before calling the server.
            Assert.Equal("Please Enter Your Password.", CallStep(form, "ValidateStep2"))
            form.txtPassword.Text = "secret"
            ' With both filled, the server refuses the credentials, so only the message's start is
            ' fixed.
            Assert.StartsWith("Invalid Credential", CallStep(form, "ValidateStep2"))
        End Using
    End Sub

End Class
