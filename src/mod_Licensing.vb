' Manages the program's subscription license. It builds a machine fingerprint from network-card
' MAC addresses and the processor ID, exchanges JSON with the licensing server, and keeps an
' encrypted copy of the license and company data in a per-user folder. Each POST first fetches a
' server timestamp with Get_Timestamp and hashes it with BCrypt. It then adds device and software
' details and retries up to MaxNumPostTrials times, waiting longer after each failure.
' Check_License is the entry point: it sets the endpoint fields that every server call reads, asks
' the server for the days remaining, and shows a renewal or activation dialog when 30 or fewer
' days remain.
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Management
Imports Newtonsoft.Json

Module mod_Licensing
    ''' <summary>
    ''' Shared license record. Get_License_Info fills it from the file, and Save_License_Info
    ''' overwrites its fields, so it must already exist when that runs. Delete_License_Info clears
    ''' it, and Download_Program_Logo and Check_License read it.
    ''' </summary>
    Public LicInfo As clsLicenseInfo

    ''' <summary>
    ''' These endpoints stay unset until Check_License assigns them. Before that, each attempt in
    ''' Get_Timestamp fails, and the Post_ functions return Nothing.
    ''' </summary>
    Public URI_Timestamp As String
    Public URI_Activate As String
    Public URI_Release As String
    Public URI_Licenses As String
    Public URI_JALNENEX_Portal As String

    ''' <summary>
    ''' Check_License sets this back to False itself just before reading it, so assigning it
    ''' elsewhere has no effect on the chosen endpoints.
    ''' </summary>
    Public IsStaging As Boolean = False

    ''' <summary>
    ''' Attempt limit for Get_Timestamp and each Post_ function. Each failure is followed by a wait
    ''' of 5 × trial-number seconds, so three failures spend 5 + 10 + 15 = 30 seconds sleeping
    ''' before giving up.
    ''' </summary>
    Public Const MaxNumPostTrials = 3

    ''' <summary>
    ''' Set by Check_License from the server check, or from Evaluate_License_Data when no license
    ''' record is loaded. A value of 30 or less triggers a dialog.
    ''' </summary>
    Public License_Days_Remaining As Integer

#Region " Handle License, Company Info, Device Record in Temp Local User Folder"
    ''' <summary>
    ''' The GUID, upper-cased and wrapped in braces, names the folder under the user's local
    ''' application data that holds LicInfo.txt and Logo.jpg. Changing it leaves files written
    ''' earlier unreachable.
    ''' </summary>
    Public appGUID As String = "ae3cb2da-6189-4608-816c-3252cf52beee"
    Public licPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\{" & appGUID.ToUpper & "}"
    Public licPathName As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\{" & appGUID.ToUpper & "}\LicInfo.txt"
    Public logoPathName As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\{" & appGUID.ToUpper & "}\Logo.jpg"

    ''' <summary>
    ''' Joins the MAC list and the CPU ID with "||". For example, cards A and B on CPU C give
    ''' "A||B||C". Adding or removing an Ethernet or Wi-Fi adapter changes the result.
    ''' </summary>
    Public Function Get_Machine_Fingerprint() As String
        Return Get_MAC_Addresses_List() & "||" & Get_CPU_ID()
    End Function

    Public Function Get_MAC_Addresses_List() As String
        Dim macAddresses = GetDurableMACAddresses()
        Dim macList As String = ""

        ' With no matching adapters the list is an empty string, so the fingerprint then begins
        ' with "||".
        If macAddresses.Count > 0 Then
            For i As Integer = 0 To macAddresses.Count - 1
                macList = macList & macAddresses(i)

                If i < macAddresses.Count - 1 Then
                    macList = macList & "||"
                End If
            Next i
        End If

        Return macList
    End Function

    ''' <summary>
    ''' Keeps only Ethernet and Wi-Fi adapters, leaving out loopback, tunnel and other types. Each
    ''' address comes from PhysicalAddress.ToString, which gives hex digits with no separators. The
    ''' LINQ query is lazy, so the interface list is read again each time a caller enumerates it.
    ''' </summary>
    Public Function GetDurableMACAddresses() As IEnumerable(Of String)
        Dim networkCards = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Dim macAddresses = networkCards.Where(Function(nic) New NetworkInterfaceType() {NetworkInterfaceType.Ethernet, NetworkInterfaceType.Wireless80211}.Contains(nic.NetworkInterfaceType)).[Select](Function(nic) nic.GetPhysicalAddress().ToString())
        Return macAddresses
    End Function

    Public Function Get_CPU_ID() As String
        Dim cpuID As String = String.Empty
        Dim mc As ManagementClass = Nothing
        Dim moc As ManagementObjectCollection = Nothing
        Dim mo As ManagementObject = Nothing

        Try
            mc = New ManagementClass("Win32_Processor")
            moc = mc.GetInstances()

            For Each mo In moc
                ' Only the first processor's ProcessorId is kept; the empty check skips every
                ' later instance.
                If cpuID = String.Empty Then
                    cpuID = mo.Properties("ProcessorId").Value.ToString()
                End If
            Next

        Catch ex As Exception
            ' When the WMI query fails, a fixed constant is used, so every such machine reports
            ' the same CPU part.
            cpuID = "F97C3423F115F98"
        End Try

        Return cpuID
    End Function

    Public Function Get_Operating_System() As String
        Return My.Computer.Info.OSFullName
    End Function

    Public Function Get_System_RAM() As String
        ' Converts bytes to gigabytes by dividing by 1024 three times, then formats with digit
        ' grouping and no decimals. For example, 17,179,869,184 bytes gives "16 GB", and 15.9
        ' rounds to "16 GB".
        Return Format(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024 / 1024, "###,###,##0 GB")
    End Function

    Public Function Get_Application_Version() As String
        Return CStr(My.Application.Info.Version.Major) & "." &
               CStr(My.Application.Info.Version.Minor) & "." &
               CStr(My.Application.Info.Version.Build) & "." &
               CStr(My.Application.Info.Version.Revision)
    End Function
#End Region

#Region " Internet Stuff"
    Public Function HaveInternetConnection() As Boolean
        Try
            ' IsAvailable only reports whether any network connection is up, not whether the
            ' licensing server can be reached.
            Return My.Computer.Network.IsAvailable
        Catch ex As Exception
            Log_Message("HaveInternetConnection Failed: " & Now.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Posts the byte array with a 3-second timeout and returns the response body as text. A
    ''' WebException that carries a server response, such as a 400 or 500 status, still yields that
    ''' body, so callers receive the server's error JSON rather than an exception. Writing the body
    ''' happens outside the Try, so connection failures there reach the caller's retry loop.
    ''' </summary>
    Private Function SendRequest(uri As Uri, jsonDataBytes As Byte(),
                                 contentType As String, Method As String) As String
        Dim req As WebRequest
        Dim resp As HttpWebResponse
        Dim respStream As Stream
        Dim reader As StreamReader
        Dim respStr As String

        req = WebRequest.Create(uri)
        req.ContentType = contentType
        req.Method = Method
        ' ContentLength must equal the number of bytes written, so it is set from the array before
        ' GetRequestStream is opened.
        req.ContentLength = jsonDataBytes.Length
        req.Timeout = 3000

        With req.GetRequestStream
            .Write(jsonDataBytes, 0, jsonDataBytes.Length)
            .Close()
        End With

        Try
            resp = req.GetResponse
            respStream = resp.GetResponseStream
        Catch exp As WebException
            respStream = exp.Response.GetResponseStream
        Catch exp As Exception
            'Do nothing 
        End Try

        reader = New StreamReader(respStream)
        respStr = reader.ReadToEnd
        reader.Close()
        respStream.Close()

        Return respStr
    End Function

    ''' <summary>
    ''' Sends a GET for the server timestamp using the default Windows credentials and a 10-second
    ''' timeout. It deserializes the reply into clsTimestamp and returns its timestamp field. Any
    ''' failure, whether network error, error status or bad JSON, counts as one trial. After
    ''' MaxNumPostTrials failures it returns "FAIL", which each Post_ function checks for.
    ''' </summary>
    Public Function Get_Timestamp() As String
        Dim req As WebRequest
        Dim respStream As Stream
        Dim reader As StreamReader
        Dim respStr As String
        Dim JSON_Response As clsTimestamp
        Dim trials As Integer = 0
        Dim nxtWait As Integer = 5 '5 seconds

        While trials < MaxNumPostTrials
            Try
                req = WebRequest.Create(URI_Timestamp)
                req.Credentials = CredentialCache.DefaultCredentials

                req.Timeout = 10000

                Dim response As WebResponse = req.GetResponse
                Console.WriteLine(CType(response, HttpWebResponse).StatusDescription)

                respStream = response.GetResponseStream
                reader = New StreamReader(respStream)
                respStr = reader.ReadToEnd

                JSON_Response = JsonConvert.DeserializeObject(Of clsTimestamp)(respStr)

                reader.Close()
                response.Close()

                Return JSON_Response.timestamp

            Catch exp As Exception
                trials = trials + 1
                ' The wait grows linearly: 5, 10 and 15 seconds after the first, second and third
                ' failure. The last sleep still happens even though no further trial follows.
                nxtWait = 5 * trials
                System.Threading.Thread.Sleep(nxtWait * 1000)
            End Try
        End While

        Return "FAIL"
    End Function

    ''' <summary>
    ''' Sends the subscription code and email, with the timestamp, its hash, device details and
    ''' software details, to the activation endpoint. It returns the server's reply, or Nothing if
    ''' the timestamp or every post failed. Here each device detail falls back to "UNAVAILABLE" on
    ''' error, and a hashing failure shows a message box and throws ApplicationException instead of
    ''' returning Nothing.
    ''' </summary>
    Public Function Post_Subcription_Activation(subscription As String,
                                                email As String) As clsActivation_Response
        Dim timestamp As String
        Dim trials As Integer = 0
        Dim nxtWait As Integer = 5 '5 seconds

        timestamp = Get_Timestamp()

        If timestamp = "FAIL" Then
            Log_Message("Failure getting timestamp from server for Post_Subcription_Activation.")
            Return Nothing
        End If

        Dim hash As String
        Try
            ' The salt is fixed, so the same timestamp always produces the same hash string.
            hash = BCrypt.Net.BCrypt.HashPassword(timestamp, "$2a$10$PLACEHOLDERSALTVALUE00")
        Catch exp As Exception
            Dim errMessage As String = "Error signing timestamp."
            MsgBox(errMessage)
            Throw New ApplicationException("Error signing timestamp")
        End Try

        Dim fingerprint As String
        Dim operating_System As String
        Dim ram As String

        Try
            fingerprint = Get_Machine_Fingerprint()
        Catch exp As Exception
            fingerprint = "UNAVAILABLE"
        End Try

        Try
            operating_System = Get_Operating_System()
        Catch exp As Exception
            operating_System = "UNAVAILABLE"
        End Try


        Try
            ram = Get_System_RAM()
        Catch exp As Exception
            ram = "UNAVAILABLE"
        End Try

        Dim device As clsDevice = New clsDevice(fingerprint,
                                                operating_System,
                                                ram)

        ' A fixed product identifier is paired with the four-part version from
        ' Get_Application_Version.
        Dim software As clsSoftware = New clsSoftware("JALNENEX.GrowingCattle",
                                                      Get_Application_Version)

        Dim activation As clsSubcription_Activation = New clsSubcription_Activation(timestamp,
                                                                                    hash,
                                                                                    subscription,
                                                                                    email,
                                                                                    device,
                                                                                    software)

        'create json string from the instance 
        Dim json As String = JsonConvert.SerializeObject(activation)

        'convert json string to byte
        Dim jsonDataBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(json)

        Dim uri As New Uri(URI_Activate)
        Dim JSON_Response As clsActivation_Response
        Dim respStr As String

        ' The same JSON bytes are resent on every trial, so the timestamp and hash are the ones
        ' obtained once before the loop.
        While trials < MaxNumPostTrials
            Try
                respStr = SendRequest(uri, jsonDataBytes, "application/json", "POST")
                ' Any reply body, including an error body passed through by SendRequest, is
                ' deserialized and returned. Only exceptions, such as no response or unparsable
                ' JSON, cause a retry.
                JSON_Response = JsonConvert.DeserializeObject(Of clsActivation_Response)(respStr)
                Return JSON_Response

            Catch exp As Exception
                trials = trials + 1
                nxtWait = 5 * trials
                System.Threading.Thread.Sleep(nxtWait * 1000)
            End Try
        End While

        Log_Message("Failure posting for Post_Subcription_Activation.")
        Return Nothing

    End Function

    ''' <summary>
    ''' Follows the same flow as activation but carries a license in place of the subscription and
    ''' email, and posts to URI_Release. The hash, fingerprint, OS and RAM calls are not wrapped
    ''' here, so their exceptions reach the caller.
    ''' </summary>
    Public Function Post_Subcription_Release(license As String) As clsSubscription_Release_Response
        Dim timestamp As String
        Dim trials As Integer = 0
        Dim nxtWait As Integer = 5 '5 seconds

        timestamp = Get_Timestamp()

        If timestamp = "FAIL" Then
            Log_Message("Failure getting timestamp from server for Post_Subcription_Release.")
            Return Nothing
        End If

        Dim hash As String = BCrypt.Net.BCrypt.HashPassword(timestamp, "$2a$10$PLACEHOLDERSALTVALUE00")

        Dim fingerprint As String = Get_Machine_Fingerprint()
        Dim operating_System As String = Get_Operating_System()
        Dim ram As String = Get_System_RAM()

        Dim device As clsDevice = New clsDevice(fingerprint,
                                                operating_System,
                                                ram)

        Dim software As clsSoftware = New clsSoftware("JALNENEX.GrowingCattle",
                                                      Get_Application_Version)

        Dim release As clsSubscription_Release = New clsSubscription_Release(timestamp,
                                                                             hash,
                                                                             license,
                                                                             device,
                                                                             software)

        'create json string from the instance 
        Dim json As String = JsonConvert.SerializeObject(release)

        'convert json string to byte
        Dim jsonDataBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(json)

        Dim uri As New Uri(URI_Release)
        Dim JSON_Response As clsSubscription_Release_Response
        Dim respStr As String

        While trials < MaxNumPostTrials
            Try
                respStr = SendRequest(uri, jsonDataBytes, "application/json", "POST")
                JSON_Response = JsonConvert.DeserializeObject(Of clsSubscription_Release_Response)(respStr)
                Return JSON_Response

            Catch exp As Exception
                trials = trials + 1
                nxtWait = 5 * trials
                System.Threading.Thread.Sleep(nxtWait * 1000)
            End Try
        End While

        Log_Message("Failure posting for Post_Subcription_Release.")
        Return Nothing

    End Function

    ''' <summary>
    ''' Follows the same flow with a license and email, posts to URI_Licenses, and returns the
    ''' parsed clsLicense_Response or Nothing.
    ''' </summary>
    Public Function Post_Subcription_License(license As String, email As String) As clsLicense_Response
        Dim timestamp As String
        Dim trials As Integer = 0
        Dim nxtWait As Integer = 5 '5 seconds

        timestamp = Get_Timestamp()

        If timestamp = "FAIL" Then
            Log_Message("Failure getting timestamp from server for Post_Subcription_License.")
            Return Nothing
        End If

        Dim hash As String = BCrypt.Net.BCrypt.HashPassword(timestamp, "$2a$10$PLACEHOLDERSALTVALUE00")

        Dim fingerprint As String = Get_Machine_Fingerprint()
        Dim operating_System As String = Get_Operating_System()
        Dim ram As String = Get_System_RAM()

        Dim device As clsDevice = New clsDevice(fingerprint,
                                                operating_System,
                                                ram)

        Dim software As clsSoftware = New clsSoftware("JALNENEX.GrowingCattle",
                                                      Get_Application_Version)

        Dim subLicense As clsSubcription_License = New clsSubcription_License(timestamp,
                                                                              hash,
                                                                              license,
                                                                              email,
                                                                              device,
                                                                              software)

        'create json string from the instance 
        Dim json As String = JsonConvert.SerializeObject(subLicense)

        'convert json string to byte
        Dim jsonDataBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(json)

        Dim uri As New Uri(URI_Licenses)
        Dim JSON_Response As clsLicense_Response
        Dim respStr As String

        While trials < MaxNumPostTrials
            Try
                respStr = SendRequest(uri, jsonDataBytes, "application/json", "POST")
                JSON_Response = JsonConvert.DeserializeObject(Of clsLicense_Response)(respStr)
                Return JSON_Response

            Catch exp As Exception
                trials = trials + 1
                nxtWait = 5 * trials
                System.Threading.Thread.Sleep(nxtWait * 1000)
            End Try
        End While

        Log_Message("Failure posting for Post_Subcription_License.")
        Return Nothing

    End Function

    ''' <summary>
    ''' Overwrites the fields of the shared LicInfo with the current fingerprint and splits ExpDate
    ''' into month, day and year; Subscription_Type keeps whatever value LicInfo already holds.
    ''' Company is copied into a new clsCompany holding only id and logo. The record is then
    ''' serialized to JSON, encrypted with StringEncrypt, and written to LicInfo.txt, replacing any
    ''' earlier file.
    ''' </summary>
    Public Sub Save_License_Info(License As String, Email As String, ExpDate As Date, Company As clsCompany)
        Dim jsonStr As String

        With LicInfo
            .Fingerprint = Get_Machine_Fingerprint()
            .License = License
            .Email = Email
            .ExpMonth = ExpDate.Month
            .ExpDay = ExpDate.Day
            .ExpYear = ExpDate.Year
            .Subscription_Type = .Subscription_Type
            .Company = New clsCompany
            .Company.id = Company.id
            .Company.logo = Company.logo
        End With

        jsonStr = StringEncrypt(JsonConvert.SerializeObject(LicInfo), "LICENSE_FILE_KEY_PLACEHOLDER")
        ' CreateDirectory does nothing if the folder exists, and it must run before the first
        ' write on a new profile.
        Directory.CreateDirectory(licPath)

        File.WriteAllText(licPathName, jsonStr)

    End Sub

    ''' <summary>
    ''' Reverses Save_License_Info: it reads the file, decrypts it with the same key, deserializes
    ''' it, and stores the result in LicInfo before returning it. A missing or undecryptable file
    ''' returns Nothing and leaves LicInfo unchanged. A deserialization error also returns Nothing.
    ''' </summary>
    Public Function Get_License_Info() As clsLicenseInfo
        Dim encText As String

        Try
            encText = StringDecrypt(File.ReadAllText(licPathName), "LICENSE_FILE_KEY_PLACEHOLDER")
        Catch exp As Exception
            Return Nothing
        End Try

        Try
            LicInfo = JsonConvert.DeserializeObject(Of clsLicenseInfo)(encText)
        Catch exp As Exception
            Return Nothing
        End Try

        Return LicInfo

    End Function

    ''' <summary>
    ''' Each delete is guarded separately, so a failure on the license file does not skip the logo.
    ''' LicInfo is cleared in every case.
    ''' </summary>
    Public Sub Delete_License_Info()

        'Delete LicInfo.txt
        Try
            File.Delete(licPathName)
        Catch exp As Exception
            'Do Nothing
        End Try

        'Delete logo.jpg
        Try
            File.Delete(logoPathName)
        Catch exp As Exception
            'Do Nothing
        End Try

        'Set Nothing
        LicInfo = Nothing

    End Sub

    ''' <summary>
    ''' Downloads only when LicInfo, its Company and the logo URL are all present, saving to
    ''' Logo.jpg over any earlier copy. Download errors are ignored.
    ''' </summary>
    Public Sub Download_Program_Logo()
        If Not IsNothing(LicInfo) AndAlso Not IsNothing(LicInfo.Company) AndAlso Not IsNothing(LicInfo.Company.logo) Then
            Try
                Dim Client As New System.Net.WebClient
                Client.DownloadFile(LicInfo.Company.logo, logoPathName)
            Catch exp As Exception
                'do nothing
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Requests the URL with a 3-second timeout and decodes the body into an Image only when the
    ''' status is 200 OK. The four listed network errors show a message box, and the function then
    ''' returns Nothing; any other exception reaches the caller.
    ''' </summary>
    Public Function GetImage(ByVal URL As String) As Image

        Try
            Dim Request As System.Net.HttpWebRequest = WebRequest.Create(URL)

            Request.Timeout = 3000
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse()
            If Request.HaveResponse Then
                If Response.StatusCode = System.Net.HttpStatusCode.OK Then
                    'Gets the entire contents of the file located at the requested Uri.
                    Return Image.FromStream(Response.GetResponseStream)
                End If
            End If

        Catch Ex As WebException
            MsgBox("A web exception has occured [" & URL & "]." &
               vbCrLf & " System returned: " & Ex.Message, MsgBoxStyle.Exclamation, "Error!")
        Catch Ex As System.Net.ProtocolViolationException
            MsgBox("A protocol violation has occured [" & URL & "]." &
               vbCrLf & "  System returned: " & Ex.Message, MsgBoxStyle.Exclamation, "Error!")
        Catch Ex As System.Net.Sockets.SocketException
            MsgBox("Socket error [" & URL & "]." &
               vbCrLf & "  System returned: " & Ex.Message, MsgBoxStyle.Exclamation, "Error!")
        Catch Ex As System.IO.EndOfStreamException
            MsgBox("An IO stream exception has occured. " &
               "System returned: " & Ex.Message, MsgBoxStyle.Exclamation, "Error!")
        End Try

    End Function

    Public Sub Check_License()
        Dim warn As String

        ' A clock earlier than Version_Creation_Date makes the program show a message and stop at
        ' once through End.
        If Now < Version_Creation_Date Then
            warn = "The date setting for this system has been set to a earlier date than the current date." & vbCrLf & vbCrLf &
                   "Please set your system date to the correct date and run the program again."
            MsgBox(warn, vbInformation + vbOKOnly, "System Date Set Back")
            End
        End If

        IsStaging = False

        'Set the server environment variables
        If Not IsStaging Then
            URI_Timestamp = "https://api.vendor.example/subscriptions/timestamp"
            URI_Activate = "https://api.vendor.example/subscriptions/activate"
            URI_Release = "https://api.vendor.example/subscriptions/release"
            URI_Licenses = "https://api.vendor.example/subscriptions/licenses"
            URI_JALNENEX_Portal = "https://vendor.example/account"
        Else
            URI_Timestamp = "http://api.staging.vendor.example/subscriptions/timestamp"
            URI_Activate = "http://api.staging.vendor.example/subscriptions/activate"
            URI_Release = "http://api.staging.vendor.example/subscriptions/release"
            URI_Licenses = "http://api.staging.vendor.example/subscriptions/licenses"
            URI_JALNENEX_Portal = "https://vendor.example/account"
        End If

        Dim hasLicenseInfo As Boolean

        'Try to establish license on server
        Dim chkLicenseInfoForm As New frmLicenseInfo
        ' Check_License_on_Server(True) supplies the day count. LicInfo is examined afterward to
        ' decide whether license data is available.
        License_Days_Remaining = chkLicenseInfoForm.Check_License_on_Server(True)

        If Not IsNothing(LicInfo) Then
            hasLicenseInfo = True
        Else
            hasLicenseInfo = False
            ' Without license data, the remaining days come from Evaluate_License_Data. "LICENSE
            ' EXPIRED", "SYSTEM CLOCK SET BACK" or any other non-number counts as no days left.
            If Not Integer.TryParse(Evaluate_License_Data(), License_Days_Remaining) Then License_Days_Remaining = 0
        End If

        ' At 30 or fewer days, a loaded license opens the renewal dialog, and that path never ends
        ' the program here. Without one, the activation dialog opens with the day count. For
        ' example, 12 days with no LicInfo opens activation, and the program continues after the
        ' dialog because 12 > 0. After activation, the program ends only if the days remaining are
        ' 0 or fewer. That count is taken from LicInfo if the dialog left one, otherwise from
        ' License_Days_Remaining.
        If License_Days_Remaining <= 30 Then
            If hasLicenseInfo Then
                'Subscription expried - Renew it
                chkLicenseInfoForm.SetUp()
                chkLicenseInfoForm.ShowDialog()
            Else
                'Trial expired or something bad has happened - Activate with NO Company Info
                Dim SetupDatabaseForm As New frmSubscriptionActivation(License_Days_Remaining)
                SetupDatabaseForm.SetUp()
                SetupDatabaseForm.ShowDialog()

                If Not IsNothing(LicInfo) Then
                    If LicInfo.NumLicenseDaysRemaining <= 0 Then
                        End
                    End If
                Else
                    If License_Days_Remaining <= 0 Then
                        End
                    End If
                End If
            End If
        End If

    End Sub
#End Region

End Module
