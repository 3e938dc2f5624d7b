Imports System.IO
Imports System.Security.Cryptography

Module mod_EncryptionFunctions

   Public EnteredPwd As String = ""         ' When allowing Access


   Public TripleDes As New TripleDESCryptoServiceProvider


   Public Function FilenameIsOK(ByVal fileNameAndPath As String) As Boolean
      Dim fileName As String = fileNameAndPath
      Dim pathPart As String = String.Empty
      Dim separatorChar As Char = Path.DirectorySeparatorChar

      'get the file name and path
      Dim delimitedArray As String() = fileNameAndPath.Split(separatorChar)

      If delimitedArray.Length > 1 Then
         fileName = delimitedArray(delimitedArray.Length - 1)
         pathPart = String.Join(CStr(separatorChar), delimitedArray, 0, delimitedArray.Length - 1)
      End If

      'check for errors in file name
      For Each c As Char In Path.GetInvalidFileNameChars
         If fileName.Contains(c) Then
            'there is an invalid char in the file name
            Return False
         End If
      Next

      For Each c As Char In Path.GetInvalidPathChars
         If pathPart.Contains(c) Then
            'there is an invalid char in the path
            Return False
         End If
      Next
      Return True
   End Function

   Public Function checkAlphaNumeric(ByVal inputText As String, Optional ByVal FirstCharMustBeLetter As Boolean = True) As Boolean
      Dim c As Integer
      Dim s1, s2 As String
      Dim OK_AlphaNumeric, OK_FirstChar As Boolean
      OK_AlphaNumeric = False
      OK_FirstChar = False
      For c = 1 To inputText.Length
         s1 = Mid(inputText, c, 1)
         s2 = Mid(inputText, c + 1, Len(inputText))
         If c = 1 Then
            If s1 Like "[A-Z]" Or s1 Like "[a-z]" Then
               OK_FirstChar = True
            Else
               OK_FirstChar = False
            End If
         End If
         If s1 Like "[A-Z]" Or s1 Like "[a-z]" Then
            OK_AlphaNumeric = True
         ElseIf (s1 Like "#") Then
            'it is an alph-numeric
            OK_AlphaNumeric = True
         ElseIf (s1 Like "_") Then
            OK_AlphaNumeric = True
         ElseIf (s1 Like " ") Then
            OK_AlphaNumeric = True
         Else
            OK_AlphaNumeric = False
            'Failed, not AlphaNumeric
            Return OK_AlphaNumeric
         End If
      Next c
      If OK_FirstChar = False And FirstCharMustBeLetter = True Then
         'Failed, first char is numeric
         Return False
      Else
         Return OK_AlphaNumeric
      End If

   End Function

   Public Function Get_UserID_From_Encrypted_UserID(ByVal EncryptedUserID As String) As String
      Dim UserID_Key As String = "<USER_ID_KEY>" ' used for UserID
      Dim UserID As String = ""
      If EncryptedUserID <> "" Then
         Return mod_EncryptionFunctions.StringDecrypt(EncryptedUserID, UserID_Key)
      Else
         Return ""
      End If
   End Function

   Public Function Get_CompanyID_From_Encrypted_CompanyID(ByVal EncryptedCompanyID As String) As String
      Dim CompanyID_Key As String = "<COMPANY_ID_KEY>" ' used for compnay ID like dotCattle ID code
      Dim CompanyID As String = ""
      If EncryptedCompanyID <> "" Then
         Return mod_EncryptionFunctions.StringDecrypt(EncryptedCompanyID, CompanyID_Key)
      Else
         Return ""
      End If
   End Function


   Public Function Generate_dotCattle_CompanyID_Code(ByVal CompanyID As String) As String
      Dim CompanyID_Key As String = "<COMPANY_ID_KEY>" ' used for compnay ID like dotCattle ID code
      If CompanyID <> "" Then
         Return mod_EncryptionFunctions.StringEncrypt(CompanyID, CompanyID_Key)
      Else
         Return ""
      End If
   End Function

   Public Sub Decrypt_Farm_Access_Code(ByVal Encrypted_Code As String, ByRef Start_Date As Date, ByRef End_Date As Date, ByRef User_ID As String, ByRef Company_ID As String, ByRef Access_Exp_Date As Date)
      Dim Access_Key As String = "<FARM_ACCESS_KEY>" ' used to encrypt the Access Code for a Farm to allow Access
      Dim Decrypted_String As String = mod_EncryptionFunctions.StringDecrypt(Encrypted_Code, Access_Key)
      Dim Items() As String
      Dim Delimitter() As String = {"||"}

      If Decrypted_String = "" Then
         Access_Exp_Date = #1/1/1000#
         Exit Sub
      Else
         Items = Decrypted_String.Split(Delimitter, StringSplitOptions.None)
      End If

      Try
         Start_Date = DateTime.FromOADate(Items(0))
      Catch ex As Exception
         Access_Exp_Date = #1/1/1000#
         Exit Sub
      End Try
      Try
         End_Date = DateTime.FromOADate(Items(1))
      Catch ex As Exception
         Access_Exp_Date = #1/1/1000#
         Exit Sub
      End Try
      Try
         If Items(2) = "-" Then
            User_ID = "NONE"
         Else
            User_ID = Items(2)
         End If
      Catch ex As Exception
         Access_Exp_Date = #1/1/1000#
         Exit Sub
      End Try
      Try
         Company_ID = Items(3)
      Catch ex As Exception
         Access_Exp_Date = #1/1/1000#
         Exit Sub
      End Try
      Try
         Access_Exp_Date = DateTime.FromOADate(Items(4))
      Catch ex As Exception
         Access_Exp_Date = #1/1/1000#
      End Try
   End Sub


   Public Function GetFeedPasswordHash(ByVal userPWD As String) As String
      Try
         Dim md5Bytes() As Byte = Text.Encoding.UTF8.GetBytes(userPWD & "<FEED_PASSWORD_SALT>")
         Dim md5 As New Security.Cryptography.MD5CryptoServiceProvider()
         Dim md5Digest() As Byte = md5.ComputeHash(md5Bytes)
         Dim md5StrTemp As String = Replace(BitConverter.ToString(md5Digest), "-", "")
         Return md5StrTemp.Substring(0, 16)
      Catch ex As Exception
         Return ""
      End Try
   End Function


   Public Function GetHash(ByVal plainText As String) As String
      Try
         Dim md5Bytes() As Byte = Text.Encoding.UTF8.GetBytes(plainText)
         Dim md5 As New Security.Cryptography.MD5CryptoServiceProvider()
         Dim md5Digest() As Byte = md5.ComputeHash(md5Bytes)
         Dim md5StrTemp As String = Replace(BitConverter.ToString(md5Digest), "-", "")
         Return md5StrTemp
      Catch ex As Exception
         Return ""
      End Try
   End Function


   Public Function StringEncrypt(ByVal plainText As String, ByVal keyText As String) As String
      Try
         ' Remove any null characters.
         Dim noNulls As String = plainText.Replace(vbNullChar, "")
         ' Convert the plain text string into a byte array.
         Dim plainTextBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(plainText)

         ' Convert the key string into a byte array.
         Dim keyBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(GetHash(keyText))

         ' Create the Initialization Vector (IV).
         Dim ivBytes() As Byte = _
             {&H30, &H3D, &H4E, &H93, &H16, &H6E, &H28, &H4, _
              &H56, &H35, &H63, &H2C, &HEA, &HBA, &H16, &H7A}

         ' Initialize an encryptor.
         Dim cryptor As New RijndaelManaged
         Dim ms As New MemoryStream
         Dim encryptor As ICryptoTransform = cryptor.CreateEncryptor(keyBytes, ivBytes)
         Dim cs As New CryptoStream(ms, _
             encryptor, CryptoStreamMode.Write)

         ' Encrypt the data.
         cs.Write(plainTextBytes, 0, plainTextBytes.Length)
         cs.FlushFinalBlock()

         ' Unload it into a string.
         Dim result As String = Convert.ToBase64String(ms.ToArray)
         ms.Close()
         cs.Close()
         Return result

      Catch ex As Exception
         Return ""
      End Try
   End Function

   Public Function StringDecrypt(ByVal encrypted As String, ByVal keyText As String) As String
      Try
         ' Convert the encrypted string into a byte array.
         Dim encryptedBytes() As Byte = Convert.FromBase64String(encrypted)

         ' Convert the key string into a byte array.
         Dim keyBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(GetHash(keyText))

         ' Create the IV.
         Dim ivBytes() As Byte = _
             {&H30, &H3D, &H4E, &H93, &H16, &H6E, &H28, &H4, _
              &H56, &H35, &H63, &H2C, &HEA, &HBA, &H16, &H7A}

         ' Create an array to hold the decrypted data.
         ' It will be no longer than the encrypted value.
         Dim resultBytes(0 To encryptedBytes.Length - 1) As Byte

         ' Initialize the decryptor.
         Dim cryptor As New RijndaelManaged
         Dim ms As New MemoryStream(encryptedBytes)
         Dim decryptor As ICryptoTransform = cryptor.CreateDecryptor(keyBytes, ivBytes)

         Dim cs As New CryptoStream(ms, decryptor, CryptoStreamMode.Read)

         ' Decrypt into the result array.
         cs.Read(resultBytes, 0, resultBytes.Length)
         ms.Close()
         cs.Close()

         ' Convert the result into a string.
         Dim result As String = System.Text.Encoding.UTF8.GetString(resultBytes)
         Return result.Replace(vbNullChar, "")

      Catch ex As Exception
         Return ""
      End Try
   End Function

End Module
