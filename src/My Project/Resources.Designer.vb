Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>A strongly-typed resource module, for looking up the library's localized strings.</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>Returns the cached ResourceManager instance used by this module.</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Chronos.LansaLor.Licensing.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>Overrides the current thread's CurrentUICulture property for all resource lookups.</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>Looks up a localized string similar to No activation code was found for this product serial on this</summary>
        Friend ReadOnly Property Msg_0006_WEB() As String
            Get
                Return ResourceManager.GetString("Msg_0006_WEB", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Please enter your web site e-mail address.</summary>
        Friend ReadOnly Property Msg_0015() As String
            Get
                Return ResourceManager.GetString("Msg_0015", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Please enter your web site password.</summary>
        Friend ReadOnly Property Msg_0016() As String
            Get
                Return ResourceManager.GetString("Msg_0016", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Your e-mail address or password is not valid. Please try aga</summary>
        Friend ReadOnly Property Msg_0017() As String
            Get
                Return ResourceManager.GetString("Msg_0017", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The product serial number is not registered under this e-mai</summary>
        Friend ReadOnly Property Msg_0018() As String
            Get
                Return ResourceManager.GetString("Msg_0018", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Proceeding without an internet connection. Enter the activat</summary>
        Friend ReadOnly Property Msg_0019() As String
            Get
                Return ResourceManager.GetString("Msg_0019", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Please enter the activation code.</summary>
        Friend ReadOnly Property Msg_0020() As String
            Get
                Return ResourceManager.GetString("Msg_0020", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The product serial number is not valid. Please register it b</summary>
        Friend ReadOnly Property Msg_0021() As String
            Get
                Return ResourceManager.GetString("Msg_0021", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to This product serial number has already been activated on ano</summary>
        Friend ReadOnly Property Msg_0022() As String
            Get
                Return ResourceManager.GetString("Msg_0022", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The product serial number is not valid.</summary>
        Friend ReadOnly Property Msg_0034_WEB() As String
            Get
                Return ResourceManager.GetString("Msg_0034_WEB", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Email must not be empty.</summary>
        Friend ReadOnly Property Msg_0051() As String
            Get
                Return ResourceManager.GetString("Msg_0051", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to No activation code could be generated. Click Generate again </summary>
        Friend ReadOnly Property Msg_0060() As String
            Get
                Return ResourceManager.GetString("Msg_0060", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Company name must not be empty.</summary>
        Friend ReadOnly Property Msg_0068() As String
            Get
                Return ResourceManager.GetString("Msg_0068", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Address 1 must not be empty.</summary>
        Friend ReadOnly Property Msg_0069() As String
            Get
                Return ResourceManager.GetString("Msg_0069", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Please enter the product serial number.</summary>
        Friend ReadOnly Property Msg_007() As String
            Get
                Return ResourceManager.GetString("Msg_007", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to City must not be empty.</summary>
        Friend ReadOnly Property Msg_0070() As String
            Get
                Return ResourceManager.GetString("Msg_0070", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Country must not be empty.</summary>
        Friend ReadOnly Property Msg_0072() As String
            Get
                Return ResourceManager.GetString("Msg_0072", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Telephone number must not be empty.</summary>
        Friend ReadOnly Property Msg_0073() As String
            Get
                Return ResourceManager.GetString("Msg_0073", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Fax number must not be empty when a fax country code is ente</summary>
        Friend ReadOnly Property Msg_0075() As String
            Get
                Return ResourceManager.GetString("Msg_0075", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Contact person must not be empty.</summary>
        Friend ReadOnly Property Msg_0076() As String
            Get
                Return ResourceManager.GetString("Msg_0076", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Country code must not be empty.</summary>
        Friend ReadOnly Property Msg_0077() As String
            Get
                Return ResourceManager.GetString("Msg_0077", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The activation code is not valid. Do you want to correct it?</summary>
        Friend ReadOnly Property Msg_0078() As String
            Get
                Return ResourceManager.GetString("Msg_0078", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The license files could not be created.</summary>
        Friend ReadOnly Property Msg_0080() As String
            Get
                Return ResourceManager.GetString("Msg_0080", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Product activation failed.</summary>
        Friend ReadOnly Property Msg_0081() As String
            Get
                Return ResourceManager.GetString("Msg_0081", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The counter file could not be updated.</summary>
        Friend ReadOnly Property Msg_0083() As String
            Get
                Return ResourceManager.GetString("Msg_0083", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The fax country code must be the same as the telephone count</summary>
        Friend ReadOnly Property Msg_0089() As String
            Get
                Return ResourceManager.GetString("Msg_0089", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to No activation code was entered. Do you want to leave the act</summary>
        Friend ReadOnly Property Msg_ACTIVATE_BACK_TO_LOGIN_SCEEN() As String
            Get
                Return ResourceManager.GetString("Msg_ACTIVATE_BACK_TO_LOGIN_SCEEN", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The new evaluation period is shorter than the current one.</summary>
        Friend ReadOnly Property Msg_ACTIVATE_EXT_PERIOD_LESS() As String
            Get
                Return ResourceManager.GetString("Msg_ACTIVATE_EXT_PERIOD_LESS", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The evaluation period has expired and the new period is the </summary>
        Friend ReadOnly Property Msg_ACTIVATE_EXT_PERIOD_SAME() As String
            Get
                Return ResourceManager.GetString("Msg_ACTIVATE_EXT_PERIOD_SAME", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The evaluation period could not be extended.</summary>
        Friend ReadOnly Property Msg_ACTIVATE_UPD_EXT_PERIOD_FAILED() As String
            Get
                Return ResourceManager.GetString("Msg_ACTIVATE_UPD_EXT_PERIOD_FAILED", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Do you want to cancel the product activation?</summary>
        Friend ReadOnly Property Msg_ACTIVATION_CANCEL_ACTIVATE() As String
            Get
                Return ResourceManager.GetString("Msg_ACTIVATION_CANCEL_ACTIVATE", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Error code</summary>
        Friend ReadOnly Property Msg_COM_ERROR_CODE() As String
            Get
                Return ResourceManager.GetString("Msg_COM_ERROR_CODE", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Please try again or contact lansaLor support.</summary>
        Friend ReadOnly Property Msg_Error_Code_Msg() As String
            Get
                Return ResourceManager.GetString("Msg_Error_Code_Msg", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Error code: </summary>
        Friend ReadOnly Property Msg_Error_Code_Title() As String
            Get
                Return ResourceManager.GetString("Msg_Error_Code_Title", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to This license has been transferred and cannot be used to exte</summary>
        Friend ReadOnly Property Msg_Extend_Lic_Count_Error() As String
            Get
                Return ResourceManager.GetString("Msg_Extend_Lic_Count_Error", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Enter the activation code issued for your identification ID</summary>
        Friend ReadOnly Property Msg_GENERATED_FROM_IDENTIFICATIONID() As String
            Get
                Return ResourceManager.GetString("Msg_GENERATED_FROM_IDENTIFICATIONID", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The activation code is generated through the web connection</summary>
        Friend ReadOnly Property Msg_GENERATED_FROM_WEB_CONNECTION() As String
            Get
                Return ResourceManager.GetString("Msg_GENERATED_FROM_WEB_CONNECTION", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to This license has been transferred to another computer and ca</summary>
        Friend ReadOnly Property Msg_License_Transferred() As String
            Get
                Return ResourceManager.GetString("Msg_License_Transferred", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to No internet connection was found. Continue with the activati</summary>
        Friend ReadOnly Property Msg_No_NetConnection() As String
            Get
                Return ResourceManager.GetString("Msg_No_NetConnection", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to No printer is installed. Please add a printer and try again.</summary>
        Friend ReadOnly Property Msg_TOOLS_DEFAULT_PRINTER_NOT_FOUND() As String
            Get
                Return ResourceManager.GetString("Msg_TOOLS_DEFAULT_PRINTER_NOT_FOUND", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The printer is not available.</summary>
        Friend ReadOnly Property Msg_TOOLS_REMOTE_PRINT_DOWN() As String
            Get
                Return ResourceManager.GetString("Msg_TOOLS_REMOTE_PRINT_DOWN", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Alert</summary>
        Friend ReadOnly Property Msg_Title_Alert() As String
            Get
                Return ResourceManager.GetString("Msg_Title_Alert", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Error</summary>
        Friend ReadOnly Property Msg_Title_ERR() As String
            Get
                Return ResourceManager.GetString("Msg_Title_ERR", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Exit Activation</summary>
        Friend ReadOnly Property Msg_Title_EXIT_ACTIVATION() As String
            Get
                Return ResourceManager.GetString("Msg_Title_EXIT_ACTIVATION", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Information</summary>
        Friend ReadOnly Property Msg_Title_INFO() As String
            Get
                Return ResourceManager.GetString("Msg_Title_INFO", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Question</summary>
        Friend ReadOnly Property Msg_Title_QUES() As String
            Get
                Return ResourceManager.GetString("Msg_Title_QUES", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to ALL</summary>
        Friend ReadOnly Property STR_MODULE_ALL() As String
            Get
                Return ResourceManager.GetString("STR_MODULE_ALL", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to EXPROTE</summary>
        Friend ReadOnly Property STR_MODULE_EXPROTE() As String
            Get
                Return ResourceManager.GetString("STR_MODULE_EXPROTE", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to PLUS</summary>
        Friend ReadOnly Property STR_MODULE_PLUS() As String
            Get
                Return ResourceManager.GetString("STR_MODULE_PLUS", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to PRAHA</summary>
        Friend ReadOnly Property STR_MODULE_PRAHA() As String
            Get
                Return ResourceManager.GetString("STR_MODULE_PRAHA", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to SMART</summary>
        Friend ReadOnly Property STR_MODULE_SMART() As String
            Get
                Return ResourceManager.GetString("STR_MODULE_SMART", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to E</summary>
        Friend ReadOnly Property STR_REPORT_E() As String
            Get
                Return ResourceManager.GetString("STR_REPORT_E", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to EV</summary>
        Friend ReadOnly Property STR_REPORT_EV() As String
            Get
                Return ResourceManager.GetString("STR_REPORT_EV", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to EVSP</summary>
        Friend ReadOnly Property STR_REPORT_EVSP() As String
            Get
                Return ResourceManager.GetString("STR_REPORT_EVSP", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to S</summary>
        Friend ReadOnly Property STR_REPORT_S() As String
            Get
                Return ResourceManager.GetString("STR_REPORT_S", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to SP</summary>
        Friend ReadOnly Property STR_REPORT_SP() As String
            Get
                Return ResourceManager.GetString("STR_REPORT_SP", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to V</summary>
        Friend ReadOnly Property STR_REPORT_V() As String
            Get
                Return ResourceManager.GetString("STR_REPORT_V", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to &amp;Cancel</summary>
        Friend ReadOnly Property String_COM_cmdCancel_Text() As String
            Get
                Return ResourceManager.GetString("String_COM_cmdCancel_Text", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to &amp;Finish</summary>
        Friend ReadOnly Property String_FrmCheckProductActivation_cmdCancel_Finish_Text() As String
            Get
                Return ResourceManager.GetString("String_FrmCheckProductActivation_cmdCancel_Finish_Text", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to   Activation Completed</summary>
        Friend ReadOnly Property String_FrmCheckProductActivation_lblTitle_Activation_Completed_Text() As String
            Get
                Return ResourceManager.GetString("String_FrmCheckProductActivation_lblTitle_Activation_Completed_Text", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The activation request has been handed to your e-mail progra</summary>
        Friend ReadOnly Property String_UserCtrlEnterActivationCode_lblResult_check_mailbox_Text() As String
            Get
                Return ResourceManager.GetString("String_UserCtrlEnterActivationCode_lblResult_check_mailbox_Text", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to Your e-mail program could not be started.</summary>
        Friend ReadOnly Property String_UserCtrlEnterActivationCode_lblResult_error_initialize_email_client_Text() As String
            Get
                Return ResourceManager.GetString("String_UserCtrlEnterActivationCode_lblResult_error_initialize_email_client_Text", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The activation code has been validated.</summary>
        Friend ReadOnly Property String_UserCtrlEnterActivationCode_lblText_validate_Text() As String
            Get
                Return ResourceManager.GetString("String_UserCtrlEnterActivationCode_lblText_validate_Text", resourceCulture)
            End Get
        End Property

        '''<summary>Looks up a localized string similar to The product has been activated successfully.</summary>
        Friend ReadOnly Property String_UserCtrlEnterActivationCode_llblResult_activation_success_Text() As String
            Get
                Return ResourceManager.GetString("String_UserCtrlEnterActivationCode_llblResult_activation_success_Text", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
