Imports System.IO


Module mod_Logging_Functions

    ''' <summary>
    ''' Both overloads write the entry and then return False whatever the write did.
    ''' </summary>
    Public Function Log_Message(ex As Exception) As Boolean
        Write_To_Log_Error(ex)
        Return False
    End Function

    Public Function Log_Message(msg As String) As Boolean
        Write_To_Log_Message(msg)
        Return False
    End Function

    Public Sub Write_To_Log_Error(except As Exception)
        ' Any failure while logging is caught and dropped, so logging never raises from here.
        Try

            ' errLogPath is not set in this method; it uses whatever value was last assigned, e.g.
            ' by Write_To_Log_Message.
            Dim errLogFile As String = errLogPath & "\AMTSerrlog.txt"

            ' Opening with OpenOrCreate and closing at once creates the file when absent, so the
            ' Append open below writes to an existing file.
            Dim F As New FileStream(errLogFile, FileMode.OpenOrCreate, FileAccess.ReadWrite)
            Dim fw As New StreamWriter(F)
            fw.Close()
            F.Close()

            Using FStr As New FileStream(errLogFile, FileMode.Append, FileAccess.Write)
            Using fwStr As New StreamWriter(FStr)

            ' Each part is written only when present, so an exception without an inner exception
            ' or stack trace gives a shorter entry.
            If Not IsNothing(except.Message) Then
                fwStr.Write("Message:  " & except.Message & vbCrLf)
            End If

            If Not IsNothing(except.InnerException) Then
                fwStr.Write("InnerException:  " & except.InnerException.ToString & vbCrLf)
            End If

            If Not IsNothing(except.StackTrace) Then
                fwStr.Write("StackTrace:  " & except.StackTrace & vbCrLf)
            End If

            ' DateTime.Now.ToString uses the current culture, so the time format depends on the
            ' machine.
            fwStr.Write("Date/Time: " & DateTime.Now.ToString & vbCrLf)
            fwStr.Write("================================================" & vbCrLf & vbCrLf & vbCrLf)

            fwStr.Close()
            FStr.Close()
            End Using
            End Using
        Catch exx As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unlike Write_To_Log_Error, this has no Try, so any file error reaches the caller.
    ''' </summary>
    Public Sub Write_To_Log_Message(msg As String)


        ' Assigns the shared errLogPath under the local application data folder, which
        ' Write_To_Log_Error then reuses.
        errLogPath = Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) + "\JALNENEX\JALNENEX.GrowingCattle"

        Dim errLogFile As String = errLogPath & "\AMTSerrlog.txt"

        ' Same create-then-append steps as Write_To_Log_Error.
        Dim F As New FileStream(errLogFile, FileMode.OpenOrCreate, FileAccess.ReadWrite)
        Dim fw As New StreamWriter(F)
        fw.Close()
        F.Close()

        Using FStr As New FileStream(errLogFile, FileMode.Append, FileAccess.Write)
        Using fwStr As New StreamWriter(FStr)

        fwStr.Write("Message:  " & msg & vbCrLf)

        fwStr.Write("Date/Time: " & DateTime.Now.ToString & vbCrLf)
        fwStr.Write("================================================" & vbCrLf & vbCrLf & vbCrLf)

        fwStr.Close()
        FStr.Close()
        End Using
        End Using

    End Sub

End Module
