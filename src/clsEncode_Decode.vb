Public Class clsEncode_Decode

    '************************************************************************************************************
    '   Encodes inputted string using seed as starting point and random interval based on position.
    '   Numbers & Capitals 0-9 & A-Z are encoded
    '   Symbols &  lowercase are copied without encoding
    '************************************************************************************************************
    Public Function Encode(ByVal sString As String) As String

        Try
            Dim CodedString As String = String.Empty
            Dim iSeed As Integer = GetRandom(7, 3)
            Dim iPosCode As Integer = iSeed
            CodedString = iSeed.ToString

            Dim iLoopIdx As Integer
            Dim sChar As String
            Dim sCode As String

            For iLoopIdx = 0 To sString.Length - 1

                If iPosCode = 0 Then iPosCode = iSeed 'reset position to seed
                sChar = sString.Substring(iLoopIdx, 1) 'get each character 
                If sChar = "$" Then 'don't want to encrypt $
                    CodedString = CodedString + sChar
                Else
                    sCode = EncodeChar(sChar, iPosCode)
                    If sCode = "@" Then 'If sChar result is 9 or Z then chr returns invalid
                        CodedString = CodedString + "Z"
                    Else
                        CodedString = CodedString + sCode
                    End If
                End If

                iPosCode -= 1 'decrease position
            Next

            Encode = CodedString

        Catch ex As Exception
            Return String.Empty
        End Try

    End Function
    '***********************************************************************************************************
    ' Encodes 0-9 & A-Z
    '***********************************************************************************************************

    Private Function EncodeChar(ByVal sValue As String, ByVal iPosition As Integer) As String

        If Asc(sValue) > 57 AndAlso Asc(sValue) < 65 OrElse Asc(sValue) > 90 Then Return sValue 'out of range

        Dim s As Integer = Asc(sValue) - iPosition  'minus int from string

        If s < 48 Then 'numbers

            Return Chr(91 - (48 - s)).ToString

        ElseIf s < 65 AndAlso s > 57 Then 'capitals

            Return Chr(58 - (65 - s)).ToString

        End If

        Return Chr(s).ToString 'add string

    End Function
    '***********************************************************************************************************
    ' Decodes ascii 0-9 & A-Z
    '***********************************************************************************************************
    Public Function Decode(ByVal sString As String) As String

        Try
            Dim DeCodedString As String = String.Empty
            Dim iSeed As Integer = CInt(sString.Substring(0, 1))
            Dim iPosCode As Integer = iSeed 'set int as starting position

            Dim iLoopIdx As Integer
            Dim sChar As String
            DeCodedString = ""

            For iLoopIdx = 1 To sString.Length - 1

                If iPosCode = 0 Then iPosCode = iSeed
                sChar = sString.Substring(iLoopIdx, 1)

                If sChar = "$" Then 'ignore encoding $ sign
                    DeCodedString = DeCodedString + sChar
                Else
                    DeCodedString = DeCodedString + DecodeChar(sChar, iPosCode)
                End If

                iPosCode -= 1 'decrease position
            Next

            Decode = DeCodedString

        Catch ex As Exception
            Return String.Empty
        End Try

    End Function
    '***********************************************************************************************************
    ' Decodes ascii 0-9 & A-Z
    '***********************************************************************************************************

    Private Function DecodeChar(ByVal sValue As String, ByVal iPosition As Integer) As String

        If Asc(sValue) > 57 AndAlso Asc(sValue) < 65 OrElse Asc(sValue) > 90 Then Return sValue

        Dim s As Integer = Asc(sValue) + iPosition

        If s > 90 Then

            Return Chr(47 + (s - 90)).ToString

        ElseIf s > 57 And s < 65 Then

            Return Chr(64 + (s - 57)).ToString

        End If

        Return Chr(s).ToString

    End Function
    '***********************************************************************************************
    '   Provides a random number
    '*********************************************************************************************** 
    Private Function GetRandom(ByVal iMax As Integer, Optional ByVal iMin As Integer = 0) As Integer

        If iMin > iMax Then

            Dim iTemp As Integer 'Swap them 
            iTemp = iMin
            iMin = iMax
            iMax = iTemp

        End If

        iMax = iMax + 1 ' Upper bound of Next is exclusive, so add 1.

        Dim newRnd As New Random

        GetRandom = newRnd.Next(iMin, iMax) 'next random number

    End Function
End Class
