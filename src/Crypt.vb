Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class Crypt
    ''' <summary>
    ''' True only when the licence file holds what the vendor issues for this registration key on
    ''' this machine: the Base64 SHA-256 digest of the key and the upper-case machine name.
    ''' </summary>
    Public Shared Function RegistrationOK(ByVal licenseFile As String, ByVal key As String, ByVal machineName As String) As Boolean
        If String.IsNullOrEmpty(key) OrElse Not File.Exists(licenseFile) Then Return False
        Using sha As SHA256 = SHA256.Create()
            Dim issued As Byte() = sha.ComputeHash(Encoding.Unicode.GetBytes(key.Trim & "|" & machineName.ToUpperInvariant))
            Return File.ReadAllText(licenseFile).Trim = Convert.ToBase64String(issued)
        End Using
    End Function
End Class
