Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Management
Imports System.Text
Imports System.Windows.Forms

''' <summary>
''' The class keeps license state in private fields. ReadLicenseFiles, ReadTrialLicenseFile and
''' ReadCounterFiles fill those fields from line-based files, passing each line through DecryptRSA.
''' VerifyExpired and VerifyLicenseKey then judge the state. Several methods call through the global
''' g_License instead of Me, so state read or changed there belongs to whichever instance g_License
''' holds.
''' </summary>
Public Class clsLicenseManager
    '----------------------------------------------------------------
    'Function for whole License Management system
    'WARNING: DON'T MODIFY ANY OF THIS CODE
    '----------------------------------------------------------------

    Private bLicenseValid As Boolean = False
    ''' <summary>
    ''' Result code of the last VerifyLicenseKey run, exposed as VerifiedLicenseResult. It stays -1
    ''' until that method sets it. A negative number means a failed step and 1 means every check
    ''' passed.
    ''' </summary>
    Private iRetVal As Integer = -1
    ''' <summary>
    ''' Starts as the trial code "TR". A license file's Type line replaces it. VerifyExpired and
    ''' VerifyLicenseKey branch on the value.
    ''' </summary>
    Private strLicenseType As String = LicenseTypeStruct.Trial

    ''' <summary>
    ''' Set True by a TR type line. VerifyLicenseKey skips its hardware comparison while it is True,
    ''' and VerifyProductActivation skips all key checks.
    ''' </summary>
    Private bIsEvalution As Boolean = False
    ''' <summary>
    ''' Number of units the trial runs. CreateCounterFiles adds it to dtExpiredDate as days, or as
    ''' months when the type string is empty. VerifyExpired uses it to compute the current trial
    ''' day.
    ''' </summary>
    Private iEvalutionPeriod As Integer = 30
    ''' <summary>
    ''' Recomputed by VerifyExpired. It equals EvalutionPeriod once the trial has ended or not yet
    ''' started, and otherwise counts the current day within the period.
    ''' </summary>
    Private iEvalutionCurrentCount As Integer = 1
    ''' <summary>
    ''' Defaults to 100. ReadCounterFiles falls back to 100 when the matching counter line has no
    ''' value after "=".
    ''' </summary>
    Private iActivateReminderCount As Integer = 100
    Private iActivateReminderCurrentCount As Integer = 0
    Private bIsSentMailCreated As Boolean = False
    ''' <summary>
    ''' Collects codes of the form "SEASN" plus three digits that AddModuleCodes decodes from
    ''' license files. IsModuleCodeAvailable searches it. No method in the class removes entries, so
    ''' repeated reads only add to it.
    ''' </summary>
    Private OrderCodeFromLicense As ArrayList = New ArrayList
    Private strProcessorID As String = ""
    Private strHardDriveSrNo As String = ""

    ''' <summary>
    ''' Product number from the license file. It is -1 until read. VerifyLicenseKey compares it with
    ''' iDefaultProductID (21).
    ''' </summary>
    Private iProductID As Integer = -1

    ''' <summary>
    ''' Set by VerifyExpired when today is past the license expiry date for a non-standard,
    ''' non-subscription license.
    ''' </summary>
    Private bIsEvalutionPeriodExpired As Boolean = False
    ''' <summary>
    ''' Holds 21 slots, indices 0 to 20. Slot k belongs to the license file whose name ends in ".0"
    ''' followed by the number 10+k, so the read loops use slots 0 through 19 only.
    ''' </summary>
    Private aryInstalled As Integer() = New Integer(20) {}
    Private dtInstalledDate As DateTime
    ''' <summary>
    ''' Read from the ExtendTrialCount line of the counter file. It stays 0 when that line has no
    ''' value.
    ''' </summary>
    Private iExtendTrialVersionCount As Integer = 0

    ''' <summary>
    ''' Raw module-code text from the last license line handled by the ExpiredDate branch.
    ''' AddModuleCodes decodes the same text into OrderCodeFromLicense.
    ''' </summary>
    Private strModuleCode As String = ""
    'Subscription Added
    Private strOldProductID As String = ""
    ''' <summary>
    ''' Expiry date read from the counter file, not from a license file. It keeps DateTime.MinValue
    ''' until a parseable counter value arrives. VerifyExpired then treats any non-standard license
    ''' as expired, because today is always later than MinValue.
    ''' </summary>
    Private dtLicenseExpiredDate As DateTime
    ''' <summary>
    ''' A 1990-01-01 value marks "not yet set". ReadCounterFiles replaces the marker with the
    ''' installed date, and CreateLicenseFiles or CreateTrialLicenseFile overwrite it with the
    ''' parsed expiry.
    ''' </summary>
    Private dtExpiredDate As DateTime = CDate("1990-01-01")
    'Subcription
    Private bIsSubscriptionExpired As Boolean = True
    ''' <summary>
    ''' Subscription renew date. The counter file's ExtendDate2 line fills it, or
    ''' UpdateCounterFileForSubscription copies it from dtExpiredDate. VerifyExpired treats a
    ''' subscription as not yet valid before this date.
    ''' </summary>
    Private dtRenewDate As DateTime
    Private iSubscriptionPeriod As Integer = 0
    ''' <summary>
    ''' Fallback install date used until ReadTrialLicenseFile finds an InstalledDate line.
    ''' </summary>
    Private dtInstalledDate2 As DateTime = CDate("1999-01-01 00:00:00")
    ''' <summary>
    ''' Trial end date behind GetTrialRemainingDays. If no SubscriptionPeriodDate2 line is read, the
    ''' 1990 default makes the remaining-day count strongly negative, so the trial counts as
    ''' expired.
    ''' </summary>
    Private dtExpiredDate2 As DateTime = CDate("1990-01-01 00:00:01")

    ''' <summary>
    ''' Backing list reused by GenerateModuleCodeBySerial. Every call clears and refills this same
    ''' List object rather than creating a new one.
    ''' </summary>
    Private arr As List(Of String) = Nothing
    ''' <summary>
    ''' Stays DateTime.MinValue when the trial file has no ExtendDate2 line or its value fails
    ''' IsDate.
    ''' </summary>
    Private dtExtendDate2 As DateTime = DateTime.MinValue
    ''' <summary>
    ''' True only when the trial file's IsSent line carries exactly "OK" after trimming.
    ''' </summary>
    Private bIsSentMail As Boolean = False

    ''' <summary>
    ''' The four folder defaults and the plain file names below are all overwritten by the
    ''' constructor with paths under the common application data folder.
    ''' </summary>
    Public g_licenseFileFolderR As String = "C:\Windows"
    Public g_CounterFileFolderR As String = "C:\Windows"
    Public g_licenseFileFolder As String = "C:\Windows"
    Public g_CounterFileFolder As String = "C:\Windows"
    ''' <summary>
    ''' True by default. VerifyLicenseKey then rewrites a mismatched product ID in the license files
    ''' instead of failing at once with -3.
    ''' </summary>
    Private bIsUpdateVersion As Boolean = True
    ''' <summary>
    ''' Product number that VerifyLicenseKey expects, and the number it writes back into license
    ''' files when they carry another one.
    ''' </summary>
    Private iDefaultProductID As Integer = 21
    ''' <summary>
    ''' Names ending in R are the fixed legacy locations. VerifyLicenseFiles copies the counter and
    ''' company files from them, and PatchFileLocation moves files from them into the
    ''' per-application folders.
    ''' </summary>
    Public g_licenseFileNameR As String = "C:\Windows\cin7e26.log04"
    Public g_CounterFileNameR As String = "C:\Windows\mpsvc.dll04"
    Public g_CompanyFileNameR As String = "C:\Windows\psxsvc.bin"

    Public g_licenseFileName As String = "cin7e26.log"
    Public g_CounterFileName As String = "mpsvc.dll"
    Public g_CompanyFileName As String = "psxsvc.bin"
    ''' <summary>
    ''' Replaced in the constructor by a full path inside the temp folder.
    ''' </summary>
    Public g_PackageModuleFile As String = "pythushd.bin"

    ''' <summary>
    ''' Used only by CreateRegFile and IsRegFileExist. The constructor leaves it as a bare file name
    ''' without a folder.
    ''' </summary>
    Public g_regFileName As String = "aclsusvc.bin"

    ''' <summary>
    ''' Set by the constructor. UpdateTransferFile appends license IDs to this file, and
    ''' IsLicenseTransferred searches it.
    ''' </summary>
    Public g_TransferFileName As String = ""
    Public g_TransferFileFolder As String = ""
    Public g_PackageModuleFolder As String = ""

    ''' <summary>
    ''' Built once, when the instance is created, by appending today's date in yyyy-MM-dd form to
    ''' fixed text. A long-lived instance keeps the date of its construction.
    ''' </summary>
    Public g_TrialVersionActivationCode As String = "Chronos During Trial Version 30 days" & Format(Today, "yyyy-MM-dd")
    Public g_DefaultHardDrive As String = "DEFAULT"
    Public g_DefaultProcessorID As String = "DEFAULT"

    'Counter file tags, as CreateCounterFiles writes them
    Public g_EncodeExpirationDateTag As String = "<ExpiredDate2>"
    Public g_EncodeExpirationDateEndTag As String = "</ExpiredDate2>"
    Public g_EncodeCurrentUsage As String = "<CurrentDateTime>"
    Public g_EncodeLastCurrUsageEndTag As String = "</CurrentDateTime>"
    Public g_EncodeFirstActivationDate As String = "<InstalledDate>"
    Public g_EncodeFirstActEndTag As String = "</InstalledDate>"
    Public g_EncodeLastActivationDate As String = "<UpdateDate>"
    Private bIsSubscription As Boolean = False

    Private bIsStandardVersion As Boolean = False

    ''' <summary>
    ''' Formats today with g_dateconst and parses the result back, which leaves a date with no time
    ''' part. ReadCounterFiles overwrites it from the CurrentDateTime line.
    ''' </summary>
    Private dtCurrentDateTime As DateTime = CDate(Format(Today, g_dateconst))

    'Log transfer information
    Public LicenseTransferred As Boolean = False
    Public OldLicenseID As Integer = 0

    ''' <summary>
    ''' Reset to 0 at the start of each license-file scan. It counts the numbered license files
    ''' found between suffix .010 and .029, and gaps are skipped rather than ending the count.
    ''' </summary>
    Public LicenseCount As Integer = 0
    ''' <summary>
    ''' Carries the text, font and images from PrintData to the PrintPage handler. The PrintPage
    ''' event arguments have no room for them.
    ''' </summary>
    Private g_PrintSetup As New FPrintSetup

    ''' <summary>
    ''' Recreated on every PrintPage call over a fresh in-memory copy of the print text. Each
    ''' rendered page therefore starts reading from the first line.
    ''' </summary>
    Private printReader As StreamReader

    ''' <summary>
    ''' Plain holder of print inputs. PrintData fills it before the preview dialog raises PrintPage.
    ''' </summary>
    Private Class FPrintSetup
        Public g_Font As Font
        Public g_strData As String
        Public g_imgChronosChop As Image
        Public g_imgChronosLogo As Image
    End Class


    ''' <summary>
    ''' The three constants are the only type codes VerifyLicenseKey accepts. The readers compare
    ''' them with the trimmed text after "=" on a license file's Type line.
    ''' </summary>
    Public Structure LicenseTypeStruct

        Public Const Standard As String = "SD"
        Public Const Subscription As String = "SC"
        Public Const Trial As String = "TR"
        Public Other As String
    End Structure

    ''' <summary>
    ''' Builds every path from the common application data folder, the publisher name and the
    ''' application name. License files go under "\bin"; counter, company, transfer and package
    ''' files go under "\temp". For example, publisher "P" and application "A" give a license base
    ''' name ending in "\P\A\bin\cin7e26.log". The read loops then add ".010" to ".029" to that
    ''' name.
    ''' </summary>
    Public Sub New(ByVal PublisherName As String, ByVal ApplicationName As String)

        g_licenseFileFolderR = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData).ToString & "\" & PublisherName & "\" & ApplicationName & "\bin"
        g_CounterFileFolderR = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData).ToString & "\" & PublisherName & "\" & ApplicationName & "\temp"
        g_licenseFileFolder = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData).ToString & "\" & PublisherName & "\" & ApplicationName & "\bin"
        g_CounterFileFolder = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData).ToString & "\" & PublisherName & "\" & ApplicationName & "\temp"

        g_TransferFileFolder = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData).ToString & "\" & PublisherName & "\" & ApplicationName & "\temp"
        g_PackageModuleFolder = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData).ToString & "\" & PublisherName & "\" & ApplicationName & "\temp"

        ' The legacy names are reset to the same fixed paths the fields start with; they do not
        ' depend on the constructor arguments.
        g_licenseFileNameR = "C:\Windows\cin7e26.log04"
        g_CounterFileNameR = "C:\Windows\mpsvc.dll04"
        g_CompanyFileNameR = "C:\Windows\psxsvc.bin"

        ' This is a base name only. The license readers and writers append ".0" plus a number from
        ' 10 to 29 to it.
        g_licenseFileName = g_licenseFileFolder & "\cin7e26.log"
        g_CounterFileName = g_CounterFileFolder & "\mpsvc.dll"
        g_CompanyFileName = g_CounterFileFolder & "\psxsvc.bin"

        g_TransferFileName = g_TransferFileFolder & "\aclsvc.bin"
        g_PackageModuleFile = g_PackageModuleFolder & "\pythushd.bin"
    End Sub

    Public ReadOnly Property ExtendDate2() As DateTime
        Get
            Return dtExtendDate2
        End Get
    End Property

    Public ReadOnly Property IsSent() As Boolean
        Get
            Return bIsSentMail
        End Get
    End Property

    Public ReadOnly Property InstalledDate2() As DateTime
        Get
            Return dtInstalledDate2
        End Get
    End Property

    Public ReadOnly Property ExpiredDate2() As DateTime
        Get
            Return dtExpiredDate2
        End Get
    End Property

    Public ReadOnly Property IsUpdateVersion() As Boolean
        Get
            Return bIsUpdateVersion
        End Get
    End Property

    Public ReadOnly Property GetDefaultProductID() As Integer
        Get
            Return iDefaultProductID
        End Get
    End Property


    ''' <summary>
    ''' Default indexed property over aryInstalled, so lic(3) reads and writes slot 3 directly.
    ''' Indexes outside 0 to 20 throw IndexOutOfRangeException.
    ''' </summary>
    Default Public Property InstalledID(ByVal Index As Integer) As Integer
        ' Gets the value of the current element.
        Get
            Return aryInstalled(Index)
        End Get
        ' Sets the value of the current element.
        Set(ByVal Value As Integer)
            aryInstalled(Index) = Value
        End Set
    End Property

    Public Property InstalledDate() As DateTime
        Get
            Return dtInstalledDate
        End Get
        Set(ByVal Value As DateTime)
            dtInstalledDate = Value
        End Set
    End Property

    Public Property IsLicenseValid() As Boolean
        Get
            Return bLicenseValid
        End Get
        Set(ByVal Value As Boolean)
            bLicenseValid = Value
        End Set
    End Property

    'Check whether it is a evalution software
    Public Property IsEvalution() As Boolean
        Get
            Return bIsEvalution
        End Get
        Set(ByVal Value As Boolean)
            bIsEvalution = Value
        End Set
    End Property

    Public Property IsEvalutionPeriodExpired() As Boolean
        Get
            Return bIsEvalutionPeriodExpired
        End Get
        Set(ByVal Value As Boolean)
            bIsEvalutionPeriodExpired = Value
        End Set
    End Property

    Public Property ProductID() As Integer
        Get
            Return iProductID
        End Get
        Set(ByVal Value As Integer)
            iProductID = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the code left by the last VerifyLicenseKey run. VerifyProductActivation passes
    ''' negative values back to its caller.
    ''' </summary>
    Public Property VerifiedLicenseResult() As Integer
        Get
            Return iRetVal
        End Get
        Set(ByVal Value As Integer)
            iRetVal = Value
        End Set
    End Property

    Public Property LicenseType() As String
        Get
            Return strLicenseType
        End Get
        Set(ByVal Value As String)
            strLicenseType = Value
        End Set
    End Property

    'Effective only for trial version
    Public Property EvalutionPeriod() As Integer
        Get
            Return iEvalutionPeriod
        End Get
        Set(ByVal Value As Integer)
            iEvalutionPeriod = Value
        End Set
    End Property

    Public Property EvalutionCurrentCount() As Integer
        Get
            Return iEvalutionCurrentCount
        End Get
        Set(ByVal Value As Integer)
            iEvalutionCurrentCount = Value
        End Set
    End Property

    Public Property ActivateReminderCount() As Integer
        Get
            Return iActivateReminderCount
        End Get
        Set(ByVal Value As Integer)
            iActivateReminderCount = Value
        End Set
    End Property

    Public Property ActivateReminderCurrentCount() As Integer
        Get
            Return iActivateReminderCurrentCount
        End Get
        Set(ByVal Value As Integer)
            iActivateReminderCurrentCount = Value
        End Set
    End Property

    Public Property ProcessorID() As String
        Get
            Return strProcessorID
        End Get
        Set(ByVal Value As String)
            strProcessorID = Value
        End Set
    End Property

    Public Property HardDriveSrNo() As String
        Get
            Return strHardDriveSrNo
        End Get
        Set(ByVal Value As String)
            strHardDriveSrNo = Value
        End Set
    End Property

    ''' <summary>
    ''' Backed by the counter file's ExtendTrialCount line.
    ''' </summary>
    Public Property ExtendTrialVersionCount() As Integer
        Get
            Return iExtendTrialVersionCount
        End Get
        Set(ByVal Value As Integer)
            iExtendTrialVersionCount = Value
        End Set
    End Property

    Public Property IsSubscriptionExpired() As Boolean
        Get
            Return bIsSubscriptionExpired
        End Get
        Set(ByVal Value As Boolean)
            bIsSubscriptionExpired = Value
        End Set
    End Property

    Public Property SubscriptionPeriod() As Integer
        Get
            Return iSubscriptionPeriod
        End Get
        Set(ByVal Value As Integer)
            iSubscriptionPeriod = Value
        End Set
    End Property

    ''' <summary>
    ''' Backed by dtRenewDate. VerifyExpired reads it through g_License to decide whether a
    ''' subscription has started.
    ''' </summary>
    Public Property GetSubscriptionRenewDate() As Date
        Get
            Return dtRenewDate
        End Get
        Set(ByVal Value As Date)
            dtRenewDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes dtLicenseExpiredDate, which comes from the counter file. It is not the license-file
    ''' expiry held in dtExpiredDate.
    ''' </summary>
    Public Property ExpiredDate() As DateTime
        Get
            Return dtLicenseExpiredDate
        End Get
        Set(ByVal Value As DateTime)
            dtLicenseExpiredDate = Value
        End Set
    End Property

#Region "All Reg files "

    ''' <summary>
    ''' Removes any earlier marker and writes a new one. The text written comes from an empty
    ''' StringBuilder, so the file holds only a line break. Any exception makes the method return
    ''' False.
    ''' </summary>
    Public Function CreateRegFile() As Boolean

        Try
            Dim strRegFileName As String = ""
            ' With iCount fixed at 10, the first candidate name is g_regFileName followed by
            ' ".010". When that name is absent, ".0410" is used instead.
            Dim iCount As Integer = 10
            ' File.Exists and File.Delete get the bare file name, which resolves against the
            ' current directory. The writer below opens g_licenseFileFolder joined directly to the
            ' same name.
            If File.Exists(g_regFileName & ".0" & iCount) Then
                strRegFileName = g_regFileName & ".0" & iCount
                File.Delete(strRegFileName)
            Else
                strRegFileName = g_regFileName & ".04" & iCount
            End If

            If File.Exists(strRegFileName) Then
                File.Delete(strRegFileName)
            End If

            If Not Directory.Exists(g_licenseFileFolder) Then Directory.CreateDirectory(g_licenseFileFolder)
            Dim sb As New StringBuilder
            Dim writer As New StreamWriter(g_licenseFileFolder & strRegFileName)
            writer.WriteLine(sb.ToString)
            writer.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Returns True only when a file named g_licenseFileFolder, g_regFileName and ".04" joined
    ''' directly together exists. Any exception returns False.
    ''' </summary>
    Public Function IsRegFileExist() As Boolean

        Try
            If File.Exists(g_licenseFileFolder & g_regFileName & ".04") Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try


    End Function
#End Region

#Region "Package and module files"

    ''' <summary>
    ''' Returns the upper-cased text after the first "=" on the last decrypted line containing
    ''' "PACKAGE". It returns an empty string when the file is missing or no such line appears.
    ''' Reading stops at the first blank line or at end of file. Only access-denied errors are
    ''' caught; other exceptions reach the caller.
    ''' </summary>
    Public Function ReadPackageModuleFile() As String
        Dim str As String = String.Empty
        Dim line As String
        Try

            If Not My.Computer.FileSystem.FileExists(g_PackageModuleFile) Then
                str = str
                Return str
            End If

            Using reader As New StreamReader(g_PackageModuleFile)
                Do
                    line = DecryptRSA(reader.ReadLine())
                    If InStr(line, "PACKAGE") Then
                        ' For "PACKAGE=ab" the split gives "PACKAGE" and "ab", and the result is
                        ' "AB". A line with several "=" keeps only the part between the first and
                        ' second one.
                        Dim packageArr() As String = line.Split(New Char() {"="c})
                        If packageArr.Length > 1 Then
                            str = packageArr(1).ToString.ToUpper
                        Else
                            str = String.Empty
                        End If
                    End If
                Loop While (line IsNot Nothing) AndAlso line.Trim <> String.Empty
                reader.Close()
            End Using


        Catch ex As UnauthorizedAccessException
            MsgBox("Chronos lansaLor was unable to open your license file. Access permission denied. Please contact your system administrator for more information.", MsgBoxStyle.Critical)

        End Try
        Return str

    End Function

    ''' <summary>
    ''' True only when the package file exists. An access-denied error shows a message box and
    ''' leaves the result False.
    ''' </summary>
    Public Function IsPackageFileThere() As Boolean

        IsPackageFileThere = False

        Try
            If My.Computer.FileSystem.FileExists(g_PackageModuleFile) Then
                IsPackageFileThere = True
            End If
        Catch ex As UnauthorizedAccessException
            MsgBox("Chronos lansaLor was unable to open your license file. Access permission denied. Please contact your system administrator for more information.", MsgBoxStyle.Critical)

        End Try

    End Function

    ''' <summary>
    ''' Returns True when the file was deleted and also when it was already absent. It returns False
    ''' only after an access-denied error; other exceptions propagate.
    ''' </summary>
    Public Function DeletePackageModuleFile() As Boolean

        DeletePackageModuleFile = False
        Try
            If My.Computer.FileSystem.FileExists(g_PackageModuleFile) Then
                My.Computer.FileSystem.DeleteFile(g_PackageModuleFile)
            End If
            DeletePackageModuleFile = True
        Catch ex As UnauthorizedAccessException
            MsgBox("Chronos lansaLor was unable to open your license file. Access permission denied. Please contact your system administrator for more information.", MsgBoxStyle.Critical)

        End Try
    End Function

    ''' <summary>
    ''' Replaces the package file with one line holding the encrypted module code.
    ''' ReadPackageModuleFile reads a value back only if the decrypted line contains "PACKAGE" and
    ''' "=", so the argument must carry that form to be readable later.
    ''' </summary>
    Public Function CreatePackageModuleFiles(ByVal ModuleCode As String) As Boolean

        CreatePackageModuleFiles = False

        Try
            If My.Computer.FileSystem.FileExists(g_PackageModuleFile) Then
                My.Computer.FileSystem.DeleteFile(g_PackageModuleFile)
            End If
            If Not Directory.Exists(g_PackageModuleFolder) Then Directory.CreateDirectory(g_PackageModuleFolder)
            Dim writer As StreamWriter
            Dim sb As New StringBuilder
            writer = New StreamWriter(g_PackageModuleFile)
            sb.Append(EncryptRSA("" & ModuleCode))
            writer.WriteLine(sb.ToString)
            writer.Close()
            CreatePackageModuleFiles = True

        Catch ex As UnauthorizedAccessException
            MsgBox("Chronos lansaLor was unable to open your license file. Access permission denied. Please contact your system administrator for more information.", MsgBoxStyle.Critical)

        End Try
    End Function

#End Region

#Region "All License files "


    ''' <summary>
    ''' Scans the numbered license files from .010 to .029 in order and parses each existing one.
    ''' Type, product ID, processor ID and similar fields are overwritten by every file, so the last
    ''' file found decides them. Installed IDs are kept per slot in aryInstalled. Any exception
    ''' returns False, and fields already set stay set.
    ''' </summary>
    Public Function ReadLicenseFiles() As Boolean
        ' Set True before any file is read, and nothing in this method sets it False.
        ' VerifyExpired is what clears it for a valid license.
        g_IsFreeVersion = True
        ReadLicenseFiles = False
        Try
            Dim fileName As String = ""
            Dim iCount As Integer
            LicenseCount = 0
            iCount = 10
            While iCount < 30
                ' With iCount 10 the name is the base name plus ".010", and with 29 it is ".029".
                ' The ".0" prefix and the two-digit counter together form the suffix.
                If File.Exists(g_licenseFileName & ".0" & iCount) Then
                    fileName = g_licenseFileName & ".0" & iCount
                    LicenseCount = LicenseCount + 1
                Else
                    ' A missing number clears its slot and jumps to OtherFiles, so a gap does not
                    ' stop the scan of later numbers.
                    aryInstalled(iCount - 10) = 0
                    GoTo OtherFiles
                End If

                Using objStreamReader As New StreamReader(fileName)
                    Dim str As String

                    Dim arrText() As String

                    Dim arr() As String

                    Dim arr2() As String

                    Dim arr3() As String

                    Dim ExpiredArr() As String

                    Dim arr4() As String
                    Dim arr5() As String

                    Dim moduleArr() As String
                    Dim activateArr() As String
                    Do
                        str = DecryptRSA(objStreamReader.ReadLine())
                        ' InStr matches substrings, so a line is handled only by the first test in
                        ' this ElseIf chain whose tag text it contains. The order of the tests
                        ' decides which field a line sets.
                        If InStr(str, "Type") Then
                            arr = str.Split(New Char() {"="c})
                            If arr.Length > 1 Then
                                ' TR sets the evaluation flag. SD sets the standard flag and
                                ' clears the evaluation flag. SC sets the subscription flag. Any
                                ' other value marks a free version. None of these flags is cleared
                                ' when a later file carries a different type, apart from the
                                ' evaluation flag on SD.
                                strLicenseType = arr(1).Trim
                                If strLicenseType = LicenseTypeStruct.Trial Then
                                    bIsEvalution = True
                                ElseIf strLicenseType = LicenseTypeStruct.Standard Then
                                    bIsStandardVersion = True
                                    bIsEvalution = False
                                ElseIf strLicenseType = LicenseTypeStruct.Subscription Then

                                    bIsSubscription = True
                                Else
                                    'this is old version before license assign
                                    g_IsFreeVersion = True
                                End If
                            Else
                                'this is old version before license assign
                                g_IsFreeVersion = True
                            End If

                        ElseIf InStr(str, "InstalledID") Then

                            arr2 = str.Split(New Char() {"="c})
                            If arr2.Length > 1 Then
                                ' A non-numeric value leaves the slot's earlier value unchanged. A
                                ' line without "=" sets the slot to -1.
                                If IsNumeric(arr2(1).Trim) Then
                                    aryInstalled(iCount - 10) = CType(arr2(1).Trim, Integer)
                                End If
                            Else
                                aryInstalled(iCount - 10) = -1
                            End If
                        ElseIf InStr(str, "ProductID") Then
                            arr3 = str.Split(New Char() {"="c})
                            If arr3.Length > 1 Then
                                If IsNumeric(arr3(1).Trim()) Then
                                    ' As with the installed ID, a non-numeric value keeps the
                                    ' previous product ID, and a missing "=" sets -1.
                                    iProductID = CType(arr3(1).Trim, Integer)
                                End If

                            Else
                                iProductID = -1
                            End If
                        ElseIf InStr(str, "ProcessorID") Then
                            arr4 = str.Split(New Char() {"="c})
                            If arr4.Length > 1 Then
                                ' Stored for the hardware comparison that VerifyLicenseKey makes
                                ' for non-trial licenses.
                                strProcessorID = arr4(1).Trim
                            Else
                                strProcessorID = ""
                            End If

                        ElseIf InStr(str, "HardDriveSrNo") Then
                            arr5 = str.Split(New Char() {"="c})
                            If arr5.Length > 1 Then
                                strHardDriveSrNo = arr5(1).Trim
                            Else
                                strHardDriveSrNo = ""
                            End If
                        ElseIf InStr(str, "EvalutionPeriod") Then
                            arrText = str.Split(New Char() {"="c})
                            If arrText.Length > 1 Then
                                If IsNumeric(arrText(1).Trim()) Then
                                    iEvalutionPeriod = CType(arrText(1).Trim, Integer)
                                End If
                            Else
                                iEvalutionPeriod = 0
                            End If
                        ElseIf InStr(str, "ExpiredDate") Then
                            ' This branch reads the module code. It is decoded into SEASN codes
                            ' unless the slot's installed ID appears in the transfer file. The
                            ' slot value reflects this file's InstalledID only when that line came
                            ' earlier in the file. Otherwise it still holds 0 or the value from a
                            ' previous scan.
                            moduleArr = str.Split(New Char() {"="c})
                            If moduleArr.Length > 1 Then
                                strModuleCode = moduleArr(1).Trim
                                If Not g_License.IsLicenseTransferred(aryInstalled(iCount - 10)) Then
                                    AddModuleCodes(moduleArr(1).Trim)
                                End If
                            Else
                                strModuleCode = ""
                            End If

                        ElseIf InStr(str, "ExpiredDate2") Then
                            ExpiredArr = str.Split(New Char() {"="c})
                            If ExpiredArr.Length > 1 Then
                                dtExpiredDate = CDate(Format(CDate(ExpiredArr(1).Trim()), g_dateconst))
                            End If
                        ElseIf InStr(str, "ActivateModule") Then
                            activateArr = str.Split(New Char() {"="c})
                            If activateArr.Length > 1 Then
                                ActivateModule = activateArr(1).Trim
                            End If
                        End If

                    Loop While (str IsNot Nothing) AndAlso str.Trim <> String.Empty
                    objStreamReader.Close()
                End Using
                ' Runs once per file, after that file is read. A file with no Type line reuses the
                ' type left by an earlier file.
                If strLicenseType = LicenseTypeStruct.Trial Then
                    iSubscriptionPeriod = iEvalutionPeriod
                Else
                    iSubscriptionPeriod = 0
                End If
' Target of the GoTo for missing files. Both paths meet here so the counter always advances to the
' next number.
OtherFiles:
                iCount = iCount + 1
            End While
            ReadLicenseFiles = True
        Catch ex As Exception
            ReadLicenseFiles = False
        End Try
    End Function

#Region "Assign Module during Trial Version Installation"

    ''' <summary>
    ''' Scans the same numbered files as ReadLicenseFiles, with these differences. InstalledID and
    ''' ProductID lines always set the value 1. Only the first character of the evaluation period is
    ''' used. It also reads the install date, extend date, subscription end date and IsSent flag.
    ''' GetTrialRemainingDays calls it each time, so it must not depend on earlier state being
    ''' clean.
    ''' </summary>
    Public Function ReadTrialLicenseFile() As Boolean
        Try
            Dim filename As String = ""
            Dim iCount As Integer
            LicenseCount = 0
            iCount = 10
            While iCount < 30
                If File.Exists(g_licenseFileName & ".0" & iCount) Then
                    filename = g_licenseFileName & ".0" & iCount
                    LicenseCount = LicenseCount + 1
                Else
                    aryInstalled(iCount - 10) = 0
                    GoTo OtherFiles
                End If

                Using objStreamReader As New StreamReader(filename)
                    Dim ExpiredArr() As String
                    Dim str As String

                    Dim arrText() As String

                    Dim arr() As String

                    Dim moduleArr() As String

                    Dim arr5() As String

                    Dim arr6() As String
                    Dim arr7() As String
                    Dim arr8() As String

                    Dim tmpArr() As String
                    Dim subPeriodArr() As String
                    Dim data() As String
                    Dim _str As String

                    Do
                        str = DecryptRSA(objStreamReader.ReadLine())
                        If InStr(str, "Type") Then
                            arr = str.Split(New Char() {"="c})
                            If arr.Length > 1 Then
                                strLicenseType = arr(1).Trim
                                If strLicenseType = LicenseTypeStruct.Trial Then
                                    bIsEvalution = True
                                ElseIf strLicenseType = LicenseTypeStruct.Standard Then
                                    ' Unlike ReadLicenseFiles, an SD type here does not clear
                                    ' bIsEvalution.
                                    bIsStandardVersion = True
                                ElseIf strLicenseType = LicenseTypeStruct.Subscription Then
                                    bIsSubscription = True
                                Else
                                    'this is old version before license assign
                                    g_IsFreeVersion = True
                                End If
                            Else
                                'this is old version before license assign
                                g_IsFreeVersion = True
                            End If

                        ElseIf InStr(str, "InstalledID") Then
                            aryInstalled(iCount - 10) = 1
                        ElseIf InStr(str, "ProductID") Then
                            iProductID = 1
                        ElseIf InStr(str, "ProcessorID") Then
                            arr5 = str.Split(New Char() {"="c})
                            If arr5.Length > 1 Then
                                strProcessorID = arr5(1).Trim
                            Else
                                strProcessorID = ""
                            End If

                        ElseIf InStr(str, "HardDriveSrNo") Then
                            arr6 = str.Split(New Char() {"="c})
                            If arr6.Length > 1 Then
                                strHardDriveSrNo = arr6(1).Trim
                            Else
                                strHardDriveSrNo = ""
                            End If
                        ElseIf InStr(str, "EvalutionPeriod") Then
                            arr7 = str.Split(New Char() {"="c})
                            If arr7.Length > 1 Then
                                ' Val takes only the first character, so "30" becomes 3 and "7"
                                ' becomes 7. An empty value throws on Chars(0), which ends the
                                ' whole read with False.
                                iEvalutionPeriod = Val(arr7(1).Trim.Chars(0))
                            Else
                                iEvalutionPeriod = 0
                            End If
                        ElseIf InStr(str, "ExpiredDate") Then
                            moduleArr = str.Split(New Char() {"="c})
                            If moduleArr.Length > 1 Then
                                strModuleCode = moduleArr(1).Trim()
                                If Not g_License.IsLicenseTransferred(aryInstalled(iCount - 10)) Then
                                    AddModuleCodes(moduleArr(1).Trim)
                                End If
                            Else
                                strModuleCode = ""
                            End If

                        ElseIf InStr(str, "ExpiredDate2") Then
                            ExpiredArr = str.Split(New Char() {"="c})
                            If ExpiredArr.Length > 1 Then
                                dtExpiredDate = CDate(Format(CDate(ExpiredArr(1).Trim()), g_dateconst))
                            End If
                        ElseIf InStr(str, "ActivateModule") Then
                            arrText = str.Split(New Char() {"="c})
                            If arrText.Length > 1 Then
                                ActivateModule = arrText(1).Trim
                            End If
                        ElseIf InStr(str, "InstalledDate") Then
                            arr8 = str.Split(New Char() {"="c})
                            If arr8.Length > 1 Then
                                ' Parsed with CDate on the untrimmed text and without an IsDate
                                ' check. An unparseable value throws and the method returns False.
                                dtInstalledDate2 = CDate(arr8(1).ToString())
                            End If

                            'Subscription Added
                        ElseIf InStr(str, "ExtendDate2") Then
                            tmpArr = str.Split(New Char() {"="c})
                            If tmpArr.Length > 1 Then
                                ' Values that fail IsDate become DateTime.MinValue instead of
                                ' throwing, unlike the InstalledDate branch above.
                                If IsDate(tmpArr(1).ToString) = False Then
                                    dtExtendDate2 = DateTime.MinValue
                                Else
                                    dtExtendDate2 = CDate(tmpArr(1).ToString())
                                End If

                            End If

                        ElseIf InStr(str, "SubscriptionPeriodDate2") Then
                            subPeriodArr = str.Split(New Char() {"="c})
                            If subPeriodArr.Length > 1 Then
                                If IsDate(subPeriodArr(1).ToString) = False Then
                                    dtExpiredDate2 = DateTime.MinValue
                                Else
                                    ' This date becomes dtExpiredDate2, the end date behind
                                    ' GetTrialRemainingDays.
                                    dtExpiredDate2 = CDate(subPeriodArr(1).ToString())
                                End If

                            End If

                        ElseIf InStr(str, "IsSent") Then
                            data = str.Split(New Char() {"="c})
                            If data.Length > 1 Then
                                _str = data(1).ToString
                                If _str.Trim = "OK" Then
                                    bIsSentMail = True
                                Else
                                    bIsSentMail = False
                                End If
                            End If
                            'End Subcription
                        End If

                    Loop While (str IsNot Nothing) AndAlso str.Trim <> String.Empty
                    objStreamReader.Close()
                End Using
                ' As in ReadLicenseFiles, a trial's subscription period copies the evaluation
                ' period, which in this method is a single digit.
                If strLicenseType = LicenseTypeStruct.Trial Then
                    iSubscriptionPeriod = iEvalutionPeriod
                Else
                    iSubscriptionPeriod = 0
                End If
OtherFiles:
                iCount = iCount + 1
            End While
            ReadTrialLicenseFile = True
        Catch ex As Exception
            ReadTrialLicenseFile = False
        End Try
    End Function

#End Region
#End Region

#Region "All Counter Files "

    ''' <summary>
    ''' Returns False without changing any field when the counter file is absent. Otherwise it fills
    ''' the installed date, license expiry, current date, renew date, reminder counters and extend
    ''' count from the decrypted lines. Any parse error ends the read with False, and fields set
    ''' before the error keep their new values.
    ''' </summary>
    Public Function ReadCounterFiles() As Boolean
        ReadCounterFiles = False
        Try
            If Not File.Exists(g_CounterFileName) Then
                Exit Function
            End If

            Using objStreamReader As New StreamReader(g_CounterFileName)

                Dim str As String

                Dim arr() As String

                Dim arr2() As String

                Dim arr3() As String

                Dim arr4() As String

                Dim arr5() As String

                Dim arr6() As String

                Dim arr7() As String

                Do
                    str = DecryptRSA(objStreamReader.ReadLine())

                    If InStr(str, "InstalledDate") Then
                        arr = str.Split(New Char() {"="c})
                        If arr.Length > 1 Then
                            ' CDate throws on a value it cannot parse. A line with no "=" falls
                            ' back to today's date instead.
                            dtInstalledDate = CDate(arr(1).Trim())
                        Else
                            dtInstalledDate = GetCurrentDate()
                        End If
                    ElseIf InStr(str, "ExpiredDate") Then
                        arr2 = str.Split(New Char() {"="c})
                        If arr2.Length > 1 Then
                            ' The expiry changes only when the value parses as a date. Otherwise
                            ' dtLicenseExpiredDate keeps its earlier value, DateTime.MinValue on a
                            ' fresh instance.
                            If IsDate(arr2(1).Trim()) Then
                                dtLicenseExpiredDate = CDate(arr2(1).Trim())
                            End If

                        End If

                    ElseIf InStr(str, "CurrentDateTime") Then
                        arr3 = str.Split(New Char() {"="c})

                        If arr3.Length > 1 Then
                            dtCurrentDateTime = CDate(arr3(1).Trim())
                        End If

                    ElseIf InStr(str, "ExtendDate2") Then
                        arr4 = str.Split(New Char() {"="c})
                        If arr4.Length > 1 Then
                            ' A renew line without "=" falls back to today, which makes a
                            ' subscription's start check in VerifyExpired pass from today on.
                            dtRenewDate = CDate(arr4(1).Trim())
                        Else
                            dtRenewDate = GetCurrentDate()
                        End If
                    ElseIf InStr(str, "ActivateReminderCurrentCount") Then
                        arr5 = str.Split(New Char() {"="c})
                        If arr5.Length > 1 Then
                            ' The ActivateReminderCurrentCount line fills iActivateReminderCount,
                            ' and the EvalutionCurrentCount line fills
                            ' iActivateReminderCurrentCount. Non-numeric text makes CType throw,
                            ' ending the read with False.
                            iActivateReminderCount = CType(arr5(1).Trim, Integer)
                        Else
                            iActivateReminderCount = 100
                        End If
                    ElseIf InStr(str, "EvalutionCurrentCount") Then
                        arr6 = str.Split(New Char() {"="c})
                        If arr6.Length > 1 Then
                            iActivateReminderCurrentCount = CType(arr6(1).Trim, Integer)
                        Else
                            iActivateReminderCurrentCount = 0
                        End If
                    ElseIf InStr(str, "ExtendTrialCount") Then
                        arr7 = str.Split(New Char() {"="c})
                        If arr7.Length > 1 Then
                            iExtendTrialVersionCount = CType(arr7(1).Trim, Integer)
                        Else
                            iExtendTrialVersionCount = 0
                        End If

                    End If

                Loop While (str IsNot Nothing) AndAlso str.Trim <> String.Empty
                objStreamReader.Close()
            End Using


            ' If no license file supplied an expiry date, the 1990 marker is replaced with the
            ' installed date just read.
            If dtExpiredDate = CDate("1990-01-01") Then
                dtExpiredDate = dtInstalledDate
            End If

            ReadCounterFiles = True


        Catch ex As Exception
            ReadCounterFiles = False
        End Try
    End Function


#End Region

#Region "create license file "

    ''' <summary>
    ''' Needs g_ActivationCode to hold at least seven dash-separated parts; otherwise it returns
    ''' False and writes nothing. It picks the first numbered slot that is either free or already
    ''' holds OrderCode. It then writes that slot as one encrypted line. Any exception, including a
    ''' part too short for the character positions used below, returns False.
    ''' </summary>
    Public Function CreateLicenseFiles(Optional OrderCode As String = "") As Boolean
        Try
            'VALIDATE ACTIVATION CODE
            Dim arr() As String
            Dim expiredDate As Date

            If g_ActivationCode = String.Empty Then
                CreateLicenseFiles = False
                Exit Function
            Else
                arr = g_ActivationCode.Split(New Char() {"-"c})
                If arr.Length < 7 Then
                    CreateLicenseFiles = False
                    Exit Function
                End If
            End If
            Dim filename As String = ""
            Dim index As Integer
            index = 10
            ' The loop moves on only when the slot exists with a different order code. For
            ' example, if .010 holds order "A", .011 is free and OrderCode is "B", the file
            ' becomes .011. If .010 through .029 all hold other codes, filename stays empty and
            ' the StreamWriter below throws.
            While index < 30
                If File.Exists(g_licenseFileName & ".0" & index) Then
                    If OrderCode <> GetOrderCodeFromLicenseFile(g_licenseFileName & ".0" & index) Then
                        index = index + 1
                        Continue While
                    End If
                    filename = g_licenseFileName & ".0" & index
                    File.Delete(filename)
                    Exit While
                Else
                    filename = g_licenseFileName & ".0" & index
                End If
                Exit While
            End While

            If File.Exists(filename) Then
                File.Delete(filename)
            End If

            If Not Directory.Exists(g_licenseFileFolder) Then Directory.CreateDirectory(g_licenseFileFolder)
            Dim sb As New StringBuilder
            ' Values and tag strings are appended to one StringBuilder with no line breaks, so the
            ' whole license is written as one physical line.
            Dim writer As New StreamWriter(filename)
            sb.Append(EncryptRSA("" & OrderCode.Trim))
            sb.Append("</OrderCode>")
            ' The first part must have six characters. Character 0 goes through
            ' ConvertChartoInteger, 2 through ConvertSpecifiedChartoInteger and 3 through
            ' ConvertIDChartoInteger; characters 1, 4 and 5 are copied. For example "A5XV12"
            ' becomes 1, 5, 0, 0, 1, 2, giving "150012".
            sb.Append(EncryptRSA("" & ConvertChartoInteger(arr(0).Trim.Chars(0)) & CStr(arr(0).Trim.Chars(1)) & ConvertSpecifiedChartoInteger(arr(0).Trim.Chars(2)) & ConvertIDChartoInteger(arr(0).Trim.Chars(3)) & CStr(arr(0).Trim.Chars(4)) & CStr(arr(0).Trim.Chars(5))))
            sb.Append("</ProductID>")

            sb.Append(EncryptRSA("" & ConvertIntegerToChar(Val(arr(1).Trim.Chars(0))) & CStr(arr(2).Trim.Chars(0))))
            sb.Append("</LicenseType>")

            ' Kept in memory as the ConvertIntegerToChar result for the first digit of part two,
            ' followed by the first character of part three.
            strLicenseType = ConvertIntegerToChar(Val(arr(1).Trim.Chars(0))) & CStr(arr(2).Trim.Chars(0))

            ' A letter outside the ID table yields -1, so an unknown character writes "-1" into
            ' the activate-module value.
            sb.Append(EncryptRSA("" & CStr(ConvertIDChartoInteger(arr(1).Trim.Chars(1))) & CStr(ConvertIDChartoInteger(arr(1).Trim.Chars(2)))))
            sb.Append("</ActivateModule>")

            ' For example, characters "E" and "0" give 5 followed by "0", that is "50".
            sb.Append(EncryptRSA("" & CStr(ConvertChartoInteger(arr(1).Trim.Chars(3))) & CStr(arr(1).Trim.Chars(4))))
            sb.Append("</EvalutionPeriod>")
            ' Part three needs at least eight characters, since Substring(1, 7) reads positions 1
            ' to 7. The fifth part is appended after them.
            sb.Append(EncryptRSA("" & arr(2).Trim.Substring(1, 7) & arr(4).Trim))
            sb.Append("</ProcessorID>")
            sb.Append(EncryptRSA("" & arr(3).Trim))
            sb.Append("</HardDriveSrNo>")
            sb.Append(EncryptRSA("" & arr(5).Trim))
            sb.Append("</InstalledID>")

            ' Part seven is read as three two-digit numbers, used in turn as year, month and day
            ' for the Date constructor. "241231" gives 24, 12 and 31. An invalid month or day
            ' throws, and the method returns False.
            expiredDate = New Date(CInt("" & arr(6).Substring(0, 2)), CInt(arr(6).Substring(2, 2)), CInt(arr(6).Substring(4, 2)))
            sb.Append(EncryptRSA("" & Format(expiredDate, g_dateconst)))
            sb.Append("</ExpiredDate2>")

            ' Kept in memory so that a later CreateCounterFiles call bases its dates on this
            ' expiry.
            dtExpiredDate = CDate(Format(expiredDate, g_dateconst))

            ' An eighth part, when present, is stored as the serial.
            If arr.Length > 7 Then
                sb.Append(EncryptRSA("" & arr(7).Trim))
                sb.Append("</Serial>")
            End If

            writer.WriteLine(sb.ToString)
            writer.Close()

            CreateLicenseFiles = True
        Catch ex As Exception
            CreateLicenseFiles = False
        End Try
    End Function

#End Region

#Region "Generate Request Code "

    ''' <summary>
    ''' Ignores its argument and always returns the shared list, filled with "SEASN001" through
    ''' "SEASN146". A reference returned by an earlier call sees the same refill.
    ''' </summary>
    Public Function GenerateModuleCodeBySerial(ByVal product_serial As String) As List(Of String)
        If arr Is Nothing Then
            arr = New List(Of String)
        End If
        arr.Clear()
        Dim i As Integer
        For i = 1 To 146
            arr.Add("SEASN" & i.ToString("000"))
        Next i
        Return arr
    End Function
    ''' <summary>
    ''' Returns a 210-character string of "0" and "1". Position i-1 is "1" when "SEASN" plus i as
    ''' three digits is in the list. Fed the 146 codes from GenerateModuleCodeBySerial, it yields
    ''' 146 ones then 64 zeros. 210 is 35 groups of six bits, so ConvertBinary2ModuleCode turns it
    ''' into 35 characters. A null list gives an empty string.
    ''' </summary>
    Public Function GenerateBinaryFromModule(ByVal moduleArr As List(Of String)) As String

        Dim bin As New System.Text.StringBuilder
        If moduleArr Is Nothing Then
            Return String.Empty
        End If


        Dim i As Integer
        For i = 1 To 210
            Dim tmp As String = "SEASN" & i.ToString("000")
            If moduleArr.Contains(tmp) Then
                bin.Append("1")
            Else
                bin.Append("0")
            End If
        Next i


        Return bin.ToString

    End Function

    ''' <summary>
    ''' Always writes slot .010, replacing any file there, as one encrypted line. It builds a trial
    ''' code from the identification ID and the full module set, then reads fields from seven
    ''' dash-separated parts of that code. Fewer parts, or parts too short for the positions used,
    ''' throw and return False.
    ''' </summary>
    Public Function CreateTrialLicenseFile(ByVal licenseType As String, ByVal installDate As Date, ByVal expiredDate As Date, Optional ByVal IsExtend As Boolean = False) As Boolean

        Try
            Dim trialCode As String = ""
            Dim id As String = GetIdentificationID()
            Dim modeulCode As String = ConvertBinary2ModuleCode(GenerateBinaryFromModule(GenerateModuleCodeBySerial("")))
            trialCode = GenerateTrialCode(licenseType, id, modeulCode, "")
            Dim index As Integer = 0
            Dim fileName As String = ""
            index = 10
            ' The index is fixed at 10, so only the first numbered file is ever created here. The
            ' second existence check targets that same name.
            If File.Exists(g_licenseFileName & ".0" & index) Then
                fileName = g_licenseFileName & ".0" & index
                File.Delete(fileName)
            Else
                fileName = g_licenseFileName & ".0" & index
            End If

            If File.Exists(fileName) Then
                File.Delete(fileName)
            End If
            If Not Directory.Exists(g_licenseFileFolder) Then Directory.CreateDirectory(g_licenseFileFolder)

            Dim sb As New StringBuilder
            Dim writer As New StreamWriter(fileName)
            sb.Append(EncryptRSA(""))
            sb.Append("</TrialCode>")

            Dim arr() As String = trialCode.Split(New Char() {"-"c})

            sb.Append(EncryptRSA("" & ConvertCharToInteger2(arr(0).Trim.Chars(0)) & CStr(arr(0).Trim.Chars(1)) & ConvertSpecifiedChartoInteger(arr(0).Trim.Chars(2)) & ConvertIDChartoInteger(arr(0).Trim.Chars(3)) & CStr(arr(0).Trim.Chars(4)) & CStr(arr(0).Trim.Chars(5))))
            sb.Append("")
            ' The file records the licenseType argument, while strLicenseType below is rebuilt
            ' from the code's characters. The two can differ.
            sb.Append(EncryptRSA("" & licenseType))
            sb.Append("</LicenseType>")
            strLicenseType = CStr(ConvertIntegerToChar2(Val(arr(1).Trim.Chars(0)))) & CStr(arr(2).Trim.Chars(0))

            sb.Append(EncryptRSA("" & CStr(ConvertIDChartoInteger(arr(1).Trim.Chars(1))) & CStr(ConvertIDChartoInteger(arr(1).Trim.Chars(2)))))
            sb.Append("</ActivateModule>")

            sb.Append(EncryptRSA("" & CStr(ConvertCharToInteger2(arr(1).Trim.Chars(3))) & CStr(arr(1).Trim.Chars(4))))
            sb.Append("</EvalutionPeriod>")
            sb.Append(EncryptRSA("" & arr(2).Trim.Substring(1, 7) & arr(4).Trim))
            sb.Append("</ProcessorID>")
            sb.Append(EncryptRSA("" & arr(3).Trim))
            sb.Append("</HardDriveSrNo>")
            sb.Append(EncryptRSA("" & arr(5).Trim))
            sb.Append("</InstalledID>")

            Dim tempClass As New clsEncode_Decode
            ' Here part seven is decoded before the two-digit year, month and day parse.
            ' CreateLicenseFiles parses its part seven directly.
            arr(6) = tempClass.Decode(arr(6))

            Dim expirdDate2 As Date = New Date(CInt("" & arr(6).Substring(0, 2)), CInt(arr(6).Substring(2, 2)), CInt(arr(6).Substring(4, 2)))
            sb.Append(EncryptRSA("" & Format(expirdDate2, g_dateconst)))
            sb.Append("</ExpiredDate2>")

            dtExpiredDate = CDate(Format(expirdDate2, g_dateconst))

            If arr.Length > 7 Then
                sb.Append(EncryptRSA(""))
                sb.Append("</Serial>")
            End If

            ' DateTime.ToString and the later CDate parse both follow the current culture. The
            ' trial file must be read under the same culture that wrote it.
            sb.Append(EncryptRSA("" & installDate.ToString))
            sb.Append("</InstalledDate>")

            ' An extended trial records the install date as its extend date. Otherwise the value
            ' is empty, which ReadTrialLicenseFile's IsDate check turns into DateTime.MinValue.
            If IsExtend Then
                sb.Append(EncryptRSA("" & installDate.ToString))
                sb.Append("</ExtendDate2>")
            Else
                sb.Append(EncryptRSA(""))
                sb.Append("</ExtendDate2>")
            End If


            sb.Append(EncryptRSA("" & expiredDate.ToString))
            sb.Append("</ExpiredDate2>")

            sb.Append(EncryptRSA("</SubscriptionPeriodDate2>"))

            writer.WriteLine(sb.ToString)
            writer.Close()

            CreateTrialLicenseFile = True
        Catch ex As Exception
            CreateTrialLicenseFile = False
        End Try

    End Function

    ''' <summary>
    ''' Builds a four-part code: encoded type and request data, the module code, an encoded piece of
    ''' today's date, and the encoded package code. A non-empty requestCode must have exactly four
    ''' dash-separated parts, or "TC07005" is returned. Any exception, such as non-numeric parts or
    ''' a third part shorter than seven characters, returns "LicenseExpired".
    ''' </summary>
    Public Function GenerateTrialCode(ByVal licenseType As String, ByVal requestCode As String, ByVal moduleCode As String, ByVal packageCode As String) As String

        Try
            Dim requestMonth As Integer
            Dim requestYear As Integer
            Dim year As String = ""
            Dim month As String = ""
            'To store license type
            Dim Code1 As New System.Text.StringBuilder
            Dim str1 As String = ""
            Dim str2 As String = ""
            Dim str3 As String = ""
            Dim str4 As String = ""
            Dim str5 As String = ""
            Dim licenseTypeValue As String = ""
            Dim LicenseNo As String = ""
            Dim pkgCode As String = packageCode

            If requestCode.Trim <> String.Empty Then
                Dim arr() As String = requestCode.Trim.Split(New Char() {"-"c})
                ' With an empty requestCode, both numbers stay 0 and year stays empty.
                ' Substring(0, 7) then throws for any of the three known types, giving
                ' "LicenseExpired".
                If arr.Length = 4 Then
                    requestMonth = CType(arr(0).Trim, Integer)
                    requestYear = CType(arr(1).Trim, Integer)
                    year = arr(2).Trim
                    month = arr(3).Trim
                Else
                    Return "TC07005"
                End If
            End If

            If licenseType = LicenseTypeStruct.Subscription Then
                ' For "SC", ConvertChartoInteger('S') returns -1, so str1 becomes "-1". The SD and
                ' TR branches use ConvertCharToInteger2, giving 8 and 7.
                str1 = CStr(ConvertChartoInteger(licenseType.Chars(0)))
                str2 = CStr(licenseType.Chars(1))
                Dim licenseValue As String = CStr(requestMonth).PadLeft(6, "0"c)
                ' The six padded digits are mapped with the tables that CreateLicenseFiles
                ' reverses. For example, requestMonth 42 pads to "000042", which maps to Q, 0, X,
                ' V, 4, 2, giving "Q0XV42".
                LicenseNo = ConvertIntegerToChar2(Val(licenseValue.Chars(0))) & licenseValue.Chars(1) & ConvertIntegerToSpecifiedChar2(Val(licenseValue.Chars(2))) & ConvertIDIntegerToChar2(Val(licenseValue.Chars(3))) & licenseValue.Chars(4) & licenseValue.Chars(5)
                ' The third request part is split after its seventh character. The first seven go
                ' into the second segment and the rest into the last segment.
                str4 = year.Trim.Substring(0, 7)
                str5 = year.Trim.Substring(7)
                str3 = month.Trim
                ' Prefix letters come from ConvertIntegerToChar2: 1 gives "A" and 3 gives "C". The
                ' results are "ASC", "CSD" and "CTR".
                licenseTypeValue = ConvertIntegerToChar2(1) & LicenseTypeStruct.Subscription
            ElseIf licenseType = LicenseTypeStruct.Standard Then
                str1 = CStr(ConvertCharToInteger2(licenseType.Chars(0)))
                str2 = CStr(licenseType.Chars(1))

                Dim licenseValue As String = CStr(requestMonth).PadLeft(6, "0"c)
                LicenseNo = ConvertIntegerToChar2(Val(licenseValue.Chars(0))) & licenseValue.Chars(1) & ConvertIntegerToSpecifiedChar2(Val(licenseValue.Chars(2))) & ConvertIDIntegerToChar2(Val(licenseValue.Chars(3))) & licenseValue.Chars(4) & licenseValue.Chars(5)
                str4 = year.Trim.Substring(0, 7)
                str5 = year.Trim.Substring(7)
                str3 = month.Trim

                licenseTypeValue = ConvertIntegerToChar2(3) & LicenseTypeStruct.Standard


            ElseIf licenseType = LicenseTypeStruct.Trial Then
                str1 = CStr(ConvertCharToInteger2(licenseType.Chars(0)))
                str2 = CStr(licenseType.Chars(1))
                Dim licenseValue As String = CStr(requestMonth).PadLeft(6, "0"c)
                LicenseNo = ConvertIntegerToChar2(Val(licenseValue.Chars(0))) & licenseValue.Chars(1) & ConvertIntegerToSpecifiedChar2(Val(licenseValue.Chars(2))) & ConvertIDIntegerToChar2(Val(licenseValue.Chars(3))) & licenseValue.Chars(4) & licenseValue.Chars(5)
                str4 = year.Trim.Substring(0, 7)
                str5 = year.Trim.Substring(7)
                str3 = month.Trim
                licenseTypeValue = ConvertIntegerToChar2(3) & LicenseTypeStruct.Trial

            End If
            ' requestYear is padded to two digits, and each digit becomes an ID letter. For
            ' example, 7 gives "07", which maps to "VR". Only the first two digits are used when
            ' there are more.
            Dim requestMonthString As String = CStr(requestYear).PadLeft(2, "0"c)
            Dim str6 As String = ConvertIDIntegerToChar2(Val(requestMonthString.Chars(0))) & ConvertIDIntegerToChar2(Val(requestMonthString.Chars(1)))

            Dim currentDate As String = Format(System.DateTime.Today, "yyyy-MM-dd")

            Code1.Append(LicenseNo)
            Code1.Append("-")
            Code1.Append(str1)
            Code1.Append(str6)
            Code1.Append(licenseTypeValue)
            Code1.Append("-")
            Code1.Append(str2)
            Code1.Append(str4)
            Code1.Append("-")
            Code1.Append(str3)
            Code1.Append("-")
            Code1.Append(str5)

            Dim cp As New clsEncode_Decode

            Dim encodeStr As String = cp.Encode(Code1.ToString.Trim)
            If encodeStr = String.Empty Then

            End If
            Code1 = New StringBuilder
            ' Characters 0–1, 3–4 and 6–7 of the yyyy-MM-dd text are taken. These are the first
            ' two year digits, the last year digit with the following dash, and the second month
            ' digit with the following dash.
            Code1.Append(currentDate.Substring(0, 2))
            Code1.Append(currentDate.Substring(3, 2))
            Code1.Append(currentDate.Substring(6, 2))

            Dim str As String = cp.Encode(Code1.ToString.Trim)
            If str = String.Empty Then

            End If
            Return encodeStr & "-" & moduleCode.Trim & "-" & str & "-" & cp.Encode(pkgCode.Trim)
        Catch ex As Exception
            Return "LicenseExpired"
        End Try

    End Function

    ''' <summary>
    ''' 'T' gives 7 and 'S' gives 8. Any other character leaves the Integer at its default of 0.
    ''' </summary>
    Public Function ConvertCharToInteger2(ByVal value As Char) As Integer
        Dim lng As Integer

        Select Case value
            Case "T"c
                lng = 7
            Case "S"c
                lng = 8
        End Select

        Return lng
    End Function

    ''' <summary>
    ''' Maps 0–9 to Q, A, B, C, D, E, F, G, H, I. It is the inverse of ConvertChartoInteger. Other
    ''' values return the default Char, code 0.
    ''' </summary>
    Public Function ConvertIntegerToChar2(ByVal value As Integer) As Char
        Dim lng As Char
        Select Case value
            Case 0
                lng = "Q"c
            Case 1
                lng = "A"c
            Case 2
                lng = "B"c
            Case 3
                lng = "C"c
            Case 4
                lng = "D"c
            Case 5
                lng = "E"c
            Case 6
                lng = "F"c
            Case 7
                lng = "G"c
            Case 8
                lng = "H"c
            Case 9
                lng = "I"c
        End Select
        Return lng
    End Function

    ''' <summary>
    ''' Maps 0–9 to X, M, W, S, U, E, Z, G, H, Y. It is the inverse of
    ''' ConvertSpecifiedChartoInteger, and other values return the default Char.
    ''' </summary>
    Public Function ConvertIntegerToSpecifiedChar2(ByVal value As Integer) As Char
        Dim lng As Char
        Select Case value
            Case 0
                lng = "X"c
            Case 1
                lng = "M"c
            Case 2
                lng = "W"c
            Case 3
                lng = "S"c
            Case 4
                lng = "U"c
            Case 5
                lng = "E"c
            Case 6
                lng = "Z"c
            Case 7
                lng = "G"c
            Case 8
                lng = "H"c
            Case 9
                lng = "Y"c
        End Select
        Return lng
    End Function

    ''' <summary>
    ''' Maps 0–9 to V, Q, I, N, K, G, B, R, F, J. It is the inverse of ConvertIDChartoInteger, and
    ''' other values return the default Char.
    ''' </summary>
    Public Function ConvertIDIntegerToChar2(ByVal value As Integer) As Char
        Dim lng As Char
        Select Case value
            Case 0
                lng = "V"c
            Case 1
                lng = "Q"c
            Case 2
                lng = "I"c
            Case 3
                lng = "N"c
            Case 4
                lng = "K"c
            Case 5
                lng = "G"c
            Case 6
                lng = "B"c
            Case 7
                lng = "R"c
            Case 8
                lng = "F"c
            Case 9
                lng = "J"c
        End Select
        Return lng
    End Function



#End Region

#Region "License Manager Counter file "

    ''' <summary>
    ''' Recreates the counter file as one encrypted line built from dtExpiredDate, iEvalutionPeriod
    ''' and strLicenseType. Call it after dtExpiredDate has been set, since that field is the base
    ''' of every date written. Any exception returns False.
    ''' </summary>
    Public Function CreateCounterFiles() As Boolean
        Try
            If File.Exists(g_CounterFileName) Then File.Delete(g_CounterFileName)
            If Not Directory.Exists(g_CounterFileFolder) Then Directory.CreateDirectory(g_CounterFileFolder)
            Dim writer As StreamWriter
            Dim sb As New StringBuilder
            sb.Append(EncryptRSA("" & Format(dtExpiredDate, g_dateconst)))
            sb.Append("</CurrentDateTime>")
            sb.Append(EncryptRSA("" & Format(dtExpiredDate, g_dateconst)))
            sb.Append("</ExtendDate2 >")
            ' The period is added as months only when the type string is empty, and as days
            ' otherwise. For example, period 30 with type "TR" writes dtExpiredDate plus 30 days.
            If strLicenseType = "" Then
                sb.Append(EncryptRSA("" & Format(dtExpiredDate.AddMonths(iEvalutionPeriod), g_dateconst)))
                sb.Append("</ExpiredDate2>")
            Else
                sb.Append(EncryptRSA("" & Format(dtExpiredDate.AddDays(iEvalutionPeriod), g_dateconst)))
                sb.Append("</ExpiredDate2>")
            End If
            sb.Append(EncryptRSA("" & Format(GetCurrentDate(), g_dateconst)))
            sb.Append("</ExtendDate2>")
            sb.Append(EncryptRSA(""))
            sb.Append("</InstalledDate>")
            sb.Append(EncryptRSA(""))
            sb.Append("</ActivateReminderCurrentCount>")
            sb.Append(EncryptRSA(""))
            sb.Append("</NormalizeMessageCurrentCount>")
            sb.Append(EncryptRSA("</UpdateDate>"))

            writer = New StreamWriter(g_CounterFileName)
            writer.WriteLine(sb.ToString)
            writer.Close()
            CreateCounterFiles = True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "Frequently Update License file and Counter file"

    'Update Counter file
    Public Function UpdateCounterFile(ByVal FieldName As String, ByVal value As String) As Boolean
        ' Writes nothing and reports success for any field name and value.
        Return True
    End Function


    ''' <summary>
    ''' Rewrites each license file from .010 upward and stops at the first missing number. This
    ''' differs from the readers, which skip gaps. In a line holding the chosen field, the whole
    ''' line is replaced by the bare encrypted value, so the tag and "=" are not kept. Other lines
    ''' are re-encrypted unchanged. Access-denied errors still return True; other errors return
    ''' False.
    ''' </summary>
    Public Function UpdateLicenseFile(ByVal FieldName As String, ByVal value As String) As Boolean

        Try
            Dim filename As String
            Dim data As String
            Dim sb As System.Text.StringBuilder = Nothing
            Dim counter As Integer = 10

            While counter < 30
                sb = New System.Text.StringBuilder
                filename = g_licenseFileName & ".0" & counter
                If Not File.Exists(filename) Then
                    Exit While
                End If
                Using objStreamReader As New StreamReader(filename)
                    Do
                        data = DecryptRSA(objStreamReader.ReadLine())
                        If FieldName = "ProductID" Then
                            If InStr(data, "ProductID") Then
                                Dim productIdArr() As String = data.Split(New Char() {"="c})

                                If productIdArr.Length > 1 Then
                                    sb.Append(EncryptRSA("" & value))
                                    ' The in-memory product ID changes only when a ProductID line
                                    ' with "=" exists. VerifyLicenseKey relies on this to see
                                    ' whether the rewrite took effect.
                                    iProductID = CType(value, Integer)
                                End If

                            Else
                                sb.Append(EncryptRSA(data))
                            End If

                        ElseIf FieldName = "EvalutionCurrentCount" Then
                            If InStr(data, "EvalutionCurrentCount") Then
                                Dim ecc As String() = data.Split(New Char() {"="c})
                                If ecc.Length > 1 Then
                                    sb.Append(EncryptRSA("" & value))
                                    ' A matching EvalutionCurrentCount line updates
                                    ' iEvalutionPeriod in memory.
                                    iEvalutionPeriod = CType(value, Integer)
                                End If

                            Else
                                sb.Append(EncryptRSA(data))
                            End If
                        ElseIf FieldName = "ExpiredDate" Then
                            If InStr(data, "ExpiredDate") Then
                                Dim arr_expiredDate() As String = data.Split(New Char() {"="c})
                                If arr_expiredDate.Length > 1 Then
                                    sb.Append(EncryptRSA("" & Format(CDate(value), g_dateconst)))
                                    ' The new value is written in g_dateconst format and also
                                    ' becomes dtExpiredDate in memory. A value CDate cannot parse
                                    ' throws and returns False.
                                    dtExpiredDate = CDate(Format(CDate(value), g_dateconst))
                                End If
                            Else
                                sb.Append(EncryptRSA(data))
                            End If
                        Else

                            sb.Append(EncryptRSA(data))
                        End If
                        ' Appending an empty string adds no separator, so the rewritten file holds
                        ' all values on a single line.
                        sb.Append("")
                    Loop While (data IsNot Nothing) AndAlso data.Trim <> String.Empty

                    objStreamReader.Close()
                End Using
                File.Delete(filename)

                Dim writer As StreamWriter
                writer = New StreamWriter(filename)
                writer.WriteLine(sb.ToString)
                writer.Close()

                counter = counter + 1
            End While
            Return True
        Catch ex As System.UnauthorizedAccessException
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    'Update Counter file with exact license expired date
    Public Function UpdateCounterFileForSubscription() As Boolean
        ' Does nothing and returns True when IsSubscriptionUpdateCounterFile already finds
        ' SubscriptionPeriodDate2. Otherwise it copies the counter lines, appends dtExpiredDate as
        ' the new renew date and rewrites the file. If the counter file is missing, a new file
        ' holding only an empty line is written. Access-denied errors return True, and other
        ' errors return False, which VerifyLicenseKey reports as -14.
        UpdateCounterFileForSubscription = False
        Try

            If Not IsSubscriptionUpdateCounterFile() Then 'to prevent the renewdate is added more than once
                Dim filename As String
                Dim data As String
                Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder


                filename = g_CounterFileName
                If File.Exists(filename) Then
                    Using objStreamReader As New StreamReader(filename)
                        Do
                            data = DecryptRSA(objStreamReader.ReadLine())
                            If InStr(data, "SubscriptionPeriodDate2") Then
                                UpdateCounterFileForSubscription = True
                                Exit Function
                            End If

                            sb.Append(EncryptRSA(data))
                            sb.Append("")
                        Loop While (data IsNot Nothing) AndAlso data.Trim <> String.Empty


                        ' The renew date is set in memory as well as in the file, so
                        ' VerifyExpired's next start-date check uses the license expiry.
                        dtRenewDate = dtExpiredDate 'set subscription renew date to license expired date
                        sb.Append(EncryptRSA("" & Format(dtRenewDate, g_dateconst)))
                        sb.Append(EncryptRSA(data))
                        sb.Append("")

                        objStreamReader.Close()
                    End Using

                    File.Delete(g_CounterFileName)

                End If

                Dim writer As StreamWriter
                writer = New StreamWriter(g_CounterFileName)
                writer.WriteLine(sb.ToString)
                writer.Close()
            End If

            Return True
        Catch ex As System.UnauthorizedAccessException
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    'To check whether SubscriptionPeriodDate2 is already there (not to add it more than once)
    Public Function IsSubscriptionUpdateCounterFile() As Boolean
        ' Scans the counter file until a line containing SubscriptionPeriodDate2, a blank line or
        ' the end. It returns False when the file is absent. Exceptions are not caught here;
        ' UpdateCounterFileForSubscription's handler receives them.
        IsSubscriptionUpdateCounterFile = False
        Dim filename As String = g_CounterFileName
        Dim data As String
        If File.Exists(filename) Then
            Using objStreamReader As New StreamReader(filename)
                Do
                    data = DecryptRSA(objStreamReader.ReadLine())
                    If InStr(data, "SubscriptionPeriodDate2") Then
                        IsSubscriptionUpdateCounterFile = True
                        Exit Do
                    End If
                Loop While (data IsNot Nothing) AndAlso data.Trim <> String.Empty
                objStreamReader.Close()
            End Using
        End If

    End Function

    'Transfer
    Public Function UpdateTransferFile(ByVal LicenseID As String) As Boolean

        ' Appends LicenseID to the transfer file by copying the existing entries, deleting the
        ' file and writing everything back with the new ID last. No duplicate check is made, so
        ' the same ID can be stored more than once. Reading stops at the first blank line, so
        ' entries after it are not carried over.
        Try

            Dim strUpdateTransferFile As New StringBuilder

            If Not Directory.Exists(g_TransferFileFolder) Then Directory.CreateDirectory(g_TransferFileFolder)
            If File.Exists(g_TransferFileName) Then
                Using objStreamReader As New StreamReader(g_TransferFileName)
                    Dim data As String
                    Do
                        data = DecryptRSA(objStreamReader.ReadLine())
                        If Not (data Is Nothing) Then
                            If data.Trim <> String.Empty Then
                                strUpdateTransferFile.Append(EncryptRSA(data))
                                strUpdateTransferFile.Append("")
                            End If
                        End If

                    Loop While (data IsNot Nothing) AndAlso data.Trim <> String.Empty

                    objStreamReader.Close()
                End Using


                File.Delete(g_TransferFileName)

            End If

            strUpdateTransferFile.Append(EncryptRSA(LicenseID))
            strUpdateTransferFile.Append("")
            Dim writer As StreamWriter
            writer = New StreamWriter(g_TransferFileName)
            writer.WriteLine(strUpdateTransferFile.ToString)
            writer.Close()

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' True when any decrypted line, trimmed, equals the ID written as a decimal string. For
    ''' example, ID 5 matches a line "5". Exceptions are not caught here; inside the license readers
    ''' they end the read with False.
    ''' </summary>
    Public Function IsLicenseTransferred(ByVal LicenseID As Integer) As Boolean
        If File.Exists(g_TransferFileName) Then
            Using objStreamReader As New StreamReader(g_TransferFileName)
                Dim data As String
                Do
                    data = DecryptRSA(objStreamReader.ReadLine())
                    If data.Trim = CStr(LicenseID) Then
                        Return True
                    End If

                Loop While (data IsNot Nothing) AndAlso data.Trim <> String.Empty

                objStreamReader.Close()
            End Using
            Return False
        Else

            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the text after "=" on the first decrypted line that contains one. InStr with an
    ''' empty search string matches any non-empty line. The result is an empty string when the file
    ''' is missing, no line has "=", or an exception occurs. CreateLicenseFiles compares it with the
    ''' order code to choose a slot.
    ''' </summary>
    Public Function GetOrderCodeFromLicenseFile(ByVal licenseFileName As String) As String
        Dim orderCode As String = ""
        Dim data As String
        Dim arr() As String
        Try
            If Not File.Exists(licenseFileName) Then
                Return orderCode
            End If

            Using objStreamReader As New StreamReader(licenseFileName)
                Do
                    data = DecryptRSA(objStreamReader.ReadLine())
                    If InStr(data, "") Then
                        arr = data.Split(New Char() {"="c})
                        If arr.Length > 1 Then
                            orderCode = arr(1).Trim
                            Exit Do
                        End If
                    End If
                Loop While (data IsNot Nothing) AndAlso data.Trim <> String.Empty
                objStreamReader.Close()
            End Using
        Catch ex As Exception

        End Try
        Return orderCode
    End Function

    Public Function ConvertChartoInteger(ByVal value As Char) As Integer
        Dim lng As Integer = -1
        Select Case value
            Case "Q"c
                lng = 0
            Case "A"c
                lng = 1
            Case "B"c
                lng = 2
            Case "C"c
                lng = 3
            Case "D"c
                lng = 4
            Case "E"c
                lng = 5
            Case "F"c
                lng = 6
            Case "G"c
                lng = 7
            Case "H"c
                lng = 8
            Case "I"c
                lng = 9
        End Select
        Return lng
    End Function

    ''' <summary>
    ''' Maps X, M, W, S, U, E, Z, G, H, Y to 0–9. Any other character returns -1.
    ''' </summary>
    Public Function ConvertSpecifiedChartoInteger(ByVal value As Char) As Integer
        Dim lng As Integer = -1
        Select Case value
            Case "X"c
                lng = 0
            Case "M"c
                lng = 1
            Case "W"c
                lng = 2
            Case "S"c
                lng = 3
            Case "U"c
                lng = 4
            Case "E"c
                lng = 5
            Case "Z"c
                lng = 6
            Case "G"c
                lng = 7
            Case "H"c
                lng = 8
            Case "Y"c
                lng = 9
        End Select
        Return lng
    End Function

    ''' <summary>
    ''' Maps V, Q, I, N, K, G, B, R, F, J to 0–9. Any other character returns -1.
    ''' </summary>
    Public Function ConvertIDChartoInteger(ByVal value As Char) As Integer
        Dim lng As Integer = -1
        Select Case value
            Case "V"c
                lng = 0
            Case "Q"c
                lng = 1
            Case "I"c
                lng = 2
            Case "N"c
                lng = 3
            Case "K"c
                lng = 4
            Case "G"c
                lng = 5
            Case "B"c
                lng = 6
            Case "R"c
                lng = 7
            Case "F"c
                lng = 8
            Case "J"c
                lng = 9
        End Select
        Return lng
    End Function

    ''' <summary>
    ''' Every branch, including values outside 7 and 8, returns an empty string.
    ''' </summary>
    Public Function ConvertIntegerToChar(ByVal value As Integer) As String
        Dim str As String = ""
        Select Case value
            Case 7
                str = ""
            Case 8
                str = ""
        End Select
        Return str
    End Function

    ''' <summary>
    ''' Joins the slot's installed ID, the default product ID, the processor ID and the first
    ''' physical-disk serial. For example, slot 0 holding 5 gives text starting "5:21:BIOS ID:". The
    ''' "BIOS" query returns the processor ID. An index outside 0 to 20 throws.
    ''' </summary>
    Public Function GenerateIdentificationCode(ByVal Index As Integer) As String
        Dim str As String
        str = aryInstalled(Index) & ":" & iDefaultProductID & ":BIOS ID:" & GetMachineInfo("BIOS") & ":HDD ID:" & GetMachineInfo("HDD")
        Return str
    End Function

    ''' <summary>
    ''' Same layout as GenerateIdentificationCode, but the last label reads "Hard Drive ID".
    ''' </summary>
    Public Function GetUninstallCode(ByVal Index As Integer) As String
        Dim str As String
        str = aryInstalled(Index) & ":" & iDefaultProductID & ":BIOS ID:" & GetMachineInfo("BIOS") & ":Hard Drive ID:" & GetMachineInfo("HDD")
        Return str
    End Function


#End Region

#Region "Checking Expired"

    ''' <summary>
    ''' Sets the validity flags and g_IsFreeVersion from strLicenseType and today's date. SD is
    ''' always valid. SC is expired after dtLicenseExpiredDate and not yet valid before the renew
    ''' date. Every other type is handled as a trial between dtExpiredDate and dtLicenseExpiredDate.
    ''' The expired branches still set bLicenseValid True while marking a free version.
    ''' </summary>
    Public Sub VerifyExpired()
        If strLicenseType = LicenseTypeStruct.Standard Then
            bIsSubscriptionExpired = False
            bLicenseValid = True
            g_IsFreeVersion = False
            Exit Sub
        ElseIf strLicenseType = LicenseTypeStruct.Subscription Then
            If GetCurrentDate() > dtLicenseExpiredDate Then
                bIsSubscriptionExpired = True
                bLicenseValid = True

                g_IsFreeVersion = True
                Exit Sub
            ElseIf GetCurrentDate() < g_License.GetSubscriptionRenewDate Then

                bLicenseValid = False
                g_IsFreeVersion = True
                Exit Sub
            Else
                bIsSubscriptionExpired = False
                bLicenseValid = True
                g_IsFreeVersion = False
                Exit Sub
            End If
        Else
            If GetCurrentDate() > dtLicenseExpiredDate Then
                iEvalutionCurrentCount = iEvalutionPeriod
                bIsEvalutionPeriodExpired = True
                bLicenseValid = True


                g_IsFreeVersion = True
                Exit Sub
            ElseIf GetCurrentDate() < dtExpiredDate Then
                iEvalutionCurrentCount = iEvalutionPeriod
                bLicenseValid = False

                g_IsFreeVersion = True
                Exit Sub
            Else
                ' Counts the current trial day from the days left. For example, with period 30 and
                ' 10 days left, the count is 30 - 10 + 1 = 21. On the expiry day itself, 0 days
                ' are left and the count is 31.
                iEvalutionCurrentCount = iEvalutionPeriod - CInt(dtLicenseExpiredDate.Subtract(GetCurrentDate()).TotalDays) + 1
                bIsEvalutionPeriodExpired = False
                bLicenseValid = True
                g_IsFreeVersion = False
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Treats the trial as running while GetTrialRemainingDays returns 0 or more.
    ''' </summary>
    Public Function VerifyTrialExpired() As Boolean
        Dim remainingDays As Integer = GetTrialRemainingDays()
        If remainingDays >= 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    'The following function run the license expiration
    Public Function GetTrialRemainingDays() As Integer
        ' Re-reads the trial license files on every call and ignores whether that read failed.
        ' DateDiff counts calendar-day boundaries from now to dtExpiredDate2, then 1 is added. An
        ' end date today gives 1, yesterday gives 0, and two days ago gives -1, the first value
        ' treated as expired.
        Dim remainingDay As Integer = -1
        ReadTrialLicenseFile()
        remainingDay = CInt(DateDiff(DateInterval.Day, Now, dtExpiredDate2) + 1)
        Return remainingDay
    End Function

#End Region

    ''' <summary>
    ''' Returns 1 at once for evaluation licenses. Otherwise it runs VerifyLicenseKey on g_License.
    ''' If that method stops before VerifyExpired, IsLicenseValid keeps its earlier value, False on
    ''' a fresh instance. The caller then gets -301 rather than the specific negative code.
    ''' </summary>
    Public Function VerifyProductActivation() As Integer
        If g_License.IsEvalution Then

        Else
            g_License.VerifyLicenseKey()
            If Not g_License.IsLicenseValid Then
                Return -301

            Else
                If g_License.VerifiedLicenseResult < 0 Then
                    Return g_License.VerifiedLicenseResult
                End If
            End If
        End If

        Return 1
    End Function

#Region "Verify License Key"
    '1 = Valid, -1 = Internal error, -3 = Needed to update version,
    '-4 = invalid harddriveNo / processorID, -6 = Invalid license type
    Public Function VerifyLicenseKey() As Integer
        ' The steps run in this order: restore legacy files, the counter update, read the license
        ' files, read the counter file, VerifyExpired, the subscription counter update, the
        ' product ID check, the type check and the hardware check. VerifyExpired needs both reads
        ' done first. The subscription update copies the dtExpiredDate they produce. The first
        ' failing step sets and returns its code.
        iRetVal = -1
        Dim retval As Integer = VerifyLicenseFiles()
        If retval < 0 Then
            iRetVal = retval
            Return iRetVal
        End If

        If Not g_License.UpdateCounterFile("CurrentDate2", Format(GetCurrentDate(), g_dateconst)) Then
            iRetVal = -8

            Return iRetVal
        End If

        If Not g_License.ReadLicenseFiles() Then
            iRetVal = -1

            Return iRetVal
        End If

        If Not g_License.ReadCounterFiles() Then
            iRetVal = -101

            Return iRetVal
        End If

        VerifyExpired() 'bIsEvalutionPeriodExpired, bIsSubscriptionExpired, bLicenseValid, g_IsFreeVersion

        'Note: this is Subscription Countless Renewal
        If Not UpdateCounterFileForSubscription() Then 'update Counter file with expired date as renewed date
            iRetVal = -14 'Subcription Added
            Return iRetVal
        End If
        ' On a product mismatch the license files are rewritten with the default ID. If no
        ' ProductID line with "=" exists, iProductID stays unchanged and -3 follows. With
        ' IsUpdateVersion False, -3 is returned straight away.
        If iProductID <> iDefaultProductID Then
            If g_License.IsUpdateVersion Then
                If Not g_License.UpdateLicenseFile("ProductID", CStr(g_License.GetDefaultProductID)) Then
                    iRetVal = -10
                    Return iRetVal
                Else
                    If iProductID <> iDefaultProductID Then
                        iRetVal = -3
                        Return iRetVal
                    End If
                End If

            Else
                iRetVal = -3
                Return iRetVal
            End If

        End If

        ' The trimmed type must equal SD, TR or SC, or the result is -6. This catches values left
        ' from a Type line with an unknown code.
        If strLicenseType.Trim <> LicenseTypeStruct.Standard AndAlso strLicenseType.Trim <> LicenseTypeStruct.Trial AndAlso strLicenseType.Trim <> LicenseTypeStruct.Subscription Then
            iRetVal = -6
            Return iRetVal
        End If

        If bIsEvalution Then

        Else
            ' The check fails only when both stored values differ from what GetMachineInfo returns
            ' for these arguments. One matching value is enough to pass.
            If strProcessorID <> GetMachineInfo("") AndAlso strHardDriveSrNo <> GetMachineInfo("PSN") Then
                iRetVal = -4
                Return iRetVal
            End If
        End If


        iRetVal = 1

        Return iRetVal
    End Function

    Public Function VerifyLicenseFiles() As Integer
        ' Copies the legacy counter and company files into the application folders when the new
        ' copies are missing. It returns 0 after the copies, and -11 if any file operation throws.
        VerifyLicenseFiles = -11
        Try
            If File.Exists(g_CounterFileNameR) And Not File.Exists(g_CounterFileName) Then
                If Not Directory.Exists(g_CounterFileFolder) Then Directory.CreateDirectory(g_CounterFileFolder)
                File.Copy(g_CounterFileNameR, g_CounterFileName)
            End If

            If File.Exists(g_licenseFileNameR) And Not File.Exists(g_licenseFileName & ".0") Then
                Dim maxCounter As Integer = 10
                If Not Directory.Exists(g_licenseFileFolder) Then Directory.CreateDirectory(g_licenseFileFolder)
                While maxCounter < 30
                    If File.Exists(g_licenseFileName & ".0" & maxCounter) Then
                        File.Copy(g_licenseFileNameR, g_licenseFileName & ".0" & maxCounter)
                    Else
                        Exit While
                    End If
                    maxCounter = maxCounter + 1
                End While
            End If

            If File.Exists(g_CompanyFileNameR) And Not File.Exists(g_CompanyFileName) Then
                If Not Directory.Exists(g_CounterFileFolder) Then Directory.CreateDirectory(g_CounterFileFolder)
                File.Copy(g_CompanyFileNameR, g_CompanyFileName)
            End If
            VerifyLicenseFiles = 0
            Return VerifyLicenseFiles
        Catch ex As Exception
            VerifyLicenseFiles = -11 'CRITICAL ERROR!
            Return VerifyLicenseFiles
        End Try
    End Function
#End Region

#Region "Check whether the system is newer or old version "

    ''' <summary>
    ''' For each of the license, counter and company files, the legacy copy is moved into the
    ''' application folder when the new file is absent. The legacy copy is deleted when the new file
    ''' already exists. Every exception is swallowed, so an error can leave some files moved and
    ''' others not.
    ''' </summary>
    Public Sub PatchFileLocation()
        Try
            'Next Version
            If Not File.Exists(g_licenseFileName) Then
                If File.Exists(g_licenseFileNameR) Then
                    If Not Directory.Exists(g_licenseFileFolder) Then Directory.CreateDirectory(g_licenseFileFolder)
                    File.Move(g_licenseFileNameR, g_licenseFileName)
                End If
            Else
                If File.Exists(g_licenseFileNameR) Then File.Delete(g_licenseFileNameR)
            End If

            If Not File.Exists(g_CounterFileName) Then
                If File.Exists(g_CounterFileNameR) Then
                    If Not Directory.Exists(g_CounterFileFolder) Then Directory.CreateDirectory(g_CounterFileFolder)
                    File.Move(g_CounterFileNameR, g_CounterFileName)
                End If
            Else
                If File.Exists(g_CounterFileNameR) Then File.Delete(g_CounterFileNameR)
            End If

            If Not File.Exists(g_CompanyFileName) Then
                If File.Exists(g_CompanyFileNameR) Then
                    If Not Directory.Exists(g_CounterFileFolder) Then Directory.CreateDirectory(g_CounterFileFolder)
                    File.Move(g_CompanyFileNameR, g_CompanyFileName)
                End If
            Else
                If File.Exists(g_CompanyFileNameR) Then File.Delete(g_CompanyFileNameR)
            End If

            If Not Directory.Exists(g_licenseFileFolderR) Then Directory.Delete(g_licenseFileFolderR)
            If Not Directory.Exists(g_CounterFileFolderR) Then Directory.Delete(g_CounterFileFolderR)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Looks for a file named exactly the base name plus ".0". It does not check the numbered names
    ''' .010 to .029.
    ''' </summary>
    Public Function IsLicenseFilesExist() As Boolean
        Try
            If File.Exists(g_licenseFileName & ".0") Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' "BIOS" returns the ProcessorId of the WMI processor cpu0. "HDD" returns the SerialNumber of
    ''' the first Win32_PhysicalMedia instance. Any other argument returns an empty string. A WMI
    ''' error, or a missing serial whose ToString throws, shows a message box and returns an empty
    ''' string.
    ''' </summary>
    Public Function GetMachineInfo(ByVal type As String) As String
        Try
            Dim strSerial As String = ""
            If type = "BIOS" Then
                Dim processor As ManagementObject = New ManagementObject("win32_processor.deviceid=""cpu0""")
                processor.Get()
                strSerial = processor("ProcessorId").ToString
            ElseIf type = "HDD" Then
                Dim disks As New ManagementClass("Win32_PhysicalMedia") ' selecting the physical disks connnected to the system.  
                Dim moc As ManagementObjectCollection = disks.GetInstances
                For Each disk As ManagementObject In moc
                    If strSerial = String.Empty Then
                        strSerial = disk.Properties("SerialNumber").Value.ToString

                        Exit For
                    End If
                Next
            End If
            Return strSerial
        Catch ex As Exception

            MsgBox(ex.Message & " Chronos Software may not work properly in this PC.", MsgBoxStyle.Critical, "")
            Return ""

        End Try
    End Function

    'Module and Package code
    Private Sub AddModuleCodes(ByVal moduleCode As String)
        ' Decodes a module code into bits and records "SEASN" plus the three-digit position of
        ' every "1". For example, the character "1" gives bits "000001", and position 6 adds
        ' "SEASN006". Positions of 1000 or more would make the padding count negative, and New
        ' String throws. A code already in the list is not added again.
        Dim binaryCode As String = ConvertModuleCode2Binary(moduleCode)
        If binaryCode.Trim = String.Empty Then Exit Sub
        Dim i As Integer
        Dim retStr As String
        For i = 1 To binaryCode.Length
            If CStr(binaryCode.Chars(i - 1)) = "1" Then
                retStr = New String("0"c, 3 - i.ToString.Trim.Length)
                If Not OrderCodeFromLicense.Contains("SEASN" & retStr & i.ToString.Trim) Then
                    OrderCodeFromLicense.Add("SEASN" & retStr & i.ToString.Trim)
                End If
            End If
        Next 'i

    End Sub

#Region "Convert Module Code to Binary "

    ''' <summary>
    ''' Each character becomes its character code minus 48, written as six binary digits. For
    ''' example, "A" (65) gives 17, written "010001". Characters must lie between "0" and "o" (codes
    ''' 48 to 111). Anything else needs more than six digits or goes negative, and New String then
    ''' throws.
    ''' </summary>
    Public Function ConvertModuleCode2Binary(ByVal ModuleCode As String) As String
        Dim moduleCodeBinary As New System.Text.StringBuilder
        Dim str As String
        Dim tmp As String
        Dim j As Integer
        For j = 0 To ModuleCode.Length - 1
            str = Convert.ToString(Asc(ModuleCode.Chars(j)) - 48, 2)
            tmp = New String("0"c, 6 - str.Length)
            moduleCodeBinary.Append(tmp)
            moduleCodeBinary.Append(str)
        Next j
        Return moduleCodeBinary.ToString
    End Function

    ''' <summary>
    ''' Inverse of ConvertModuleCode2Binary: each six-digit group plus 48 becomes one character, so
    ''' "010001" gives "A". The input length must be a multiple of 6, or the last Substring throws.
    ''' </summary>
    Public Function ConvertBinary2ModuleCode(ByVal Binary As String) As String
        Dim moduleCode As New System.Text.StringBuilder
        Dim i As Integer

        For i = 0 To Binary.Length - 1 Step 6
            moduleCode.Append(Chr(Convert.ToInt32(Binary.Substring(i, 6), 2) + 48))
        Next

        Return moduleCode.ToString
    End Function

#End Region

    Private Function GetCurrentDate() As DateTime
        ' Drops the time of day, so VerifyExpired compares whole days.
        Return Now.Date
    End Function

#Region "check whether the modulecode is available "

    ''' <summary>
    ''' Reads the unnumbered base file and returns the text after "=" on the first decrypted line
    ''' containing "Module". It stops at that line even when it has no "=", returning an empty
    ''' string. All exceptions are swallowed, also giving an empty string.
    ''' </summary>
    Public Function GetModuleCode() As String
        Dim str As String = ""
        Dim line As String
        Try
            If Not File.Exists(g_licenseFileName) Then
                Return str

            End If

            Using objStreamReader As New StreamReader(g_licenseFileName)
                Dim arr() As String
                Do
                    line = DecryptRSA(objStreamReader.ReadLine())
                    If InStr(line, "Module") Then
                        arr = line.Split(New Char() {"="c})
                        If arr.Length > 1 Then
                            str = arr(1).Trim
                            Exit Do
                        Else
                            str = ""
                            Exit Do
                        End If

                    End If


                Loop While (line IsNot Nothing) AndAlso line.Trim <> String.Empty
                objStreamReader.Close()
            End Using


        Catch ex As Exception

        End Try
        Return str
    End Function


    ''' <summary>
    ''' Exact, case-sensitive lookup in the codes AddModuleCodes collected during the last license
    ''' reads. For example, "SEASN006" matches only when bit 6 of a decoded module code was set. The
    ''' result is False before any read has added codes.
    ''' </summary>
    Public Function IsModuleCodeAvailable(ByVal ModuleCode As String) As Boolean
        If OrderCodeFromLicense Is Nothing OrElse OrderCodeFromLicense.Count = 0 Then
            Return False

        End If

        If OrderCodeFromLicense.Contains(ModuleCode) Then
            Return True
        End If
        Return False
    End Function

    Public Function BinaryStringOR(ByVal BinString1 As String, ByVal BinString2 As String) As String
        Dim maxLength As Integer
        Dim result As New System.Text.StringBuilder
        maxLength = BinString1.Length
        If BinString2.Length > maxLength Then
            maxLength = BinString2.Length
        End If
        Dim bit1 As String
        Dim bit2 As String
        Dim i As Integer
        For i = 0 To maxLength - 1
            If BinString1.Length > i Then
                bit1 = CStr(BinString1.Chars(i))
            Else
                bit1 = ""
            End If
            If BinString2.Length > i Then
                bit2 = CStr(BinString2.Chars(i))
            Else
                bit2 = ""
            End If
            If bit1 = "" OrElse bit2 = "" Then
                result.Append("")
            Else
                result.Append("")
            End If
        Next i
        Return result.ToString
    End Function

#End Region

#Region " Print data "

    ''' <summary>
    ''' Draws the whole activation sheet on one page. Each row's y position is yTop plus the row
    ''' number times the font's line height. The rows are fixed headings, the lines of g_strData,
    ''' fixed footer text, two images and a border. Because HasMorePages is always False, data lines
    ''' beyond the page capacity are not printed.
    ''' </summary>
    Private Sub PrintPage(ByVal o As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim textAry As Byte()
        Dim line As Integer = 0
        Dim xLeft, yTop As Single
        Dim strLine As String = Nothing
        Dim fontHeight As Single = 0F
        Dim fontFamily As FontFamily
        Dim font As Font
        Dim BoxWidth As Single
        Dim BoxX As Single = 0F
        Dim y As Single = 0F
        BoxX = 0F
        line = 0
        xLeft = e.MarginBounds.Left + 10
        yTop = e.MarginBounds.Top + 50
        strLine = Nothing

        ' The result is the number of text rows that fit in the margin height, not a height. For
        ' example, a margin height of 1000 with a line height of 20 allows 50 rows. The data loop
        ' stops when the row number reaches it.
        fontHeight = e.MarginBounds.Height / (g_PrintSetup.g_Font.GetHeight(e.Graphics) * 1.0F)

        fontFamily = New FontFamily(Drawing.Text.GenericFontFamilies.Monospace)
        font = New Font(fontFamily, 12, FontStyle.Bold)

        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("Chronos lansaLor" & vbCrLf & "Activation Page", g_PrintSetup.g_Font, Brushes.Black, xLeft, e.MarginBounds.Top - 10)

        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("Date: " & Format(Now, g_datetimeconst), g_PrintSetup.g_Font, Brushes.Black, e.MarginBounds.Right - 250, e.MarginBounds.Top - 10)

        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("License(s) Activation", font, Brushes.Black, xLeft, y)

        line = line + 1
        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawLine(Pens.Black, xLeft, y, xLeft + 450, y)
        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("Product Activation Code", font, Brushes.Black, xLeft, y)
        line = line + 1
        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("Serial No.", font, Brushes.Black, xLeft, y)
        line = line + 1


        ' ASCII encoding replaces every non-ASCII character in the print text with "?".
        textAry = System.Text.Encoding.ASCII.GetBytes(g_PrintSetup.g_strData)
        printReader = New StreamReader(New MemoryStream(textAry))

        While line < fontHeight

            strLine = printReader.ReadLine()
            If strLine Is Nothing Then
                Exit While
            End If

            ' Lines containing either marker text are drawn with the local bold font; all other
            ' lines use the font from PrintData.
            If InStr(strLine, "</Identification>") <> 0 Or InStr(strLine, "To activate : ") <> 0 Then
                y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
                e.Graphics.DrawString(strLine, font, Brushes.Black, xLeft, y)
            Else
                y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
                e.Graphics.DrawString(strLine, g_PrintSetup.g_Font, Brushes.Black, xLeft, y)
            End If

            line += 1
        End While

        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("Version:", font, Brushes.Black, xLeft, y)
        line = line + 1
        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("Registration Date:", font, Brushes.Black, xLeft, y)
        line = line + 1

        BoxWidth = 100
        Dim i As Integer = 0
        For i = 0 To 5
            ' Each box is 100 wide, with 20 units between boxes and a 1-unit offset. For i from 0
            ' to 5 the left edges sit at xLeft plus 1, 121, 241, 361, 481 and 601. A dash is drawn
            ' after every box except the sixth.
            BoxX = xLeft + BoxWidth * i + 10 * i + 10 * i + 1
            y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
            e.Graphics.DrawRectangle(Pens.Black, BoxX, y, BoxWidth, CSng(font.Height))
            If i <> 5 Then e.Graphics.DrawString("-", font, Brushes.Black, BoxX + BoxWidth + 5, y)
        Next
        line = line + 1
        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("D1     (Registration Date +7 Dates)", font, Brushes.Black, xLeft, y)
        line = line + 1
        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("D2     (Registration Date +30 Dates)", font, Brushes.Black, xLeft, y)
        line = line + 1
        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("To activate again (after security upgrade - overwrite permission again. Add a new HDD etc.)", font, Brushes.Black, xLeft, y)
        line = line + 1

        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        ' Uses the images exactly as PrintData received them. DrawImage throws
        ' ArgumentNullException when an image is Nothing.
        e.Graphics.DrawImage(g_PrintSetup.g_imgChronosChop, xLeft + 80, y)
        line = line + 5

        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("Chronos lansaLor is produced by:", font, Brushes.Black, xLeft, y)
        line = line + 1


        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawString("Example Software Ltd - business application development" & vbCrLf & "1 Sample Street, Suite 100, Sample City", g_PrintSetup.g_Font, Brushes.Black, xLeft, y)
        line = line + 1
        y = yTop + (line * 1) * g_PrintSetup.g_Font.GetHeight(e.Graphics)
        e.Graphics.DrawImage(g_PrintSetup.g_imgChronosLogo, xLeft, y + 100)


        'draw border
        line = line + 5

        e.Graphics.DrawRectangle(Pens.Black, e.MarginBounds.Left, e.MarginBounds.Top + 30, e.MarginBounds.Width, e.MarginBounds.Height - 50)

        e.Graphics.DrawString("http://www.support.example", g_PrintSetup.g_Font, Brushes.Black, e.MarginBounds.Right - 150, e.MarginBounds.Bottom - 10)

        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Returns -1 without showing anything when no printer is installed. It returns -2 on a
    ''' Win32Exception and 1 after the preview dialog closes. Other exceptions reach the caller.
    ''' Each call stores its inputs in g_PrintSetup and attaches PrintPage to a new PrintDocument.
    ''' </summary>
    Public Function PrintData(ByVal strData As String, ByVal imgChronosChop As Image, ByVal imgChronosLogo As Image) As Integer
        Dim fontFamily As FontFamily
        Dim font As Font
        Dim printDoc As PrintDocument
        Dim previewDialog As PrintPreviewDialog
        Try
            'check the printer installed
            If PrinterSettings.InstalledPrinters.Count = 0 Then
                PrintData = -1
                Exit Function
            End If

            fontFamily = New FontFamily(Drawing.Text.GenericFontFamilies.Monospace)
            font = New Font(fontFamily, 12, FontStyle.Bold)

            g_PrintSetup.g_strData = strData
            g_PrintSetup.g_imgChronosChop = imgChronosChop
            g_PrintSetup.g_imgChronosLogo = imgChronosLogo
            printDoc = New PrintDocument()
            ' The preview raises PrintPage to render. Printing from the preview raises it again,
            ' and each call re-reads g_strData from the start.
            AddHandler printDoc.PrintPage, AddressOf PrintPage
            printDoc.DefaultPageSettings.Landscape = False
            ' The handler reads this font through g_PrintSetup for row heights and normal text, so
            ' it must be set before the dialog renders the page.
            g_PrintSetup.g_Font = font

            printDoc.DefaultPageSettings.Margins = New Margins(50, 50, 50, 50)

            previewDialog = New PrintPreviewDialog()
            previewDialog.Document = printDoc

            previewDialog.Text = "Activation Page"
            previewDialog.StartPosition = FormStartPosition.CenterScreen
            previewDialog.Size = New Size(800, 700)
            previewDialog.ShowDialog()

        Catch ex As System.ComponentModel.Win32Exception
            PrintData = -2


            Exit Function
        End Try
        Return 1
    End Function
#End Region

End Class
