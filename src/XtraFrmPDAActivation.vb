Imports DevExpress.XtraEditors
''' <summary>
''' Runs a multi-page wizard that activates a PDA, either online against the
''' eStockOnlineActivation.Activation service or offline, where the user saves a request text file
''' and types in the code they receive. WizardControlActivation_NextClick is the gate for each page:
''' it runs the matching ValidateStep method or service checks, and sets e.Handled to keep the user
''' on the page when one fails. Four Boolean fields remember that a page has already passed, so
''' moving Back and then Next again does not repeat the checks. Each field's EditValueChanged
''' handler clears the matching flag. m_IsProceedWithActivation, set on the first page, picks the
''' offline path; page-commit handlers then route the user and lock or unlock the code box. Reaching
''' FinalPage copies the code and a success flag onto the shared Activation members.
''' </summary>
Public Class XtraFrmPDAActivation

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' When ActivationWizard commits a page, the identification box is refilled from
    ''' Activation.MacAddress. That value is what SaveAsText writes out and what code generation,
    ''' checking and saving send to the service.
    ''' </summary>
    Private Sub ActivationWizard_PageCommit(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActivationWizard.PageCommit
        txtIdentificationID.Text = Activation.MacAddress
    End Sub

    ''' <summary>
    ''' A request file needs a serial number. ValidateStep1 shows its own message, so this handler
    ''' only has to stop.
    ''' </summary>
    Private Sub cmdSaveAsText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSaveAsText.Click
        If (ValidateStep1() < 0) Then Return
        SaveAsText()
    End Sub

    ''' <summary>
    ''' All ValidateStep methods follow one convention: 0 means the checks passed, and -1 means a
    ''' message has already been shown and the caller must stop. Text that matches the editor's
    ''' NullText prompt counts as empty, as does text that is blank after trimming.
    ''' </summary>
    Private Function ValidateStep1() As Integer
        Dim lRet As Integer = 0

        If (txtProductSerialNo.Text.Trim() = String.Empty OrElse txtProductSerialNo.Text.Trim().Equals(txtProductSerialNo.Properties.NullText)) Then
            XtraMessageBox.Show(LookAndFeel, "Please Enter Serial No.", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            lRet = -1
            Return lRet
        End If
        Return lRet
    End Function

    ''' <summary>
    ''' Local checks run first. Server checks follow only on the online path. The first failing
    ''' check shows its message and returns -1, so later checks never run.
    ''' </summary>
    Private Function ValidateStep2() As Integer
        Dim lRet As Integer = 0

        If (txtEmail.Text.Trim() = String.Empty OrElse txtEmail.Text.Trim().Equals(txtEmail.Properties.NullText)) Then
            XtraMessageBox.Show(LookAndFeel, "Please Enter Your Email Address.", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            lRet = -1
            Return lRet
        End If

        If (txtPassword.Text.Trim() = String.Empty OrElse txtPassword.Text.Trim().Equals(txtPassword.Properties.NullText)) Then
            XtraMessageBox.Show(LookAndFeel, "Please Enter Your Password.", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            lRet = -1
            Return lRet
        End If

        ' On the offline path both service calls are skipped, so only a non-blank email and
        ' password are required.
        If (Not m_IsProceedWithActivation) Then
            Dim obj_Activation As New eStockOnlineActivation.Activation()
            ' With the proxy box checked, the service object sends the current Windows user's
            ' default network credentials.
            If (ChkWithProxy.Checked) Then obj_Activation.Credentials = System.Net.CredentialCache.DefaultCredentials

            ' Any negative service result is a failure. Credentials are checked before the
            ' serial-to-email match, so the second warning appears only once the login is
            ' accepted.
            If (obj_Activation.IsValidWebCredential(txtEmail.Text.Trim.Trim(), txtPassword.Text.Trim()) < 0) Then
                XtraMessageBox.Show(LookAndFeel, "Invalid Credential, please try again or contact lansaLor support. ", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
            If (obj_Activation.IsValidProductSerialNumberByEmail(txtProductSerialNo.Text(), txtEmail.Text.Trim()) < 0) Then
                XtraMessageBox.Show(LookAndFeel, "Invalid Authentication, ***Warning: Unauthorized Access not Accepted.", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        End If

        Return lRet
    End Function

    ''' <summary>
    ''' The code must be non-blank and must pass IsValidActivationCode. This runs on both the online
    ''' and offline paths. IsValidActivationCode shows no message of its own.
    ''' </summary>
    Private Function ValidateStep3() As Integer
        Dim lRet As Integer = 0

        If (txtActivationCode.Text.Trim() = String.Empty OrElse txtActivationCode.Text.Trim().Equals(txtActivationCode.Properties.NullText)) Then
            XtraMessageBox.Show(LookAndFeel, "Please Enter Activation Code.", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            lRet = -1
            Return lRet
        End If

        If (Not IsValidActivationCode(txtActivationCode.Text.Trim())) Then
            lRet = -1
            Return lRet
        End If
        Return lRet
    End Function

    ''' <summary>
    ''' Builds a plain-text request holding the machine name, user name, OS version, serial number,
    ''' identification ID and current date, and writes it to a file the user picks. Any exception,
    ''' such as a failed write, is shown in a message box and not rethrown.
    ''' </summary>
    Private Sub SaveAsText()
        Try
            Dim sbAuthen As New System.Text.StringBuilder
            sbAuthen.Append("Activation Request")
            sbAuthen.Append(System.Environment.MachineName + " - Workstation Identification Details")
            sbAuthen.Append(vbCrLf)
            sbAuthen.Append("==============================")
            sbAuthen.Append(vbCrLf)
            sbAuthen.Append("Machine Name: " + System.Environment.MachineName)
            sbAuthen.Append(vbCrLf)
            sbAuthen.Append("User Name: " + System.Environment.UserName)
            sbAuthen.Append(vbCrLf)
            sbAuthen.Append("OS Version: " + System.Environment.OSVersion.ToString())
            sbAuthen.Append(vbCrLf)
            sbAuthen.Append("Product Serial No: " & txtProductSerialNo.Text.Trim() & "")
            sbAuthen.Append(vbCrLf)
            sbAuthen.Append("Identification ID: " & txtIdentificationID.Text.Trim() & "")
            sbAuthen.Append(vbCrLf)
            sbAuthen.Append("==============================")
            sbAuthen.Append(vbCrLf)
            sbAuthen.Append("Activation Information")
            sbAuthen.Append(vbCrLf)
            sbAuthen.Append("Please submit this file to obtain your activation code.")
            sbAuthen.Append(vbCrLf)
            ' The date uses the shared Activation.g_dateformat pattern, so the request's date
            ' layout follows that setting.
            sbAuthen.Append("Date: " + Format(Now, Activation.g_dateformat))
            sbAuthen.Append(vbCrLf)

            Dim SaveDialog As New System.Windows.Forms.SaveFileDialog
            ' The dialog proposes the machine name as the file name. If the user types a name
            ' without an extension, ".rtf" is added.
            SaveDialog.DefaultExt = ".rtf"
            SaveDialog.FileName = System.Environment.MachineName

            Dim strFileName As String = System.Environment.MachineName
            Dim result As System.Windows.Forms.DialogResult = SaveDialog.ShowDialog()
            ' Nothing is written if the dialog is cancelled or the name is blank. The StreamWriter
            ' replaces any existing file of that name.
            If result = Windows.Forms.DialogResult.OK AndAlso SaveDialog.FileName.Trim <> String.Empty Then
                strFileName = SaveDialog.FileName
                Dim strWriter As New System.IO.StreamWriter(strFileName)
                strWriter.Write(sbAuthen.ToString())
                strWriter.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each branch checks the page currently shown. Setting e.Handled cancels the move forward.
    ''' Once a page passes, its flag is set and the checks are skipped until an edit to that page's
    ''' fields clears the flag.
    ''' </summary>
    Private Sub WizardControlActivation_NextClick(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardCommandButtonClickEventArgs) Handles WizardControlActivation.NextClick
        If (Me.WizardControlActivation.SelectedPage Is FirstPage) Then
            If (Not m_IsContinueGetActivationInfo) Then
                If (ValidateStep1() < 0) Then
                    e.Handled = True
                    Return
                End If
                ' The user has chosen offline activation, so the serial is never checked with the
                ' service here.
                If (chkProceedWithActivation.Checked() = True) Then
                    ' No Web Access
                    XtraMessageBox.Show(LookAndFeel, "Unable get activation information, recommended to proceed with Activation Page directly (Step 2: Activation Information)", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    m_IsProceedWithActivation = True
                Else
                    'the WebService Test
                    If (Not IsInternetConnectionAvailable()) Then
                        XtraMessageBox.Show(LookAndFeel, "Unable to access (Step 1: Submit Identification ID) to get this workstation's identification ID, recommended to proceed with Activation Page directly (Step 2: Activation Information)", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        m_IsProceedWithActivation = True
                    Else
                        m_IsProceedWithActivation = False
                        Dim obj_Activation As New eStockOnlineActivation.Activation()
                        If (ChkWithProxy.Checked) Then obj_Activation.Credentials = System.Net.CredentialCache.DefaultCredentials

                        ' The serial must first exist on the server and then not already be
                        ' activated. Because of the ElseIf, the second call is made only when the
                        ' first one passes.
                        If (obj_Activation.IsValidProductSerialNumber(txtProductSerialNo.Text.Trim()) < 0) Then
                            XtraMessageBox.Show(LookAndFeel, "Invalid Product Serial Number, please Register/Submit it before proceed with Activation.", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            e.Handled = True
                            Return
                        ElseIf (obj_Activation.IsValidProductSerialNumberAlreadyActivated(txtProductSerialNo.Text.Trim()) < 0) Then
                            XtraMessageBox.Show(LookAndFeel, "Invalid Product Serial Number, this Serial Number already has been activated on another Workstation. If you wish to transfer the activation to this workstation, please contact us directly.", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            e.Handled = True
                            Return
                        End If
                    End If
                End If
            End If
            ' This is reached both after fresh checks and when the flag was already set.
            m_IsContinueGetActivationInfo = True
        ElseIf (Me.WizardControlActivation.SelectedPage Is SecondPage) Then
            ' Edits to the email or password clear this flag, which forces the credentials to be
            ' checked again.
            If (Not m_IsVerifiedEmailPassword) Then
                If (ValidateStep2() < 0) Then
                    e.Handled = True
                    Return
                End If
            End If
            m_IsVerifiedEmailPassword = True
        ElseIf (Me.WizardControlActivation.SelectedPage Is ThirdPage) Then
            If (Not m_IsMoveToFinalPage) Then
                If (ValidateStep3() < 0) Then
                    e.Handled = True
                    Return
                End If
                ' Only the online path records the code with the service. The offline path stops
                ' after ValidateStep3.
                If (Not m_IsProceedWithActivation) Then
                    If (SaveActivation() < 0) Then
                        e.Handled = True
                        Return
                    End If
                End If
            End If
            m_IsMoveToFinalPage = True
        End If
    End Sub

    ''' <summary>
    ''' On the offline path, committing the first page jumps straight to the third page and unlocks
    ''' the code box for manual entry. Online, the box stays read-only because the code is filled in
    ''' by GenerateActivationCode.
    ''' </summary>
    Private Sub FirstPage_PageCommit(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstPage.PageCommit
        If (m_IsProceedWithActivation) Then
            Me.WizardControlActivation.SelectedPage = Me.ThirdPage
            txtActivationCode.Properties.ReadOnly = False
        Else
            txtActivationCode.Properties.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Makes two service calls in order: first it registers the customer for the serial, then it
    ''' saves the code against the identification ID and serial. A negative result from either call
    ''' shows an error and returns -1. For example, -7 from the save shows "Invalid Activation
    ''' Code!!!", while -3 shows the generic message with "Error Code: -3".
    ''' </summary>
    Private Function SaveActivation() As Integer
        Dim lRet As Integer = 0
        Dim objAct As New eStockOnlineActivation.Activation()
        If (ChkWithProxy.Checked) Then objAct.Credentials = System.Net.CredentialCache.DefaultCredentials

        Dim strActivationCode As String = txtActivationCode.Text.Trim()

        ' In the free version, company ID -1 is sent to both calls in place of m_CompanyID.
        If (Activation.g_IsFreeVersion) Then
            m_CompanyID = -1
        End If

        Dim blnAlreadyActived As Boolean = False
        Dim iRet As Integer = objAct.InsertCustomerRecordByProductSerial(txtProductSerialNo.Text, m_CompanyID)
        If (iRet < 0) Then
            ' The failing return value is put into the message, so support can see which step
            ' failed.
            XtraMessageBox.Show(LookAndFeel, My.Resources.Msg_0081 & vbCrLf + "Error Code: " + CStr(iRet) & vbCrLf + "Service Unavailable, please try again ", My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return -1
        End If
        ' m_CompanyID is passed for both of the last two arguments.
        iRet = objAct.SavePDAActivationCode(txtActivationCode.Text.Trim, txtIdentificationID.Text.Trim(), txtProductSerialNo.Text.Trim(), m_CompanyID, m_CompanyID)
        If (iRet < 0) Then
            Select Case iRet
                Case -7
                    '"Activation code never registered"
                    XtraMessageBox.Show(LookAndFeel, "Invalid Activation Code!!!", My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case Else
                    XtraMessageBox.Show(LookAndFeel, My.Resources.Msg_0081 & vbCrLf + "Error Code: " + CStr(iRet) & vbCrLf + "Service Unavailable, please try again ", My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select

            Return -1
        ElseIf (iRet = 1) Then
        End If
        Return lRet
    End Function

    ''' <summary>
    ''' Returns True only when the service returns exactly the string "1" for this code and the
    ''' current identification ID. Any other reply gives False.
    ''' </summary>
    Public Function IsValidActivationCode(ByVal ActivationCode As String) As Boolean
        ' this step to ensure the activation code is belongs real customer 
        Dim bIsValidActivationCode As Boolean = True

        Dim objActivation As New eStockOnlineActivation.Activation()
        If (objActivation.IsActivationCodeCorrectGen(ActivationCode, txtIdentificationID.Text) = "1") Then
            bIsValidActivationCode = True
        Else
            bIsValidActivationCode = False
        End If
        Return bIsValidActivationCode
    End Function

    ''' <summary>
    ''' Looks up the package for the serial, then asks the service for a code built from the
    ''' identification ID and that package. The result is stored in Activation.ActivationCode even
    ''' when it is blank.
    ''' </summary>
    Private Sub GenerateActivationCode()
        Dim strActivationCode As String = String.Empty
        Dim objActivation As New eStockOnlineActivation.Activation()

        If (ChkWithProxy.Checked) Then objActivation.Credentials = System.Net.CredentialCache.DefaultCredentials

        Dim strPackageID As String = String.Empty
        strPackageID = objActivation.GetPackageModuleByProductSerial(txtProductSerialNo.Text.Trim())

        strActivationCode = objActivation.GenerateMobileActivationCode(txtIdentificationID.Text.Trim(), strPackageID)
        Activation.ActivationCode = strActivationCode
        ' A non-blank code fills the box and hides the retry button. A blank result shows the
        ' retry button, so cmdGenAgain_Click can call this method again.
        If (strActivationCode.Trim() <> String.Empty) Then
            txtActivationCode.Text = strActivationCode
            cmdGenAgain.Visible = False
        Else
            XtraMessageBox.Show(LookAndFeel, "Sorry, please try again or click Generate button again to get the activation code for use in next process", My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            cmdGenAgain.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' On the online path, the code is generated as the user leaves the second page. Otherwise only
    ''' the prompt text changes.
    ''' </summary>
    Private Sub SecondPage_PageCommit(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondPage.PageCommit
        If (Not m_IsProceedWithActivation) Then
            txtActivationCode.Properties.NullText = "Click Generate Button Below to get your Activation Code"
            GenerateActivationCode()
        Else
            txtActivationCode.Properties.NullText = "Click Generate Again Button Below to get your Activation Code"
        End If

    End Sub

    Private Sub cmdGenAgain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGenAgain.Click
        GenerateActivationCode()
    End Sub

    ''' <summary>
    ''' Each flag records that a page's checks have passed: the first page, the second page's
    ''' credentials, and the third page's code. Matching EditValueChanged handlers reset them.
    ''' </summary>
    Private m_IsContinueGetActivationInfo As Boolean = False
    Private m_IsVerifiedEmailPassword As Boolean = False
    Private m_IsMoveToFinalPage As Boolean = False
    ''' <summary>
    ''' True selects the offline path. NextClick sets it on the first page, and most later steps
    ''' branch on it.
    ''' </summary>
    Private m_IsProceedWithActivation As Boolean = False

    ''' <summary>
    ''' Changing the serial means the first page's checks must run again.
    ''' </summary>
    Private Sub txtProductSerialNo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProductSerialNo.EditValueChanged
        m_IsContinueGetActivationInfo = False
    End Sub

    ''' <summary>
    ''' Changing the email means the credentials must be verified again.
    ''' </summary>
    Private Sub txtEmail_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.EditValueChanged
        m_IsVerifiedEmailPassword = False
    End Sub

    ''' <summary>
    ''' Changing the password also means the credentials must be verified again.
    ''' </summary>
    Private Sub txtPassword_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.EditValueChanged
        m_IsVerifiedEmailPassword = False
    End Sub

    ''' <summary>
    ''' Changing the code means the third page must be validated, and on the online path saved,
    ''' again.
    ''' </summary>
    Private Sub txtActivationCode_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActivationCode.EditValueChanged
        m_IsMoveToFinalPage = False
    End Sub

    ''' <summary>
    ''' On the offline path the third page was reached straight from the first. Back therefore calls
    ''' SetPreviousPage as well as the button's own backward move.
    ''' </summary>
    Private Sub WizardControlActivation_PrevClick(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardCommandButtonClickEventArgs) Handles WizardControlActivation.PrevClick
        If (Me.WizardControlActivation.SelectedPage Is ThirdPage) Then
            If (m_IsProceedWithActivation = True) Then
                Me.WizardControlActivation.SetPreviousPage()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' The skin comes from the shared Activation.g_strskinName, so this form matches the rest of
    ''' the application.
    ''' </summary>
    Private Sub XtraFrmPDAActivation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DefaultLookAndFeel1.LookAndFeel.SkinName = Activation.g_strskinName
    End Sub

    ''' <summary>
    ''' Reaching FinalPage is the only point where the code and the success flag are written to the
    ''' shared Activation members.
    ''' </summary>
    Private Sub WizardControlActivation_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageChangedEventArgs) Handles WizardControlActivation.SelectedPageChanged
        If (e.Page Is FinalPage) Then
            Activation.PDAActivationCode = txtActivationCode.Text
            Activation.ActivatedSuccess = True
        End If
    End Sub

    ''' <summary>
    ''' Checking the offline option clears the proxy option. Unchecking it leaves the proxy setting
    ''' unchanged.
    ''' </summary>
    Private Sub chkProceedWithActivation_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProceedWithActivation.CheckedChanged
        If (chkProceedWithActivation.Checked) Then
            ChkWithProxy.Checked = False
        End If
    End Sub

End Class
