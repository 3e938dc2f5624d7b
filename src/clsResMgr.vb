Imports System.Globalization
Imports System.Resources

''' <summary>
''' The program's strings, read from the file-based AMTSdotCattle[.culture].resources files in
''' resourceDir for the UI culture current when it is created. The key is the English text, so a
''' key with no file or no entry comes back unchanged.
''' </summary>
Public Class clsResMgr
    Private ReadOnly Mgr As ResourceManager
    Private ReadOnly Culture As CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture

    Public Sub New(ByVal baseName As String, ByVal resourceDir As String)
        Try
            Mgr = ResourceManager.CreateFileBasedResourceManager(baseName, resourceDir, Nothing)
            ResMgr = Mgr
        Catch ex As Exception
        End Try
    End Sub

    Public Function GetString(ByVal key As String) As String
        If key Is Nothing Then Return ""
        Try
            Dim Text As String = Mgr.GetString(key, Culture)
            If Text IsNot Nothing Then Return Text
        Catch ex As Exception
        End Try
        Return key
    End Function
End Class
