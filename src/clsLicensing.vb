Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports System.Management
Imports BCrypt.Net
Imports Newtonsoft.Json

''' <summary>
''' Keeps the timestamp as text, so no date parsing or time-zone conversion happens in this class.
''' </summary>
<Serializable()>
Public Class clsTimestamp
    Public Property timestamp As String
End Class

<Serializable()>
Public Class clsDevice
    ''' <summary>
    ''' Assigns the three values as given, with no check for Nothing or empty strings.
    ''' </summary>
    Public Sub New(fingerprint As String, operating_system As String, ram As String)
        Me.fingerprint = fingerprint
        Me.operating_system = operating_system
        Me.ram = ram
    End Sub
    ''' <summary>
    ''' Copies the three strings from another device; all three constructor parameters are required.
    ''' </summary>
    Public Sub New(device As clsDevice)
        ' The copy reads every property through the argument, so passing Nothing raises a
        ' NullReferenceException before any field is set.
        With device
            fingerprint = .fingerprint
            operating_system = .operating_system
            ram = .ram
        End With
    End Sub
    Public Property fingerprint As String
    Public Property operating_system As String
    Public Property ram As String
End Class

<Serializable()>
Public Class clsSoftware
    ''' <summary>
    ''' Stores name and version unchanged; an empty or Nothing value is accepted.
    ''' </summary>
    Public Sub New(name As String, version As String)
        Me.name = name
        Me.version = version
    End Sub
    ''' <summary>
    ''' Copies name and version from another software record.
    ''' </summary>
    Public Sub New(software As clsSoftware)
        With software
            name = .name
            version = .version
        End With
    End Sub
    Public Property name As String
    Public Property version As String
End Class

''' <summary>
''' Has no constructor, so id and logo start as Nothing until they are assigned.
''' </summary>
<Serializable()>
Public Class clsCompany
    Public Property id As String
    Public Property logo As String
End Class
