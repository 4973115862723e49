Imports DevExpress.XtraEditors
Imports Chronos.LansaLor.Licensing.My.Resources

''' <summary>
''' A two-step activation wizard whose steps share pnlViewer: the company-information control is
''' shown first, and the activation-code control later replaces it. m_CurrentControl records which
''' step is on screen, and both cmdNext_Click and VerifyInput branch on it. Print and Email jump
''' straight to the activation-code step. The trial version instead finishes on the first step,
''' through GetActivationCode. Results leave the form through the Activation module globals, the
''' license and counter files, the company file and g_RefreshActivationStatus.
''' </summary>
Public Class XtraFrmCheckProductActivation
    ''' <summary>
    ''' A step key compared as a literal string in VerifyInput and cmdNext_Click, so it must match
    ''' their Case labels exactly. Any other value makes both Select Case blocks do nothing, and
    ''' VerifyInput then returns True without checking anything.
    ''' </summary>
    Private m_CurrentControl As String = "XtraUserCtrlEnterCompanyInfo"
    ''' <summary>
    ''' Read after the form closes. Only the Finish branch of cmdCancel_Click sets it True, and
    ''' FormClosing forces it back to False whenever m_bCancelActivation is still False.
    ''' </summary>
    Public g_RefreshActivationStatus As Boolean = False
    ''' <summary>
    ''' Set by the deliberate exits: confirmed Cancel, Finish, leaving from an empty activation
    ''' code, and answering No at the check on part 4. FormClosing then keeps whatever refresh value
    ''' that exit chose instead of clearing it.
    ''' </summary>
    Dim m_bCancelActivation As Boolean = False
    ''' <summary>
    ''' Created again on every Load and then reused for the whole session. VerifyInput,
    ''' UpdateCompanyFile, GetINIContents, SendEmailByOutlook and GetActivationCode all read its
    ''' fields directly. m_uctrlActivationInfo, by contrast, is replaced with a fresh instance by
    ''' Next, Print, Email and GetActivationCode, so text typed into an earlier instance is lost.
    ''' </summary>
    Dim m_uctrlCompInfo As XtraUserCtrlEnterCompanyInfo
    Dim m_uctrlActivationInfo As XtraUserCtrlEnterActivationCode
    Dim m_uctrlActivationOptions As XtraUserCtrlActivationOptions
    Dim m_bHasShowUptdAfterUsage As Boolean = False
    ''' <summary>
    ''' The rebuilt activation code: the decoded module code, the raw identification code and the
    ''' decoded license key, joined with dashes. VerifyInput validates this rebuilt form, not the
    ''' text as typed.
    ''' </summary>
    Dim m_strTemp_ActivationCode As String = ""
    ''' <summary>
    ''' -1 stands for no online customer ID. The value is read from and written to the company file,
    ''' passed to InsertCustomerRecord, and forced back to -1 for the free version before that call.
    ''' </summary>
    Dim m_iOnlineActivationID As Integer = -1

#Region "Verify Data Input"
    ''' <summary>
    ''' Validates the step named by m_CurrentControl and returns True only when every check passes.
    ''' On the company step, required fields are checked in order, and the first failure shows a
    ''' message and focuses that field. On the activation-code step, the code is parsed and checked,
    ''' the license and counter files are written according to the license type, and the license
    ''' manager is rebuilt and must report a verified result of 1.
    ''' </summary>
    Public Function VerifyInput() As Boolean
        ' The function result is set to False first, so every Exit Function and the Catch path
        ' return False. Only running past the End Select sets it True.
        Try
            'output default as false
            VerifyInput = False

            ' Check which user control is currently displayed
            Select Case m_CurrentControl
                Case "XtraUserCtrlEnterCompanyInfo"
                    ' Checks run from top to bottom and the first failing field wins, so
                    ' reordering them changes which field the user is sent to first. Address 2 to
                    ' 4, state, post code, position and URL are never required.
                    With m_uctrlCompInfo
                        ' Company name must not be empty
                        If .txtcompanyName.Text.Trim = String.Empty Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0068, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .txtcompanyName.SelectAll()
                            .txtcompanyName.Focus()
                            Exit Function
                        End If

                        'address1 must not be empty
                        If .txtAddress1.Text.Trim = String.Empty Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0069, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .txtAddress1.SelectAll()
                            .txtAddress1.Focus()
                            Exit Function
                        End If

                        'city must not empty
                        If .txtCity.Text.Trim = String.Empty Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0070, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .txtCity.SelectAll()
                            .txtCity.Focus()
                            Exit Function
                        End If

                        'Country must not empty
                        If .cboCountry.Text.Trim = String.Empty Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0072, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .cboCountry.SelectAll()
                            .cboCountry.Focus()
                            Exit Function
                        End If

                        'Contact person must not empty
                        If .txtContactPerson.Text.Trim = String.Empty Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0076, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .txtContactPerson.SelectAll()
                            .txtContactPerson.Focus()
                            Exit Function
                        End If

                        'Country Code must not empty
                        If .txtCountryCode.Text.Trim = String.Empty Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0077, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .txtCountryCode.SelectAll()
                            .txtCountryCode.Focus()
                            Exit Function
                        End If

                        'Tel No must not empty
                        If .txtPhone.Text.Trim = String.Empty Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0073, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .txtPhone.SelectAll()
                            .txtPhone.Focus()
                            Exit Function
                        End If

                        'Email must not empty
                        If .txtEmail.Text.Trim = String.Empty Then
                            XtraMessageBox.Show(LookAndFeel, msg_0051, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .txtEmail.SelectAll()
                            .txtEmail.Focus()
                            Exit Function
                        End If

                        'Fax No must not empty if fax country code not empty
                        If .txtFCountryCode.Text.Trim <> String.Empty And .txtFaxNo.Text.Trim = String.Empty Then
                            ' The two fax fields must be both filled or both empty. A fax country
                            ' code with an empty number fails here and focuses the number. An
                            ' empty code with a number fails at the next check and focuses the
                            ' code.
                            XtraMessageBox.Show(LookAndFeel, Msg_0075, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .txtFaxNo.SelectAll()
                            .txtFaxNo.Focus()
                            Exit Function
                        End If

                        'Fax Country Code must not empty if fax no not empty
                        If .txtFCountryCode.Text.Trim = String.Empty And .txtFaxNo.Text.Trim <> String.Empty Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0077, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .txtFCountryCode.SelectAll()
                            .txtFCountryCode.Focus()
                            Exit Function
                        End If

                        'Fax Country Code must be same as Country Code
                        If .txtFCountryCode.Text.Trim <> String.Empty And .txtFaxNo.Text.Trim <> String.Empty AndAlso .txtFCountryCode.Text.Trim <> .txtCountryCode.Text.Trim Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0089, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .txtFCountryCode.SelectAll()
                            .txtFCountryCode.Focus()
                            Exit Function
                        End If
                    End With

                Case "XtraUserCtrlEnterActivationCode"
                    Dim uctrlActivationCode As XtraUserCtrlEnterActivationCode = m_uctrlActivationInfo
                    Dim response As DialogResult

                    ' Activation code must not empty
                    If uctrlActivationCode.txtActivationCode.Text.Trim = String.Empty Then
                        ' An empty code is taken as a wish to leave. Yes cancels activation, keeps
                        ' the refresh flag False and closes the form; No returns focus to the box.
                        ' cmdNext_Click exits on empty text before calling here, so this prompt
                        ' comes into play only when the box is empty at the time VerifyInput runs.
                        response = XtraMessageBox.Show(LookAndFeel, Msg_ACTIVATE_BACK_TO_LOGIN_SCEEN, Msg_Title_QUES, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If response = Windows.Forms.DialogResult.Yes Then
                            ' We need to back to Login screen and should not allow user to access the system.
                            m_bCancelActivation = True
                            g_RefreshActivationStatus = False
                            Me.Close()
                            Exit Function
                        Else
                            uctrlActivationCode.txtActivationCode.SelectAll()
                            uctrlActivationCode.txtActivationCode.Focus()
                            Exit Function
                        End If
                    End If

                    ' The typed code must split on "-" into exactly seven parts. For every format
                    ' error below, the Yes/No box works the same way: Yes keeps the text selected
                    ' for editing and No clears it, with the two noted exceptions that also close
                    ' the form.
                    Dim sSplActivationCodeArr() As String = uctrlActivationCode.txtActivationCode.Text.Trim.Split("-"c)
                    If sSplActivationCodeArr.Length <> 7 Then
                        response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        If response = Windows.Forms.DialogResult.Yes Then
                            uctrlActivationCode.txtActivationCode.SelectAll()
                            uctrlActivationCode.txtActivationCode.Focus()
                            Exit Function
                        Else
                            uctrlActivationCode.txtActivationCode.Text = ""
                            Exit Function
                        End If
                    End If

                    ' Decode the Activation Code
                    Dim encdec As New clsEncode_Decode
                    Dim sModuleCode As String
                    Dim sIdentificationCode As String
                    Dim sLicenseKey As String
                    ' Parts 0 to 4 are rejoined with dashes and decoded together as one module
                    ' code. Part 6 is decoded on its own as the license key. Part 5, the
                    ' identification code, is kept as typed.
                    sModuleCode = encdec.Decode(sSplActivationCodeArr(0) & "-" & sSplActivationCodeArr(1) & "-" & sSplActivationCodeArr(2) & "-" & sSplActivationCodeArr(3) & "-" & sSplActivationCodeArr(4))
                    sLicenseKey = encdec.Decode(sSplActivationCodeArr(6))
                    sIdentificationCode = sSplActivationCodeArr(5)
                    Me.m_strTemp_ActivationCode = sModuleCode & "-" & sIdentificationCode & "-" & sLicenseKey

                    ' Split the activation code into an array for verification
                    Dim sActivationCodeArr() As String = Me.m_strTemp_ActivationCode.Trim.Split("-"c)
                    ' Published to the Activation module before any of the checks below run, so it
                    ' holds the rebuilt code even when validation then fails.
                    Activation.g_ActivationCode = Me.m_strTemp_ActivationCode

                    ' The rebuilt string must also split into seven parts. The two joining dashes
                    ' plus the undashed identification code mean the decoded pieces must contain
                    ' four dashes between them. When the decoded module code has no dash, index 0
                    ' is that module code, index 1 is the identification code, and indexes 2 to 6
                    ' come from the decoded license key, which is the layout the checks below
                    ' read.
                    If sActivationCodeArr.Length <> 7 Then
                        response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        If response = Windows.Forms.DialogResult.Yes Then
                            uctrlActivationCode.txtActivationCode.SelectAll()
                            uctrlActivationCode.txtActivationCode.Focus()
                            Exit Function
                        Else
                            uctrlActivationCode.txtActivationCode.Text = ""
                            Exit Function
                        End If
                    End If

                    ' Module code must be six characters long
                    If sActivationCodeArr(0).Length <> 6 Then
                        response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        If response = Windows.Forms.DialogResult.Yes Then
                            uctrlActivationCode.txtActivationCode.SelectAll()
                            uctrlActivationCode.txtActivationCode.Focus()
                            Exit Function
                        Else
                            uctrlActivationCode.txtActivationCode.Text = ""
                            Exit Function
                        End If
                    End If

                    ' Identification code must be five characters long
                    If sActivationCodeArr(1).Length <> 5 Then
                        ' A length of five also ensures that the Chars(0), Chars(3) and Chars(4)
                        ' reads on this part further down stay in range.
                        response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        If response = Windows.Forms.DialogResult.Yes Then
                            uctrlActivationCode.txtActivationCode.SelectAll()
                            uctrlActivationCode.txtActivationCode.Focus()
                            Exit Function
                        Else
                            uctrlActivationCode.txtActivationCode.Text = ""
                            Exit Function
                        End If
                    End If

                    ' Hard drive information must exist
                    If sActivationCodeArr(2).Trim = String.Empty Then
                        ' Index 2 supplies the second letter of the license type (its first
                        ' character) and part of the drive value (characters 1 to 7). Besides
                        ' being non-empty, it therefore needs at least eight characters; otherwise
                        ' Substring throws and the Catch reports Msg_0081.
                        response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        If response = Windows.Forms.DialogResult.Yes Then
                            uctrlActivationCode.txtActivationCode.SelectAll()
                            uctrlActivationCode.txtActivationCode.Focus()
                            Exit Function
                        Else
                            uctrlActivationCode.txtActivationCode.Text = ""
                            Exit Function
                        End If
                    End If

                    ' Processor ID information must exist
                    If sActivationCodeArr(3).Trim = String.Empty Then
                        ' Index 3, trimmed, is used unchanged as the processor value in the
                        ' machine comparison below.
                        response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        If response = Windows.Forms.DialogResult.Yes Then
                            uctrlActivationCode.txtActivationCode.SelectAll()
                            uctrlActivationCode.txtActivationCode.Focus()
                            Exit Function
                        Else
                            uctrlActivationCode.txtActivationCode.Text = ""
                            Exit Function
                        End If
                    End If

                    ' Index 4 is appended to the drive value below. Unlike most format checks,
                    ' answering No here also cancels activation, keeps the refresh flag False and
                    ' closes the form.
                    If sActivationCodeArr(4).Trim = String.Empty Then
                        response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        If response = Windows.Forms.DialogResult.Yes Then
                            uctrlActivationCode.txtActivationCode.SelectAll()
                            uctrlActivationCode.txtActivationCode.Focus()
                            Exit Function
                        Else
                            uctrlActivationCode.txtActivationCode.Text = ""
                            m_bCancelActivation = True
                            Me.g_RefreshActivationStatus = False
                            Me.Close()
                            Exit Function
                        End If
                    End If

                    ' Index 6 must be six characters because it is read as two-digit year, month
                    ' and day further down. Answering No here clears the box and closes the form
                    ' without setting m_bCancelActivation, so FormClosing leaves the refresh flag
                    ' False.
                    If sActivationCodeArr(6).Length <> 6 Then
                        response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        If response = Windows.Forms.DialogResult.Yes Then
                            uctrlActivationCode.txtActivationCode.SelectAll()
                            uctrlActivationCode.txtActivationCode.Focus()
                            Exit Function
                        Else
                            uctrlActivationCode.txtActivationCode.Text = ""
                            Me.Close()
                            Exit Function
                        End If
                    End If

                    ' Verify the fourth and fifth character of the identification code corresponds to license count
                    If Not IsInteger(Activation.g_License.ConvertChartoInteger(sActivationCodeArr(1).Trim.Chars(3)) & sActivationCodeArr(1).Trim.Chars(4)) Then
                        ' Characters 3 and 4 of the identification code form the evaluation
                        ' period. Character 3 goes through ConvertChartoInteger, character 4 is
                        ' appended as it is, and the joined text must be an integer. For example,
                        ' a converted 1 followed by "5" gives "15", which the CInt two lines below
                        ' turns into 15.
                        response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        If response = Windows.Forms.DialogResult.Yes Then
                            uctrlActivationCode.txtActivationCode.SelectAll()
                            uctrlActivationCode.txtActivationCode.Focus()
                            Exit Function
                        Else
                            uctrlActivationCode.txtActivationCode.Text = ""
                            Exit Function
                        End If
                    End If

                    ' Verify third through seventh character matches with the hard drive, processed ID and expiration date depending on the type of license key
                    Dim sLicenseType As String = Activation.g_License.ConvertIntegerToChar(Val(sActivationCodeArr(1).Trim.Chars(0))) & sActivationCodeArr(2).Trim.Chars(0)
                    Dim iEvaluationPeriod As Integer = CInt(Activation.g_License.ConvertChartoInteger(sActivationCodeArr(1).Trim.Chars(3)) & sActivationCodeArr(1).Trim.Chars(4))
                    ' The six characters of index 6 become year "20" plus the first two digits,
                    ' then month from the next two and day from the last two. A month or day
                    ' outside the calendar makes the Date constructor throw, which the Catch
                    ' reports as Msg_0081.
                    Dim dExpirationDate As Date = New Date(CInt("20" & sActivationCodeArr(6).Substring(0, 2)), CInt(sActivationCodeArr(6).Substring(2, 2)), CInt(sActivationCodeArr(6).Substring(4, 2)))
                    ' The drive value is characters 1 to 7 of index 2 followed by the whole of
                    ' index 4. Index 2's first character is not part of it, because that character
                    ' belongs to the license type.
                    Dim sHardDriveInfo As String = sActivationCodeArr(2).Trim.Substring(1, 7) & sActivationCodeArr(4).Trim
                    Dim sProcessorID As String = sActivationCodeArr(3).Trim
                    ' The license type is two letters: ConvertIntegerToChar of the numeric value
                    ' of the identification code's first character, followed by the first
                    ' character of index 2. For "SL" codes, the two parsed values are compared
                    ' with the license manager's stored default values rather than with values
                    ' read from this machine, and any mismatch is treated as a format error.
                    If sLicenseType = "SL" Then
                        If sProcessorID <> Activation.g_License.g_DefaultHardDrive OrElse sHardDriveInfo <> Activation.g_License.g_DefaultProcessorID Then
                            response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                            If response = Windows.Forms.DialogResult.Yes Then
                                uctrlActivationCode.txtActivationCode.SelectAll()
                                uctrlActivationCode.txtActivationCode.Focus()
                                Exit Function
                            Else
                                uctrlActivationCode.txtActivationCode.Text = ""
                                Exit Function
                            End If
                        End If
                    Else
                        ' For every type other than "SL", the code is rejected only when both the
                        ' drive value and the processor value differ from GetMachineInfo on this
                        ' machine. A match on either one is enough to pass.
                        If sHardDriveInfo <> Activation.g_License.GetMachineInfo(g_HardDrive) AndAlso sProcessorID <> Activation.g_License.GetMachineInfo(g_ProcessorID) Then
                            response = XtraMessageBox.Show(LookAndFeel, Msg_0078, Msg_Title_ERR, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                            If response = Windows.Forms.DialogResult.Yes Then
                                uctrlActivationCode.txtActivationCode.SelectAll()
                                uctrlActivationCode.txtActivationCode.Focus()
                                Exit Function
                            Else
                                uctrlActivationCode.txtActivationCode.Text = ""
                                Exit Function
                            End If
                        End If
                    End If

                    ' Trial codes ("ET") extend or renew the evaluation instead of recording a
                    ' first activation, by comparing the period carried in the code with the
                    ' current EvalutionPeriod. A longer period recreates the license files without
                    ' an order code, writes the expiration date into the counter file and then
                    ' writes the new period. Each step stops with its own message if it returns
                    ' False, and earlier steps stay written.
                    If sLicenseType = "ET" Then
                        ' Verify that the counter file contains a number which is less than the Evaluation Period
                        If iEvaluationPeriod > Activation.g_License.EvalutionPeriod Then
                            ' Update license file with new expiration date
                            If Not Activation.g_License.CreateLicenseFiles("") Then
                                XtraMessageBox.Show(LookAndFeel, Msg_0080, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If

                            ' Update counter file with new expiration date
                            If Not Activation.g_License.UpdateCounterFile(Activation.g_License.g_EncodeExpirationDateTag, Activation.g_License.g_EncodeExpirationDateEndTag) Then
                                XtraMessageBox.Show(LookAndFeel, Msg_0083, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If

                            ' Update counter file with new evaluation period
                            If Not Activation.g_License.UpdateCounterFile(g_EncodeEvaluationModuleTag, CStr(iEvaluationPeriod)) Then
                                XtraMessageBox.Show(LookAndFeel, Msg_ACTIVATE_UPD_EXT_PERIOD_FAILED, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                        Else
                            ' A shorter period is refused. An equal period is refused once the
                            ' current evaluation has expired, so the same trial code cannot
                            ' restart an expired evaluation.
                            If iEvaluationPeriod < Activation.g_License.EvalutionPeriod Then
                                XtraMessageBox.Show(LookAndFeel, Msg_ACTIVATE_EXT_PERIOD_LESS, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            ElseIf Activation.g_License.IsEvalutionPeriodExpired And Activation.g_License.EvalutionPeriod = iEvaluationPeriod Then
                                XtraMessageBox.Show(LookAndFeel, Msg_ACTIVATE_EXT_PERIOD_SAME, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                            ' An equal period on an evaluation that has not expired recreates both
                            ' file sets. OrElse skips CreateCounterFiles when CreateLicenseFiles
                            ' has already failed.
                            If Not Activation.g_License.CreateLicenseFiles("") OrElse Not Activation.g_License.CreateCounterFiles() Then
                                XtraMessageBox.Show(LookAndFeel, Msg_0080, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                            ' The current-usage entry is rewritten after the counter files are
                            ' recreated, so that the freshly created files carry it.
                            If Not Activation.g_License.UpdateCounterFile(Activation.g_License.g_EncodeCurrentUsage, Activation.g_License.g_EncodeLastCurrUsageEndTag) Then
                                XtraMessageBox.Show(LookAndFeel, Msg_0083, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                        End If
                    Else
                        ' Non-trial codes create the license files with the order code typed on
                        ' the company step, then the counter files. OrElse stops at the first one
                        ' that fails, and both failures share Msg_0080.
                        If Not Activation.g_License.CreateLicenseFiles(m_uctrlCompInfo.txtOrderCode.Text) OrElse Not Activation.g_License.CreateCounterFiles() Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0080, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Function
                        End If
                        ' The first activation date is recorded for every non-trial code, before
                        ' the type-specific entry below.
                        If Not Activation.g_License.UpdateCounterFile(Activation.g_License.g_EncodeFirstActivationDate, Activation.g_License.g_EncodeFirstActEndTag) Then
                            XtraMessageBox.Show(LookAndFeel, Msg_0083, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Function
                        End If
                        If sLicenseType = "SL" Then
                            ' Only "SL" codes also store a value under the last-activation-date
                            ' tag, and the value written is the evaluation period parsed from the
                            ' identification code.
                            If Not Activation.g_License.UpdateCounterFile(Activation.g_License.g_EncodeLastActivationDate, CStr(iEvaluationPeriod)) Then
                                XtraMessageBox.Show(LookAndFeel, Msg_0083, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                        End If
                    End If

                    ' Reload the license and verify the new license key
                    Activation.g_License = New clsLicenseManager(Activation.g_PublisherName, Activation.g_ApplicationName)
                    ' A new manager replaces the global one and verifies the license key again,
                    ' against the files just written. Code that runs after VerifyInput, such as
                    ' the IsLicenseTransferred check in cmdNext_Click, uses this new instance. Any
                    ' result other than 1 is shown with its number as an error code, and the files
                    ' written above are not removed here.
                    Activation.g_License.VerifyLicenseKey()
                    If Activation.g_License.VerifiedLicenseResult <> 1 Then
                        XtraMessageBox.Show(LookAndFeel, Msg_0081 & vbNewLine & Msg_COM_ERROR_CODE & ": " & CStr(Activation.g_License.VerifiedLicenseResult) & ".", Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
            End Select

            'If all validation is passed, set the output as true
            VerifyInput = True
        Catch ex As Exception
            ' The raw exception text is shown first, then the generic Msg_0081. The function still
            ' returns the False set at the start.
            MsgBox(ex.Message)
            XtraMessageBox.Show(LookAndFeel, Msg_0081, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
#End Region

#Region "Update INI file"
    ''' <summary>
    ''' Rewrites the company file from the current company-step fields, one key=value line per
    ''' field, with values trimmed. The old file is deleted first, and g_CounterFileFolder is
    ''' created if it is missing. PopulateCompInfoFromINI reads these same keys back. A value that
    ''' itself contains "=" comes back only up to that sign. Errors are shown in a message box, and
    ''' the Sub returns no result, so callers carry on either way.
    ''' </summary>
    Private Sub UpdateCompanyFile()
        Dim compName As New System.Text.StringBuilder()

        Try
            'clear the file if it exists
            If System.IO.File.Exists(Activation.g_License.g_CompanyFileName) Then
                System.IO.File.Delete(Activation.g_License.g_CompanyFileName)
            End If

            'check any existing log file at user folder, if not create one
            If System.IO.Directory.Exists(Activation.g_License.g_CounterFileFolder) = False Then
                System.IO.Directory.CreateDirectory(Activation.g_License.g_CounterFileFolder)
            End If

            ' Company name
            With m_uctrlCompInfo
                compName.Append(g_CompanyName & "=" & .txtcompanyName.Text.Trim)
                compName.Append(vbNewLine)

                ' Address 1
                compName.Append(g_Address1 & "=" & .txtAddress1.Text.Trim)
                compName.Append(vbNewLine)

                ' Address 2
                compName.Append(g_Address2 & "=" & .txtAddress2.Text.Trim)
                compName.Append(vbNewLine)

                ' Address 3
                compName.Append(g_Address3 & "=" & .txtAddress3.Text.Trim)
                compName.Append(vbNewLine)

                ' Address 4
                compName.Append(g_Address4 & "=" & .txtAddress4.Text.Trim)
                compName.Append(vbNewLine)

                'City 
                compName.Append(g_COM_City & "=" & .txtCity.Text.Trim)
                compName.Append(vbNewLine)

                'State
                compName.Append(g_COM_State & "=" & .cboState.Text.Trim)
                compName.Append(vbNewLine)

                'Post Code
                compName.Append(g_PostalCode & "=" & .txtPostCode.Text.Trim)
                compName.Append(vbNewLine)

                'Country 
                compName.Append(g_Country & "=" & .cboCountry.Text.Trim)
                compName.Append(vbNewLine)

                'Contact person 
                compName.Append(g_ContactPerson & "=" & .txtContactPerson.Text.Trim)
                compName.Append(vbNewLine)

                'Country Code
                compName.Append(g_CountryCode & "=" & .txtCountryCode.Text.Trim)
                compName.Append(vbNewLine)

                ' Phone number
                compName.Append(g_DefPhone & "=" & .txtPhone.Text.Trim)
                compName.Append(vbNewLine)

                ' Position 
                compName.Append(g_DefContact & "=" & .txtPosition.Text.Trim)
                compName.Append(vbNewLine)

                'Fax Country Code
                compName.Append(g_FaxCountryCode & "=" & .txtFCountryCode.Text.Trim)
                compName.Append(vbNewLine)

                ' Fax number
                compName.Append(g_DefFax & "=" & .txtFaxNo.Text.Trim)
                compName.Append(vbNewLine)

                ' Email 
                compName.Append(g_DefEmail & "=" & .txtEmail.Text.Trim)
                compName.Append(vbNewLine)

                ' Company URL
                compName.Append(g_CompanyURL & "=" & .txtCompanyURL.Text.Trim)
                compName.Append(vbNewLine)

                ' Online Activation Customer ID
                compName.Append(g_OnlineActivationID & "=" & Me.m_iOnlineActivationID.ToString)
                compName.Append(vbNewLine)
            End With

            ' Write all information to the file
            Dim companyFile As New System.IO.StreamWriter(Activation.g_License.g_CompanyFileName)
            companyFile.WriteLine(compName.ToString)
            companyFile.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Display Information from INI file when it exists"
    ''' <summary>
    ''' Fills the company-step fields from the company file if it exists. Each line is assigned to
    ''' the first key in the ElseIf chain that occurs anywhere in the line (InStr), so when one
    ''' key's text contains another, the order of this chain decides which field receives the value.
    ''' Any exception is swallowed by the empty Catch, and fields read before it keep their values.
    ''' </summary>
    Private Sub PopulateCompInfoFromINI()
        Dim sCompInfo_Line As String
        Dim _ArrayByEqualSign() As String

        Try
            With Me.m_uctrlCompInfo
                If System.IO.File.Exists(Activation.g_License.g_CompanyFileName) Then
                    Using companyFile As New System.IO.StreamReader(Activation.g_License.g_CompanyFileName)
                        ' After ReadLine returns Nothing at the end of the file, the body runs
                        ' once more. InStr on Nothing returns 0, so that pass matches no key, and
                        ' then the While test ends the loop.
                        Do
                            sCompInfo_Line = companyFile.ReadLine
                            If InStr(sCompInfo_Line, g_CompanyName) Then
                                ' Get the Company name from the file
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                ' The value is the text between the first and second "=", trimmed.
                                ' Both "key=" and a bare "key" give an empty field, and for the
                                ' online ID they give -1.
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtcompanyName.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtcompanyName.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_Address1) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtAddress1.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtAddress1.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_Address2) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtAddress2.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtAddress2.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_Address3) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtAddress3.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtAddress3.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_Address4) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtAddress4.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtAddress4.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_COM_City) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtCity.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtCity.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_COM_State) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .cboState.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .cboState.Text = ""
                                End If

                            ElseIf InStr(sCompInfo_Line, g_PostalCode) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtPostCode.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtPostCode.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_Country) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .cboCountry.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .cboCountry.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_ContactPerson) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtContactPerson.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtContactPerson.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_CountryCode) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtCountryCode.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtCountryCode.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_DefPhone) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtPhone.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtPhone.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_FaxCountryCode) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtFCountryCode.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtFCountryCode.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_DefContact) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtPosition.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtPosition.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_DefFax) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtFaxNo.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtFaxNo.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_DefEmail) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtEmail.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtEmail.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_CompanyURL) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    .txtCompanyURL.Text = _ArrayByEqualSign(1).Trim
                                Else
                                    .txtCompanyURL.Text = ""
                                End If
                            ElseIf InStr(sCompInfo_Line, g_OnlineActivationID) Then
                                _ArrayByEqualSign = sCompInfo_Line.Split("="c)
                                If _ArrayByEqualSign.Length > 1 Then
                                    ' CInt throws on text that is not numeric, which ends the
                                    ' whole read through the empty Catch.
                                    Me.m_iOnlineActivationID = CInt(_ArrayByEqualSign(1).Trim)
                                Else
                                    Me.m_iOnlineActivationID = -1
                                End If
                            End If
                        Loop While sCompInfo_Line IsNot Nothing
                        companyFile.Close()
                    End Using
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Create Email Attachment"
    ''' <summary>
    ''' Opens the system's mailto handler with a message built from the company fields, the request
    ''' code and the current time. It returns True if starting the handler did not throw and False
    ''' otherwise. m_uctrlActivationInfo must already hold the request code, which cmdEmail_Click
    ''' fills just before the call. The caller passes the company name as strAttachmentName, and the
    ''' body asks the user to attach the company file and ends with its path.
    ''' </summary>
    Private Function SendEmailByOutlook(ByVal strAttachmentName As String) As Boolean
        Dim result As Boolean = False
        Try
            Dim strBody As New System.Text.StringBuilder

            strBody.Append("Activation Request: ")
            strBody.Append(strAttachmentName & vbCrLf & vbCrLf & vbCrLf)
            strBody.Append(vbCrLf & vbCrLf & vbCrLf)
            strBody.Append("---------------- Company Information ----------------")

            With m_uctrlCompInfo
                strBody.Append(vbCrLf & vbCrLf & vbCrLf)

                ' Company Name
                strBody.Append(g_CompanyName & ": " & .txtcompanyName.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                ' Address1
                strBody.Append(g_Address1 & ": " & .txtAddress1.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                ' Address2
                strBody.Append(g_Address2 & ": " & .txtAddress2.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                ' Address3
                strBody.Append(g_Address3 & ": " & .txtAddress3.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                ' Address4
                strBody.Append(g_Address4 & ": " & .txtAddress4.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                'City
                strBody.Append(g_COM_City & ": " & .txtCity.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                'State
                strBody.Append(g_COM_State & ": " & .cboState.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                'Post Code
                strBody.Append(g_PostalCode & ": " & .txtPostCode.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                'Country
                strBody.Append(g_Country & ": " & .cboCountry.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                'Contact
                strBody.Append(g_ContactPerson & ": " & .txtContactPerson.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                'Country code
                strBody.Append(g_CountryCode & ": " & .txtCountryCode.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                ' Phone
                strBody.Append(g_DefPhone & ": " & .txtPhone.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                ' Position
                strBody.Append(g_DefContact & ": " & .txtPosition.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                'Fax Country code
                strBody.Append(g_FaxCountryCode & ": " & .txtFCountryCode.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                ' Fax
                strBody.Append(g_DefFax & ": " & .txtFaxNo.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                ' Email
                strBody.Append(g_DefEmail & ": " & .txtEmail.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)

                ' Company URL
                strBody.Append(g_CompanyURL & ": " & .txtCompanyURL.Text.Trim)
                strBody.Append(vbCrLf & vbCrLf)
            End With

            strBody.Append(vbCrLf & "---------------- Request Code ---------------- " & vbCrLf & vbCrLf & vbCrLf)
            strBody.Append("Request Code: " & m_uctrlActivationInfo.txtRequestCode.Text.Trim)
            strBody.Append(vbCrLf & vbCrLf & vbCrLf)
            strBody.Append("---------------- Attachment ---------------- ")
            strBody.Append(vbCrLf & vbCrLf & vbCrLf)
            strBody.Append("Please attach the generated company information file to this email.")
            strBody.Append(vbCrLf & vbCrLf & vbCrLf)
            strBody.Append("---------------- Date/Time ---------------- ")
            strBody.Append(vbCrLf & vbCrLf & vbCrLf)
            strBody.Append("Date/Time: " & Format(Now, g_LongDateFormat))
            strBody.Append(vbCrLf & vbCrLf & vbCrLf)
            ' The Subject, Attach and Body values go through FixMailToString. The company file
            ' path is appended after an encoded CR LF ("%0D%0A") without that call. Process.Start
            ' hands the whole URI to whichever program the system associates with mailto.
            Process.Start("mailto:" & Activation.g_strSenderEmailAddress & "?Subject=" & FixMailToString(Activation.g_strEmailSubject) & "&Attach=" & FixMailToString(strAttachmentName) & "&Body=" & FixMailToString(strBody.ToString) & "%0D%0A" & Activation.g_License.g_CompanyFileName)
            result = True
        Catch ex As Exception
            result = False
        End Try

        Return result
    End Function
#End Region

#Region "Populate Trial Version Activation Code"
    ''' <summary>
    ''' Puts the trial activation code into the code box when it splits into seven parts and the raw
    ''' first characters of parts 1 and 2 read "ET"; this test skips the ConvertIntegerToChar step
    ''' that VerifyInput uses. Any other seven-part code clears the box, and a code with a different
    ''' part count leaves the box unchanged. Nothing happens when the activation-code control does
    ''' not exist, and an empty part 1 or 2 throws on Chars(0), which the empty Catch ignores.
    ''' </summary>
    Private Sub PopulateLblTextForNoOffline()
        Dim sTrialCodeArr() As String
        Try
            If m_uctrlActivationInfo Is Nothing Then Exit Sub
            With m_uctrlActivationInfo
                sTrialCodeArr = Activation.g_License.g_TrialVersionActivationCode.Split("-"c)
                If sTrialCodeArr.Length = 7 Then
                    If sTrialCodeArr(1).Trim.Chars(0).ToString & sTrialCodeArr(2).Chars(0).ToString = "ET" Then
                        .txtActivationCode.Text = Activation.g_License.g_TrialVersionActivationCode
                    Else
                        .txtActivationCode.Text = ""
                    End If
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Print Contents"
    ''' <summary>
    ''' Builds the plain-text page printed by cmdPrint_Click: the company fields under fixed-width
    ''' labels, followed by the request code. Both user controls must exist. cmdPrint_Click creates
    ''' the activation-code control and fills its request code immediately before calling.
    ''' </summary>
    Private Function GetINIContents() As String
        Dim sbContents As New System.Text.StringBuilder()
        sbContents.Append("PRODUCT ACTIVATION REQUEST")
        sbContents.Append(vbCrLf & vbCrLf)
        With m_uctrlCompInfo
            sbContents.Append("Company Name   : " & .txtcompanyName.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("Address 1      : " & .txtAddress1.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("Address 2      : " & .txtAddress2.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("Address 3      : " & .txtAddress3.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("Address 4      : " & .txtAddress4.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("City           : " & .txtCity.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("State          : " & .cboState.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("Post Code      : " & .txtPostCode.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("Country        : " & .cboCountry.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("Contact Person : " & .txtContactPerson.Text.Trim)
            sbContents.Append(vbCrLf)
            ' The phone line is always printed as country code, dash, number, whatever the fields
            ' contain, because printing does not run VerifyInput first.
            sbContents.Append("Tel No         : " & .txtCountryCode.Text.Trim & "-" & .txtPhone.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("Position       : " & .txtPosition.Text.Trim)
            sbContents.Append(vbCrLf)
            ' The fax country code is joined to the number only when a fax number exists.
            ' Otherwise the line shows just the empty number and no dash.
            If .txtFaxNo.Text.Trim <> String.Empty Then
                sbContents.Append("Fax No         : " & .txtFCountryCode.Text.Trim & "-" & .txtFaxNo.Text.Trim)
                sbContents.Append(vbCrLf)
            Else
                sbContents.Append("Fax No         : " & .txtFaxNo.Text.Trim)
                sbContents.Append(vbCrLf)
            End If
            sbContents.Append("Email          : " & .txtEmail.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append("Company URL    : " & .txtCompanyURL.Text.Trim)
            sbContents.Append(vbCrLf)
        End With

        With m_uctrlActivationInfo
            sbContents.Append(vbCrLf)
            sbContents.Append("---------------- Request Code ----------------")
            sbContents.Append(vbCrLf)
            sbContents.Append("Please send the following request code to obtain your activation code.")
            sbContents.Append(vbCrLf & vbCrLf)
            sbContents.Append(.txtRequestCode.Text.Trim)
            sbContents.Append(vbCrLf)
            sbContents.Append(vbCrLf)
        End With
        Return sbContents.ToString()
    End Function
#End Region

#Region "Create Encrypted Request Code"
    ''' <summary>
    ''' Online activation used by the trial path of cmdNext_Click. It authenticates the account,
    ''' stores a customer record built from the company fields, obtains and saves an activation code
    ''' from the service, and then validates that code locally through VerifyInput, which also
    ''' writes the license files. It returns True only when every step succeeds. A negative service
    ''' result shows its code and returns False, and an exception falls into the empty Catch, where
    ''' the Function returns its default False.
    ''' </summary>
    Private Function GetActivationCode() As Boolean
        Try
            Dim so_ActObject As New eStockOnlineActivation.Activation
            Dim sGeneratedActivationCode As String
            Dim so_CustTable As New eStockOnlineActivation.CustomerTable
            Dim iStatusID As Integer
            Dim sIdentificationCode As String
            Dim iResult As Integer
            Dim isTLessOneLicense As Boolean = False
            'get activation code
            iStatusID = so_ActObject.UserAuthentication(m_uctrlCompInfo.txtAEmail.Text, m_uctrlCompInfo.txtAPassword.Text, m_uctrlCompInfo.txtOrderCode.Text)
            ' UserAuthentication signals failure with a negative status. Zero and positive values
            ' go on to build the customer record.
            If iStatusID < 0 Then
                XtraMessageBox.Show(LookAndFeel, "Validation of your License failed. Error Code: " & CStr(iStatusID) & vbNewLine & "Additional information: Please re-enter your username, password and order code to proceed.", Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            so_CustTable.CompanyName = Me.m_uctrlCompInfo.txtcompanyName.Text
            so_CustTable.Address1 = Me.m_uctrlCompInfo.txtAddress1.Text
            so_CustTable.Address2 = Me.m_uctrlCompInfo.txtAddress2.Text
            so_CustTable.Address3 = Me.m_uctrlCompInfo.txtAddress3.Text
            so_CustTable.Address4 = Me.m_uctrlCompInfo.txtAddress4.Text
            so_CustTable.City = Me.m_uctrlCompInfo.txtCity.Text
            so_CustTable.State = Me.m_uctrlCompInfo.cboState.Text
            so_CustTable.Postcode = Me.m_uctrlCompInfo.txtPostCode.Text
            so_CustTable.Country = Me.m_uctrlCompInfo.cboCountry.Text
            so_CustTable.ContactPerson = Me.m_uctrlCompInfo.txtContactPerson.Text
            so_CustTable.Position = Me.m_uctrlCompInfo.txtPosition.Text
            so_CustTable.CountryCode = Me.m_uctrlCompInfo.txtCountryCode.Text
            so_CustTable.PhoneNo = Me.m_uctrlCompInfo.txtPhone.Text
            so_CustTable.FaxNo = Me.m_uctrlCompInfo.txtFaxNo.Text
            so_CustTable.Email = Me.m_uctrlCompInfo.txtEmail.Text
            so_CustTable.URL = Me.m_uctrlCompInfo.txtCompanyURL.Text
            ' Every new customer record is sent with StatusID 1, whatever the account state.
            so_CustTable.StatusID = 1
            ' The identification code comes from the local license manager's LicenseCount. The
            ' same code is sent with the customer record and used to generate and save the
            ' activation code.
            sIdentificationCode = Activation.g_License.GenerateIdentificationCode(Activation.g_License.LicenseCount)
            ' The free version always registers without an online ID, whatever value the company
            ' file supplied.
            If Activation.g_IsFreeVersion = True Then
                Me.m_iOnlineActivationID = -1
            End If
            iResult = so_ActObject.InsertCustomerRecord(sIdentificationCode, so_CustTable, m_iOnlineActivationID)
            If iResult < 0 Then
                XtraMessageBox.Show(LookAndFeel, Msg_0081 & " Error Code: " & CStr(iResult) & vbNewLine & "Additional information: Unable to insert customer information into server database.", Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            Dim encdec As New clsEncode_Decode
            ' The module code is generated from the decoded order code. The resulting activation
            ' code is published to Activation.g_ActivationCode before it is saved on the server.
            sGeneratedActivationCode = so_ActObject.GenerateActivationCode("YOUR_SERVICE_KEY", sIdentificationCode, so_ActObject.GenerateModuleCode(encdec.Decode(Me.m_uctrlCompInfo.txtOrderCode.Text.Trim)))
            Activation.g_ActivationCode = sGeneratedActivationCode
            ' The default indexer is read at LicenseCount. A value of zero or below forces the
            ' regenerate-and-save-again branch below, even if the first save reports success.
            If Activation.g_License(Activation.g_License.LicenseCount) <= 0 Then
                isTLessOneLicense = True
            End If
            ' The same indexer value is sent with the save, together with the order code and the
            ' online ID.
            iResult = so_ActObject.SaveActivationCode(sGeneratedActivationCode, sIdentificationCode, Me.m_uctrlCompInfo.txtOrderCode.Text, m_iOnlineActivationID, Activation.g_License(Activation.g_License.LicenseCount))
            If iResult < 0 Then
                ' -7 is the reply shown as the order code having reached its activation quantity.
                ' All other negative results get the generic database message.
                If iResult = -7 Then
                    XtraMessageBox.Show(LookAndFeel, "Cannot activate this order code again. Quantity of order code reach max. You cannot activate this code again.", Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    XtraMessageBox.Show(LookAndFeel, Msg_0081 & " Error Code: " & CStr(iResult) & vbNewLine & "Additional information: Unable to insert customer information into server database.", Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                Return False
            ElseIf iResult = 1 OrElse isTLessOneLicense = True Then
                ' Active already at another computer, automically reactivate his license
                sIdentificationCode = Activation.g_License.GenerateIdentificationCode(Activation.g_License.LicenseCount)
                ' On a result of 1 or a non-positive license value, a fresh identification code
                ' and activation code are generated and saved again. Only a negative result from
                ' this second save fails the method.
                sGeneratedActivationCode = so_ActObject.GenerateActivationCode("YOUR_SERVICE_KEY", sIdentificationCode, so_ActObject.GenerateModuleCode(encdec.Decode(Me.m_uctrlCompInfo.txtOrderCode.Text.Trim)))
                Activation.g_ActivationCode = sGeneratedActivationCode
                iResult = so_ActObject.SaveActivationCode(sGeneratedActivationCode, sIdentificationCode, Me.m_uctrlCompInfo.txtOrderCode.Text, Me.m_iOnlineActivationID, Activation.g_License(Activation.g_License.LicenseCount))
                If iResult < 0 Then
                    XtraMessageBox.Show(LookAndFeel, Msg_0081 & " Error Code: " & CStr(iResult) & vbNewLine & "Additional information: Unable to insert customer information into server database.", Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If

            ' Switches the step key so that VerifyInput takes the activation-code branch. The new
            ' control is never added to pnlViewer; it only carries the generated code into
            ' VerifyInput.
            Me.m_CurrentControl = "XtraUserCtrlEnterActivationCode"
            Me.m_uctrlActivationInfo = New XtraUserCtrlEnterActivationCode
            Me.m_uctrlActivationInfo.txtActivationCode.Text = sGeneratedActivationCode
            ' VerifyInput shows its own messages, so a failure here returns False without adding
            ' any text of its own.
            If VerifyInput() = False Then
                Return False
            End If
            Return True
        Catch ex As Exception
        End Try
    End Function
#End Region

#Region "Form Closing Event"
    ''' <summary>
    ''' Runs for every close, including the window's close box.
    ''' </summary>
    Private Sub XtraFrmCheckProductActivation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close that was not preceded by m_bCancelActivation = True reports False through
        ' g_RefreshActivationStatus, whatever the flag held before.
        If m_bCancelActivation = False Then
            Me.g_RefreshActivationStatus = False
        End If
    End Sub
#End Region

#Region "Form Load Event"
    ''' <summary>
    ''' Resets the wizard to the company step on every load, with a new company control replacing
    ''' whatever pnlViewer held. The free version hides Print and Email and shows the company panel
    ''' only when a company file already exists, so that the first Next press authenticates online.
    ''' The paid version always shows the panel and both buttons. The saved company data is loaded
    ''' after the new control is in place, so it fills the blank fields.
    ''' </summary>
    Private Sub XtraFrmCheckProductActivation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Display Company Information control when the form is first loaded
            ' Added every time when loading the form
            Me.m_CurrentControl = "XtraUserCtrlEnterCompanyInfo"
            m_uctrlCompInfo = New XtraUserCtrlEnterCompanyInfo
            m_uctrlCompInfo.Dock = DockStyle.Fill
            ' The panel is cleared before adding, so only one step control is ever hosted at a
            ' time.
            Me.pnlViewer.Controls.Clear()
            pnlViewer.Controls.Add(m_uctrlCompInfo)

            ' g_IsFreeVersion is also set to True by cmdNext_Click when a license is found
            ' transferred, so it can change between loads.
            If g_IsFreeVersion Then
                m_uctrlCompInfo.lblDesc.Text = "Welcome to lansaLor Trial Version. This Trial Version is free. In order to use the Trial Version, please enter the trial version activation code below:"
                cmdPrint.Visible = False
                cmdEmail.Visible = False
                ' Show the company information if the INI file has been generated
                If IO.File.Exists(Activation.g_License.g_CompanyFileName) Then
                    m_uctrlCompInfo.pnlCompanyInfo.Visible = True
                End If
            Else
                m_uctrlCompInfo.lblDesc.Dock = DockStyle.Fill
                m_uctrlCompInfo.lblDesc.Text = "Welcome to lansaLor. To activate the product, you are advised to enable the online activation. If your computer does not connect to the internet, you should fill in the following information and send the generated file to lansaLor support. A personalized activation code will be sent to you for your activation.........."
                m_uctrlCompInfo.lblDesc.Text = m_uctrlCompInfo.lblDesc.Text & vbCrLf & vbCrLf & vbCrLf & "To verify your lansaLor License Key:"
                m_uctrlCompInfo.lblDesc.Text = m_uctrlCompInfo.lblDesc.Text & vbCrLf & "a)Enter your company information."
                m_uctrlCompInfo.lblDesc.Text = m_uctrlCompInfo.lblDesc.Text & vbCrLf & "b)To send the company information, press '<b>Email</b>' button to send license request through email (internet connection required)."
                m_uctrlCompInfo.lblDesc.Text = m_uctrlCompInfo.lblDesc.Text & vbCrLf & vbCrLf & "lansaLor support will respond by sending you with the complete Activation Code via email within 24 hours. Please fill in the complete activation code at step 2 to activate the product."

                m_uctrlCompInfo.pnlCompanyInfo.Visible = True

                cmdPrint.Text = "Print"
                cmdPrint.Visible = True

                cmdEmail.Enabled = True
                cmdEmail.Visible = True
            End If

            ' If company configuration file exists, paste the settings into screen
            PopulateCompInfoFromINI()

            ' Press Back button is disalbed when the activation starts
            cmdBack.Enabled = False
            ' Back stays disabled, since cmdBack_Click does nothing and the wizard only moves
            ' forward.
            cmdNext.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
            XtraMessageBox.Show(LookAndFeel, Msg_0081, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Form Shown Event"
    Private Sub XtraFrmCheckProductActivation_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Moves focus to Next once the form is visible, so the keyboard starts on the button that
        ' advances the wizard.
        Me.cmdNext.Focus()
    End Sub
#End Region

#Region "Next Button Click Event"
    ''' <summary>
    ''' Advances the wizard for the step in m_CurrentControl. On the company step, a hidden panel
    ''' marks the first press, which may prefill fields from the online account; a visible panel
    ''' means validate, save and move on, and the trial version finishes here through
    ''' GetActivationCode. On the activation-code step, the typed code is verified and rejected if
    ''' IsLicenseTransferred reports the license as transferred; otherwise the form switches to its
    ''' finished state. Exceptions restore the cursor and show the raw message plus Msg_0081.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Try
            Select Case m_CurrentControl
                'When company information control is displayed
                Case "XtraUserCtrlEnterCompanyInfo"
                    ' The panel is hidden only for the free version without a company file, as set
                    ' in Load. The online lookup runs only when no company file exists. The panel
                    ' is then shown, so the next press takes the Else branch.
                    If m_uctrlCompInfo.pnlCompanyInfo.Visible = False Then
                        If IO.File.Exists(Activation.g_License.g_CompanyFileName) = False Then
                            Dim so_ActObject As New eStockOnlineActivation.Activation
                            Dim so_CustTable As New eStockOnlineActivation.CustomerTable
                            Dim iStatusID As Integer
                            'get activation code
                            iStatusID = so_ActObject.UserAuthentication(m_uctrlCompInfo.txtAEmail.Text, m_uctrlCompInfo.txtAPassword.Text, m_uctrlCompInfo.txtOrderCode.Text)
                            If iStatusID < 0 Then
                                XtraMessageBox.Show(LookAndFeel, "Validation of your License failed. Error Code: " & CStr(iStatusID) & vbNewLine & "Additional information: Please re-enter your username, password and order code to proceed.", Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End If
                            ' GetMemberRecord fills the fields from the account. Address 4, the
                            ' company URL and the country codes are not taken from it. Instead,
                            ' each country code is set to "1" only when its matching number is
                            ' non-empty, which lets the fax checks in VerifyInput pass for
                            ' prefilled data.
                            so_CustTable = so_ActObject.GetMemberRecord(m_uctrlCompInfo.txtAEmail.Text, m_uctrlCompInfo.txtAPassword.Text)
                            If so_CustTable IsNot Nothing Then
                                Me.m_uctrlCompInfo.txtcompanyName.Text = so_CustTable.CompanyName
                                Me.m_uctrlCompInfo.txtAddress1.Text = so_CustTable.Address1
                                Me.m_uctrlCompInfo.txtAddress2.Text = so_CustTable.Address2
                                Me.m_uctrlCompInfo.txtAddress3.Text = so_CustTable.Address3
                                Me.m_uctrlCompInfo.txtCity.Text = so_CustTable.City
                                Me.m_uctrlCompInfo.cboState.Text = so_CustTable.State
                                Me.m_uctrlCompInfo.txtPostCode.Text = so_CustTable.Postcode
                                Me.m_uctrlCompInfo.cboCountry.Text = so_CustTable.Country
                                Me.m_uctrlCompInfo.txtContactPerson.Text = so_CustTable.ContactPerson
                                Me.m_uctrlCompInfo.txtPosition.Text = so_CustTable.Position
                                Me.m_uctrlCompInfo.txtPhone.Text = so_CustTable.PhoneNo
                                Me.m_uctrlCompInfo.txtFaxNo.Text = so_CustTable.FaxNo
                                ' If the record has no phone number, the country code stays as it
                                ' was, and VerifyInput then requires the user to enter it.
                                If so_CustTable.PhoneNo <> String.Empty Then Me.m_uctrlCompInfo.txtCountryCode.Text = "1"
                                If so_CustTable.FaxNo <> String.Empty Then Me.m_uctrlCompInfo.txtFCountryCode.Text = "1"
                                Me.m_uctrlCompInfo.txtEmail.Text = so_CustTable.Email
                            End If
                        End If
                        Me.m_uctrlCompInfo.pnlCompanyInfo.Visible = True
                    Else
                        ' Verify the data is entered before proceed to the next step
                        If VerifyInput() = False Then
                            ' When validation fails, nothing is written and the step does not
                            ' change, so an invalid form never overwrites the saved company file.
                            Exit Sub
                        Else
                            ' Update the name of company into the INI file
                            UpdateCompanyFile()

                            ' Change the image of listbox when the next button is clicked
                            ImageLstBox.Items(2).ImageIndex = 0

                            ' Change the caption of button after finished Step 3 (for online)
                            cmdCancel.Text = String_COM_cmdCancel_Text

                            ' Enable the Next button
                            cmdNext.Enabled = True

                            ' The trial version never shows the activation-code step: it activates
                            ' online here and ends in the finished state, or stays on this step if
                            ' GetActivationCode fails.
                            If g_IsFreeVersion Then
                                m_uctrlCompInfo.lblDesc.Text = "Validating the Trial Version Activation Code........."
                                Me.Cursor = Cursors.WaitCursor
                                picWait.Visible = True
                                ' Refresh repaints the panel so that the wait picture and message
                                ' appear before the blocking online calls start.
                                PanelControl1.Refresh()
                                If GetActivationCode() = False Then
                                    picWait.Visible = False
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                Else
                                    ' The file is written a second time after GetActivationCode,
                                    ' so it reflects m_iOnlineActivationID as it stands after the
                                    ' online steps.
                                    UpdateCompanyFile()
                                    cmdNext.Visible = False
                                    cmdEmail.Visible = False
                                    cmdPrint.Visible = False
                                    picWait.Visible = False
                                    ' The Finish caption is what makes cmdCancel_Click close the
                                    ' form with the refresh flag set to True.
                                    lblTitle.Text = String_FrmCheckProductActivation_lblTitle_Activation_Completed_Text
                                    cmdCancel.Text = String_FrmCheckProductActivation_cmdCancel_Finish_Text
                                    m_uctrlCompInfo.pnlCompanyInfo.Enabled = False
                                    m_uctrlCompInfo.pnlAuthentication.Enabled = False
                                    Me.Cursor = Cursors.Default
                                    XtraMessageBox.Show(LookAndFeel, String_UserCtrlEnterActivationCode_llblResult_activation_success_Text, Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            End If
                            ' Initialize the Request Code control
                            m_uctrlActivationInfo = New XtraUserCtrlEnterActivationCode
                            m_uctrlActivationInfo.Dock = DockStyle.Fill
                            ' Paid path: the company control leaves pnlViewer but stays in
                            ' m_uctrlCompInfo, so VerifyInput can still read the order code from
                            ' it when writing the license files.
                            Me.pnlViewer.Controls.Clear()
                            pnlViewer.Controls.Add(m_uctrlActivationInfo)

                            ' Display Request Code control when user clicks next button
                            Me.m_CurrentControl = "XtraUserCtrlEnterActivationCode"

                            ' The request code shown here is a freshly generated identification
                            ' code. Print and Email each generate their own on new controls.
                            m_uctrlActivationInfo.txtRequestCode.Text = Activation.g_License.GenerateIdentificationCode(Activation.g_License.LicenseCount)

                            m_uctrlActivationInfo.lblResult.Text = "There is no modem detected on this PC. Press the ""Email"" button to send the Request Code to your sales representative."
                            m_uctrlActivationInfo.lblResult.Text = m_uctrlActivationInfo.lblResult.Text & vbCrLf & vbCrLf & "Make sure you are connected to the internet."
                            m_uctrlActivationInfo.lblResult.Text = m_uctrlActivationInfo.lblResult.Text & vbCrLf & vbCrLf & "Unable to send Request Code to your email? Send the generated INI file to our email address: activation@vendor.example"
                            m_uctrlActivationInfo.lblResult.Text = m_uctrlActivationInfo.lblResult.Text & vbCrLf & vbCrLf & "Open your email account. Then, open the generated attachment (license.ini). Click 'Save' button to save the INI file into your computer. Attach the file for the email."
                            m_uctrlActivationInfo.lblResult.Text = m_uctrlActivationInfo.lblResult.Text & vbCrLf & vbCrLf & "The lansaLor Product Activation Code will be then provided to you within 24 hours."
                            m_uctrlActivationInfo.lblResult.Text = m_uctrlActivationInfo.lblResult.Text & vbCrLf & "3) You need to input the Activation Code in the following field. You have to contact your lansaLor provider for the Activation Code."
                        End If
                    End If

                Case "XtraUserCtrlEnterActivationCode"
                    ' An empty box is ignored without any message, so this button never reaches
                    ' the leave-to-login prompt in VerifyInput.
                    If m_uctrlActivationInfo.txtActivationCode.Text.Trim = String.Empty Then
                        Exit Sub
                    Else
                        ' The wait cursor is reset on both outcomes of VerifyInput and again in
                        ' the Catch.
                        Me.Cursor = Cursors.WaitCursor
                        If VerifyInput() = False Then
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                        Me.Cursor = Cursors.Default
                        ' Disallow the client to continue if the activation code is no Longer valid
                        If Activation.g_License.IsLicenseTransferred(Activation.g_License(Activation.g_License.LicenseCount - 1)) Then
                            ' The check runs on the license manager that VerifyInput has just
                            ' rebuilt, using the indexer value at LicenseCount - 1. A transferred
                            ' license switches the application to the free version and stops
                            ' before the finished state is reached.
                            Activation.g_IsFreeVersion = True
                            XtraMessageBox.Show("This Activation Code is invalid. Validation FAILED.", Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        ' Disable the next button
                        lblTitle.Text = String_FrmCheckProductActivation_lblTitle_Activation_Completed_Text

                        ' Finished state: all navigation buttons are disabled or hidden, so
                        ' Cancel, now captioned Finish, is the only way out.
                        cmdBack.Enabled = False
                        cmdNext.Enabled = False
                        cmdNext.Visible = False
                        cmdPrint.Visible = False
                        cmdEmail.Visible = False

                        ' Change the image of listbox depending on the clicks made on previous screen
                        ImageLstBox.Items(3).ImageIndex = 0

                        ' The user has activated successfully. Change the command button "CANCEL" to "FINISH"
                        lblTitle.Text = String_FrmCheckProductActivation_lblTitle_Activation_Completed_Text
                        ' cmdCancel_Click compares against this exact resource string, so the
                        ' caption and that comparison must stay in step.
                        cmdCancel.Text = String_FrmCheckProductActivation_cmdCancel_Finish_Text

                        ' Change the label on company information control
                        m_uctrlCompInfo.lblDesc.Text = String_FrmCheckProductActivation_lblTitle_Activation_Completed_Text
                        ' Disabling the activation panel stops the verified code from being edited
                        ' or submitted again.
                        m_uctrlActivationInfo.pnlActivation.Enabled = False
                        m_uctrlActivationInfo.lblText.Text = String_UserCtrlEnterActivationCode_lblText_validate_Text
                        m_uctrlActivationInfo.lblResult.Text = String_UserCtrlEnterActivationCode_llblResult_activation_success_Text
                        XtraMessageBox.Show(LookAndFeel, String_UserCtrlEnterActivationCode_llblResult_activation_success_Text, Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
            End Select
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
            XtraMessageBox.Show(LookAndFeel, Msg_0081, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Back Button Click Event"
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
    End Sub
#End Region

#Region "Print Button Click Event"
    ''' <summary>
    ''' Jumps to the activation-code step after printing the request, without validating the company
    ''' fields first. A new control is created and given a request code, because GetINIContents
    ''' reads it. The step is switched only when PrintData returns neither -1 nor -2, the two values
    ''' mapped to the printer messages.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' Initialize the Request Code control
        m_uctrlActivationInfo = New XtraUserCtrlEnterActivationCode
        ' This must come before PrintData, since the printed page takes its request code from this
        ' control.
        m_uctrlActivationInfo.txtRequestCode.Text = Activation.g_License.GenerateIdentificationCode(Activation.g_License.LicenseCount)
        Dim n As Integer = Activation.g_License.PrintData(Me.GetINIContents, Me.picChop.Image, Me.piclansaLorLogo.Image)
        ' On -1 or -2 the step does not change, and the new control is created but never shown.
        If n = -1 Then
            XtraMessageBox.Show(LookAndFeel, Msg_TOOLS_DEFAULT_PRINTER_NOT_FOUND, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf n = -2 Then
            XtraMessageBox.Show(LookAndFeel, Msg_TOOLS_REMOTE_PRINT_DOWN, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Any other return value counts as printed, and the control with its request code replaces
        ' the company step.
        Me.pnlViewer.Controls.Clear()
        pnlViewer.Controls.Add(m_uctrlActivationInfo)

        ' Display Request Code control when user clicks next button
        Me.m_CurrentControl = "XtraUserCtrlEnterActivationCode"
    End Sub
#End Region

#Region "Send Email Button Click Event"
    ''' <summary>
    ''' Makes the same jump as Print, but through a mailto message. If SendEmailByOutlook returns
    ''' False, the step does not change. On success, both controls' labels tell the user to check
    ''' the mailbox.
    ''' </summary>
    Private Sub cmdEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmail.Click
        ' Initialize the Request Code control
        m_uctrlActivationInfo = New XtraUserCtrlEnterActivationCode
        m_uctrlActivationInfo.txtRequestCode.Text = Activation.g_License.GenerateIdentificationCode(Activation.g_License.LicenseCount)
        ' The company name is passed as the attachment name, and SendEmailByOutlook reads the
        ' request code set on the line above.
        If Me.SendEmailByOutlook(m_uctrlCompInfo.txtcompanyName.Text.Trim) = False Then
            XtraMessageBox.Show(LookAndFeel, String_UserCtrlEnterActivationCode_lblResult_error_initialize_email_client_Text, Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            m_uctrlActivationInfo.lblResult.Text = String_UserCtrlEnterActivationCode_lblResult_check_mailbox_Text
            m_uctrlCompInfo.lblDesc.Text = String_UserCtrlEnterActivationCode_lblResult_check_mailbox_Text
        End If

        Me.pnlViewer.Controls.Clear()
        pnlViewer.Controls.Add(m_uctrlActivationInfo)

        ' Display Request Code control when user clicks next button
        Me.m_CurrentControl = "XtraUserCtrlEnterActivationCode"
    End Sub
#End Region

#Region "Cancel Button Click Event"
    ''' <summary>
    ''' Acts on the button's caption rather than a state field. The cancel caption asks for
    ''' confirmation and then closes with refresh False. The finish caption closes with refresh
    ''' True. Any other caption does nothing.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Dim response As DialogResult
        Dim sCancelText As String = Me.cmdCancel.Text.Trim
        ' The caption is compared after trimming, against the same resource strings that
        ' cmdNext_Click assigns.
        If sCancelText = String_COM_cmdCancel_Text Then
            response = XtraMessageBox.Show(LookAndFeel, Msg_ACTIVATION_CANCEL_ACTIVATE, Msg_Title_EXIT_ACTIVATION, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If response = Windows.Forms.DialogResult.Yes Then
                m_bCancelActivation = True
                Me.g_RefreshActivationStatus = False
                Me.Close()
            Else
                Exit Sub
            End If
        ElseIf sCancelText = String_FrmCheckProductActivation_cmdCancel_Finish_Text Then
            ' m_bCancelActivation is set here too, so that FormClosing keeps the True refresh
            ' value instead of clearing it.
            m_bCancelActivation = True
            Me.g_RefreshActivationStatus = True
            Me.Close()
        End If
    End Sub
#End Region

End Class
