Imports System.Text
Imports System.IO
Imports DevExpress.XtraWizard
Imports System.Net

''' <summary>
''' Wizard form that activates the product in three input steps. Page one takes a product serial
''' number, page two takes a web email and password, and page three takes an activation code.
''' Reaching the final page writes the package module file. The blnIsValidToActivation flag picks an
''' offline path that skips every web call and goes straight from the first page to the third.
''' </summary>
Public Class XtraFrmNewActivation

    ''' <summary>
    ''' Each Init* flag becomes True once its page passes Next validation, so pressing Next again
    ''' skips the checks. The EditValueChanged handler of the related text box sets it back to
    ''' False, so any edit forces a fresh check.
    ''' </summary>
    Dim InitValidateProductSerialNo As Boolean = False
    Dim InitValidateEmailPassword As Boolean = False
    Dim InitValidateActivationCode As Boolean = False
    ''' <summary>
    ''' True selects the offline path. It is set on the first page when the proceed checkbox is
    ''' ticked or no internet connection is found. While True, the credential check, code generation
    ''' and code registration on the service are skipped, and the third page creates the license
    ''' file directly.
    ''' </summary>
    Dim blnIsValidToActivation As Boolean = False

    ''' <summary>
    ''' Refills the identification box on every page commit, so the export, code generation and ID
    ''' rewriting below always read the current machine identifier.
    ''' </summary>
    Private Sub ActivationWizard_PageCommit(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActivationWizard.PageCommit
        txtIdentificationID.Text = Activation.GetIdentificationID()

    End Sub

    Private Sub cmdSaveAsText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSaveAsText.Click
        ' The exported file embeds the serial number, so nothing is written until one is entered.
        If ValidateProductSerialNumberFields() < 0 Then
            Exit Sub
        End If

        ExportIdentificationIDtoTextFile()
    End Sub

    ''' <summary>
    ''' Returns 0 when the serial box holds real text. Blank input, or input equal to the box's
    ''' placeholder NullText, shows a message and returns -1. Callers only test for a negative
    ''' result.
    ''' </summary>
    Private Function ValidateProductSerialNumberFields() As Integer
        Dim intResult As Integer = 0
        'Checking for empty product serial number

        If txtProductSerialNo.Text.Trim() = String.Empty OrElse _
            txtProductSerialNo.Text.Trim().Equals(txtProductSerialNo.Properties.NullText) Then

            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_007, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            intResult = -1

            Return intResult
        End If


        Return intResult

    End Function

    ''' <summary>
    ''' Uses the same 0/-1 convention. It checks the email, then the password, for blank or
    ''' placeholder text. On the online path only, it then has the service verify the credentials
    ''' and that the serial number belongs to that email. The first failing check shows its own
    ''' message and returns -1.
    ''' </summary>
    Private Function ValidateEmailPasswordFields() As Integer
        Dim intResult As Integer = 0

        'if email is empty then need to alert user
        If txtEmail.Text.Trim() = String.Empty OrElse _
            txtEmail.Text.Trim().Equals(txtEmail.Properties.NullText) Then

            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0015, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            intResult = -1

            Return intResult
        End If
        'if password is empty then need to alert user
        If txtPassword.Text.Trim() = String.Empty OrElse _
           txtPassword.Text.Trim().Equals(txtPassword.Properties.NullText) Then

            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0016, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            intResult = -1

            Return intResult
        End If

        ' On the offline path no web connection is used, so the empty-field checks above decide
        ' alone.
        If Me.blnIsValidToActivation = False Then
            'Validate Email id and password
            Dim eStoreCard As New Chronos.LansaLor.Licensing.eStockOnlineActivation.Activation()
            ' When the proxy box is ticked, the service client sends the current Windows user's
            ' default credentials with its requests.
            If Me.ChkWithProxy.Checked = True Then
                eStoreCard.Credentials = CredentialCache.DefaultCredentials
            End If
            ' The service signals rejection with a negative return value. The serial-to-email
            ' check runs only after the credentials are accepted.
            If eStoreCard.IsValidWebCredential(txtEmail.Text.Trim().Trim(), txtPassword.Text.Trim()) < 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0017, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            Else

                'Validate product serial number and web login email
                If eStoreCard.IsValidProductSerialNumberByEmail(txtProductSerialNo.Text, txtEmail.Text.Trim()) < 0 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0018, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return -1
                End If

            End If
        End If

        Return intResult

    End Function

    ''' <summary>
    ''' Returns -1 for a blank or placeholder code, and also when IsValidActivationCode rejects the
    ''' code, which shows its own message. Otherwise it returns 0. As a side effect of that call,
    ''' the decoded code is stored in Activation.ActivationCode.
    ''' </summary>
    Private Function ValidateActivationCodeFields() As Integer
        Dim intResult As Integer = 0
        'Checking for empty activation code

        If txtActivationCode.Text.Trim() = String.Empty OrElse _
            txtActivationCode.Text.Trim().Equals(txtActivationCode.Properties.NullText) Then

            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0020, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            intResult = -1

            Return intResult
        End If


        If IsValidActivationCode(txtActivationCode.Text.Trim()) = False Then
            intResult = -1

            Return intResult
        End If




        Return intResult

    End Function

    ''' <summary>
    ''' Builds an INI-style text with [System], [Hardware], [Operating System], [Software],
    ''' [Identification] and [Date Generated] sections, then saves it to a file the user picks. Any
    ''' exception is shown in a message box instead of being passed to the caller.
    ''' </summary>
    Private Sub ExportIdentificationIDtoTextFile()

        Try
            Dim results As DialogResult
            Dim str As StringBuilder = New StringBuilder()

            str.Append("[System]" + vbCrLf + "PCName=")
            str.Append(Environment.MachineName + vbCrLf)
            str.Append(vbCrLf)
            str.Append("[Hardware]" + vbCrLf)
            str.Append("HardDriveSerialNo=" + vbCrLf)
            str.Append("ProcessorID=" + Environment.MachineName)
            str.Append(vbCrLf + vbCrLf + "[Operating System]" + vbCrLf)
            str.Append("UserLogon=" + Environment.UserName)
            str.Append(vbCrLf)
            str.Append("OS=" + Environment.OSVersion.ToString)
            str.Append(vbCrLf + vbCrLf + "[Software]" + vbCrLf)
            str.Append("ProductSerialNo=" + txtProductSerialNo.Text.Trim + "")
            str.Append(vbCrLf + vbCrLf + "[Identification]" + vbCrLf)
            str.Append("ID=" + txtIdentificationID.Text.Trim() + "")
            str.Append(vbCrLf)
            str.Append(vbCrLf)
            str.Append(vbCrLf)
            str.Append(vbCrLf)
            str.Append(vbCrLf)
            str.Append("[Date Generated]")
            str.Append(vbCrLf)
            ' The timestamp uses the shared g_datetimeconst format pattern.
            str.Append("DateStamp=" + Format(Now(), g_datetimeconst))
            str.Append(vbCrLf + vbCrLf)

            ' The dialog suggests the machine name as the file name. DefaultExt adds .txt when the
            ' user types a name without an extension.
            Dim newdlg As SaveFileDialog = New SaveFileDialog()
            newdlg.DefaultExt = "txt"
            newdlg.FileName = Environment.MachineName
            Dim chosenFile As String
            chosenFile = Environment.MachineName
            ' If the user cancels or leaves the name blank, nothing is written.
            results = newdlg.ShowDialog()
            If (results = Windows.Forms.DialogResult.OK) Then
                If (Not (newdlg.FileName.Trim() = String.Empty)) Then
                    chosenFile = newdlg.FileName
                    ' StreamWriter with a path creates the file, or overwrites it if it already
                    ' exists.
                    Dim FileWrite As New StreamWriter(chosenFile)
                    FileWrite.Write(str.ToString())
                    FileWrite.Close()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Validates the page being left. Setting e.Handled to True cancels the move, so the user stays
    ''' on the current page. Each page's checks run only while its Init flag is False, and the flag
    ''' is set only after every check on that page has passed.
    ''' </summary>
    Private Sub WizardControlActivation_NextClick(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardCommandButtonClickEventArgs) Handles WizardControlActivation.NextClick

        If Me.WizardControlActivation.SelectedPage Is FirstPage Then
            If InitValidateProductSerialNo = False Then
                If ValidateProductSerialNumberFields() < 0 Then
                    e.Handled = True
                    Exit Sub
                End If

                'IF VALID LICENSE KEY
                If chkProceedWithActivation.Checked = True Then
                    DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0019, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.blnIsValidToActivation = True
                Else
                    ' Without a connection, the wizard falls back to the offline path instead of
                    ' blocking the user.
                    If Not IsInternetConnectionAvailable() Then
                        DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_No_NetConnection, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.blnIsValidToActivation = True
                    Else


                        ' Online path: the serial must exist on the service and must not already
                        ' be activated. Either failure keeps the user on this page with
                        ' InitValidateProductSerialNo still False, so both checks run again on the
                        ' next click.
                        Me.blnIsValidToActivation = False
                        Dim eStoreCard As New Chronos.LansaLor.Licensing.eStockOnlineActivation.Activation()
                        If Me.ChkWithProxy.Checked = True Then
                            eStoreCard.Credentials = CredentialCache.DefaultCredentials
                        End If
                        If eStoreCard.IsValidProductSerialNumber(txtProductSerialNo.Text.Trim()) < 0 Then
                            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0021, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            e.Handled = True
                            Exit Sub
                        End If
                        If eStoreCard.IsValidProductSerialNumberAlreadyActivated(txtProductSerialNo.Text.Trim()) < 0 Then
                            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0022, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            e.Handled = True
                            Exit Sub
                        End If
                    End If
                End If
            End If



            ' Reached only when no check failed, because every failure exits first.
            InitValidateProductSerialNo = True
        ElseIf Me.WizardControlActivation.SelectedPage Is SecondPage Then
            If InitValidateEmailPassword = False Then
                If ValidateEmailPasswordFields() < 0 Then
                    e.Handled = True
                    Exit Sub
                End If
            End If

            InitValidateEmailPassword = True
        ElseIf Me.WizardControlActivation.SelectedPage Is ThirdPage Then
            If InitValidateActivationCode = False Then
                If ValidateActivationCodeFields() < 0 Then
                    e.Handled = True
                    Exit Sub
                End If

                ' Online, the code is registered through the service, which may also create the
                ' local license file. Offline, the license file is created here directly.
                If Me.blnIsValidToActivation = False Then
                    'check If activationcode already registered On eStore card
                    If CheckActivationCodeAlreadyRegisteredOnEStoreCard() < 0 Then
                        e.Handled = True
                        Exit Sub
                    End If

                Else
                    'Valid offline activation, then create license country directly.
                    If CreateLicenseFile() < 0 Then
                        e.Handled = True
                        Exit Sub
                    End If
                End If

                ' Once files exist, the last license entry is tested. If it is marked transferred,
                ' activation is refused, the application switches to free-version mode, and the
                ' wizard stays on this page.
                If Activation.g_License.LicenseCount > 0 AndAlso Activation.g_License.IsLicenseTransferred(Activation.g_License(Activation.g_License.LicenseCount - 1)) Then

                    DevExpress.XtraEditors.XtraMessageBox.Show(My.Resources.Msg_Extend_Lic_Count_Error, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Activation.g_IsFreeVersion = True

                    e.Handled = True
                    Exit Sub
                End If

            End If

            InitValidateActivationCode = True
        End If

    End Sub
    ''' <summary>
    ''' On leaving the first page, the offline path jumps straight to the third page and unlocks the
    ''' code box for typing. On the online path the box stays read-only because the code is
    ''' generated from the web.
    ''' </summary>
    Private Sub FirstPage_PageCommit(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstPage.PageCommit
        If Me.blnIsValidToActivation = True Then

            WizardControlActivation.SelectedPage = Me.ThirdPage
            txtActivationCode.Properties.ReadOnly = False
        Else
            txtActivationCode.Properties.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Online registration proceeds in order. It inserts a customer record for the serial and
    ''' rewrites the identification ID with m_CompanyID. It then regenerates and validates the code
    ''' for that new ID, and saves the code on the service. When the save returns 1, it creates the
    ''' local license file. It returns 0 on success, and also after the insert-customer error
    ''' message. All other failures return -1.
    ''' </summary>
    Private Function CheckActivationCodeAlreadyRegisteredOnEStoreCard() As Integer
        Dim intResult As Integer = 0
        Dim eStoreCard As New Chronos.LansaLor.Licensing.eStockOnlineActivation.Activation()
        If Me.ChkWithProxy.Checked = True Then
            eStoreCard.Credentials = CredentialCache.DefaultCredentials
        End If
        Dim strActivationCode As String = txtActivationCode.Text.Trim()

        'temporary variable.  I don't know with API why no Customer ID returned.
        If Activation.g_IsFreeVersion = True Then
            m_CompanyID = -1
        End If

        Dim blnIsInsertNewCust As Boolean = False
        Dim intResultInertCust As Integer = eStoreCard.InsertCustomerRecordByProductSerial(txtProductSerialNo.Text, m_CompanyID)
        If intResultInertCust < 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0081 & vbNewLine & vbNewLine & My.Resources.Msg_Error_Code_Title & CType(intResultInertCust, String) & " " & My.Resources.Msg_Error_Code_Msg, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return 0
        End If

        Dim strIdentificationID As String = txtIdentificationID.Text.Trim()
        Dim strIdParts() As String
        Dim intCustomerID As Integer
        Dim strIdPart3, strIdPart4 As String
        Dim intIdPart2 As Integer
        ' The ID is expected to have four dash-separated parts, and only the first part is
        ' replaced. For example, "12-345-AB-CD" with company 77 becomes "77-345-AB-CD". CInt
        ' throws if the first or second part is not numeric. With any other part count, the ID and
        ' code stay as they are and the save below uses the current text.
        strIdParts = strIdentificationID.Split(CChar("-"))
        If strIdParts.Length = 4 Then
            intCustomerID = CInt(strIdParts(0).Trim())
            intIdPart2 = CInt(strIdParts(1).Trim())
            strIdPart3 = strIdParts(2).Trim()
            strIdPart4 = strIdParts(3).Trim()
            intCustomerID = m_CompanyID
            txtIdentificationID.Text = CStr(intCustomerID) & "-" & CStr(intIdPart2) & "-" & strIdPart3 & "-" & strIdPart4
            ' The activation code is tied to the identification ID, which was just rewritten, so
            ' it is generated again before validation.
            GenerateActivationCodeForUser()
            If Not IsValidActivationCode(txtActivationCode.Text) Then
                Return -1
            End If
        End If

        ' The code, ID, serial, company and a license entry are saved on the service. A negative
        ' result shows an error, with its own wording for -7, and returns -1.
        intResultInertCust = eStoreCard.SaveActivationCodeNew(txtActivationCode.Text.Trim(), txtIdentificationID.Text.Trim(), txtProductSerialNo.Text.Trim(), m_CompanyID, Activation.g_License(Activation.g_License.LicenseCount))
        If intResultInertCust < 0 Then
            Select Case intResultInertCust
                Case -7
                    DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, "The activation code could not be registered.", My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case Else
                    DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0081 & vbNewLine & vbNewLine & My.Resources.Msg_Error_Code_Title & CType(intResultInertCust, String) & " " & My.Resources.Msg_Error_Code_Msg, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
            Return -1
        End If

        ' Only a save result of exactly 1 creates the local license file here. Any other
        ' non-negative result skips it.
        If intResultInertCust = 1 AndAlso CreateLicenseFile() < 0 Then
            Return -1
        End If

        Return intResult
    End Function

    ''' <summary>
    ''' When licenses already exist, a numeric license code is built from the first six characters
    ''' of g_ActivationCode's first segment. Characters 1, 3 and 4 go through the license manager's
    ''' converters, and characters 2, 5 and 6 are copied as they are. The code is refused if that
    ''' license is transferred. The method then writes the license and counter files, updates the
    ''' counter, rebuilds g_License and requires VerifiedLicenseResult = 1. It returns 0, or -1
    ''' after a message.
    ''' </summary>
    Public Function CreateLicenseFile() As Integer
        Dim intResult As Integer = 0
        If Activation.g_License.LicenseCount > 0 Then
            If Activation.g_ActivationCode = String.Empty Then
                Return -1
            End If
            ' The first segment needs at least six characters or the indexing throws. The combined
            ' string must also parse as an Integer in the CType below.
            Dim strArrayActivationCode() As String = (Activation.g_ActivationCode).Split(CChar("-"))
            Dim strLicenseCode As String = Activation.g_License.ConvertChartoInteger(strArrayActivationCode(0).Trim()(0)) & strArrayActivationCode(0).Trim()(1) & Activation.g_License.ConvertSpecifiedChartoInteger(strArrayActivationCode(0).Trim()(2)) & Activation.g_License.ConvertIDChartoInteger(strArrayActivationCode(0).Trim()(3)) & strArrayActivationCode(0).Trim()(4) & strArrayActivationCode(0).Trim()(5)
            'Check license is transfered 
            If Activation.g_License.IsLicenseTransferred(CType(strLicenseCode, Integer)) Then
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Resources.Msg_License_Transferred, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return -1
            End If
        End If
        ' OrElse stops at the first failure, so the counter files are not created when the license
        ' files fail.
        If Activation.g_License.CreateLicenseFiles(txtProductSerialNo.Text) = False OrElse Activation.g_License.CreateCounterFiles() = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0080, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            intResult = -1

            Return intResult
        End If

        If Activation.g_License.UpdateCounterFile(String.Empty, String.Empty) = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0083, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            intResult = -1

            Return intResult
        End If

        'Verify license
        Activation.g_License = New clsLicenseManager(Activation.g_PublisherName, Activation.g_ApplicationName)
        Activation.g_License.VerifyLicenseKey()
        If Activation.g_License.VerifiedLicenseResult <> 1 Then
            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0081 & "  " & My.Resources.Msg_COM_ERROR_CODE & "  " & Activation.g_License.VerifiedLicenseResult & "  ", My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            intResult = -1

            Return intResult
        End If

        Return intResult
    End Function

    ''' <summary>
    ''' Splits the code on dashes and requires at least seven segments. Segments 0–4 are rejoined
    ''' and decoded as one string, segment 6 is decoded, and segment 5 is kept raw. An optional
    ''' segment 7 is also decoded. The pieces are reassembled and split again, then field lengths
    ''' and machine binding are checked. Every rejection shows the same message and returns False.
    ''' </summary>
    Public Function IsValidActivationCode(ByVal ActivationCode As String) As Boolean
        Dim blnResult As Boolean = True

        Dim strAc As String = ActivationCode.Trim()
        Dim objAc() As String = strAc.Split(CChar("-"))
        ' The Yes/No answer of this message is ignored, and the result is False either way.
        If objAc.Length < 7 Then
            Dim res As DialogResult
            res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
            Return False
        End If
        Dim objCd As New clsEncode_Decode
        Dim strActCd As String
        Dim strExpDate As String
        Dim strTknId As String
        Dim strPtFullActCd As String

        strActCd = objAc(0) & "-" & objAc(1) & "-" & objAc(2) & "-" & objAc(3) & "-" & objAc(4)
        strActCd = objCd.Decode(strActCd)

        strExpDate = objCd.Decode(objAc(6))
        strTknId = objAc(5)

        If objAc.Length > 7 Then
            Dim strModCd As String

            strModCd = objCd.Decode(objAc(7))
            strPtFullActCd = strActCd & "-" & strTknId & "-" & strExpDate & "-" & strModCd
        Else
            strPtFullActCd = strActCd & "-" & strTknId & "-" & strExpDate

        End If

        ' The re-split only lines up with the index checks below if decoding segments 0–4 yields
        ' five dash-separated fields. Those five fields, plus the token and the expiry, give
        ' seven.
        Dim objAcKey() As String = strPtFullActCd.Trim().Split(CChar("-"))
        ' The code is stored before any check runs, so a rejected code still leaves
        ' Activation.ActivationCode set.
        Activation.ActivationCode = strPtFullActCd
        If objAcKey.Length < 7 Then
            Dim res As DialogResult
            res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            blnResult = False
            Return blnResult
        End If
        If objAcKey(0).Length <> 6 Then
            Dim res As DialogResult
            res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            blnResult = False
            Return blnResult
        End If
        If objAcKey(1).Length <> 5 Then
            Dim res As DialogResult
            res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            blnResult = False
            Return blnResult
        End If

        If objAcKey(2).Trim() = String.Empty Then
            Dim res As DialogResult
            res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            blnResult = False
            Return blnResult
        End If

        If objAcKey(3).Trim() = String.Empty Then
            Dim res As DialogResult
            res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            blnResult = False
            Return blnResult
        End If

        If objAcKey(4).Trim() = String.Empty Then
            Dim res As DialogResult
            res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            blnResult = False
            Return blnResult
        End If

        If objAcKey(6).Length <> 6 Then
            Dim res As DialogResult
            res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            blnResult = False
            Return blnResult
        End If

        ' Field 1 has already been checked to be 5 characters, so indexes 3 and 4 exist. The
        ' converted fourth character followed by the fifth must form an integer. For example, a
        ' conversion result of "1" and a fifth character "2" give "12". The same text becomes
        ' expDate below.
        If Not IsInteger(CType(Activation.g_License.ConvertChartoInteger(objAcKey(1).Trim()(3)), String) & CType(objAcKey(1).Trim()(4), String)) Then
            Dim res As DialogResult
            res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            blnResult = False
            Return blnResult
        End If


        ' Val turns a non-digit first character of field 1 into 0 before the char conversion.
        Dim modCode As String = Activation.g_License.ConvertIntegerToChar(Val(objAcKey(1).Trim()(0))) & CType(objAcKey(2).Trim()(0), String)
        Dim expDate As Integer = CType(Activation.g_License.ConvertChartoInteger(objAcKey(1).Trim()(3)), String) & CType(objAcKey(1).Trim()(4), String)
        ' Substring(1, 7) throws when field 2 is shorter than eight characters. Only field 2's
        ' non-empty check comes earlier.
        Dim prodID As String = objAcKey(2).Trim().Substring(1, 7) & objAcKey(4).Trim()
        Dim hardDriveID As String = objAcKey(3).Trim()

        ' When modCode is "0", the code must match both the default hard drive and the default
        ' processor ID. Otherwise it is rejected only when both machine values differ, so a match
        ' on either the MAC-based or the HDD value is enough.
        If modCode = "0" Then
            If hardDriveID <> Activation.g_License.g_DefaultHardDrive OrElse prodID <> Activation.g_License.g_DefaultProcessorID Then
                Dim res As DialogResult
                res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                blnResult = False
                Return blnResult
            End If
        Else
            If prodID <> Activation.g_License.GetMachineInfo("MAC") AndAlso hardDriveID <> Activation.g_License.GetMachineInfo("HDD") Then
                Dim res As DialogResult
                res = DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0078, My.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                blnResult = False
                Return False
            End If
        End If



        Return blnResult
    End Function
    ''' <summary>
    ''' Gets the package module for the serial from the service, plus a module code derived from the
    ''' decoded serial. It then generates a code for the current identification ID. A non-empty
    ''' result is stored, shown, and the regenerate button is hidden. An empty result shows a
    ''' message and reveals the button so the user can retry.
    ''' </summary>
    Private Sub GenerateActivationCodeForUser()
        Dim activationCode As String = String.Empty
        Dim eStoreCard As New Chronos.LansaLor.Licensing.eStockOnlineActivation.Activation()
        If Me.ChkWithProxy.Checked = True Then
            eStoreCard.Credentials = CredentialCache.DefaultCredentials
        End If
        Dim objCdNew As New clsEncode_Decode
        Dim strModuleCodeResult As String = String.Empty
        strModuleCodeResult = eStoreCard.GetPackageModuleByProductSerial(txtProductSerialNo.Text.Trim())

        activationCode = eStoreCard.GenerateActivationCodeNew(String.Empty, txtIdentificationID.Text.Trim(), eStoreCard.GenerateModuleCodeUsingProductSerialNumber(objCdNew.Decode(txtProductSerialNo.Text.Trim())), strModuleCodeResult)
        Activation.ActivationCode = activationCode
        If activationCode.Trim() <> String.Empty Then
            txtActivationCode.Text = activationCode
            cmdGenAgain.Visible = False
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show(Me.LookAndFeel, My.Resources.Msg_0060, My.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            cmdGenAgain.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' On leaving the second page, the online path sets the placeholder and generates the code
    ''' right away. The offline path only sets a placeholder, and the user types the code.
    ''' </summary>
    Private Sub SecondPage_PageCommit(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondPage.PageCommit
        If Me.blnIsValidToActivation = False Then
            txtActivationCode.Properties.NullText = My.Resources.Msg_GENERATED_FROM_WEB_CONNECTION
            GenerateActivationCodeForUser()
        Else
            txtActivationCode.Properties.NullText = My.Resources.Msg_GENERATED_FROM_IDENTIFICATIONID

        End If
    End Sub
    ''' <summary>
    ''' Retries generation after the service returned an empty code.
    ''' </summary>
    Private Sub cmdGenAgain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGenAgain.Click
        GenerateActivationCodeForUser()
    End Sub

    ''' <summary>
    ''' An edited serial must be validated again, including the online existence and
    ''' already-activated checks.
    ''' </summary>
    Private Sub txtProductSerialNo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProductSerialNo.EditValueChanged
        InitValidateProductSerialNo = False
    End Sub

    Private Sub txtEmail_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.EditValueChanged
        InitValidateEmailPassword = False
    End Sub

    Private Sub txtPassword_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.EditValueChanged
        InitValidateEmailPassword = False
    End Sub

    ''' <summary>
    ''' An edited code is validated, and registered or turned into a license, again on the next
    ''' click.
    ''' </summary>
    Private Sub txtActivationCode_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActivationCode.EditValueChanged
        InitValidateActivationCode = False
    End Sub

    ''' <summary>
    ''' Only the third page on the offline path gets extra handling here, because the second page
    ''' was skipped going forward.
    ''' </summary>
    Private Sub WizardControlActivation_PrevClick(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardCommandButtonClickEventArgs) Handles WizardControlActivation.PrevClick

        If Me.WizardControlActivation.SelectedPage Is ThirdPage Then
            If Me.blnIsValidToActivation = True Then
                'Going back the web connection version where need enter email and password again and again if link back to hardware version.
                Me.WizardControlActivation.SetPreviousPage()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub XtraFrmNewActivation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the skin name held in the shared Activation state.
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = Activation.g_strskinName

    End Sub

    ''' <summary>
    ''' Runs when the final page is reached. Online, the module code from the service is trimmed,
    ''' upper-cased and mapped to a report module constant, with any unknown value mapping to
    ''' STR_REPORT_V. Offline, the existing ActivateModule value is mapped the same way, but only if
    ''' it is non-empty. The package module file is written in either case, and ActivatedSuccess is
    ''' set even when the offline value was empty.
    ''' </summary>
    Private Sub WizardControlActivation_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageChangedEventArgs) Handles WizardControlActivation.SelectedPageChanged
        If e.Page Is Me.FinalPage Then
            If Me.blnIsValidToActivation = False Then
                Dim eStoreCard As New Chronos.LansaLor.Licensing.eStockOnlineActivation.Activation()
                If Me.ChkWithProxy.Checked = True Then
                    eStoreCard.Credentials = CredentialCache.DefaultCredentials
                End If

                Dim strModuleCode As String = eStoreCard.GetPackageModuleByProductSerial(txtProductSerialNo.Text.Trim()).Trim().ToUpper()

                Select Case strModuleCode
                    Case My.Resources.STR_MODULE_EXPROTE
                        Activation.ActivateModule = My.Resources.STR_REPORT_E
                    Case My.Resources.STR_MODULE_SMART
                        Activation.ActivateModule = My.Resources.STR_REPORT_S
                    Case My.Resources.STR_MODULE_ALL
                        Activation.ActivateModule = My.Resources.STR_REPORT_EVSP
                    Case My.Resources.STR_MODULE_PRAHA
                        Activation.ActivateModule = My.Resources.STR_REPORT_EV
                    Case My.Resources.STR_MODULE_PLUS
                        Activation.ActivateModule = My.Resources.STR_REPORT_SP
                    Case Else
                        Activation.ActivateModule = My.Resources.STR_REPORT_V
                End Select


                Activation.CreatePackageModuleFile(Activation.ActivateModule)
            Else
                If Activation.ActivateModule.Trim() <> String.Empty Then
                    Select Case Activation.ActivateModule
                        Case My.Resources.STR_MODULE_EXPROTE
                            Activation.ActivateModule = My.Resources.STR_REPORT_E
                        Case My.Resources.STR_MODULE_SMART
                            Activation.ActivateModule = My.Resources.STR_REPORT_S
                        Case My.Resources.STR_MODULE_ALL
                            Activation.ActivateModule = My.Resources.STR_REPORT_EVSP
                        Case My.Resources.STR_MODULE_PRAHA
                            Activation.ActivateModule = My.Resources.STR_REPORT_EV
                        Case My.Resources.STR_MODULE_PLUS
                            Activation.ActivateModule = My.Resources.STR_REPORT_SP
                        Case Else
                            Activation.ActivateModule = My.Resources.STR_REPORT_V
                    End Select
                    Activation.CreatePackageModuleFile(Activation.ActivateModule)
                End If
            End If

            Activation.ActivatedSuccess = True
        End If
    End Sub

    ''' <summary>
    ''' Ticking proceed selects the offline path, which makes no web calls, so the proxy option is
    ''' cleared.
    ''' </summary>
    Private Sub chkProceedWithActivation_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProceedWithActivation.CheckedChanged
        If chkProceedWithActivation.Checked = True Then
            Me.ChkWithProxy.Checked = False
        End If
    End Sub
End Class
