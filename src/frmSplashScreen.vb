''' <summary>
''' Splash screen shown modally by Sub Main before the main form exists, and by the "Splash" key as
''' an MDI child. It closes itself after two seconds or on a click, and touches neither FormMain
''' nor RM.
''' </summary>
Public Class frmSplashScreen

    Private Sub frmSplashScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A missing resource leaves the plain background instead of stopping the start.
        Try
            Me.BackgroundImage = My.Resources.JALNENEX_GrowingCattle_Splash_Background
        Catch ex As Exception
            Me.BackgroundImage = Nothing
        End Try

        Me.Text = ProgramNameMedium
        lblProgramName.Text = ProgramNameLong
        lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        lblCopyright.Text = My.Application.Info.Copyright & " Northwind Ranch Software"

        TimerClose.Start()

    End Sub

    Private Sub TimerClose_Tick(sender As Object, e As EventArgs) Handles TimerClose.Tick
        TimerClose.Stop()
        Me.Close()
    End Sub

    Private Sub frmSplashScreen_Click(sender As Object, e As EventArgs) Handles Me.Click, lblProgramName.Click, lblVersion.Click, lblCopyright.Click
        Me.Close()
    End Sub

    Private Sub frmSplashScreen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Lets the "Splash" key create a new one.
        If Splash Is Me Then Splash = Nothing
    End Sub

End Class
