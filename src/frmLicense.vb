''' <summary>
''' The older licence dialog for the local trial ("Standard Version" with no subscription): it
''' shows the days left, edits the user's contact details, gives the authorization request code
''' for this machine and applies the activation code JALNENEX returns. Closing it raises
''' UserInfoChanged, and with no days left it ends the program.
''' </summary>
Public Class frmLicense

    Public Event UserInfoChanged(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Name and CompanyName hide the Form members of the same names; the form's own name is set on
    ''' MyBase in the designer.
    ''' </summary>
    Public Shadows ReadOnly Property Name As String
    Public ReadOnly Property Address As String
    Public ReadOnly Property Address2 As String
    Public ReadOnly Property City As String
    Public ReadOnly Property State As String
    Public ReadOnly Property Zip As String
    Public ReadOnly Property Country As String
    Public ReadOnly Property Email As String
    Public ReadOnly Property Phone As String
    Public Shadows ReadOnly Property CompanyName As String
    Public ReadOnly Property CompanyPhone As String
    Public ReadOnly Property DaysRemaining As Integer

    ''' <summary>
    ''' The e-mail server settings are accepted for the callers' signature; no vendor address to
    ''' send to is known, so the request code is shown for the user to send.
    ''' </summary>
    Public Sub New(UserName As String, UserAddress As String, UserAddress2 As String, UserCity As String, UserState As String, UserZip As String,
                   UserCountry As String, UserEmail As String, UserPhone As String, UserCompanyName As String, UserCompanyPhone As String,
                   Email_Host_Name As String, Email_Port_Number As Integer, Email_User_Name As String, Email_Pwd As String,
                   Email_From_Address As String, Email_Enable_SSL As Boolean, Email_Use_Default_Credentials As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtName.Text = UserName
        txtAddress.Text = UserAddress
        txtAddress2.Text = UserAddress2
        txtCity.Text = UserCity
        txtState.Text = UserState
        txtZip.Text = UserZip
        txtCountry.Text = UserCountry
        txtEmail.Text = UserEmail
        txtPhone.Text = UserPhone
        txtCompanyName.Text = UserCompanyName
        txtCompanyPhone.Text = UserCompanyPhone
        Read_User_Info()

    End Sub

    Private Sub Read_User_Info()
        _Name = txtName.Text
        _Address = txtAddress.Text
        _Address2 = txtAddress2.Text
        _City = txtCity.Text
        _State = txtState.Text
        _Zip = txtZip.Text
        _Country = txtCountry.Text
        _Email = txtEmail.Text
        _Phone = txtPhone.Text
        _CompanyName = txtCompanyName.Text
        _CompanyPhone = txtCompanyPhone.Text
    End Sub

    ''' <summary>
    ''' Returns the trial days left. "LICENSE EXPIRED", "SYSTEM CLOCK SET BACK" or a failed read
    ''' count as 0. With ShowForm the dialog is shown, and closing it with no days left ends the
    ''' program.
    ''' </summary>
    Public Function CheckLicense(ShowForm As Boolean) As Integer
        Dim Result As String

        Try
            Result = Evaluate_License_Data()
        Catch ex As Exception
            Result = "0"
        End Try
        If Not Integer.TryParse(Result, _DaysRemaining) Then _DaysRemaining = 0

        If ShowForm Then
            SetUp()
            ShowDialog()
        End If

        Return DaysRemaining
    End Function

    Private Sub SetUp()
        Dim ProgramName As String = ProgramNameMedium

        Me.Text = ProgramName & " License Information"

        If DaysRemaining > 0 Then
            lblStatus.Text = "Your license for this copy of " & ProgramName & " will expire in " & DaysRemaining & " days."
            btnOK.Text = "OK"
        Else
            lblStatus.Text = "Your license for this copy of " & ProgramName & " has expired."
            btnOK.Text = "Exit Program"
        End If
        lblStatus.Text = lblStatus.Text & vbCrLf & vbCrLf & "To extend it, send the authorization request code below to JALNENEX, then enter the activation code you receive."

        Try
            txtRequestCode.Text = Create_Authorization_Request_Code()
        Catch ex As Exception
            txtRequestCode.Text = ""
        End Try
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        Dim Result As String
        Dim Days As Integer

        ' A short or malformed code throws inside Process_License_Activation_Code.
        Try
            Result = Process_License_Activation_Code(txtActivationCode.Text.Trim.ToUpper)
            ' Only a code validated for this machine resets the licence data; the next evaluation
            ' then starts a new trial.
            If Result = "RESET" Then
                Reset_dotPro_License()
                Result = Evaluate_License_Data()
            End If
        Catch ex As Exception
            Result = "INVALID ACTIVATION CODE"
        End Try

        If Integer.TryParse(Result, Days) Then
            _DaysRemaining = Days
            txtActivationCode.Text = ""
            SetUp()
            MsgBox("The activation code has been accepted.", vbOKOnly + vbInformation, "License Activated")
        Else
            MsgBox("The activation code was not accepted (" & Result & ").  Please check the code and try again.", vbOKOnly + vbInformation, "License Not Activated")
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmLicense_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Read_User_Info()
        RaiseEvent UserInfoChanged(Me, EventArgs.Empty)

        ' As in frmLicenseInfo, End stops the whole application when no days remain.
        If DaysRemaining <= 0 Then End
    End Sub

End Class
