Imports System.Data.SQLite

''' <summary>
''' Password state is decided by opening the file and writing to it, not by reading any flag. Every
''' status check therefore needs write access to the database file.
''' </summary>
Module modDBPasswordFunctions

    'NOTES - 20170323-5.1

    'All functions added to this module for EFD 5.1,
    'along with changes to support database passwords.
    'Functions for a given DB path and password:
    ':: Determine if password protected, 
    ':: Add a password, remove a password.


    'FUNCTIONS

    Public Function DBPasswordAdd(DBPath As String,
                                  Password As String,
                                  Optional DisplayUserMessages As Boolean = False) _
       As DBPWAddResult

        'function - 20170602-5.2
        'The first argument, DBPath is the full file path to the applicable 
        'database.  This function returns a DBPWAddResult enumerated type value 
        'to indicate whether a requested Add was complete, unnecessary, or not completed.
        'A message on the result of this action can optionally be presented to the user.

        Dim DB As New SQLiteConnection
        Dim Msg As String
        Dim Rslt As Integer

        ' The result comes from DBPasswordStatus, called without messages, so the user sees at
        ' most one message per call from this function.
        Try
            ' Add proceeds only on NotProtected, which means the file opened and accepted writes
            ' with no password. IsProtected means it already opens with this same password.
            Select Case DBPasswordStatus(DBPath, Password)
                Case DBPWStatus.NotProtected
                    'database was not password protected prior to this call
                    'therefore add the new password
                    DB.ConnectionString = "Data Source=" & DBPath & ";"
                    ' The connection string has no Password, so the file is opened unencrypted and
                    ' ChangePassword can apply the new password to it. The connection must be open
                    ' before ChangePassword is called.
                    DB.Open()
                    DB.ChangePassword(Password)
                    If DisplayUserMessages Then
                        Msg = RM.GetString("The password:") & vbNewLine & vbNewLine &
                              Password & vbNewLine & vbNewLine &
                              RM.GetString("Has been added to the database:") & vbNewLine & vbNewLine & DBPath
                        Rslt = MessageBox.Show(Msg, RM.GetString("Password Added to Database"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    ' Every branch disposes the connection itself because there is no Finally
                    ' block. A new branch must do the same.
                    DB.Dispose()
                    DBPasswordAdd = DBPWAddResult.AdditionCompleted
                Case DBPWStatus.IsProtected
                    'no password could be added to database since
                    'it is already password protected with the 
                    'desired password.
                    If DisplayUserMessages Then
                        Msg = RM.GetString("The password:") & vbNewLine & vbNewLine &
                              Password & vbNewLine & vbNewLine &
                              RM.GetString("Was already applied to the database:") & vbNewLine & vbNewLine &
                              DBPath & vbNewLine & vbNewLine &
                              RM.GetString("No password addition was necessary.")
                        Rslt = MessageBox.Show(Msg, RM.GetString("Database Password Addition Unnecessary"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    DB.Dispose()
                    DBPasswordAdd = DBPWAddResult.AdditionUnnecessary
                ' This covers Unknown, for example a file protected by a different password or one
                ' that cannot be written. Nothing is changed in the file.
                Case Else
                    If DisplayUserMessages Then
                        Msg = RM.GetString("The database:") & vbNewLine & vbNewLine &
                              DBPath & vbNewLine & vbNewLine &
                              RM.GetString("Has an unknown password protection status.  It may be password protected with an unknown password, or there may be other issues.  Password addition is not possible given this condition.")
                        Rslt = MessageBox.Show(Msg, RM.GetString("Database Password Not Added"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                    DB.Dispose()
                    DBPasswordAdd = DBPWAddResult.AdditionNotCompleted
            End Select
        Catch ex As Exception
            ' Any exception, including one from Open or ChangePassword, returns
            ' AdditionNotCompleted. The message shows the password in plain text.
            If DisplayUserMessages Then
                Msg = RM.GetString("An exception occurred while trying to add the password:") & vbNewLine & vbNewLine &
                      Password & vbNewLine & vbNewLine &
                      RM.GetString("To the database:") & vbNewLine & vbNewLine &
                      DBPath & vbNewLine & vbNewLine &
                      RM.GetString("Therefore, addition of the password was not completed.") & vbNewLine & vbNewLine &
                      RM.GetString("The exception was:") & vbNewLine & vbNewLine &
                      ex.Message
                Rslt = MessageBox.Show(Msg, RM.GetString("Database Password Not Added"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            DB.Dispose()
            DBPasswordAdd = DBPWAddResult.AdditionNotCompleted
        End Try


    End Function

    Public Function DBPasswordRemove(DBPath As String,
                                     Password As String,
                                     Optional DisplayUserMessages As Boolean = False) _
        As DBPWRemoveResult

        'function - 20170602-5.2
        'The first argument, DBPath is the full file path to the applicable 
        'database.  This function returns a DBPWRemoveResult enumerated type value 
        'to indicate whether a requested Remove was completed, unnecessary, or not completed.
        'A message on the result of this action can optionally be presented to the user.

        Dim DB As New SQLiteConnection
        Dim Msg As String
        Dim Rslt As Integer

        Try
            ' Removal needs IsProtected, meaning the file opened and accepted writes with exactly
            ' this password.
            Select Case DBPasswordStatus(DBPath, Password)
                Case DBPWStatus.NotProtected
                    'database was not password protected prior to this call
                    'therefore no password is removed.
                    If DisplayUserMessages Then
                        Msg = RM.GetString("The database:") & vbNewLine & vbNewLine &
                              DBPath & vbNewLine & vbNewLine &
                              RM.GetString("Did not have a password, therefore no password was removed.")
                        Rslt = MessageBox.Show(Msg, RM.GetString("Database Password Removal Unnecessary"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    DB.Dispose()
                    DBPasswordRemove = DBPWRemoveResult.RemovalUnnecessary
                Case DBPWStatus.IsProtected
                    'database is password protected with the 
                    'password argument, therefore remove it.
                    DB.ConnectionString = "Data Source=" & DBPath & ";Password=" & Password & ";"
                    ' The file is opened with the current password so it can be read.
                    ' ChangePassword("") then takes the password off.
                    DB.Open()
                    DB.ChangePassword("")
                    If DisplayUserMessages Then
                        Msg = RM.GetString("The password:") & vbNewLine & vbNewLine &
                              Password & vbNewLine & vbNewLine &
                              RM.GetString("Has been removed from the database:") & vbNewLine & vbNewLine &
                              DBPath
                        Rslt = MessageBox.Show(Msg, RM.GetString("Database Password Removed"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    DB.Dispose()
                    DBPasswordRemove = DBPWRemoveResult.RemovalCompleted
                ' This covers Unknown: the supplied password did not open the file, and neither
                ' did an empty one, or the file could not be written. Nothing is changed.
                Case Else
                    If DisplayUserMessages Then
                        Msg = RM.GetString("The database:") & vbNewLine & vbNewLine &
                              DBPath & vbNewLine & vbNewLine &
                              RM.GetString("Has an unknown password protection status.  It may be password protected with an unknown password, or there may be other issues.  Password removal is not possible given this condition.")
                        Rslt = MessageBox.Show(Msg, RM.GetString("Database Password Not Removed"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                    DB.Dispose()
                    DBPasswordRemove = DBPWRemoveResult.RemovalNotCompleted
            End Select
        Catch ex As Exception
            ' Any exception returns RemovalNotCompleted.
            If DisplayUserMessages Then
                Msg = RM.GetString("An exception occurred while trying to remove the password:") & vbNewLine & vbNewLine &
                      Password & vbNewLine & vbNewLine &
                      RM.GetString("From the database:") & vbNewLine & vbNewLine &
                      DBPath & vbNewLine & vbNewLine &
                      RM.GetString("Therefore, removal of the password was not completed.") & vbNewLine & vbNewLine &
                      RM.GetString("The exception was:") & vbNewLine & vbNewLine &
                      ex.Message
                Rslt = MessageBox.Show(Msg, RM.GetString("Database Password Not Removed"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            DB.Dispose()
            DBPasswordRemove = DBPWRemoveResult.RemovalNotCompleted
        End Try


    End Function

    Public Function DBPasswordStatus(DBPath As String,
                                     Password As String,
                                     Optional DisplayUserMessages As Boolean = False) _
        As DBPWStatus

        'function - 20170602-5.2

        'The first argument, DBPath is the full file path to the applicable 
        'database.  This function uses a return value of type DBPWStatus.IsProtected,
        'DBPWStatus.NotProtected, or DBPWStatus.Unknown.  If the DB is password protected
        'with the password argument, Password, then Status = PWStatus.IsProtected.  If the DB opens,
        'but is not password protected then Status = PWStatus.NotProtected.  If the database does not open
        'with the password argument, or open with no password, then Status = PWStatus.Unknown.  If the database
        'status is indeterminate, then Status = PWStatus.Unknown.  A message on the presence or 
        'absense of a password can optionally be presented to the user.

        'The function uses the open functions below to assess password status.

        Dim Msg As String
        Dim Rslt As Integer

        Try
            ' The with-password probe runs first, so a file that passes both probes is reported as
            ' IsProtected. Both probes create and drop a table, so a read-only file gives Unknown
            ' even when the password is right.
            If DBOpensWithPassword(DBPath, Password) Then
                If DisplayUserMessages Then
                    Msg = RM.GetString("The database:") & vbNewLine & vbNewLine &
                          DBPath & vbNewLine & vbNewLine &
                          RM.GetString("Is protected by the password:") & vbNewLine & vbNewLine & Password
                    Rslt = MessageBox.Show(Msg, RM.GetString("Database Is Password Protected"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                DBPasswordStatus = DBPWStatus.IsProtected
            Else
                ' This is reached only when the supplied password failed, so NotProtected means
                ' the file opens and accepts writes with no password at all.
                If DBOpensWithOutPassword(DBPath, Password) Then
                    If DisplayUserMessages Then
                        Msg = RM.GetString("The database:") & vbNewLine & vbNewLine &
                              DBPath & vbNewLine & vbNewLine &
                              RM.GetString("Is NOT password protected.")
                        Rslt = MessageBox.Show(Msg, RM.GetString("Database Is Not Password Protected"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    DBPasswordStatus = DBPWStatus.NotProtected
                Else
                    If DisplayUserMessages Then
                        Msg = RM.GetString("The database:") & vbNewLine & vbNewLine &
                              DBPath & vbNewLine & vbNewLine &
                              RM.GetString("Has an unknown password protection status.  It may be password protected with an unknown password, or there may be other unknown issues.")
                        Rslt = MessageBox.Show(Msg, RM.GetString("Database Password Protection Status Unknown"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    DBPasswordStatus = DBPWStatus.Unknown
                End If
            End If
        Catch ex As Exception
            If DisplayUserMessages Then
                Msg = RM.GetString("An exception occurred while trying to determine the password status for the database:") & vbNewLine & vbNewLine &
                      DBPath & vbNewLine & vbNewLine &
                      RM.GetString("Therefore, the database an unknown password protection status.  It may be password protected with an unknown password, or there may be other unknown issues.")
                Rslt = MessageBox.Show(Msg, RM.GetString("Database Password Protection Status Unknown"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            ' Any exception maps to Unknown, so callers treat it the same as a file that could not
            ' be opened.
            DBPasswordStatus = DBPWStatus.Unknown
        End Try


    End Function

    'The DBPassword functions above use built-in SQLite syntax for setting
    'passwords, and that is done in the DB.ChangePassword method calls.


    'The following two functions are used by DBPasswordStatus above.

    Function DBOpensWithPassword(FilePathName As String, Password As String) As Boolean

        'function - 20170602-5.2
        'Returns True or False stating whether the database passed in
        'FilePath is protected by the password passed in Password.

        Dim DB As New SQLiteConnection
        Dim MyCmd As SQLiteCommand = Nothing
        Dim RowsRead As Object

        ' Open alone is not relied on. The CREATE and DROP force the connection to read and write
        ' the file, so a wrong password or missing write access raises an exception here and
        ' returns False.
        Try
            DB.ConnectionString = "Data Source=" & FilePathName & ";Password=" & Password & ";"
            DB.Open()
            MyCmd = DB.CreateCommand()
            ' The test table name must not already exist in the database. If it did, CREATE would
            ' fail and the probe would report False.
            MyCmd.CommandText = "CREATE TABLE [PasswordTestTable] ([Name] TEXT NULL);"
            MyCmd.ExecuteNonQuery()
            ' Dropping the table at once leaves the schema as it was before the probe.
            MyCmd.CommandText = "DROP TABLE [PasswordTestTable];"
            MyCmd.ExecuteNonQuery()
            MyCmd.Dispose()
            DB.Dispose()
            'if we got here it is password protected as user wishes
            DBOpensWithPassword = True
        Catch ex As Exception
            ' Every failure returns False, so callers cannot tell a wrong password from a locked,
            ' missing or read-only file.
            If MyCmd IsNot Nothing Then MyCmd.Dispose()
            DB.Dispose()
            'if we got an exception it is either not opening with the
            'user's password, or it is not password protected.
            DBOpensWithPassword = False
        End Try

    End Function

    Function DBOpensWithOutPassword(FilePathName As String, Password As String) As Boolean

        'function - 20170602-5.2
        'Returns True or False stating whether the database passed in
        'FilePath opens with a blank password.

        Dim DB As New SQLiteConnection
        Dim MyCmd As SQLiteCommand = Nothing
        Dim RowsRead As Object

        Try
            ' No Password key is used, so this succeeds only for a file that opens and accepts
            ' writes without a password.
            DB.ConnectionString = "Data Source=" & FilePathName & ";"
            DB.Open()
            MyCmd = DB.CreateCommand()
            ' This is the same write probe as in DBOpensWithPassword, with the same rule that the
            ' table name must not already exist.
            MyCmd.CommandText = "CREATE TABLE [PasswordTestTable] ([Name] TEXT NULL);"
            MyCmd.ExecuteNonQuery()
            MyCmd.CommandText = "DROP TABLE [PasswordTestTable];"
            MyCmd.ExecuteNonQuery()
            MyCmd.Dispose()
            DB.Dispose()
            'if we got here it is opening with no password
            DBOpensWithOutPassword = True
        Catch ex As Exception
            If MyCmd IsNot Nothing Then MyCmd.Dispose()
            DB.Dispose()
            'if we got an exception it is either already password protected
            '(not opening without a password), or it has other issues.
            DBOpensWithOutPassword = False
        End Try

    End Function


End Module
