Imports System.Security.Cryptography
Imports System.Management
Imports System.Globalization

Public Class KeyReg
    ''' <summary>
    ''' Shared "yyyy-MM-dd" string: LicCode(True) embeds it, SetExpireDate overwrites it from a key,
    ''' and Check_Key parses it, so set it before calling LicCode(True).
    ''' </summary>
    Public Shared expiredate As String = "0000-00-00"
    ''' <summary>
    ''' Reset to "TRAIL VERSION" on every failing path of Check_Key.
    ''' </summary>
    Public Shared RegTo As String = "TRAIL VERSION"
    Public Shared RegistratieCode As String = ""
#Region "Code"
    Public Function GetMacAddress() As String
        Dim returnMacAddress As String = String.Empty

        Dim mc As New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim moc As ManagementObjectCollection = mc.GetInstances()

        ' Takes the MAC of the first IP-enabled adapter; later matches are ignored because the
        ' string is no longer empty. Returns an empty string when no adapter is IP-enabled.
        For Each mo As ManagementObject In moc
            ' The comparisons bind before And, so this reads as (still empty) And (IPEnabled).
            If returnMacAddress = String.Empty = True And CBool(mo.Properties("IPEnabled").Value) Then
                returnMacAddress = mo.Properties("MacAddress").Value.ToString
            End If
        Next

        Return returnMacAddress
    End Function

    Public Function GetCPU_ID() As String
        Dim returnValue As String = String.Empty

        Dim mc As New ManagementClass("Win32_Processor")
        Dim moc As ManagementObjectCollection = mc.GetInstances()

        ' The loop visits every processor, but the empty-check keeps the first one's ID; with no
        ' instances the result stays empty.
        For Each mo As ManagementObject In moc
            If returnValue = String.Empty = True Then
                ' Only return processorId from first CPU.
                returnValue = mo.Properties("ProcessorId").Value.ToString
            End If
        Next

        Return returnValue
    End Function

    ''Wisselt een getal om in een letter of cijfer
    ''Input: Teken
    ''Output: A-Z of 0-5 (getal 00-31 naar teken)
    Function GetalNaarCode(teken As String) As String
        ' Only the exact two-digit strings "00" to "31" match, so a single digit such as "3"
        ' returns "". Every month and day therefore fits in one output character.
        Dim t As String = UCase(teken)
        Select Case t
            Case "00" : Return "A" : Case "01" : Return "B" : Case "02" : Return "C" : Case "03" : Return "D" : Case "04" : Return "E"
            Case "05" : Return "F" : Case "06" : Return "G" : Case "07" : Return "H" : Case "08" : Return "I" : Case "09" : Return "J"
            Case "10" : Return "K" : Case "11" : Return "L" : Case "12" : Return "M" : Case "13" : Return "N" : Case "14" : Return "O"
            Case "15" : Return "P" : Case "16" : Return "Q" : Case "17" : Return "R" : Case "18" : Return "S" : Case "19" : Return "T"
            Case "20" : Return "U" : Case "21" : Return "V" : Case "22" : Return "W" : Case "23" : Return "X" : Case "24" : Return "Y"
            Case "25" : Return "Z" : Case "26" : Return "0" : Case "27" : Return "1" : Case "28" : Return "2" : Case "29" : Return "3"
            Case "30" : Return "4" : Case "31" : Return "5"
            Case Else : Return ""
        End Select
    End Function
    ''Wisselt een letter of cijfer om in een getal
    ''Input: Teken (cijfer of letter)
    ''Output: getal 00-31
    Function CodeNaarGetal(teken As String) As String
        ' Inverse of GetalNaarCode; it always yields two digits, so SetExpireDate produces
        ' zero-padded months and days that ParseExact's "MM" and "dd" accept.
        Dim t As String = UCase(teken)
        Select Case t
            Case "A" : Return "00" : Case "B" : Return "01" : Case "C" : Return "02" : Case "D" : Return "03" : Case "E" : Return "04"
            Case "F" : Return "05" : Case "G" : Return "06" : Case "H" : Return "07" : Case "I" : Return "08" : Case "J" : Return "09"
            Case "K" : Return "10" : Case "L" : Return "11" : Case "M" : Return "12" : Case "N" : Return "13" : Case "O" : Return "14"
            Case "P" : Return "15" : Case "Q" : Return "16" : Case "R" : Return "17" : Case "S" : Return "18" : Case "T" : Return "19"
            Case "U" : Return "20" : Case "V" : Return "21" : Case "W" : Return "22" : Case "X" : Return "23" : Case "Y" : Return "24"
            Case "Z" : Return "25" : Case "0" : Return "26" : Case "1" : Return "27" : Case "2" : Return "28" : Case "3" : Return "29"
            Case "4" : Return "30" : Case "5" : Return "31"
            Case Else : Return ""
        End Select
    End Function
#End Region
#Region "Maak RegistratieCode aan deze CPU"
    'Met input:
    'getal 0-35 zet hem om in A-Z of 0-9
    Function Code(nr As Integer) As String
        Dim _code As Char() = {"A"c, "B"c, "C"c, "D"c, "E"c, "F"c, "G"c, "H"c, "I"c, "J"c, "K"c, "L"c, "M"c, "N"c, "O"c, "P"c, "Q"c, "R"c, "S"c, _
                               "T"c, "U"c, "V"c, "W"c, "X"c, "Y"c, "Z"c, "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c}

        ' Valid input is 0 to 35, an index into the 36-character alphabet shared with Decode.
        If nr <= 35 Then : Return _code(nr) : Else : Return "False" : End If
    End Function

    'Input: letter A-Z of cijfer 0-9
    'Output: getal 0-35 of -1
    Function Decode(teken As String) As Integer
        Dim _code As Char() = {"A"c, "B"c, "C"c, "D"c, "E"c, "F"c, "G"c, "H"c, "I"c, "J"c, "K"c, "L"c, "M"c, "N"c, "O"c, "P"c, "Q"c, "R"c, "S"c, _
                               "T"c, "U"c, "V"c, "W"c, "X"c, "Y"c, "Z"c, "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c}
        ' Finds the position of the upper-cased character in the alphabet; a character outside A-Z
        ' and 0-9 gives -1.
        Decode = Array.FindIndex(_code, Function(c) c = UCase(teken))
    End Function

    ''' <summary>
    ''' Keeps the first character and replaces each later one with (its value minus the previous
    ''' output's value) mod 36. For example, "HB" gives B(1) - H(7) = -6, plus 36 = 30, which
    ''' becomes "4", so the result is "H4".
    ''' </summary>
    Function MaakCode(input As String) As String
        Dim score As Integer = 0
        Dim vorige As String = Mid(input, 1, 1)
        Dim tekenIn As String
        Dim tekenOut As String = Mid(input, 1, 1)
        'Eerste Code om te beginnen
        For n As Integer = 2 To Len(input)
            tekenIn = Mid(input, n, 1) 'neem huidige teken
            score = Decode(tekenIn) - Decode(vorige) 'bereken juiste teken
            If score < 0 Then score += 36 'correctie
            tekenOut = tekenOut + Code(score)
            ' Chaining on the output character, not the input, is what lets DeCodeer undo the step
            ' using only encoded characters.
            vorige = Code(score) 'sla op voor volgende berekening
        Next
        Return tekenOut
    End Function

    ''' <summary>
    ''' Undoes MaakCode by adding back the previous encoded character mod 36. For example, "H4"
    ''' gives 30 + 7 = 37, minus 36 = 1, which becomes "B", restoring "HB".
    ''' </summary>
    Function DeCodeer(input As String) As String
        Dim score As Integer = 0
        Dim vorige As String = Mid(input, 1, 1)
        Dim tekenIn As String
        Dim tekenOut As String = Mid(input, 1, 1)
        'Eerste Code om te beginnen
        For n As Integer = 2 To Len(input)
            tekenIn = Mid(input, n, 1) 'neem huidige teken
            score = Decode(tekenIn) + Decode(vorige) 'bereken juiste teken
            If score > 35 Then score -= 36 'correctie
            tekenOut = tekenOut + Code(score)
            ' The previous character must be the encoded input here, mirroring MaakCode's use of
            ' its output.
            vorige = tekenIn  'sla op voor volgende berekening
        Next
        Return tekenOut
    End Function

    Function LicCode(Optional withdate As Boolean = True) As String 'Met of zonder geldigheidsdatum
        Dim Key As String = GetCPU_ID()
        Dim MD5Obj As New MD5CryptoServiceProvider
        ' The hash is taken over the ASCII bytes of the processor ID and rendered as 32 upper-case
        ' hex characters.
        Dim Bytes() As Byte = MD5Obj.ComputeHash(System.Text.Encoding.ASCII.GetBytes(Key))
        Dim result As String = ""
        Dim result2 As String = ""
        For Each ByteItem As Byte In Bytes
            result += ByteItem.ToString("x2")
        Next

        result = UCase(result)
        If withdate = True Then
            ' For expiredate "2025-03-15", Hex(2025) is "7E9", padded to "07E9" at positions 5-8,
            ' with "D" (03) at 13 and "P" (15) at 18. The hash fills 1-4, 9-12, 14-17 and 19-38.
            ' Four-digit padding holds for years 256 to 4095.
            result2 = UCase(Mid(result, 1, 4) & "0" & Hex(Mid(expiredate, 1, 4)) & Mid(result, 5, 4) & GetalNaarCode(Mid(expiredate, 6, 2)) & Mid(result, 9, 4) & GetalNaarCode(Mid(expiredate, 9, 2)) & Mid(result, 13))
            Return result2
        Else
            Return result
        End If
    End Function

    'Functie die de geldigheidsdatum uit het resultaat van LicCode haalt (GEEN geldigheidsdatum)
    Function CleanCode(code As String) As String
        CleanCode = ""
        ' Removes positions 5-8, 13 and 18 inserted by LicCode(True), leaving the 32 hash
        ' characters.
        CleanCode = UCase(Mid(code, 1, 4) & Mid(code, 9, 4) & Mid(code, 14, 4) & Mid(code, 19))
    End Function

    'Functie die een geldigheidsdatum uit de codenerator omkeerd dmv SetExpireDate =>
    'returns de code zonder geldigheidsdatum diehetzeltfde is als de registratiecode
    'zet tevens de geldigheidsdatum van registratiecode
    Function SetExpireDate(code As String) As String
        ' Returns the key with its date removed, like CleanCode, and as a side effect writes the
        ' decoded date into the shared expiredate.
        SetExpireDate = ""
        Try
            'Wijze van ZOEKEN: _jaar = Convert.ToInt32(Mid(code, 5, 4), 16)
            'Maand: _maand = Mid(code,13,1) => zoek op met CodeNaarGetal
            'Dag : _dag = Mid(code,18,1) => zoek op met CodeNaarGetal => zet in expiredate <<_jaar>>-<<_maand>>-<<_dag>>
            SetExpireDate = UCase(Mid(code, 1, 4) & Mid(code, 9, 4) & Mid(code, 14, 4) & Mid(code, 19))
            ' The four characters at 5-8 are read as hexadecimal, so "07E9" gives 2025.
            Dim _jaar As String = Convert.ToString(Convert.ToInt32(Mid(code, 5, 4), 16))
            Dim _maand As String = CodeNaarGetal(Mid(code, 13, 1))
            Dim _dag As String = CodeNaarGetal(Mid(code, 18, 1))
            expiredate = _jaar & "-" & _maand & "-" & _dag
        Catch ex As Exception
            ' "X" can never equal a 32-character hash, so Check_Key treats a key whose year is not
            ' valid hex as invalid.
            SetExpireDate = "X"

        End Try
    End Function

    Function Give_RegistrationCode() As String
        ' Returns the raw, unhashed processor ID, the same value LicCode hashes.
        Return GetCPU_ID()
    End Function

    ''' <summary>
    ''' Returns True only for a key whose hash part matches this machine and whose date is today or
    ''' later. Every False path shows a message box and resets RegTo.
    ''' </summary>
    Function Check_Key(Key As String) As Boolean
        Dim expirekey As String = ""
        Dim result As Boolean = False
        Dim _expiredate As String = ""
        Key = UCase(Key)
        Key = DeCodeer(Key)
        ' This holds this machine's 32-character hash without a date, which is what
        ' SetExpireDate's stripped result is compared against.
        _expiredate = LicCode(False)
        ' 38 = 32 hash characters + 4 year + 1 month + 1 day; any other length is treated as
        ' unregistered.
        If Key.Length = 38 Then

            expirekey = SetExpireDate(Key)

            ' Only the hash positions are compared, so the date characters are not validated by
            ' this test.
            If _expiredate <> expirekey Then
                MessageBox.Show("Invalid license code!" & vbCrLf & "Register your software in the setup or contact your supplier." & vbCrLf & vbCrLf & "Program continues in TRAIL VERSION modus.", "TRAIL VERSION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                RegTo = "TRAIL VERSION"
                result = False
            Else
                ' expiredate was written by SetExpireDate just above; ParseExact needs a
                ' four-digit year and two-digit month and day.
                Dim expire As Date = DateTime.ParseExact(expiredate, "yyyy-MM-dd", DateTimeFormatInfo.InvariantInfo)

                If expire.Date < Now.Date Then
                    MessageBox.Show("License is expired!" & vbCrLf & "Re-register your software or contact your supplier." & vbCrLf & vbCrLf & "Program continues in TRAIL VERSION modus.", "LICENSE IS EXPIRED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    RegTo = "TRAIL VERSION"
                    result = False
                Else
                    ' A warning is shown once the expiry date is less than one month away; for
                    ' expiry on 2025-03-15 it starts on 2025-02-15.
                    If DateAdd(DateInterval.Month, -1, expire.Date) > Now.Date Then
                        ' do nothing
                    Else
                        WarningMessage.Text = "Warning: Your license is about to expire on " & expire.Date & vbCrLf & "Re-register your software or contact your supplier."
                        ' Shows this form with the warning text without blocking, and the key is
                        ' still accepted.
                        Me.Show()
                    End If
                    result = True
                End If

            End If
        Else
            MessageBox.Show("This software is not registered!" & vbCrLf & "Register your software in the setup or contact your supplier." & vbCrLf & vbCrLf & "Program continues in TRAIL VERSION modus.", "NOT REGISTERED - TRAIL VERSION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            RegTo = "TRAIL VERSION"
            result = False
        End If

        Return result


    End Function
#End Region
    Private Sub Btn_Warning_Click(sender As Object, e As EventArgs) Handles Btn_Warning.Click
        ' Hide keeps the form instance, so a later Check_Key can show it again.
        Me.Hide()

    End Sub
End Class
