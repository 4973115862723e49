Imports Res = Chronos.LansaLor.Licensing.My.Resources.Resources

Public Class NewActivationTests
    Inherits HostTest

    <Fact>
    Public Sub WizardShowsTheIdStopsEmptyFieldsAndOfflineRejectsAMadeUpCode()
        ' Starting at True makes the closing Assert.False show that DONewActivation really
        ' returned False.
        Dim result As Boolean = True
        ' Named after the per-run application name, so each run writes its own request file, which
        ' is deleted once read.
        Dim requestFile As String = Path.Combine(Path.GetTempPath(), g_ApplicationName & ".txt")
        Ui.Run(Sub() result = DONewActivation(),
               Sub()
                   Dim form As XtraFrmNewActivation = Ui.WaitFor(Of XtraFrmNewActivation)()
                   ' Wizard buttons are found by caption, including the & mnemonic marker, because
                   ' the test has no field for them.
                   Dim nextButton As Button = Ui.ButtonOf(form, "&Next >")
                   ' The first Next moves from the opening page to FirstPage. The page change
                   ' happens on the dialog's thread, so it is awaited.
                   Ui.Click(nextButton)
                   Ui.WaitUntil(Function() Ui.OnUi(form, Function() form.WizardControlActivation.SelectedPage Is form.FirstPage))
                   Assert.Equal(GetIdentificationID(), Ui.OnUi(form, Function() form.txtIdentificationID.Text))
                   ' Saving with the serial still empty is stopped with the same Msg_007 that Next
                   ' gives.
                   Ui.Click(form.cmdSaveAsText)
                   Assert.Equal(Res.Msg_007, Ui.Message())
                   Ui.Click(nextButton)
                   Assert.Equal(Res.Msg_007, Ui.Message())
                   Ui.Type(form.txtProductSerialNo, "A-12345-ABCD-EFGH")
                   Ui.Click(form.cmdSaveAsText)
                   ' SaveAs answers the save dialog, and the file is written after that on the
                   ' dialog's thread, so its existence is polled for.
                   Ui.SaveAs(requestFile)
                   Ui.WaitUntil(Function() File.Exists(requestFile))
                   ' With chkProceedWithActivation checked, Next shows Msg_0019 and the wizard
                   ' goes on to ThirdPage, the offline code step.
                   Ui.OnUi(form, Sub() form.chkProceedWithActivation.Checked = True)
                   Ui.Click(nextButton)
                   Assert.Equal(Res.Msg_0019, Ui.Message())
                   Ui.WaitUntil(Function() Ui.OnUi(form, Function() form.WizardControlActivation.SelectedPage Is form.ThirdPage))
                   Ui.Click(nextButton)
                   ' An empty activation code is stopped with Msg_0020.
                   Assert.Equal(Res.Msg_0020, Ui.Message())
                   Ui.Type(form.txtActivationCode, "4KQZ2-4ABCD-4EFGH-4IJKL-4MNOP-QRSTU-4VWXYZ")
                   Ui.Click(nextButton)
                   ' The rejected code brings Msg_0078, answered with OK, and the wizard stays on
                   ' ThirdPage.
                   Assert.Equal(Res.Msg_0078, Ui.Message())
                   Assert.True(Ui.OnUi(form, Function() form.WizardControlActivation.SelectedPage Is form.ThirdPage))
                   ' Back from the offline step goes past the sign-in step.
                   Ui.Click(Ui.ButtonOf(form, "< &Back"))
                   Ui.WaitUntil(Function() Ui.OnUi(form, Function() form.WizardControlActivation.SelectedPage Is form.FirstPage))
                   Ui.Click(Ui.ButtonOf(form, "Cancel"))
               End Sub)
        Assert.False(result)
        ' Cancelling after the rejection leaves both the return value and ActivatedSuccess False.
        Assert.False(ActivatedSuccess)
        Dim request As String = File.ReadAllText(requestFile)
        File.Delete(requestFile)
        ' The text request holds key=value lines for the serial and the identification code.
        Assert.Contains("ProductSerialNo=A-12345-ABCD-EFGH", request)
        Assert.Contains("ID=" & GetIdentificationID(), request)
    End Sub

    <Fact>
    Public Sub OnlineSignInIsStoppedWhenEmptyAndRefusedByTheLicenceServer()
        ' Without internet the wizard goes offline, so the sign-in step is called as Next would call it.
        Using form As New XtraFrmNewActivation
            ' CallStep invokes the private step by reflection, asserts it returns -1, and returns
            ' the message shown. The checks go in order: empty email gives Msg_0015, missing
            ' password gives Msg_0016, and the server's refusal gives Msg_0017.
            Assert.Equal(Res.Msg_0015, CallStep(form, "ValidateEmailPasswordFields"))
            form.txtEmail.Text = "user@example.com"
            Assert.Equal(Res.Msg_0016, CallStep(form, "ValidateEmailPasswordFields"))
            form.txtPassword.Text = "secret"
            Assert.Equal(Res.Msg_0017, CallStep(form, "ValidateEmailPasswordFields"))
        End Using
    End Sub

End Class
