''' <summary>
''' Keeps a per-machine licence in application settings as three values: an ID made from the seconds
''' elapsed since a fixed reference date, and expiration and last-opened records that each hold the
''' hash of that ID, "@@@" and a date, encrypted with LicKeyCode. The Get_ functions decrypt and
''' split a record, and return a fixed sentinel date when its hash no longer matches the current ID.
''' Evaluate_License_Data is the startup check: a blank or "RESET" ID starts a 31-day record,
''' otherwise it rejects a future last-opened time and then reports the remaining days or expiry.
''' Activation codes are checked against the ID hash and rewrite all three values, the ID first
''' because the other two embed its hash.
''' </summary>
Module mod_LicensingCode
    ''' <summary>
    ''' Writers and readers of both encrypted records must use this same key.
    ''' </summary>
    Private LicKeyCode As String = "6#[ft8^"

    Public Sub Set_Machine_ID_Data(Optional ByVal SaveBackup As Boolean = True)
        ' Each call yields a new ID, so the hashes inside the existing expiration and last-opened
        ' records stop matching until those records are rewritten.
        My.Settings.Machine_ID = CStr(DateDiff(DateInterval.Second, New DateTime(1970, 11, 24), Now))
        My.Settings.Save()
    End Sub

    Public Sub Set_Expiration_Data(ByVal Num_License_Days As Integer, Optional ByVal SaveBackup As Boolean = True)
        Dim myExpDate As Date = Now.AddDays(Num_License_Days)
        Dim myExpDateMon As String = CStr(myExpDate.Month)
        Dim myExpDateDay As String = CStr(myExpDate.Day)
        Dim myExpDateYr As String = CStr(myExpDate.Year)
        ' No zero padding: month 3, day 5 and year Y give "#3/5/Y#", which Get_Expiration_Date
        ' strips of "#" and splits on "/".
        Dim ExpDateStr As String = "#" & myExpDateMon & "/" & myExpDateDay & "/" & myExpDateYr & "#"
        My.Settings.Expiration_ID = StringEncrypt(GetHash(My.Settings.Machine_ID) & "@@@" & ExpDateStr, LicKeyCode)
        My.Settings.Save()
    End Sub

    Public Sub Set_Last_Opened_Data(ByVal Last_Open_Date As Date, Optional ByVal SaveBackup As Boolean = True)
        ' The date is stored as a file-time tick count in plain digits, so CLng in
        ' Get_Last_Opened_DateTime can read it back.
        My.Settings.Last_Opened_ID = StringEncrypt(GetHash(My.Settings.Machine_ID) & "@@@" & Last_Open_Date.ToFileTime.ToString(Globalization.CultureInfo.InvariantCulture), LicKeyCode)
        My.Settings.Save()
    End Sub

    Public Function Get_Expiration_Date() As Date
        Dim ExpDateDecrypt As String = StringDecrypt(My.Settings.Expiration_ID, LicKeyCode)
        ' Element 0 is the ID hash and element 1 is the date; decrypted text without "@@@" makes
        ' StrSplit(1) raise an exception.
        Dim StrSplit() As String = Split(ExpDateDecrypt, "@@@")
        Dim expDoc As String = StrSplit(0)
        Dim ExpDateSplit() As String = Split(StrSplit(1).Replace("#", ""), "/")
        Dim ExpDateMon As Integer = CInt(ExpDateSplit(0))
        Dim ExpDateDay As Integer = CInt(ExpDateSplit(1))
        Dim ExpDateYr As Integer = CInt(ExpDateSplit(2))
        ' A first field above 12 can only be a day, so the fields are swapped and "25/3/Y" reads
        ' as day 25 of month 3.
        If ExpDateMon > 12 Then
            Dim id As Integer = ExpDateDay
            ExpDateDay = ExpDateMon
            ExpDateMon = id
        End If
        ' A two-digit year such as 30 becomes 2030.
        If ExpDateYr < 2000 Then ExpDateYr += 2000
        Dim ExpDate As New Date(ExpDateYr, ExpDateMon, ExpDateDay)
        ' The sentinel lies far in the past, so Evaluate_License_Data reports it as expired and
        ' the request code shows zero days.
        If GetHash(My.Settings.Machine_ID) = expDoc Then
            Get_Expiration_Date = ExpDate
        Else
            Get_Expiration_Date = New Date(1111, 1, 1)
        End If
    End Function

    Public Function Get_Last_Opened_DateTime() As Date
        Dim LastOpenDateBinaryStr As String = StringDecrypt(My.Settings.Last_Opened_ID, LicKeyCode)
        Dim StrSplit() As String = Split(LastOpenDateBinaryStr, "@@@")
        Dim expDoc As String = StrSplit(0)
        ' The tick count is converted before the hash check, so a malformed number throws even
        ' when the hash would not match.
        Dim LastOpenDT As Date = Date.FromFileTime(CLng(StrSplit(1)))
        ' A mismatched record yields the past sentinel, which never trips the clock-set-back test
        ' in Evaluate_License_Data.
        If GetHash(My.Settings.Machine_ID) = expDoc Then
            Get_Last_Opened_DateTime = LastOpenDT
        Else
            Get_Last_Opened_DateTime = New Date(1111, 1, 1)
        End If
    End Function

    Public Function Create_Authorization_Request_Code() As String
        Dim Hashed_ID As String = GetHash(My.Settings.Machine_ID).ToUpper
        Dim ExpDate As Date = Get_Expiration_Date()
        ' Remaining days are clamped at zero and written in lowercase hex, e.g. 300 days gives
        ' "12c".
        Dim Num_Days As String = Convert.ToString(Math.Max(DateDiff(DateInterval.Day, Now, ExpDate), 0L), 16)
        Dim Num_Days_Rev As String
        Dim BlockIDStr As String = "7"
        Dim Auth_Req_Code As String = ""

        ' Pads to four hex digits, so "12c" becomes "012c"; more than four digits are kept as they
        ' are.
        Select Case Num_Days.Length
            Case 1
                Num_Days_Rev = "000" & Num_Days
            Case 2
                Num_Days_Rev = "00" & Num_Days

            Case 3
                Num_Days_Rev = "0" & Num_Days
            Case Else
                Num_Days_Rev = Num_Days
        End Select

        ' The code reads as the first 11 hash characters in groups of 4, 4 and 3, then "7", a dash
        ' and the days, e.g. "XXXX-XXXX-XXX7-012C".
        Auth_Req_Code = Auth_Req_Code & Hashed_ID.Substring(0, 4)
        Auth_Req_Code = Auth_Req_Code & "-"
        Auth_Req_Code = Auth_Req_Code & Hashed_ID.Substring(4, 4)
        Auth_Req_Code = Auth_Req_Code & "-"
        Auth_Req_Code = Auth_Req_Code & Hashed_ID.Substring(8, 3)
        Auth_Req_Code = Auth_Req_Code & BlockIDStr.ToUpper
        Auth_Req_Code = Auth_Req_Code & "-"
        Auth_Req_Code = Auth_Req_Code & Num_Days_Rev.ToUpper

        Create_Authorization_Request_Code = Auth_Req_Code
    End Function

    Public Function Process_License_Activation_Code(ByVal ActCode_w_Dashes As String) As String
        ' With dashes removed, positions 0-2, 4, 6-8, 11 and 13-15 form the block ID, positions 3,
        ' 5, 10 and 12 the hex days, and position 9 the type; shorter input makes Substring throw.
        Dim ActCode_No_Dashes As String = ActCode_w_Dashes.Replace("-", "")
        Dim HashedID As String = GetHash(My.Settings.Machine_ID)
        ' Derived from the same 11 hash characters shown in the request code, so whoever issues
        ' the activation code can compute it from the request alone.
        Dim Check_Block_ID As String = GetHash(HashedID.Substring(0, 11)).Substring(0, 11)
        Dim Activation_Block_ID As String = ""
        Dim ActivationType As String = ActCode_No_Dashes.Substring(9, 1)
        Dim Num_Days_Str As String = ""

        Activation_Block_ID = Activation_Block_ID & ActCode_No_Dashes.Substring(0, 3)
        Num_Days_Str = Num_Days_Str & ActCode_No_Dashes.Substring(3, 1)
        Activation_Block_ID = Activation_Block_ID & ActCode_No_Dashes.Substring(4, 1)
        Num_Days_Str = Num_Days_Str & ActCode_No_Dashes.Substring(5, 1)
        Activation_Block_ID = Activation_Block_ID & ActCode_No_Dashes.Substring(6, 3)
        Num_Days_Str = Num_Days_Str & ActCode_No_Dashes.Substring(10, 1)
        Activation_Block_ID = Activation_Block_ID & ActCode_No_Dashes.Substring(11, 1)
        Num_Days_Str = Num_Days_Str & ActCode_No_Dashes.Substring(12, 1)
        Activation_Block_ID = Activation_Block_ID & ActCode_No_Dashes.Substring(13, 3)
        ' E.g. "016D" gives 365; a non-hex character makes Convert.ToInt32 throw.
        Dim Num_Days As Integer = Convert.ToInt32(Num_Days_Str, 16)

        If Not Activation_Block_ID = Check_Block_ID Then Return "INVALID MACHINE ID"
        If Num_Days < 1 Then Return "INVALID NUMBER OF DAYS"
        Select Case ActivationType
            Case "A"
                ' "A" only reports RESET and leaves every setting unchanged.
                Return "RESET"
            Case "F"
                ' "F" ignores the encoded day count and always grants 36500 days.
                Dim ActivNum As Integer = 36500
                Set_Machine_ID_Data(False)
                Set_Expiration_Data(ActivNum, False)
                Set_Last_Opened_Data(Now)
                ' Returns one less than the days granted, e.g. "36499".
                Return CStr(ActivNum - 1)
            Case "1"
                My.Settings.Academic_License = False
            Case Else
                ' Any type other than "A", "F" or "1" marks the licence academic;
                ' Set_Machine_ID_Data saves this flag with the new ID.
                My.Settings.Academic_License = True
        End Select
        Dim ActNum As Integer = Num_Days
        Set_Machine_ID_Data(False)
        Set_Expiration_Data(ActNum, False)
        Set_Last_Opened_Data(Now)
        Return CStr(ActNum - 1)
    End Function

    Public Function Evaluate_License_Data() As String
        Dim Retry_w_Backup As Boolean = False
        Dim AlreadyAttemptedBackup As Boolean = False
        Dim Machine_ID As String
        Dim LastOpenDTfromReg As Date
        Dim ExpirationDT As Date
        Dim num_days As Integer
        While Not AlreadyAttemptedBackup
            If Not Retry_w_Backup Then
                Machine_ID = My.Settings.Machine_ID
                ' Reset_dotPro_License leaves "RESET" here; either that or a blank value sends the
                ' next pass of the loop to the branch that creates a new trial.
                If Trim(Machine_ID) = "RESET" OrElse Trim(Machine_ID) = "" Then
                    Dim Src_Str As String = "NO DATA"
                    If Src_Str = "NO DATA" Then
                        Retry_w_Backup = True
                    End If
                Else
                    LastOpenDTfromReg = Get_Last_Opened_DateTime()
                    ' A stored last-opened time later than now means the clock went back;
                    ' returning here leaves that record as it is.
                    If LastOpenDTfromReg > Now Then
                        Evaluate_License_Data = "SYSTEM CLOCK SET BACK"
                        Exit Function
                    End If
                    ExpirationDT = Get_Expiration_Date()
                    ' DateDiff counts day boundaries crossed, so an expiry due tomorrow gives 1.
                    num_days = CInt(DateDiff(DateInterval.Day, Now, ExpirationDT))
                    If num_days > 0 Then
                        Set_Last_Opened_Data(Now)
                        Evaluate_License_Data = CStr(num_days)
                        Exit Function
                    Else
                        Set_Last_Opened_Data(Now)
                        Evaluate_License_Data = "LICENSE EXPIRED"
                        Exit Function
                    End If
                End If
            Else
                Set_Machine_ID_Data(False)
                ' Stores 31 days but reports "30", the same one-less figure that activation
                ' returns.
                Set_Expiration_Data(31, False)
                Set_Last_Opened_Data(Now)
                Evaluate_License_Data = "30"
                Exit Function
            End If
        End While
        Evaluate_License_Data = "-1"
    End Function

    Public Sub Reset_dotPro_License()
        ' Set to the marker Evaluate_License_Data treats as having no licence.
        My.Settings.Machine_ID = "RESET"
        My.Settings.Expiration_ID = "RESET"
        My.Settings.Last_Opened_ID = "RESET"
        My.Settings.Save()
    End Sub
End Module
