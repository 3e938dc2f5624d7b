<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSubscriptionActivation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblSubscriptionCode = New System.Windows.Forms.Label()
        Me.txtSubscriptionCode = New System.Windows.Forms.TextBox()
        Me.btnActivate = New System.Windows.Forms.Button()
        Me.btnOpenJALNENEXPortal = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfo.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(20, 20)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(520, 130)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(40, 170)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(145, 22)
        Me.lblEmail.TabIndex = 1
        Me.lblEmail.Text = "E-Mail:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(190, 170)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(330, 22)
        Me.txtEmail.TabIndex = 2
        '
        'lblSubscriptionCode
        '
        Me.lblSubscriptionCode.Location = New System.Drawing.Point(40, 205)
        Me.lblSubscriptionCode.Name = "lblSubscriptionCode"
        Me.lblSubscriptionCode.Size = New System.Drawing.Size(145, 22)
        Me.lblSubscriptionCode.TabIndex = 3
        Me.lblSubscriptionCode.Text = "Subscription Code:"
        Me.lblSubscriptionCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubscriptionCode
        '
        Me.txtSubscriptionCode.Location = New System.Drawing.Point(190, 205)
        Me.txtSubscriptionCode.Name = "txtSubscriptionCode"
        Me.txtSubscriptionCode.Size = New System.Drawing.Size(330, 22)
        Me.txtSubscriptionCode.TabIndex = 4
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(190, 242)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(330, 36)
        Me.btnActivate.TabIndex = 5
        Me.btnActivate.Text = "Activate Subscription"
        Me.btnActivate.UseVisualStyleBackColor = True
        '
        'btnOpenJALNENEXPortal
        '
        Me.btnOpenJALNENEXPortal.Location = New System.Drawing.Point(20, 315)
        Me.btnOpenJALNENEXPortal.Name = "btnOpenJALNENEXPortal"
        Me.btnOpenJALNENEXPortal.Size = New System.Drawing.Size(250, 42)
        Me.btnOpenJALNENEXPortal.TabIndex = 6
        Me.btnOpenJALNENEXPortal.Text = "Open JALNENEX Account Dashboard"
        Me.btnOpenJALNENEXPortal.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(290, 315)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(250, 42)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Exit Program"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmSubscriptionActivation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(560, 380)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOpenJALNENEXPortal)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.txtSubscriptionCode)
        Me.Controls.Add(Me.lblSubscriptionCode)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblInfo)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSubscriptionActivation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNENEX.GrowingCattle Subscription Activation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInfo As Label
    Friend WithEvents lblEmail As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents lblSubscriptionCode As Label
    Friend WithEvents txtSubscriptionCode As TextBox
    Friend WithEvents btnActivate As Button
    Friend WithEvents btnOpenJALNENEXPortal As Button
    Friend WithEvents btnExit As Button
End Class
