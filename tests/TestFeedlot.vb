''' <summary>
''' A copy of the empty-feedlot template in the temp folder, opened as Load_Farm opens a feedlot
''' file; Dispose closes it and deletes the copy.
''' </summary>
Public Class TestFeedlot
    Implements IDisposable

    Public ReadOnly DBFile As String

    Public Sub New()
        ' The log folder of the installed program may not exist here.
        VerboseLogging = False
        If RM Is Nothing Then RM = New clsResMgr("AMTSdotCattle", Path.GetTempPath())
        DBFile = Path.Combine(Path.GetTempPath(), "Test " & Guid.NewGuid().ToString("N") & ".jalnenex_gc")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Empty Feedlot.jalnenex_gc"), DBFile)
        SQLConn.Close()
        OpenSQLConnectionWithPW(DBFile, SQLDBPassword)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SQLConn.Close()
        SQLConnStr = ""
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Try
            File.Delete(DBFile)
        Catch ex As Exception
        End Try
    End Sub

End Class
