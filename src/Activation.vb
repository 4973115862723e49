' Keeps the program's licensing and activation state in module-level variables and exposes it
' through thin properties, so activation dialogs and other code share the same values.
' GetLicenseManager builds a license manager, and SetLicenseManager must store it before
' RunLicenseReader, DOActivation, GetIdentificationID or the package-module helpers run, because
' all of them go through g_License. RunLicenseReader decides from the license files whether the
' program runs as the free version. The activation routines reset shared state such as
' ActivatedSuccess and then show a modal dialog.
Imports System.IO
Imports System.Security.Cryptography
Public Module Activation

#Region " Common Public Variable "
    Public g_strskinName As String = "Blue"
    ''' <summary>
    ''' Starts True. RunLicenseReader sets it False once license files exist, then back to True when
    ''' no license is found untransferred.
    ''' </summary>
    Public g_IsFreeVersion As Boolean = True

    Public g_DBInstanceName As String = ".SQLEXPRESS" 'SQL Server SQLEXPRESS
    Public g_AllUserApplicationData As String = String.Empty
    Public g_SQLServerServiceName As String = "MSSQL$SQLEXPRESS" 'SQL Server

    ''' <summary>
    ''' Stays Nothing until SetLicenseManager is called, so any member that dereferences it fails
    ''' before then.
    ''' </summary>
    Public g_License As clsLicenseManager = Nothing

    Public g_PublisherName As String = "Chronos Technologies Sdn Bhd"
    Public g_ApplicationName As String = "Chronos lansaLor Management System"
    '================================
    Public g_ActivationCode As String = String.Empty
#End Region

    Public g_strSenderEmailAddress As String = "licensing@sender.example"
    Public g_strEmailSubject As String = "Chronos lansaLor Licensing"
    Public g_strSenderDisplayName As String = "ChronosAppLicensing"
    Public g_strUserID As String = "AppLicensing"


    Public g_ActivateModule As String = "eSTOCK"
    Public g_isSuccessActivate As Boolean = False
    Public g_dateformat As String = "dd/MM/yyyy"
    Public g_macaddress As String = String.Empty
    Public g_pdaactivationcode As String = String.Empty
    ''' <summary>
    ''' The code and success flag are cleared and the MAC stored before the dialog opens, so values
    ''' from an earlier run do not carry over. ShowDialog blocks until the dialog closes, and the
    ''' form is then disposed.
    ''' </summary>
    Public Sub RunPDALicenseActivator(ByVal EMac As String)
        PDAActivationCode = String.Empty
        MacAddress = EMac
        ActivatedSuccess = False
        Dim frm As XtraFrmPDAActivation = New XtraFrmPDAActivation
        frm.WindowState = FormWindowState.Normal
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub
    Public Property PDAActivationCode() As String
        Get
            Return g_pdaactivationcode
        End Get
        Set(ByVal value As String)
            g_pdaactivationcode = value
        End Set
    End Property
    Public Property MacAddress() As String
        Get
            Return g_macaddress
        End Get
        Set(ByVal value As String)
            g_macaddress = value
        End Set
    End Property
    ''' <summary>
    ''' The manager is only stored, not copied in any way. The success flag is cleared so it does
    ''' not carry over from work done with a previous manager.
    ''' </summary>
    Public Sub SetLicenseManager(ByRef License As clsLicenseManager)
        ActivatedSuccess = False
        g_License = License
    End Sub
    Public Property DateConst() As String
        Get
            ' Refreshed from g_dateconst on every read, so g_dateconst holds the current format.
            g_dateformat = g_dateconst
            Return g_dateformat
        End Get
        Set(ByVal value As String)
            ' The setter writes both fields, so the refresh in the getter returns the value just
            ' set.
            g_dateformat = value
            g_dateconst = value
        End Set
    End Property

    ''' <summary>
    ''' Returns "No Error" on success, or the message for the first failing check. A missing license
    ''' file leaves g_IsFreeVersion unchanged, while a failed read of the license or counter files
    ''' returns with it False.
    ''' </summary>
    Public Function RunLicenseReader() As String
        Dim msg As String = "No Error"
        If g_License.IsLicenseFilesExist = False Then
            msg = "No license file"
            Return msg
        End If
        g_IsFreeVersion = False
        'Read The License Files
        If Not g_License.ReadLicenseFiles() Then
            msg = My.Resources.Msg_COM_ERROR_CODE & " License file corrupted."
            Return msg
        End If
        'ReadCounterFiles
        If Not g_License.ReadCounterFiles() Then
            msg = My.Resources.Msg_COM_ERROR_CODE & " Security Problem Found"
            Return msg
        End If
        Dim HasNotTransferred As Boolean = False
        ' With two licenses of which one is untransferred, HasNotTransferred becomes True and the
        ' program stays non-free. If both are transferred, or no licenses are loaded, the loop
        ' never sets the flag and the free version is restored.
        For i As Integer = 0 To g_License.LicenseCount - 1
            If g_License.IsLicenseTransferred(g_License(i)) = False Then
                HasNotTransferred = True
                g_IsFreeVersion = False
            End If
        Next
        If HasNotTransferred = False Then
            g_IsFreeVersion = True
        End If
        Return msg
    End Function
    Public Property RemindToActivated() As Boolean
        Get
            Return My.Settings.remind_activation
        End Get
        Set(ByVal value As Boolean)
            My.Settings.remind_activation = value
            My.Settings.Save()
        End Set
    End Property

    Public Function DOActivation() As Boolean
        frmActivation = Nothing
        frmActivation = New XtraFrmCheckProductActivation
        With frmActivation
            .WindowState = FormWindowState.Normal
            .StartPosition = FormStartPosition.CenterScreen
            .BringToFront()
            .Activate()
            .ShowDialog()
        End With
        Dim result As Boolean = False
        Dim val As Integer
        ' Verification runs only when the dialog asked for a refresh; otherwise the result stays
        ' False. A verification value of 0 or more gives True, and a negative value such as -1
        ' gives False.
        If frmActivation.g_RefreshActivationStatus = True Then
            val = g_License.VerifyProductActivation
            If val < 0 Then
                result = False
            Else
                result = True
            End If
        End If
        frmActivation.Dispose()
        frmActivation = Nothing
        Return result
    End Function
    Public Function DONewActivation() As Boolean
        ' ActivatedSuccess is cleared before the dialog, so a success flag from an earlier
        ' activation is not left set while it runs.
        ActivatedSuccess = False
        Dim result As Boolean = False
        Dim frm As XtraFrmNewActivation = New XtraFrmNewActivation
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
        Return result
    End Function
    Public Function GetLicenseManager(ByVal PublisherName As String, ByVal ApplicationName As String) As clsLicenseManager
        ' The new manager is not stored in g_License; the caller must pass it to
        ' SetLicenseManager.
        Dim License As clsLicenseManager = New clsLicenseManager(PublisherName, ApplicationName)

        ' Assigning through the property writes the stored value back and calls Settings.Save.
        RemindToActivated = My.Settings.remind_activation
        Return License
    End Function
    Public Function DeletePackageModuleFile() As Boolean
        Return g_License.DeletePackageModuleFile()
    End Function
    Public Sub ReactivateLicense()
        clsfrmReactivate.Reactivate()
    End Sub
    Public Function ReadPackageModule() As String
        Return g_License.ReadPackageModuleFile()
    End Function
    Public Function CreatePackageModuleFile(ByVal ModuleCode As String) As Boolean
        Return g_License.CreatePackageModuleFiles(ModuleCode)
    End Function
    Public Function IsPackageModuleFileThere() As Boolean
        Return g_License.IsPackageFileThere
    End Function
    Public Function GetIdentificationID() As String
        Dim idlic As String = String.Empty
        ' The current license count is passed in, so the identification code depends on how many
        ' licenses are loaded.
        idlic = g_License.GenerateIdentificationCode(g_License.LicenseCount)
        Return idlic
    End Function
    Public Property ActivationCode() As String
        Get
            Return g_ActivationCode
        End Get
        Set(ByVal value As String)
            g_ActivationCode = value
        End Set
    End Property
    Public Property ActivateModule() As String
        Get
            Return g_ActivateModule
        End Get
        Set(ByVal value As String)
            g_ActivateModule = value
        End Set
    End Property
    Public Property ActivatedSuccess() As Boolean
        Get
            Return g_isSuccessActivate
        End Get
        Set(ByVal value As Boolean)
            g_isSuccessActivate = value
        End Set
    End Property
End Module
