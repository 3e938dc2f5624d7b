<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLicense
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
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.tlpContact = New System.Windows.Forms.TableLayoutPanel()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblCompanyPhone = New System.Windows.Forms.Label()
        Me.txtCompanyPhone = New System.Windows.Forms.TextBox()
        Me.lblRequestCode = New System.Windows.Forms.Label()
        Me.txtRequestCode = New System.Windows.Forms.TextBox()
        Me.lblActivationCode = New System.Windows.Forms.Label()
        Me.txtActivationCode = New System.Windows.Forms.TextBox()
        Me.btnActivate = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.tlpContact.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(12, 12)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(560, 80)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpContact
        '
        Me.tlpContact.ColumnCount = 2
        Me.tlpContact.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.tlpContact.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.tlpContact.Controls.Add(Me.lblName, 0, 0)
        Me.tlpContact.Controls.Add(Me.txtName, 1, 0)
        Me.tlpContact.Controls.Add(Me.lblCompanyName, 0, 1)
        Me.tlpContact.Controls.Add(Me.txtCompanyName, 1, 1)
        Me.tlpContact.Controls.Add(Me.lblAddress, 0, 2)
        Me.tlpContact.Controls.Add(Me.txtAddress, 1, 2)
        Me.tlpContact.Controls.Add(Me.lblAddress2, 0, 3)
        Me.tlpContact.Controls.Add(Me.txtAddress2, 1, 3)
        Me.tlpContact.Controls.Add(Me.lblCity, 0, 4)
        Me.tlpContact.Controls.Add(Me.txtCity, 1, 4)
        Me.tlpContact.Controls.Add(Me.lblState, 0, 5)
        Me.tlpContact.Controls.Add(Me.txtState, 1, 5)
        Me.tlpContact.Controls.Add(Me.lblZip, 0, 6)
        Me.tlpContact.Controls.Add(Me.txtZip, 1, 6)
        Me.tlpContact.Controls.Add(Me.lblCountry, 0, 7)
        Me.tlpContact.Controls.Add(Me.txtCountry, 1, 7)
        Me.tlpContact.Controls.Add(Me.lblEmail, 0, 8)
        Me.tlpContact.Controls.Add(Me.txtEmail, 1, 8)
        Me.tlpContact.Controls.Add(Me.lblPhone, 0, 9)
        Me.tlpContact.Controls.Add(Me.txtPhone, 1, 9)
        Me.tlpContact.Controls.Add(Me.lblCompanyPhone, 0, 10)
        Me.tlpContact.Controls.Add(Me.txtCompanyPhone, 1, 10)
        Me.tlpContact.Location = New System.Drawing.Point(12, 100)
        Me.tlpContact.Name = "tlpContact"
        Me.tlpContact.RowCount = 11
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpContact.Size = New System.Drawing.Size(560, 297)
        Me.tlpContact.TabIndex = 1
        '
        'lblName
        '
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblName.Name = "lblName"
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name:"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtName.Name = "txtName"
        Me.txtName.TabIndex = 1
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.TabIndex = 2
        Me.lblCompanyName.Text = "Company:"
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.TabIndex = 3
        '
        'lblAddress
        '
        Me.lblAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.TabIndex = 4
        Me.lblAddress.Text = "Address:"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress
        '
        Me.txtAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.TabIndex = 5
        '
        'lblAddress2
        '
        Me.lblAddress2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.TabIndex = 6
        Me.lblAddress2.Text = "Address 2:"
        Me.lblAddress2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress2
        '
        Me.txtAddress2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.TabIndex = 7
        '
        'lblCity
        '
        Me.lblCity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCity.Name = "lblCity"
        Me.lblCity.TabIndex = 8
        Me.lblCity.Text = "City:"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCity.Name = "txtCity"
        Me.txtCity.TabIndex = 9
        '
        'lblState
        '
        Me.lblState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblState.Name = "lblState"
        Me.lblState.TabIndex = 10
        Me.lblState.Text = "State:"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtState
        '
        Me.txtState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtState.Name = "txtState"
        Me.txtState.TabIndex = 11
        '
        'lblZip
        '
        Me.lblZip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblZip.Name = "lblZip"
        Me.lblZip.TabIndex = 12
        Me.lblZip.Text = "Zip:"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZip
        '
        Me.txtZip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtZip.Name = "txtZip"
        Me.txtZip.TabIndex = 13
        '
        'lblCountry
        '
        Me.lblCountry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.TabIndex = 14
        Me.lblCountry.Text = "Country:"
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCountry
        '
        Me.txtCountry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.TabIndex = 15
        '
        'lblEmail
        '
        Me.lblEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.TabIndex = 16
        Me.lblEmail.Text = "E-Mail:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.TabIndex = 17
        '
        'lblPhone
        '
        Me.lblPhone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.TabIndex = 18
        Me.lblPhone.Text = "Phone:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhone
        '
        Me.txtPhone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.TabIndex = 19
        '
        'lblCompanyPhone
        '
        Me.lblCompanyPhone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompanyPhone.Name = "lblCompanyPhone"
        Me.lblCompanyPhone.TabIndex = 20
        Me.lblCompanyPhone.Text = "Company Phone:"
        Me.lblCompanyPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompanyPhone
        '
        Me.txtCompanyPhone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCompanyPhone.Name = "txtCompanyPhone"
        Me.txtCompanyPhone.TabIndex = 21
        '
        'lblRequestCode
        '
        Me.lblRequestCode.Location = New System.Drawing.Point(12, 412)
        Me.lblRequestCode.Name = "lblRequestCode"
        Me.lblRequestCode.Size = New System.Drawing.Size(250, 22)
        Me.lblRequestCode.TabIndex = 2
        Me.lblRequestCode.Text = "Authorization Request Code:"
        Me.lblRequestCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRequestCode
        '
        Me.txtRequestCode.Location = New System.Drawing.Point(270, 412)
        Me.txtRequestCode.Name = "txtRequestCode"
        Me.txtRequestCode.ReadOnly = True
        Me.txtRequestCode.Size = New System.Drawing.Size(302, 22)
        Me.txtRequestCode.TabIndex = 3
        '
        'lblActivationCode
        '
        Me.lblActivationCode.Location = New System.Drawing.Point(12, 444)
        Me.lblActivationCode.Name = "lblActivationCode"
        Me.lblActivationCode.Size = New System.Drawing.Size(250, 22)
        Me.lblActivationCode.TabIndex = 4
        Me.lblActivationCode.Text = "Activation Code:"
        Me.lblActivationCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtActivationCode
        '
        Me.txtActivationCode.Location = New System.Drawing.Point(270, 444)
        Me.txtActivationCode.Name = "txtActivationCode"
        Me.txtActivationCode.Size = New System.Drawing.Size(302, 22)
        Me.txtActivationCode.TabIndex = 5
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(270, 476)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(302, 32)
        Me.btnActivate.TabIndex = 6
        Me.btnActivate.Text = "Activate"
        Me.btnActivate.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(422, 528)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 36)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(584, 578)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.txtActivationCode)
        Me.Controls.Add(Me.lblActivationCode)
        Me.Controls.Add(Me.txtRequestCode)
        Me.Controls.Add(Me.lblRequestCode)
        Me.Controls.Add(Me.tlpContact)
        Me.Controls.Add(Me.lblStatus)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' Name is shadowed by the contact name property, so the form's own name is set on MyBase.
        MyBase.Name = "frmLicense"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALNENEX.GrowingCattle License Information"
        Me.tlpContact.ResumeLayout(False)
        Me.tlpContact.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents tlpContact As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyPhone As System.Windows.Forms.Label
    Friend WithEvents txtCompanyPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblRequestCode As System.Windows.Forms.Label
    Friend WithEvents txtRequestCode As System.Windows.Forms.TextBox
    Friend WithEvents lblActivationCode As System.Windows.Forms.Label
    Friend WithEvents txtActivationCode As System.Windows.Forms.TextBox
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
