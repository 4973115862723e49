Imports Res = Chronos.LansaLor.Licensing.My.Resources.Resources

Public Class CheckProductActivationTests
    Inherits HostTest

    <Fact>
    Public Sub TrialSignInIsRefusedByTheLicenceServerAndCancelReturnsFalse()
        ' Starting at True means the final Assert.False passes only if DOActivation really
        ' assigned False, not if the assignment never ran.
        Dim result As Boolean = True
        ' Run calls DOActivation on the test thread, where its dialog is modal, and plays the
        ' second lambda on another thread. HostTest's constructor leaves g_IsFreeVersion True for
        ' this test.
        Ui.Run(Sub() result = DOActivation(),
               Sub()
                   Dim form As XtraFrmCheckProductActivation = Ui.WaitFor(Of XtraFrmCheckProductActivation)()
                   Ui.Click(form.cmdNext)
                   ' Only the start of the message is checked, so any text after the error code
                   ' may vary.
                   Assert.StartsWith("Validation of your License failed. Error Code: -1", Ui.Message())
                   CancelActivation(form)
               End Sub)
        Assert.False(result)
    End Sub

    <Fact>
    Public Sub CompanyDetailsAreCheckedWrittenAndReadBackAndAMadeUpCodeIsRejected()
        ' Turning the free-version flag off before DOActivation gives the wizard the
        ' company-details step that CompanyDetails waits for below.
        g_IsFreeVersion = False
        ' Each key must equal the Name of a control inside XtraUserCtrlEnterCompanyInfo, because
        ' Field looks controls up by name. The same values are typed in the first run and compared
        ' in the second.
        Dim typed As New Dictionary(Of String, String) From {
            {"txtcompanyName", "Acme Trading"}, {"txtAddress1", "1 Harbour Road"}, {"txtAddress2", "Block B"},
            {"txtAddress3", "Level 3"}, {"txtAddress4", "Unit 7"}, {"txtCity", "Georgetown"}, {"cboState", "Penang"},
            {"txtPostCode", "10200"}, {"cboCountry", "MALAYSIA"}, {"txtContactPerson", "Lee Mei"}, {"txtCountryCode", "60"},
            {"txtPhone", "42612345"}, {"txtPosition", "Manager"}, {"txtFCountryCode", "60"}, {"txtFaxNo", "42612346"},
            {"txtEmail", "mei@acme.example"}, {"txtCompanyURL", "www.acme.example"}}
        Ui.Run(Sub() DOActivation(),
               Sub()
                   Dim form As XtraFrmCheckProductActivation = Ui.WaitFor(Of XtraFrmCheckProductActivation)()
                   Dim details As XtraUserCtrlEnterCompanyInfo = CompanyDetails(form)
                   ' Each country stands in the drop-down whole, as one item.
                   Assert.Contains("SAINT VINCENT AND THE GRENADINES", Ui.OnUi(details, Function() details.cboCountry.Properties.Items.Cast(Of String)().ToArray()))
                   ' Next with every field still empty must stop on Msg_0068.
                   Ui.Click(form.cmdNext)
                   Assert.Equal(Res.Msg_0068, Ui.Message())
                   For Each entry In typed
                       Ui.Type(Field(details, entry.Key), entry.Value)
                   Next
                   ' Filling every field and then clearing only the phone checks that this one
                   ' missing field is caught by itself, with Msg_0073.
                   Ui.Type(details.txtPhone, String.Empty)
                   Ui.Click(form.cmdNext)
                   Assert.Equal(Res.Msg_0073, Ui.Message())
                   Ui.Type(details.txtPhone, typed("txtPhone"))
                   Ui.Click(form.cmdNext)
                   ' The activation-code control appears only after Next succeeds, so it is polled
                   ' for rather than read at once.
                   Dim activation As XtraUserCtrlEnterActivationCode = Ui.WaitUntil(Function() Ui.OnUi(form, Function() Ui.Descendants(form).OfType(Of XtraUserCtrlEnterActivationCode)().FirstOrDefault()))
                   ' The request code shown must equal GetIdentificationID computed again on the
                   ' test's script thread.
                   Assert.Equal(GetIdentificationID(), Ui.OnUi(activation, Function() activation.txtRequestCode.Text))
                   Ui.Type(activation.txtActivationCode, "4KQZ2-4ABCD-4EFGH-4IJKL-4MNOP-QRSTU-4VWXYZ")
                   Ui.Click(form.cmdNext)
                   ' The rejected code raises Msg_0078 as a Yes/No question. Yes is pressed, and
                   ' the next line checks that g_ActivationCode is not empty afterwards.
                   Assert.Equal(Res.Msg_0078, Ui.Answer(DialogResult.Yes))
                   Assert.NotEqual(String.Empty, g_ActivationCode)
                   CancelActivation(form)
               End Sub)
        ' The first run ended by cancelling, yet the company file must exist, so the details are
        ' written once the details step passes, not only on successful activation.
        Assert.True(File.Exists(g_License.g_CompanyFileName))
        ' A second DOActivation in the same application folder must show every typed value again,
        ' which shows they are read back from that file.
        Ui.Run(Sub() DOActivation(),
               Sub()
                   Dim form As XtraFrmCheckProductActivation = Ui.WaitFor(Of XtraFrmCheckProductActivation)()
                   Dim details As XtraUserCtrlEnterCompanyInfo = CompanyDetails(form)
                   For Each entry In typed
                       Assert.Equal(entry.Value, Ui.OnUi(details, Function() Field(details, entry.Key).Text))
                   Next
                   CancelActivation(form)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintShowsThePreviewOrSaysThatNoPrinterIsThereAndEmailHandsOnTheRequest()
        g_IsFreeVersion = False
        Ui.Run(Sub() DOActivation(),
               Sub()
                   Dim form As XtraFrmCheckProductActivation = Ui.WaitFor(Of XtraFrmCheckProductActivation)()
                   Ui.Click(form.cmdPrint)
                   ' Print opens either a PrintPreviewDialog or a message box. The exact-type test
                   ' matches only a plain XtraForm, the same kind Ui.Message waits for, and not
                   ' forms of derived types.
                   Dim shown As Form = Ui.WaitUntil(Function() Ui.OpenForms().LastOrDefault(Function(other) TypeOf other Is PrintPreviewDialog OrElse other.GetType() Is GetType(DevExpress.XtraEditors.XtraForm)))
                   If TypeOf shown Is PrintPreviewDialog Then
                       ' BeginInvoke runs Close on the preview's own thread without making the
                       ' script wait.
                       shown.BeginInvoke(New Action(AddressOf shown.Close))
                   Else
                       Assert.Equal(Res.Msg_TOOLS_DEFAULT_PRINTER_NOT_FOUND, Ui.Message())
                   End If
                   Ui.Click(form.cmdEmail)
                   ' Mono hands a mailto: link to the desktop's mail program where it finds one; else the dialog says so.
                   Dim result As String = Ui.WaitUntil(Function() If(Ui.IsMessageShown(), Ui.Message(),
                       Ui.OnUi(form, Function() Ui.Descendants(form).OfType(Of XtraUserCtrlEnterActivationCode)().Select(Function(activation) activation.lblResult.Text).FirstOrDefault(Function(text) text = Res.String_UserCtrlEnterActivationCode_lblResult_check_mailbox_Text))))
                   ' Either outcome passes, since whether a mail client is present depends on the
                   ' machine.
                   Assert.Contains(result, {Res.String_UserCtrlEnterActivationCode_lblResult_error_initialize_email_client_Text, Res.String_UserCtrlEnterActivationCode_lblResult_check_mailbox_Text})
                   CancelActivation(form)
               End Sub)
    End Sub

    ''' <summary>
    ''' Every test ends its wizard this way: Cancel asks for confirmation with
    ''' Msg_ACTIVATION_CANCEL_ACTIVATE, and Yes is pressed.
    ''' </summary>
    Private Shared Sub CancelActivation(ByVal form As XtraFrmCheckProductActivation)
        Ui.Click(form.cmdCancel)
        Assert.Equal(Res.Msg_ACTIVATION_CANCEL_ACTIVATE, Ui.Answer(DialogResult.Yes))
    End Sub

    Private Shared Function CompanyDetails(ByVal form As XtraFrmCheckProductActivation) As XtraUserCtrlEnterCompanyInfo
        ' The form adds them while it loads.
        Return Ui.WaitUntil(Function() Ui.OnUi(form, Function() Ui.Descendants(form).OfType(Of XtraUserCtrlEnterCompanyInfo)().FirstOrDefault()))
    End Function

    ''' <summary>
    ''' Searches every nesting level. First throws when no control has that name, so a renamed
    ''' control fails the test at once rather than being skipped.
    ''' </summary>
    Private Shared Function Field(ByVal details As XtraUserCtrlEnterCompanyInfo, ByVal name As String) As Control
        Return Ui.Descendants(details).First(Function(control) control.Name = name)
    End Function

End Class
