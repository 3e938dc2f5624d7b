' Shows the license's expiry, e-mail and subscription type, and lets the user open the online
' account dashboard or release the license from this computer. Check_License_on_Server loads the
' stored license into the shared LicInfo, posts it to the server when online, and saves any
' updated terms. It then sets DaysRemaining and shows this form modally when 30 or fewer days
' remain. SetUp builds every label from DaysRemaining, ExpirationDate and LicInfo, so it must
' rerun after those change. When the form closes it may recheck silently, and it ends the whole
' program if DaysRemaining is still zero or below.
Imports System.ComponentModel

Public Class frmLicenseInfo
    Public License As String
    Public Email As String
    ''' <summary>
    ''' Placeholder date that SetUp shows until Check_License_on_Server fills this from LicInfo.
    ''' </summary>
    Public ExpirationDate As Date = #1/1/1900#
    ''' <summary>
    ''' Starts at 0, which both SetUp and FormClosed treat as expired until a check assigns a real
    ''' count.
    ''' </summary>
    Public DaysRemaining As Integer
    ''' <summary>
    ''' Set once the dashboard link has launched; FormClosed then rechecks the server to pick up a
    ''' renewal.
    ''' </summary>
    Private PortalOpened As Boolean = False
    Private ProgramName As String = ProgramNameMedium
    ''' <summary>
    ''' Tracks whether the fingerprint text is readable; the label is always visible but drawn in
    ''' the form's back color while hidden.
    ''' </summary>
    Private FingerPrintVisibility As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetUp()

    End Sub

    ''' <summary>
    ''' The constructor calls this before any check, so that first pass shows the expired text with
    ''' the placeholder date; Check_License_on_Server calls it again before ShowDialog.
    ''' </summary>
    Public Sub SetUp()
        Dim Msg As String
        Dim SubscriptionType As String

        Me.Text = ProgramName & " License Information"

        ' A count of exactly 0 takes the expired branch, and the exit button then reads "Exit
        ' Program".
        If DaysRemaining > 0 Then
            Msg = "Your license for this copy of " & ProgramName & " will expire in " & DaysRemaining & " days, on:" & vbCrLf & vbCrLf & ExpirationDate.ToShortDateString() & vbCrLf & vbCrLf & vbCrLf &
            "If you wish to extend your license, please click on the Open JALNENEX Account Dashboard button below."
            btnExit.Text = "Continue"
        Else
            Msg = "Your license for this copy of " & ProgramName & " expired on:" & vbCrLf & vbCrLf & ExpirationDate.ToShortDateString() & vbCrLf & vbCrLf & vbCrLf &
            "If you wish to renew your license, please click on the Open JALNENEX Account Dashboard button below."
            btnExit.Text = "Exit Program"
        End If

        lblInfo.Text = Msg

        If Not IsNothing(LicInfo) Then
            ' The display name differs from VersionType: "research" shows here as Research, while
            ' Check_License_on_Server maps it to Academic Version. Unknown values show as
            ' Standard.
            Select Case LicInfo.Subscription_Type
                Case "standard"
                    SubscriptionType = "Standard"
                Case "teaching"
                    SubscriptionType = "Academic"
                Case "research"
                    SubscriptionType = "Research"
                Case Else
                    SubscriptionType = "Standard"
            End Select
            Msg = "E-Mail:  " & LicInfo.Email & vbCrLf &
                  "Subscription Type:  " & SubscriptionType
        Else
            Msg = ""
        End If
        lblLicInfo.Text = Msg

        btnOpenJALNENEXPortal.Text = "Open JALNENEX Account Dashboard"
        btnRelease.Text = "End License on this Computer"

        ' Painting the text in the back color hides the fingerprint without hiding the label, so
        ' it can still be clicked to reveal it.
        lblFingerprint.ForeColor = Me.BackColor
        lblFingerprint.Visible = True

        ' Both buttons need the server, so both are disabled together when there is no connection.
        If Internet_Connection_Present Then
            btnOpenJALNENEXPortal.Enabled = True
            btnRelease.Enabled = True
        Else
            btnOpenJALNENEXPortal.Enabled = False
            btnRelease.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Returns the days left, or -999999 when no license is stored or the server rejected it and
    ''' the stored license was deleted.
    ''' </summary>
    Public Function Check_License_on_Server(Optional SilentCheck As Boolean = False) As Integer
        Dim Ans As Boolean

        Dim PostResponse As clsLicense_Response
        Dim CompanyID_Hash As String

        Dim Msg As String
        Dim MsgTitle As String

        Ans = False
        ' LicInfo is only read after this call; if it is still Nothing, both branches return
        ' -999999.
        Get_License_Info()

        If Internet_Connection_Present Then
            If Not IsNothing(LicInfo) Then
                PostResponse = Nothing

                With LicInfo
                    ' Seeding the fields from the stored dates means a failed post still yields a
                    ' day count from the last saved expiry.
                    ExpirationDate = New Date(.ExpYear, .ExpMonth, .ExpDay)
                    License = .License
                    Email = .Email
                End With

                'Check the license
                Try
                    ' An exception is handled like a Nothing response: it is logged below and the
                    ' stored date is used.
                    PostResponse = Post_Subcription_License(License, Email)
                Catch ex As Exception
                    PostResponse = Nothing
                End Try


                If Not IsNothing(PostResponse) Then
                    ' On success, the server's dates, subscription type, optimizer flags and
                    ' company replace the stored values, and they are saved so later offline
                    ' checks use them.
                    If PostResponse.result = "success" Then
                        With LicInfo
                            .Fingerprint = Get_Machine_Fingerprint
                            .ExpMonth = CInt(PostResponse.exp_month)
                            .ExpDay = CInt(PostResponse.exp_day)
                            .ExpYear = CInt(PostResponse.exp_year)

                            .Subscription_Type = PostResponse.subscription_type

                            .Advanced_Optimizer = PostResponse.has_advanced_optimizer

                            Try
                                ' Wrapped separately so that a failure here sets only this flag to
                                ' False without aborting the rest of the update.
                                .Mix_Optimizer = PostResponse.has_mix_optimizer
                            Catch ex As Exception
                                .Mix_Optimizer = False
                            End Try

                            .Company = New clsCompany
                            .Company.id = PostResponse.company.id
                            .Company.logo = PostResponse.company.logo
                            License = .License
                            Email = .Email
                            ExpirationDate = New Date(.ExpYear, .ExpMonth, .ExpDay)

                            ' Saved with the freshly built ExpirationDate, so the server's new
                            ' expiry becomes the stored one.
                            Call Save_License_Info(.License, Email, ExpirationDate, .Company)

                            ' The company code is persisted in My.Settings and copied to the
                            ' global CompanyID; releasing the license clears both.
                            CompanyID_Hash = Generate_dotCattle_CompanyID_Code(.Company.id)
                            My.Settings.CompanyID_Hash = CompanyID_Hash
                            My.Settings.Save()
                            CompanyID = .Company.id

                            ' Compared case-insensitively; any value other than STANDARD,
                            ' including research, gives "Academic Version".
                            Select Case .Subscription_Type.ToUpper
                                Case "STANDARD"
                                    VersionType = "Standard Version"
                                Case Else
                                    VersionType = "Academic Version"
                            End Select

                        End With

                        lblFingerprint.Text = LicInfo.Fingerprint

                    Else
                        ' The three recognised reasons delete the stored license and return at
                        ' once without computing days. Any other reason only shows the message,
                        ' then falls through to the day count from the stored date.
                        Select Case PostResponse.reason
                            Case "Fingerprints do not match"
                                MsgTitle = "License Error"
                                Msg = "There is a problem with your license." & vbCrLf & vbCrLf &
                                    "Reason:" & vbCrLf & vbCrLf &
                                    vbTab & PostResponse.reason & "." & vbCrLf & vbCrLf & vbCrLf &
                                    "Your license for this computer has been canceled.  " &
                                    "Please log-on to the JALNENEX Dashboard, deactivate this license, then reactivate it." & vbCrLf & vbCrLf & vbCrLf &
                                    "Please contact JALNENEX for assistance."
                                MsgBox(Msg, vbOKOnly + vbInformation, MsgTitle)
                                Call Delete_License_Info()
                                Return -999999
                            Case "This license has been deactivated"
                                MsgTitle = "License Canceled"
                                Msg = "Your license for this computer has been canceled.  You will need to enter a new license key to continue using the program."
                                MsgBox(Msg, vbOKOnly + vbInformation, MsgTitle)
                                Call Delete_License_Info()
                                Return -999999
                            Case "This license has already been installed on another device"
                                MsgTitle = "License Canceled"
                                Msg = "Your license is already linked to another machine.  You will need to enter a new license key to continue using the program."
                                MsgBox(Msg, vbOKOnly + vbInformation, MsgTitle)
                                Call Delete_License_Info()
                                Return -999999
                            Case Else
                                MsgTitle = "License Error"
                                Msg = "There is a problem with your license." & vbCrLf & vbCrLf &
                                    "Reason:" & vbCrLf & vbCrLf &
                                    vbTab & PostResponse.reason & "." & vbCrLf & vbCrLf & vbCrLf &
                                    "Please contact JALNENEX for assistance."
                        End Select
                        ' Only the Case Else branch reaches this, because every other case has
                        ' already returned.
                        MsgBox(Msg, vbOKOnly + vbInformation, MsgTitle)
                    End If
                Else 'Failed to post subscription to server
                    Call Log_Message("Failure posting license to server.")
                End If

                ' Counted from now to the expiry date, so a date already passed gives zero or a
                ' negative number.
                DaysRemaining = CInt(DateDiff(DateInterval.Day, Now, ExpirationDate))
                ' ShowDialog blocks until the form closes, and FormClosed may overwrite
                ' DaysRemaining with a silent recheck. The value returned after the dialog is
                ' therefore the rechecked one, unless End has already stopped the program.
                If Not SilentCheck Then
                    If DaysRemaining <= 30 Then
                        Call SetUp()
                        ShowDialog()
                    Else
                        Return DaysRemaining
                    End If
                End If
                Return DaysRemaining
            Else
                Return -999999
            End If 'not isnuthing(licinfo)

        Else 'If Internet_Connection_Present
            ' With no connection, only the stored expiry is used and nothing is posted or saved.
            If Not IsNothing(LicInfo) Then
                With LicInfo
                    ExpirationDate = New Date(.ExpYear, .ExpMonth, .ExpDay)
                    License = .License
                    Email = .Email
                End With
                DaysRemaining = CInt(DateDiff(DateInterval.Day, Now, ExpirationDate))
                If Not SilentCheck Then
                    If DaysRemaining <= 30 Then
                        Call SetUp()
                        ShowDialog()
                    Else
                        Return DaysRemaining
                    End If
                End If
                Return DaysRemaining
            Else
                Return -999999
            End If 'not isnuthing(licinfo)
        End If 'Internet_Connection_Present


    End Function

    Private Sub btnOpenJALNENEXPortal_Click(sender As System.Object, e As System.EventArgs) Handles btnOpenJALNENEXPortal.Click
        Dim Msg As String

        Msg = ""

        Try
            ' Starting the URL hands it to the system's default handler, normally the browser;
            ' PortalOpened is only set if that succeeds.
            System.Diagnostics.Process.Start(URI_JALNENEX_Portal)
            ' A renewal made in the dashboard is picked up by the recheck in FormClosed.
            PortalOpened = True
        Catch ex As Exception
            Msg = "Could not open link.  Please ensure that you have a valid internet connection, and try again."
            MsgBox(Msg, vbOKOnly + vbInformation, "Cannot Open JALNENEX Portal")
        End Try
    End Sub

    Private Sub btnRelease_Click(sender As Object, e As EventArgs) Handles btnRelease.Click
        Dim Ans As MsgBoxResult
        Dim ReleaseValidate As clsSubscription_Release_Response
        Dim Msg As String

        Msg = "*** WARNING ***" & vbCrLf & vbCrLf &
                "This action will disconnect this copy of " & ProgramName & " from your subscription.  " & vbCrLf & vbCrLf &
                "Do you wish to continue?"

        ' DefaultButton2 makes Cancel the default, so pressing Enter does not release the license.
        Ans = MsgBox(Msg, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, "Release License on this Machine?")

        If Ans = MsgBoxResult.Cancel Then Exit Sub

        Try
            ' An exception exits here with its own message; a Nothing or non-success response gets
            ' the shared failure message below.
            ReleaseValidate = Post_Subcription_Release(License)
        Catch ex As Exception
            Msg = "There was an error in releasing your license.  Please contact JALNENEX for assistance."
            MsgBox(Msg, vbOKOnly + vbInformation, "License Not Released")
            Exit Sub
        End Try

        If Not IsNothing(ReleaseValidate) Then
            If ReleaseValidate.result = "success" Then
                Msg = "The license to " & ProgramName & " for this machine has been released." & vbCrLf & vbCrLf &
                    "You have the following number of licenses remaining:  " & ReleaseValidate.remaining_licenses
                MsgBox(Msg, vbOKOnly + vbInformation, "License Released")

                ' The license is cleared in memory, in storage and in the company settings before
                ' the logo is reset, so Set_Program_Logo runs with an empty CompanyID.
                LicInfo = Nothing
                Call Delete_License_Info()
                My.Settings.CompanyID_Hash = ""
                My.Settings.Save()
                CompanyID = ""
                Set_Program_Logo()

                Me.Close()
            Else
                Msg = "The subscription release attempt failed.  Please contact JALNENEX for assistance."
                MsgBox(Msg, vbOKOnly + vbInformation, "License Release Failed")
            End If
        Else
            Msg = "The subscription release attempt failed.  Please contact JALNENEX for assistance."
            MsgBox(Msg, vbOKOnly + vbInformation, "License Release Failed")
        End If

    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmLicenseInfo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The recheck is silent so it cannot reopen this form; it returns -999999 when no license
        ' is stored.
        If PortalOpened Or DaysRemaining <= 0 Then
            DaysRemaining = Check_License_on_Server(True)
        End If

        ' End stops the whole process at once, so an expired or missing license closes the program
        ' along with this form.
        If DaysRemaining <= 0 Then End

    End Sub

    ''' <summary>
    ''' Switches the fingerprint between black and the back color, keeping FingerPrintVisibility in
    ''' step.
    ''' </summary>
    Private Sub lblFingerprint_Click(sender As System.Object, e As System.EventArgs) Handles lblFingerprint.Click
        If FingerPrintVisibility Then
            lblFingerprint.ForeColor = Me.BackColor
            FingerPrintVisibility = False
        Else
            lblFingerprint.ForeColor = Color.Black
            FingerPrintVisibility = True
        End If
    End Sub
End Class
