''' <summary>
''' A modal dialog that reactivates the license from a product serial the user types in. Reactivate
''' shows the dialog and disposes it afterwards. The OK button runs VerifyInput, which returns 0 on
''' success and -1 after showing its own message on any failure. With an internet connection the
''' serial is checked online, and the activation code and package module are fetched from there.
''' Without a connection the user types the activation code. Either way, license and counter files
''' are then written and the license is verified, and FormClosing stops user closes until
''' m_bCloseEventHandled has been set on success.
''' </summary>
Public Class clsfrmReactivate
    ''' <summary>
    ''' Set only after VerifyInput succeeds; FormClosing reads it to decide whether a user close may
    ''' go ahead.
    ''' </summary>
    Private m_bCloseEventHandled As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Blocks the caller until the dialog closes, which for user closes happens only after a
    ''' successful reactivation.
    ''' </summary>
    Public Shared Sub Reactivate()
        Dim objForm As New clsfrmReactivate
        objForm.StartPosition = FormStartPosition.CenterScreen
        objForm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        objForm.Dispose()
        objForm = Nothing
    End Sub

    Private Sub cmdOKay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOKay.Click
        ' On -1 the dialog stays open so the user can correct the serial and retry.
        If VerifyInput() = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, "Your license was successfully reactivated.", My.Resources.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Close raises FormClosing with CloseReason.UserClosing, so without this flag the
            ' handler would cancel the close.
            m_bCloseEventHandled = True
            Me.Close()
        End If
    End Sub
    Protected Function VerifyInput() As Integer
        Dim iReturn As Integer = 0

        ' A blank or whitespace-only serial is rejected before any network or license work.
        If txtProductSerial.Text.Trim() = String.Empty Then
            DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, "The Product Serial field is a required entry, and cannot be blank.  Please enter a Product Serial and then try again.", My.Resources.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Return -1
        End If

        Dim objResult As DialogResult

        Dim bNeedToInputActivationCode As Boolean = False
        Dim bHasInternetConnection As Boolean = True

        ' The connection check picks the route: an online lookup of the code, or manual entry of
        ' the code.
        If Not IsInternetConnectionAvailable() Then
            bHasInternetConnection = False
        End If

        If bHasInternetConnection = False Then
            objResult = DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, "No internet connection found." & vbCrLf & "Please input an Activation Code.", My.Resources.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bNeedToInputActivationCode = True
        Else
            bNeedToInputActivationCode = False
        End If

        ' objActMgr supplies the machine name and processor ID for the online lookup and is reused
        ' below for the transfer check, file creation and counter update.
        Dim objActMgr As New clsLicenseManager(Activation.g_PublisherName, Activation.g_ApplicationName)
        Dim strMachineName As String = objActMgr.GetMachineInfo("MachineName")
        Dim strProcessorID As String = objActMgr.GetMachineInfo("ProcessorID")
        Dim strProductSerial As String = txtProductSerial.Text.Trim()

        Dim strActivationCode As String = String.Empty
        If bNeedToInputActivationCode = False Then
            Dim objActivate As New Chronos.LansaLor.Licensing.eStockOnlineActivation.Activation
            ' The service returns the string "1" for a valid serial; any other value ends in the
            ' Msg_0034_WEB alert.
            If objActivate.IsValidProductSerialNumber(txtProductSerial.Text.Trim()) = "1" Then
                strActivationCode = objActivate.GetActivatedActivationCode(strMachineName, strProcessorID, strProductSerial)

                ' An empty code stops here, before the module is chosen or any file is written.
                If strActivationCode.Trim() = String.Empty Then
                    DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, My.Resources.Resources.Msg_0006_WEB, My.Resources.Resources.Msg_Title_Alert, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Return -1
                End If

                ' For example, " bundle " is trimmed and upper-cased to BUNDLE and maps to
                ' CRSKPACK; unmatched values map to UNKNOWN, and the module file is still written.
                Dim strPackageModule As String = objActivate.GetPackageModuleByProductSerial(txtProductSerial.Text.Trim()).Trim.ToUpper()
                If strPackageModule = "BASIC" Then
                    Activation.ActivateModule = "CRSKEXEC"
                ElseIf strPackageModule = "JOBCARD" Then
                    Activation.ActivateModule = "CRSKSETUP"
                ElseIf strPackageModule = "BUNDLE" Then
                    Activation.ActivateModule = "CRSKPACK"
                ElseIf strPackageModule = "PURCHASE" Then
                    Activation.ActivateModule = "PURCHASE"
                Else
                    Activation.ActivateModule = "UNKNOWN"
                End If

                ' Written before the license files, so a later failure leaves this file in place.
                Activation.CreatePackageModuleFile(Activation.ActivateModule)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, My.Resources.Resources.Msg_0034_WEB, My.Resources.Resources.Msg_Title_Alert, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return -1
            End If
        Else
            ' InputBox returns an empty string on Cancel, so cancelling leads to the invalid-code
            ' message below.
            strActivationCode = InputBox("Please input your Activation Code and click OK. (this is necessary to reactivate your license) " & vbCrLf & "Note: If you press cancel you were not able to reactivate your license. ", "lansaLor Autoreactivate", [String].Empty)
            If strActivationCode.Trim = String.Empty Then
                DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, "Invalid activation code.", My.Resources.Resources.Msg_Title_Alert, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return -1
            End If

            ' If validation fails, this method returns -1 without showing a message of its own.
            Dim objActCode As New XtraFrmNewActivation()

            'Check failed
            If Not objActCode.IsValidActivationCode(strActivationCode) Then
                Return -1
            End If
        End If

        ' Both routes have already rejected an empty code, so this block runs whenever the earlier
        ' checks pass.
        If Not strActivationCode.Trim() = String.Empty Then
            ' A code with eight or more dash-separated groups has its first group decoded to a
            ' license number and checked for transfer; shorter codes skip the check.
            Dim strActCode As String() = strActivationCode.Split("-"c)
            Dim clsEncodeDecode As New clsEncode_Decode()

            If strActCode.Length > 7 Then
                Dim iLicenseNo As Integer = CInt(clsEncodeDecode.Decode(strActCode(0).Trim()))
                If objActMgr.IsLicenseTransferred(iLicenseNo) Then
                    DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, "Your license has been used on a different computer as an Enterprise License. This license can not be reused.", My.Resources.Resources.Msg_Title_Alert, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Return -1
                End If
            End If

            ' OrElse skips CreateCounterFiles when CreateLicenseFiles fails; both failures show
            ' Msg_0080.
            If Not objActMgr.CreateLicenseFiles(txtProductSerial.Text) OrElse Not Activation.g_License.CreateCounterFiles() Then
                DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, My.Resources.Resources.Msg_0080, My.Resources.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return -1
            End If

            ' The counter is updated only after the license and counter files have been created; a
            ' failure shows Msg_0083.
            Dim bIsUpdated As Boolean = objActMgr.UpdateCounterFile("COUNT1000", "XXXXXXXXXX")
            If bIsUpdated = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, My.Resources.Resources.Msg_0083, My.Resources.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return -1
            End If

            ' Declared as Object, so these calls are late-bound. The license counts as verified
            ' only when VerifiedLicenseResult equals 1.
            Dim objLicMgr As Object = New clsLicenseManager(Activation.g_PublisherName, Activation.g_ApplicationName)
            objLicMgr.VerifyLicenseKey()
            If objLicMgr.VerifiedLicenseResult = 1 Then
                Return iReturn
            Else
                ' The failure message adds the VerifiedLicenseResult of the shared
                ' Activation.g_License on its own tab-indented line.
                DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, My.Resources.Resources.Msg_0081 & vbCrLf & "" & vbCrLf & My.Resources.Resources.Msg_COM_ERROR_CODE & vbCrLf & vbTab & CStr(Activation.g_License.VerifiedLicenseResult) & vbCrLf, My.Resources.Resources.Msg_Title_ERR, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return -1
            End If
        End If
        ' Reached only if the activation code were empty, which the earlier returns already rule
        ' out.
        Return iReturn
    End Function

    Private Sub clsfrmReactivate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only user closes are checked; closes for other reasons pass through.
        If e.CloseReason = CloseReason.UserClosing Then
            If Not m_bCloseEventHandled Then
                DevExpress.XtraEditors.XtraMessageBox.Show(LookAndFeel, "You should reactivate your product. If you quit now, you should rerun the program and complete the reactivation process.", My.Resources.Resources.Msg_Title_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Cancelling keeps the dialog open, so Reactivate does not return yet.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub clsfrmReactivate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the skin name held in Activation when the form loads.
        DefaultLookAndFeel1.LookAndFeel.SkinName = Activation.g_strskinName
    End Sub
End Class
