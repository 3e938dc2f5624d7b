Public Class frmAbout

    ''' <summary>
    ''' WithEvents wires LicForm_UserInfoChanged to this form, which is created only in the Standard
    ''' Version branch, so the handler can fire only after that branch runs.
    ''' </summary>
    Private WithEvents LicForm As frmLicense

#Region "Form Control Events"

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        lblCopyright.Text = My.Application.Info.Copyright & " Northwind Ranch Software"

        Me.Font = My.Settings.ProgramFont

    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Every path that does not terminate the program ends by refreshing the main form's version
    ''' tooltip.
    ''' </summary>
    Private Sub btnLicenseDetails_Click(sender As Object, e As EventArgs) Handles btnLicenseDetails.Click
        Dim TmpString As String
        If Not IsNothing(LicInfo) Then
            Dim LInfo As New frmLicenseInfo
            ' The check's result is stored as the days remaining before the details dialog is set
            ' up and shown.
            FormMain.License_Days_Remaining = LInfo.Check_License_on_Server(False)
            LInfo.SetUp()
            LInfo.ShowDialog()
            ' The details dialog may clear LicInfo; activation is then offered, and the program
            ' terminates if no license results or the new one has zero or fewer days left.
            If IsNothing(LicInfo) Then
                Dim ASA As New frmSubscriptionActivation(0)
                ASA.SetUp()
                ASA.ShowDialog()
                If Not IsNothing(LicInfo) Then
                    If LicInfo.NumLicenseDaysRemaining <= 0 Then
                        End
                    End If
                Else
                    End
                End If
            End If
        Else
            ' Exact string comparisons: any VersionType other than the two literals tested gets
            ' the server-version messages.
            If VersionType = "Standard Version" Then
                Dim CurrentSettings = My.Settings
                LicForm = New frmLicense(CurrentSettings.UserName, CurrentSettings.UserAddress, CurrentSettings.UserAddress2, CurrentSettings.UserCity, _
                                         CurrentSettings.UserState, CurrentSettings.UserZip, CurrentSettings.UserCountry, CurrentSettings.UserEmail, CurrentSettings.UserPhone, _
                                         CurrentSettings.CompanyName, CurrentSettings.CompanyPhone, CurrentSettings.Email_Host_Name, CurrentSettings.Email_Port_Number, CurrentSettings.Email_User_Name,
                                         CurrentSettings.Email_Pwd, CurrentSettings.Email_From_Address, CurrentSettings.Email_Enable_SSL, CurrentSettings.Email_Use_Default_Credentials)
                CurrentSettings = Nothing
                ' CheckLicense's return value replaces the days remaining held by the main form.
                FormMain.License_Days_Remaining = LicForm.CheckLicense(True)
            Else
                ' For example, 5 days left shows the expiry date and continues, while 0 shows the
                ' expired notice and the End statement terminates the application.
                If NumLicDaysRemaining > 0 Then
                    If VersionType = "Academic Version" Then
                        ' The message is assembled from resource strings so it localizes, with the
                        ' expiry date in long date format.
                        TmpString = RM.GetString("This Academic Version of") & " " & ProgramNameMedium & " " & RM.GetString("will expire on:") & "  " & SpecVer_KillDate.ToLongDateString & "."
                        MsgBox(TmpString, vbInformation + vbOKOnly, RM.GetString("Academic Version Expiration Notice"))
                    Else
                        TmpString = RM.GetString("This Server Version of") & " " & ProgramNameMedium & " " & RM.GetString("will expire on:") & "  " & SpecVer_KillDate.ToLongDateString & "."
                        MsgBox(TmpString, vbInformation + vbOKOnly, RM.GetString("Server Version Expiration Notice"))
                    End If
                Else
                    If VersionType = "Academic Version" Then
                        TmpString = RM.GetString("This Academic Version of") & " " & ProgramNameMedium & " " & RM.GetString("has expired.") & vbCrLf & vbCrLf & RM.GetString("Please contact JALNENEX to receive an update.")
                        MsgBox(TmpString, vbInformation + vbOKOnly, RM.GetString("Academic Version Expired"))
                    Else
                        TmpString = RM.GetString("This Server Version of") & " " & ProgramNameMedium & " " & RM.GetString("has expired.") & vbCrLf & vbCrLf & RM.GetString("Please contact JALNENEX to receive an update.")
                        MsgBox(TmpString, vbInformation + vbOKOnly, RM.GetString("Server Version Expired"))
                    End If
                    End
                End If
            End If
        End If

        FormMain.Set_Version_Info_Tooltip()

    End Sub

    ''' <summary>
    ''' Only user and company fields are written back and saved; the email settings passed to the
    ''' constructor are not copied here.
    ''' </summary>
    Private Sub LicForm_UserInfoChanged(sender As Object, e As EventArgs) Handles LicForm.UserInfoChanged
        Dim TmpForm As frmLicense = LicForm
        My.Settings.UserName = TmpForm.Name
        My.Settings.UserAddress = TmpForm.Address
        My.Settings.UserAddress2 = TmpForm.Address2
        My.Settings.UserCity = TmpForm.City
        My.Settings.UserState = TmpForm.State
        My.Settings.UserZip = TmpForm.Zip
        My.Settings.UserCountry = TmpForm.Country
        My.Settings.UserEmail = TmpForm.Email
        My.Settings.UserPhone = TmpForm.Phone
        My.Settings.CompanyName = TmpForm.CompanyName
        My.Settings.CompanyPhone = TmpForm.CompanyPhone
        TmpForm = Nothing
        My.Settings.Save()
    End Sub

#End Region

    ''' <summary>
    ''' The Click and LinkClicked events both call the same website helper.
    ''' </summary>
    Private Sub lnkIxsaLix_Com_Click(sender As Object, e As EventArgs) Handles lnkIxsaLix_Com.Click
        GoToDranovikSystemsDotCom()
    End Sub

    Private Sub lnkIxsaLix_Com_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkIxsaLix_Com.LinkClicked
        GoToDranovikSystemsDotCom()
    End Sub
End Class
