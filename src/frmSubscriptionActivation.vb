''' <summary>
''' Subscription activation dialog, shown when there is no stored licence. It runs during startup
''' before RM and FormMain exist, so it uses plain strings and neither of them. Its only result is
''' mod_Licensing.LicInfo: set on a successful activation, otherwise left Nothing.
''' </summary>
Public Class frmSubscriptionActivation
    Private DaysRemaining As Integer
    Private ProgramName As String = ProgramNameMedium

    ''' <summary>
    ''' DaysRemaining is the trial days left; 0 or less means the trial has expired.
    ''' </summary>
    Public Sub New(DaysRemaining As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DaysRemaining = DaysRemaining

    End Sub

    Public Sub SetUp()
        Dim Msg As String

        Me.Text = ProgramName & " Subscription Activation"

        ' The trial can only be continued while days remain; otherwise closing ends the program.
        If DaysRemaining > 0 Then
            Msg = "Your trial of " & ProgramName & " will expire in " & DaysRemaining & " days."
            btnExit.Text = "Continue Trial"
        Else
            Msg = "Your trial of " & ProgramName & " has expired."
            btnExit.Text = "Exit Program"
        End If

        Msg = Msg & vbCrLf & vbCrLf & "To activate your subscription, enter the e-mail address and subscription code of your JALNENEX account below."

        ' Activation needs the licence server.
        btnActivate.Enabled = Internet_Connection_Present
        If Not Internet_Connection_Present Then
            Msg = Msg & vbCrLf & vbCrLf & "An internet connection is required to activate a subscription."
        End If

        lblInfo.Text = Msg

    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        Dim Resp As clsActivation_Response
        Dim Email As String = txtEmail.Text.Trim
        Dim Subscription As String = txtSubscriptionCode.Text.Trim

        If Email = "" OrElse Subscription = "" Then
            MsgBox("Please enter your e-mail address and subscription code.", vbOKOnly + vbInformation, "Subscription Activation")
            Exit Sub
        End If

        ' The post retries with waits, so this can take half a minute or more.
        Me.Cursor = Cursors.WaitCursor
        Try
            Resp = Post_Subcription_Activation(Subscription, Email)
        Catch ex As Exception
            Resp = Nothing
        End Try
        Me.Cursor = Cursors.Default

        If IsNothing(Resp) Then
            MsgBox("The JALNENEX license server could not be reached.  Please check your internet connection and try again.", vbOKOnly + vbInformation, "Subscription Not Activated")
        ElseIf Resp.result <> "success" Then
            MsgBox("The subscription could not be activated." & vbCrLf & vbCrLf & "Reason:" & vbCrLf & vbCrLf & vbTab & Resp.reason & ".", vbOKOnly + vbInformation, "Subscription Not Activated")
        ElseIf Save_Activation(Resp, Email) Then
            MsgBox("Your subscription to " & ProgramName & " has been activated on this computer." & vbCrLf & vbCrLf &
                   "You have the following number of licenses remaining:  " & Resp.remaining_licenses, vbOKOnly + vbInformation, "Subscription Activated")
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Builds LicInfo from a successful response and saves it. On any failure LicInfo is left
    ''' Nothing, never with an invalid expiry date.
    ''' </summary>
    Private Function Save_Activation(Resp As clsActivation_Response, Email As String) As Boolean

        Try
            LicInfo = New clsLicenseInfo
            LicInfo.Subscription_Type = If(Resp.subscription_type, "")
            Try
                LicInfo.Advanced_Optimizer = Resp.has_advanced_optimizer
                LicInfo.Mix_Optimizer = Resp.has_mix_optimizer
            Catch ex As Exception
                ' An absent optimizer flag leaves that optimizer off.
            End Try

            ' The licence the server returns is saved, not the subscription code: later checks post it.
            Call Save_License_Info(Resp.license, Email, New Date(CInt(Resp.exp_year), CInt(Resp.exp_month), CInt(Resp.exp_day)), If(Resp.company, New clsCompany))
        Catch ex As Exception
            LicInfo = Nothing
            MsgBox("The subscription could not be saved on this computer.  Please contact JALNENEX for assistance.", vbOKOnly + vbInformation, "Subscription Not Activated")
            Return False
        End Try

        Try
            My.Settings.CompanyID_Hash = Generate_dotCattle_CompanyID_Code(LicInfo.Company.id)
            My.Settings.Save()
            CompanyID = LicInfo.Company.id

            Select Case LicInfo.Subscription_Type.ToUpper
                Case "STANDARD"
                    VersionType = "Standard Version"
                Case Else
                    VersionType = "Academic Version"
            End Select
        Catch ex As Exception
            Log_Message(ex)
        End Try

        Return True

    End Function

    Private Sub btnOpenJALNENEXPortal_Click(sender As Object, e As EventArgs) Handles btnOpenJALNENEXPortal.Click
        Try
            System.Diagnostics.Process.Start(URI_JALNENEX_Portal)
        Catch ex As Exception
            MsgBox("Could not open link.  Please ensure that you have a valid internet connection, and try again.", vbOKOnly + vbInformation, "Cannot Open JALNENEX Portal")
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
