Imports Res = Chronos.LansaLor.Licensing.My.Resources.Resources

Public Class ReactivateTests
    Inherits HostTest

    <Fact>
    Public Sub EmptySerialIsStoppedAMadeUpCodeIsRejectedAndTheDialogStaysOpen()
        ' Run gives back the captions of the windows it had to close itself at the script's end.
        Dim leftOpen As List(Of String) = Ui.Run(
            Sub() ReactivateLicense(),
            Sub()
                Dim form As clsfrmReactivate = Ui.WaitFor(Of clsfrmReactivate)()
                Ui.Click(form.cmdOKay)
                Assert.StartsWith("The Product Serial field is a required entry", Ui.Message())
                Ui.Type(form.txtProductSerial, "A-12345-ABCD")
                Ui.Click(form.cmdOKay)
                Assert.StartsWith("No internet connection found.", Ui.Message())
                ' Without internet, the code is asked for through an InputBox, and the rejected
                ' code brings Msg_0078, answered with Yes.
                Ui.Prompt("MADE-UP-CODE")
                Assert.Equal(Res.Msg_0078, Ui.Answer(DialogResult.Yes))
                ' Closing the dialog is answered by a reminder to reactivate, and the dialog is
                ' still open after that.
                form.BeginInvoke(New Action(AddressOf form.Close))
                Assert.StartsWith("You should reactivate your product.", Ui.Message())
            End Sub)
        ' Only the Reactivate dialog was left for Run to close, and no licence file was written.
        Assert.Equal({"Reactivate"}, leftOpen)
        Assert.Equal("No license file", RunLicenseReader())
    End Sub

End Class
