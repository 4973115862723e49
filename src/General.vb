' Holds shared settings and helpers: display and split delimiters, date formats, the keys and
' labels used for the company file and the activation e-mail, an RSA key assembled from
' module-level byte arrays, and small utilities. EncryptRSA and DecryptRSA each build a new
' RSACryptoServiceProvider from the same g_*_RSA_Parameter arrays and ask
' IsOSVersionWindowXPandAfter which padding to use. Text encrypted by one therefore decrypts with
' the other only when both see the same key arrays and the same OS answer. Both return an empty
' string on any failure instead of throwing. The remaining functions stand alone: mailto escaping,
' an integer test for text, and a repeated ping check for internet access.
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Text

Module General

#Region " Public Variables "

    ''' <summary>
    ''' Joins values for display; the spaces around the pipe keep it readable, while g_splitdelim
    ''' below is the bare pipe used to split values apart.
    ''' </summary>
    Public g_displaydelim As String = "  |  "
    Public g_splitdelim As Char = "|"c
    Public g_dateconst As String = "yyyy/MM/dd"
    ''' <summary>
    ''' Built from g_dateconst during module initialisation, which runs in declaration order, so it
    ''' becomes "yyyy/MM/dd HH:mm:ss"; moving it above g_dateconst would leave only " HH:mm:ss".
    ''' </summary>
    Public g_datetimeconst As String = g_dateconst & " " & "HH:mm:ss"
    Public frmActivation As XtraFrmCheckProductActivation = Nothing
    Public m_CompanyID As Integer = -1

    ' Keys of the company file and labels of the activation e-mail. The company file is read back
    ' with InStr in this order, so no key stands inside a key tested before it.
    Public g_CompanyName As String = "Company Name"
    Public g_Address1 As String = "Address Line 1"
    Public g_Address2 As String = "Address Line 2"
    Public g_Address3 As String = "Address Line 3"
    Public g_Address4 As String = "Address Line 4"
    Public g_COM_City As String = "City"
    Public g_COM_State As String = "State"
    Public g_PostalCode As String = "Postal Code"
    Public g_Country As String = "Country Name"
    Public g_ContactPerson As String = "Contact Person"
    Public g_CountryCode As String = "Tel Country Code"
    Public g_DefPhone As String = "Phone No"
    Public g_FaxCountryCode As String = "Fax Country Code"
    Public g_DefContact As String = "Position"
    Public g_DefFax As String = "Fax No"
    Public g_DefEmail As String = "Email"
    Public g_CompanyURL As String = "Company URL"
    Public g_OnlineActivationID As String = "Online Activation ID"
    ''' <summary>
    ''' A DateTime format string rather than a company file key, so the InStr ordering rule above
    ''' does not apply to it.
    ''' </summary>
    Public g_LongDateFormat As String = "dddd, dd MMMM yyyy HH:mm:ss"

    ' Machine information types of clsLicenseManager.GetMachineInfo.
    Public g_HardDrive As String = "HDD"
    Public g_ProcessorID As String = "BIOS"

    Public g_EncodeEvaluationModuleTag As String = "<EvalutionPeriod>"

#End Region

#Region " RSA Parameter "

    ' Placeholder: RSA key components.
    Public g_D_RSA_Parameter() As Byte = New Byte() {}

    Public g_DP_RSA_Parameter() As Byte = New Byte() {}

    Public g_DQ_RSA_Parameter() As Byte = New Byte() {}

    Public g_InverseQ_RSA_Parameter() As Byte = New Byte() {}

    Public g_Modulus_RSA_Parameter() As Byte = New Byte() {}

    Public g_P_RSA_Parameter() As Byte = New Byte() {}

    Public g_Q_RSA_Parameter() As Byte = New Byte() {}

    Public g_Exponent_RSA_Parameter() As Byte = New Byte() {1, 0, 1}

#End Region

#Region " RSA Function "

    ''' <summary>
    ''' Encodes the text as UTF-8, encrypts it with the module RSA key and returns Base64. Any
    ''' exception, including a key import failure or input too long for one RSA block, yields
    ''' String.Empty, which callers must treat as failure.
    ''' </summary>
    Public Function EncryptRSA(ByVal strUnicodeString As String) As String
        Try
            ' UTF8 encoding declaration.
            Dim utf8enc As UTF8Encoding = New UTF8Encoding()

            Dim ByteDataToEncrypt() As Byte = utf8enc.GetBytes(strUnicodeString)

            Dim RSACrypto As RSACryptoServiceProvider = New RSACryptoServiceProvider

            Dim SecretRSAKeyParams As New RSAParameters

            With SecretRSAKeyParams

                .D = g_D_RSA_Parameter

                .DP = g_DP_RSA_Parameter

                .DQ = g_DQ_RSA_Parameter

                .InverseQ = g_InverseQ_RSA_Parameter

                .Modulus = g_Modulus_RSA_Parameter

                .P = g_P_RSA_Parameter

                .Q = g_Q_RSA_Parameter

                .Exponent = g_Exponent_RSA_Parameter

            End With

            ' Every component of the key is imported, private parts included, because DecryptRSA
            ' builds its provider the same way and needs D, P and Q.
            RSACrypto.ImportParameters(SecretRSAKeyParams)

            Dim RSABase64String As String = ""

            ' True selects OAEP padding and False selects PKCS#1 v1.5. DecryptRSA makes the same
            ' check, so both sides agree as long as they run on the same kind of OS.
            If IsOSVersionWindowXPandAfter() = True Then
                Dim RSAByteEncryptedData() As Byte = RSACrypto.Encrypt(ByteDataToEncrypt, True)

                RSABase64String = Convert.ToBase64String(RSAByteEncryptedData, 0, RSAByteEncryptedData.Length)
                RSAByteEncryptedData = Nothing
            Else
                Dim RSAByteEncryptedData() As Byte = RSACrypto.Encrypt(ByteDataToEncrypt, False)

                RSABase64String = Convert.ToBase64String(RSAByteEncryptedData, 0, RSAByteEncryptedData.Length)
                RSAByteEncryptedData = Nothing
            End If


            RSACrypto = Nothing
            SecretRSAKeyParams = Nothing
            ByteDataToEncrypt = Nothing
            utf8enc = Nothing

            Return RSABase64String

        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Reverses EncryptRSA: Base64 to bytes, RSA decrypt with the same key and padding choice, then
    ''' UTF-8 to text. Bad Base64, the wrong key or a padding mismatch throws inside the Try, and
    ''' the caller receives String.Empty.
    ''' </summary>
    Public Function DecryptRSA(ByVal strRSABase64String As String) As String
        Try


            Dim RSAByteDataToDecrypt() As Byte = Convert.FromBase64String(strRSABase64String)

            Dim RSACrypto As RSACryptoServiceProvider = New RSACryptoServiceProvider

            Dim SecretRSAKeyParams As New RSAParameters

            With SecretRSAKeyParams

                .D = g_D_RSA_Parameter

                .DP = g_DP_RSA_Parameter

                .DQ = g_DQ_RSA_Parameter

                .InverseQ = g_InverseQ_RSA_Parameter

                .Modulus = g_Modulus_RSA_Parameter

                .P = g_P_RSA_Parameter

                .Q = g_Q_RSA_Parameter

                .Exponent = g_Exponent_RSA_Parameter

            End With

            RSACrypto.ImportParameters(SecretRSAKeyParams)

            Dim strDecryptedString As String = ""

            ' This must pick the same padding that EncryptRSA used for this text, or Decrypt
            ' throws and an empty string is returned.
            If IsOSVersionWindowXPandAfter() = True Then
                Dim DecryptedbyteData() As Byte = RSACrypto.Decrypt(RSAByteDataToDecrypt, True)
                Dim utf8enc As UTF8Encoding = New UTF8Encoding()
                strDecryptedString = utf8enc.GetString(DecryptedbyteData)

                utf8enc = Nothing
                DecryptedbyteData = Nothing
            Else
                Dim DecryptedbyteData() As Byte = RSACrypto.Decrypt(RSAByteDataToDecrypt, False)
                Dim utf8enc As UTF8Encoding = New UTF8Encoding()
                strDecryptedString = utf8enc.GetString(DecryptedbyteData)

                utf8enc = Nothing
                DecryptedbyteData = Nothing
            End If


            RSACrypto = Nothing
            SecretRSAKeyParams = Nothing
            RSAByteDataToDecrypt = Nothing

            Return strDecryptedString

        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Returns True only on the NT platform at version 5.1 or later. For example, 5.1 returns True,
    ''' 5.0 returns False and 6.x returns True through Case Else. Any non-NT platform returns False,
    ''' which sends both RSA functions to PKCS#1 v1.5 padding.
    ''' </summary>
    Public Function IsOSVersionWindowXPandAfter() As Boolean

        Dim osInfo As OperatingSystem = Environment.OSVersion
        Dim versionString As String = "Unknown"

        Select Case osInfo.Platform
            Case PlatformID.Win32NT

                Select Case osInfo.Version.Major
                    Case 0, 1, 2
                        Return False

                    Case 3
                        versionString = "Windows NT 3.51"
                        Return False

                    Case 4
                        versionString = "Windows NT 4.0"
                        Return False

                    ' Within major version 5, only minor 0 returns False; minors 1, 2 and higher
                    ' return True.
                    Case 5
                        Select Case osInfo.Version.Minor

                            Case 0
                                versionString = "Windows 2000"
                                Return False

                            Case 1
                                versionString = "Windows XP"
                                Return True

                            Case 2
                                versionString = "Windows Server 2003"
                                Return True
                            Case Else
                                Return True

                        End Select

                    Case Else
                        Return True

                End Select

            Case Else
                Return False
        End Select

    End Function

#End Region

#Region " Utility Function "

    ''' <summary>
    ''' Percent-escapes double quotes and ampersands so they cannot break a mailto string. For
    ''' example, A&amp;B "x" becomes A%26B %22x%22. Nothing returns Nothing so callers can pass it
    ''' through unchanged.
    ''' </summary>
    Public Function FixMailToString(ByVal SourceString As String) As String

        If SourceString Is Nothing = True Then
            Return Nothing
        End If

        SourceString = SourceString.Replace(Chr(34), "%22")
        SourceString = SourceString.Replace("&", "%26")

        Return SourceString

    End Function

    Public Function IsInteger(ByVal value As String) As Boolean

        Try
            ' Text that IsNumeric accepts but that contains a period returns False, so "12" gives
            ' True and "12.0" gives False. A value beyond the Integer range, such as "3000000000",
            ' throws OverflowException in the CType call and also returns False.
            If IsNumeric(value) = True Then

                Dim intValue As Integer
                'Check For The Period Entered In The Number And Return False
                If InStr(value, ".") Then Return False
                'Convert The String To An Integer
                intValue = CType(value, Integer)
                'If The Number Is An Integer, Then Its Value Will Always Be Zero When Divided By 1
                Return (CType(value, Double) Mod 1) = 0

            Else
                'If Not A Number Return False
                Return False
            End If

        Catch endConvert As OverflowException

            'Exception Will Be Thrown When End Converting To Integer If The Number Entered Is To Large

            Return False

        End Try

    End Function

#End Region

#Region " Network Information Retrieval "

    ''' <summary>
    ''' Returns False at once when no network interface is up. Otherwise it pings a public host up
    ''' to three times and stops at the first reply.
    ''' </summary>
    Public Function IsInternetConnectionAvailable() As Boolean
        ' Verify if NIC is present
        If Not NetworkInterface.GetIsNetworkAvailable Then Return False

        Dim objReturnStatus As Boolean

        ' Will try 3 times
        For intLoopCounter As Integer = 0 To 2
            ' A ping or name-resolution exception counts as a failed attempt, and the loop
            ' continues with the next one instead of aborting the check.
            Try
                If Not My.Computer.Network.Ping("www.google.com") Then
                    Continue For
                Else
                    objReturnStatus = True
                    Exit For
                End If
            Catch objPingException As PingException
                objReturnStatus = False
            Catch objResolveException As Net.Sockets.SocketException
                ' Mono throws a failed name lookup as it is, where .NET wraps it in a PingException.
                objReturnStatus = False
            End Try
        Next

        ' Stays at its default of False unless one of the three attempts got a reply.
        Return objReturnStatus
    End Function

#End Region

End Module
