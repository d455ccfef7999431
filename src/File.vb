Class QuaveTiaRegistryException : Inherits ApplicationException
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
End Class

Public Class RegistryAccess
    Private Const SOFTWARE_KEY As String = "Software"
    Private Const COMPANY_NAME As String = "QuaveTia"
    Private Const APPLICATION_NAME As String = "DotNETFuze"


    Public Shared Function GetStringRegistryValue(ByVal key As String, ByVal subkey As String, ByVal defaultValue As String) As String
        Dim result As String = defaultValue
        Try
            ' A key that is missing, as on the first run, leaves the default value.
            Using softwareKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SOFTWARE_KEY, False), companyKey As Microsoft.Win32.RegistryKey = softwareKey?.OpenSubKey(COMPANY_NAME), sKey As Microsoft.Win32.RegistryKey = companyKey?.OpenSubKey(key, False)
                If sKey IsNot Nothing Then
                    For Each skey2 As String In sKey.GetValueNames()
                        If skey2 = subkey Then
                            result = DirectCast(sKey.GetValue(skey2), String)
                        End If
                    Next
                End If
            End Using
            Return result
        Catch ex As Exception
            Dim myexception As QuaveTiaRegistryException = New QuaveTiaRegistryException("Congratulations! You have found an error in our program! Maybe the key wasn't there?? Please inform Evmeren about this wonderfull news", ex)
            myexception.HelpLink = "http://www.quavetia.example"
            Throw myexception
        End Try
    End Function

    Public Shared Sub SetStringRegistryValue(ByVal key As String, ByVal subkey As String, ByVal stringValue As String)
        ' The company and application keys are made when they are missing.
        Using softwareKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SOFTWARE_KEY, True), sKey As Microsoft.Win32.RegistryKey = softwareKey.CreateSubKey(COMPANY_NAME)
            Dim userName As String = System.Environment.UserDomainName + "\" + System.Environment.UserName
            If Not sKey Is Nothing Then
                Dim security As New System.Security.AccessControl.RegistrySecurity()
                security.AddAccessRule(New System.Security.AccessControl.RegistryAccessRule(userName _
                , System.Security.AccessControl.RegistryRights.QueryValues _
                Or System.Security.AccessControl.RegistryRights.EnumerateSubKeys _
                Or System.Security.AccessControl.RegistryRights.Notify _
                Or System.Security.AccessControl.RegistryRights.Delete _
                Or System.Security.AccessControl.RegistryRights.ReadPermissions, System.Security.AccessControl.InheritanceFlags.None _
                , System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))

                Using sApp As Microsoft.Win32.RegistryKey = sKey.CreateSubKey(key)
                    If sApp IsNot Nothing Then
                        ' Assign security before setting values!
                        sApp.SetAccessControl(security)
                        ' Setting values
                        sApp.SetValue(subkey, stringValue)
                    End If
                End Using
            End If
        End Using
    End Sub
    
    Private Shared Function GenerateHash(ByVal SourceText As String) As String
        ' Create UnicodeEncoder to be able to generate byte() cause the input needs to be byte()
        Dim encoder As New System.Text.UnicodeEncoding()

        ' Create byte array of source data in unicode
        Dim sourceBytes As Byte() = encoder.GetBytes(SourceText)
        ' Create the Hash algorithm; MD5 because that is pretty much standard
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()

        ' Create resulting byte array representing the hashed string
        Dim resultArray As Byte() = md5.ComputeHash(sourceBytes)

        ' Create our resulting base64 string and return it
        Dim resultString As String = System.Convert.ToBase64String(resultArray)
        Return resultString
    End Function

    'Check Registration
    Public Shared Function CheckRegistered() As Boolean
        Dim result As Boolean = False
        Try
            Dim sKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SOFTWARE_KEY, False).OpenSubKey("Classes").OpenSubKey(".fp", False)
            If sKey IsNot Nothing Then
                ' Create the Hash algorithm; MD5 because that is pretty much standard
                Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()

                ' Compare Hash(SourceText) with the stored result
                Dim key2 As String = CStr(sKey.GetValue("fp"))
                result = (key2 = GenerateHash("evmeren"))
            End If
            Return result
        Catch ex As Exception
            Dim myexception As QuaveTiaRegistryException = New QuaveTiaRegistryException("Congratulations! You have found an error in our program! Maybe the key wasn't there?? Please inform Evmeren about this wonderfull news")
            myexception.HelpLink = "http://www.quavetia.example"
            Throw myexception
        End Try
    End Function

End Class
