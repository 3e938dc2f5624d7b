''' <summary>
''' Serializable data classes carry subscription activation, license and release messages, the
''' matching responses, and a local license record. The message constructors rebuild their device
''' and software values through the clsDevice and clsSoftware constructors, except that the release
''' message keeps the device it is given. The second activation constructor builds both objects from
''' flat field values instead. Response classes keep every value as a string, while clsLicenseInfo
''' holds typed expiry parts and works out the days remaining from them.
''' </summary>
<Serializable()> Public Class clsSubcription_Activation
    Public Property timestamp As String
    Public Property signature As String
    Public Property subscription As String
    Public Property email As String
    Public Property device As clsDevice
    Public Property software As clsSoftware
    Sub New(timestamp As String, signature As String, subscription As String, email As String, device As clsDevice, software As clsSoftware)
        Me.timestamp = timestamp
        Me.signature = signature
        Me.subscription = subscription
        Me.email = email
        ' Passing the argument into New clsDevice gives this object its own new instance rather
        ' than the caller's reference.
        Me.device = New clsDevice(device)

        Me.software = New clsSoftware(software)
    End Sub
    ''' <summary>
    ''' This overload is for callers that have only the raw device and software fields and no
    ''' clsDevice or clsSoftware objects.
    ''' </summary>
    Sub New(timestamp As String, signature As String, subscription As String, email As String, fingerprint As String, operating_system As String, ram As String, name As String, version As String)
        Me.timestamp = timestamp
        Me.signature = signature
        Me.subscription = subscription
        Me.email = email
        device = New clsDevice(fingerprint, operating_system, ram)
        software = New clsSoftware(name, version)
    End Sub
End Class

<Serializable()> Public Class clsSubcription_License
    Public Property timestamp As String
    Public Property signature As String
    Public Property license As String
    Public Property email As String
    Public Property device As clsDevice
    Public Property software As clsSoftware
    Sub New(timestamp As String, signature As String, license As String, email As String, device As clsDevice, software As clsSoftware)
        Me.timestamp = timestamp
        Me.signature = signature
        Me.license = license
        Me.email = email
        Me.device = New clsDevice(device)

        Me.software = New clsSoftware(software)
    End Sub
End Class

<Serializable()> Public Class clsSubscription_Release
    Public Property timestamp As String
    Public Property signature As String
    Public Property license As String
    Public Property device As clsDevice
    Public Property software As clsSoftware
    Sub New(timestamp As String, signature As String, license As String, device As clsDevice, software As clsSoftware)
        Me.timestamp = timestamp
        Me.signature = signature
        Me.license = license
        ' Unlike the other message classes, this stores the caller's device reference directly, so
        ' later changes to that object show here too.
        Me.device = device
        Me.software = New clsSoftware(software)
    End Sub
End Class

<Serializable()> Public Class clsActivation_Response
    ''' <summary>
    ''' An empty default lets an unset field read as "" instead of Nothing; the expiry and count
    ''' fields below have no default and stay Nothing until set.
    ''' </summary>
    Public Property result As String = ""
    Public Property reason As String = ""
    Public Property subscription_type As String = ""
    Public Property license As String = ""
    Public Property exp_month As String
    Public Property exp_day As String
    Public Property exp_year As String
    Public Property remaining_licenses As String
    Public Property has_advanced_optimizer As String
    Public Property has_mix_optimizer As String
    ''' <summary>
    ''' A response without company data leaves this Nothing, so readers must check it before use.
    ''' </summary>
    Public Property company As clsCompany = Nothing

End Class
<Serializable()> Public Class clsLicense_Response
    Public Property result As String = ""
    Public Property reason As String = ""
    Public Property subscription_type As String = ""
    Public Property exp_month As String
    Public Property exp_day As String
    Public Property exp_year As String
    Public Property has_advanced_optimizer As String
    Public Property has_mix_optimizer As String
    Public Property company As clsCompany = Nothing
End Class
<Serializable()> Public Class clsSubscription_Release_Response
    Public Property result As String
    Public Property reason As String
    Public Property remaining_licenses As String
End Class
<Serializable()> Public Class clsLicenseInfo
    Public Property Fingerprint As String
    Public Property License As String
    Public Property Email As String
    Public Property ExpMonth As Integer
    Public Property ExpDay As Integer
    Public Property ExpYear As Integer
    Public Property Subscription_Type As String
    ''' <summary>
    ''' These flags are Boolean here, while both response classes carry the same information as
    ''' strings.
    ''' </summary>
    Public Property Advanced_Optimizer As Boolean
    Public Property Mix_Optimizer As Boolean
    Public Property Company As clsCompany
    Public ReadOnly Property NumLicenseDaysRemaining As Integer
        Get
            ' The +1 counts the expiry day itself, so a whole-day difference of 9 returns 10. If
            ' the expiry parts are unset (all zero) or do not form a real date, New Date throws.
            Return CInt(DateDiff(DateInterval.Day, Now, New Date(Me.ExpYear, Me.ExpMonth, Me.ExpDay)) + 1)
        End Get
    End Property

End Class
