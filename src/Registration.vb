''' <summary>
''' Encodes an expiry date and the first five characters of a MAC address into a dash-separated
''' license key, and decodes such a key back into days remaining. GenerateLicenseKey picks a
''' two-digit multiplier and scales the year and month by it. It also maps each digit of the
''' multiplier and the day to a two-character code through SetCharLicenseKey and SetCharLicenseKey2.
''' CheckLicenseKeyDays reverses those steps with the matching Get functions, so each Set table must
''' stay the exact inverse of its Get table. Both sides rely on fixed field positions, and failures
''' are logged and turned into 0 or Nothing.
''' </summary>
Module Registration
    ''' <summary>
    ''' Reads fixed positions. For a key such as PDSA-46575-253-K83D-DBEAC, characters 1 to 4 hold
    ''' the multiplier, 6 to 10 the scaled year, 12 to 14 the scaled month, 16 to 19 the day and 21
    ''' to 25 the machine part.
    ''' </summary>
    Public Function CheckLicenseKeyDays(ByVal strLicenseKey As String, _
                                      ByVal blnMsg As Boolean) As Integer '0 Days Expired Or Invalid License Key
        Try
            Dim d1 As Date
            Dim intMonth As Integer
            Dim intYear As Integer
            Dim intDay As Integer
            Dim intOffset As Integer
            Dim intRemainingDays As Integer
            Dim strMacCode As String
            Dim strMacAdd As String

            'Year
            intOffset = GetCharLicenseKey(Left(strLicenseKey, 2))
            ' & joins the two decoded digits as text, which converts back to an Integer, so PD and
            ' SA give 2 and 3 and then 23.
            intOffset = intOffset & GetCharLicenseKey(Mid(strLicenseKey, 3, 2))
            intYear = CInt(Mid(strLicenseKey, 6, 5))
            ' The multiplier divides exactly, for example 46575 / 23 = 2025.
            intYear = intYear / intOffset
            'Month
            intMonth = CDbl(Mid(strLicenseKey, 12, 3)) / intOffset - 8
            'Day
            strMacCode = Mid$(strLicenseKey, 16, 4)
            intDay = GetCharLicenseKey2(Left$(strMacCode, 2))
            ' Same digit join as the multiplier: K8 and 3D give 0 and 7, hence day 7.
            intDay = intDay & GetCharLicenseKey2(Mid$(strMacCode, 3, 2))

            d1 = DateSerial(intYear, intMonth, intDay)

            'Compare the machine part of the license key to this machine's MAC address
            strMacAdd = Mid$(strLicenseKey, 21, 5)
            ' Applying the 4, 2, 5, 1, 3 reordering a second time undoes it, so DBEAC becomes
            ' ABCDE again.
            strMacCode = Mid$(strMacAdd, 4, 1)
            strMacCode = strMacCode & Mid$(strMacAdd, 2, 1)
            strMacCode = strMacCode & Mid$(strMacAdd, 5, 1)
            strMacCode = strMacCode & Mid$(strMacAdd, 1, 1)
            strMacCode = strMacCode & Mid$(strMacAdd, 3, 1)

            ' Only the first five characters of the address take part in the comparison.
            If strMacCode <> Left(DashboardLoad.GetMacAddress, 5) Then
                intRemainingDays = 0 'Invalid License Key
            Else
                ' Whole days from today to the expiry: 0 on the expiry day itself and negative
                ' after it.
                intRemainingDays = DateDiff("d", Date.Today, d1)
            End If
            Return intRemainingDays
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            Return 0
        End Try
    End Function

    Public Function GenerateLicenseKey(ByVal dtmInput As Date, _
                                     ByVal strMACAddress As String) As String
        Try
            Dim intMonth As Integer
            Dim intYear As Integer
            Dim intOffset As Integer
            Dim intMove As Integer
            Dim intMove2 As Integer
            Dim strOffset As String
            Dim strDay As String
            Dim strMacCode As String
            Dim strLicenseKey As String

            ' The encoded expiry is five days after the given date.
            dtmInput = DateAdd("D", 5, dtmInput)

            ' The current second seeds the multiplier, which is clamped to 12..39 so it always has
            ' two digits. That keeps the month field at three digits, from (1 + 8) * 12 = 108 up
            ' to (12 + 8) * 39 = 780. A year such as 2025 gives five digits.
            intOffset = Second(Now())

            If intOffset <= 11 Then
                intOffset = 12
            ElseIf intOffset >= 40 Then
                intOffset = 39
            End If

            ' A repeated digit (22 or 33) is moved up by one, so the multiplier's two digits
            ' differ.
            If Left(CStr(intOffset), 1) = Mid(CStr(intOffset), 2, 1) Then
                intOffset = intOffset + 1
            End If

            strOffset = SetCharLicenseKey(CInt(Left(CStr(intOffset), 1)))
            strOffset = strOffset & SetCharLicenseKey(CInt(Mid(CStr(intOffset), 2, 1)))

            intYear = CInt(Format$(dtmInput, "yyyy"))
            intMonth = Month(dtmInput)
            strDay = dtmInput.Day
            ' For example 2025 * 23 = 46575.
            intMove = intYear * intOffset
            ' For example (3 + 8) * 23 = 253.
            intMove2 = (intMonth + 8) * intOffset

            ' A single-digit day gets a leading 0 code, so the day field is always four
            ' characters.
            If Len(strDay) = 1 Then
                strMacCode = SetCharLicenseKey2(0)
                strMacCode = strMacCode & SetCharLicenseKey2(CInt(Left(strDay, 1)))
            Else
                strMacCode = SetCharLicenseKey2(CInt(Left(strDay, 1)))
                strMacCode = strMacCode & SetCharLicenseKey2(CInt(Mid(strDay, 2, 1)))
            End If

            ' Takes characters 4, 2, 5, 1 and 3 of the MAC address, so ABCDE becomes DBEAC. Only
            ' the first five characters are used.
            strLicenseKey = Mid$(strMACAddress, 4, 1)
            strLicenseKey = strLicenseKey & Mid$(strMACAddress, 2, 1)
            strLicenseKey = strLicenseKey & Mid$(strMACAddress, 5, 1)
            strLicenseKey = strLicenseKey & Mid$(strMACAddress, 1, 1)
            strLicenseKey = strLicenseKey & Mid$(strMACAddress, 3, 1)

            ' Joins the fields in the order CheckLicenseKeyDays reads them, for example
            ' PDSA-46575-253-K83D-DBEAC.
            GenerateLicenseKey = strOffset & "-" & intMove & "-" & intMove2 & "-" & strMacCode & "-" & strLicenseKey
            Return GenerateLicenseKey
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            ' Any failure is logged and yields Nothing instead of a key.
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Maps a digit from 0 to 9 to a two-character code, and anything else to an empty string. It
    ''' encodes the multiplier.
    ''' </summary>
    Public Function SetCharLicenseKey(ByVal strNum As Integer) As String
        Select Case strNum
            Case 0
                Return "ZW"
            Case 1
                Return "LK"
            Case 2
                Return "PD"
            Case 3
                Return "SA"
            Case 4
                Return "GF"
            Case 5
                Return "UT"
            Case 6
                Return "EX"
            Case 7
                Return "AC"
            Case 8
                Return "RB"
            Case 9
                Return "KE"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Inverse of SetCharLicenseKey. An unmatched pair falls off the end and returns 0.
    ''' </summary>
    Public Function GetCharLicenseKey(ByVal strChar As String) As Integer
        Select Case strChar
            Case "ZW"
                Return 0
            Case "LK"
                Return 1
            Case "PD"
                Return 2
            Case "SA"
                Return 3
            Case "GF"
                Return 4
            Case "UT"
                Return 5
            Case "EX"
                Return 6
            Case "AC"
                Return 7
            Case "RB"
                Return 8
            Case "KE"
                Return 9
        End Select
    End Function

    ''' <summary>
    ''' Second digit table, used only for the day.
    ''' </summary>
    Public Function SetCharLicenseKey2(ByVal strNum As Integer) As String
        Select Case strNum
            Case 0
                Return "K8"
            Case 1
                Return "P3"
            Case 2
                Return "6W"
            Case 3
                Return "M9"
            Case 4
                Return "B5"
            Case 5
                Return "2K"
            Case 6
                Return "4R"
            Case 7
                Return "3D"
            Case 8
                Return "5H"
            Case 9
                Return "V6"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Inverse of SetCharLicenseKey2, also returning 0 for an unmatched pair.
    ''' </summary>
    Public Function GetCharLicenseKey2(ByVal strChar As String) As Integer
        Select Case strChar
            Case "K8"
                Return 0
            Case "P3"
                Return 1
            Case "6W"
                Return 2
            Case "M9"
                Return 3
            Case "B5"
                Return 4
            Case "2K"
                Return 5
            Case "4R"
                Return 6
            Case "3D"
                Return 7
            Case "5H"
                Return 8
            Case "V6"
                Return 9
        End Select
    End Function

End Module
