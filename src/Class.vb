''' <summary>
''' Stores a license key in the local-machine registry and validates it with a checksum scheme, and
''' also holds two small helpers for the file type and the version text. Key reads and writes the
''' registry value. Check falls back to that stored value when it is given an empty string. CheckKey
''' does the arithmetic and returns False rather than throwing on any malformed input.
''' </summary>
Public Class License
    ''' <summary>
    ''' Holds the raw result of the last registry read; only the Key getter uses it.
    ''' </summary>
    Private Shared oLicenseKey As Object
    Public Shared Property Key() As String
        Get
            Try
                ' GetValue returns the empty default when the value is missing but Nothing when
                ' the key is missing, so ToString then throws and the Catch yields an empty
                ' string.
                oLicenseKey = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELROZO\Contotom", "LicenseKey", "")
                Return oLicenseKey.ToString
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal value As String)
            Try
                ' SetValue does not create the key path, so the subkey is created first; denied
                ' access or other failures go to the message box instead of propagating.
                My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\BELROZO\Contotom")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELROZO\Contotom", "LicenseKey", value)
            Catch ex As Exception
                MsgBox("Error occurred." & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' True when the key passes CheckKey. An empty argument stands for the stored key.
    ''' </summary>
    Public Shared ReadOnly Property Check(Optional ByVal sLicenseKey As String = "") As Boolean
        Get
            If sLicenseKey = "" Then sLicenseKey = Key
            Return CheckKey(sLicenseKey)
        End Get
    End Property
    Private Shared Function CheckKey(ByVal sLicenseKey As String) As Boolean
        Dim sString As String = ""
        Dim bLen As Boolean = False
        Dim bChk1 As Boolean = False
        Dim bChk2 As Boolean = False
        Dim iLoop As Integer
        Dim iAsc1 As Integer
        Dim iAsc2 As Integer
        Dim iAsc3 As Integer
        Dim iSum As Integer
        Dim iMul As Integer
        Dim iChk As Integer
        Dim asSplit() As String
        Dim sSN As String = ""
        Dim bCheck As Boolean = False

        If sLicenseKey = "" Then Return False
        Try
            Dim sLicenseKey0 As String = Replace(sLicenseKey, "-", "")

            ' With fewer than three dash-separated parts, or with an empty part, an index or Asc
            ' call throws, and the outer Catch turns that into False.
            asSplit = Split(sLicenseKey, "-")
            For iLoop = 1 To 8
                ' Left followed by Right picks the character at position iLoop; when a part is
                ' shorter than eight characters, its last character is repeated.
                iAsc1 = Asc(Right(Left(asSplit(0), iLoop), 1))
                iAsc2 = Asc(Right(Left(asSplit(1), iLoop), 1))
                iAsc3 = Asc(Right(Left(asSplit(2), iLoop), 1))

                ' Digits in the first part are moved up by 42, so '0' (48) becomes 90.
                If iAsc1 >= 48 And iAsc1 <= 57 Then
                    iAsc1 = iAsc1 + 42
                End If
                ' A negative difference puts a minus sign into sString, which later makes CInt
                ' throw and the key fail.
                If iAsc2 <= 90 Then
                    sString = sString & (iAsc1 - iAsc2)
                Else
                    sString = sString & (iAsc2 - iAsc1)
                End If
            Next

            ' 'A' gives 0 and 'J' gives 9; later letters give values that the single-digit result
            ' of check 2 can never match.
            iChk = Asc(Right(asSplit(2), 1)) - 65     ' Check sum. 3rd part.

            sString = sString & asSplit(1)
            sString = sString & Left(asSplit(2), 7)
            sString = sString & iChk

            If Left(sString, 1) = "8" Then bLen = True

            If bLen = True Then  ' Check 1
                iSum = 0
                iMul = 7
                ' Weights run 7, 3, 1 from position 7 back to 1, so positions 1, 4 and 7 weigh 7.
                ' Example: digits 8000000 sum to 56, whose last digit is 6, so the check digit is
                ' 10 - 6 = 4 and the eighth character must be 4.
                For iLoop = 7 To 1 Step -1
                    If iMul = 7 Then
                        iSum = iSum + (CInt(Right(Left(sString, iLoop), 1)) * iMul)
                        iMul = 3
                    ElseIf iMul = 3 Then
                        iSum = iSum + (CInt(Right(Left(sString, iLoop), 1)) * iMul)
                        iMul = 1
                    ElseIf iMul = 1 Then
                        iSum = iSum + (CInt(Right(Left(sString, iLoop), 1)) * iMul)
                        iMul = 7
                    End If
                Next iLoop

                ' Right on the integer takes the sum's last decimal digit; a sum ending in 0 gives
                ' 10, which is folded to 0.
                iSum = 10 - (CInt(Right((iSum), 1)))
                If iSum = 10 Then iSum = 0
                If iSum = CInt(Right(Left(sString, 8), 1)) Then bChk1 = True

                ' Convert to S/N
                For iLoop = 1 To 23
                    ' The dash-free key's first 23 characters become a string of their decimal
                    ' character codes; a shorter key repeats its last character.
                    sSN = sSN & Asc(Right(Left(sLicenseKey0, iLoop), 1))
                Next
            End If

            If bChk1 = True Then    ' Check 2
                iSum = 0
                iMul = 7
                ' Uses the same 7-3-1 weighting over every digit of sSN from the end, and the
                ' result must equal iChk.
                For iLoop = Len(sSN) To 1 Step -1
                    If iMul = 7 Then
                        iSum = iSum + (CInt(Right(Left(sSN, iLoop), 1)) * iMul)
                        iMul = 3
                    ElseIf iMul = 3 Then
                        iSum = iSum + (CInt(Right(Left(sSN, iLoop), 1)) * iMul)
                        iMul = 1
                    ElseIf iMul = 1 Then
                        iSum = iSum + (CInt(Right(Left(sSN, iLoop), 1)) * iMul)
                        iMul = 7
                    End If
                Next

                iSum = 10 - (CInt(Right((iSum), 1)))
                If iSum = 10 Then iSum = 0

                If iSum = iChk Then bChk2 = True

                If bLen = True And bChk1 = True And bChk2 = True Then
                    bCheck = True
                End If
            End If
        Catch ex As Exception
        End Try

        Return bCheck
    End Function
End Class
Public Class General


    Public Shared ReadOnly Property CheckSourceFileType(ByVal sSourceFile) As Boolean
        Get
            CheckSourceFileType = True
            ' True only when the last four characters, ignoring case, are .nbu or .nfc.
            If LCase(Right(sSourceFile, 4)) <> ".nbu" And LCase(Right(sSourceFile, 4)) <> ".nfc" Then
                CheckSourceFileType = False
            End If
        End Get
    End Property

    Public Shared ReadOnly Property AppVersion() As String
        Get
            Return My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString
        End Get
    End Property
End Class
