Imports System.IO

''' <summary>
''' The program's ini values, kept once for the whole program. The ini file lies beside the
''' program and holds one Name=Value line for each value.
''' </summary>
Public Class ESSingleton
    Private Shared ReadOnly _instance As New ESSingleton()

    Public Property Key As String
    Public Property FrameworkPathV10 As String
    Public Property FrameworkPathV20 As String
    Public Property FrameworkPathV30 As String
    Public Property FrameworkPathV35 As String
    Public Property FrameworkPathV40 As String
    Public Property FrameworkPathV45 As String
    Public Property DefaultFramework As String

    Private Sub New()
        ReloadIniValues()
    End Sub

    Public Shared ReadOnly Property Instance() As ESSingleton
        Get
            Return _instance
        End Get
    End Property

    Private Shared ReadOnly Property IniFileName() As String
        Get
            Return Path.Combine(Application.StartupPath, "TELVILIO.ini")
        End Get
    End Property

    ''' <summary>
    ''' A value missing from the file, or a missing file, reads as an empty string.
    ''' </summary>
    Public Sub ReloadIniValues()
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If File.Exists(IniFileName) Then
            For Each line As String In File.ReadAllLines(IniFileName)
                Dim separator As Integer = line.IndexOf("="c)
                If separator > 0 Then values(line.Substring(0, separator).Trim) = line.Substring(separator + 1).Trim
            Next
        End If
        Key = ReadValue(values, "Key")
        FrameworkPathV10 = ReadValue(values, "FrameworkPathV10")
        FrameworkPathV20 = ReadValue(values, "FrameworkPathV20")
        FrameworkPathV30 = ReadValue(values, "FrameworkPathV30")
        FrameworkPathV35 = ReadValue(values, "FrameworkPathV35")
        FrameworkPathV40 = ReadValue(values, "FrameworkPathV40")
        FrameworkPathV45 = ReadValue(values, "FrameworkPathV45")
        DefaultFramework = ReadValue(values, "DefaultFramework")
    End Sub

    Public Sub SaveIniValues()
        File.WriteAllLines(IniFileName, New String() {"[TELVILIO]", _
            "Key=" & Key, _
            "FrameworkPathV10=" & FrameworkPathV10, _
            "FrameworkPathV20=" & FrameworkPathV20, _
            "FrameworkPathV30=" & FrameworkPathV30, _
            "FrameworkPathV35=" & FrameworkPathV35, _
            "FrameworkPathV40=" & FrameworkPathV40, _
            "FrameworkPathV45=" & FrameworkPathV45, _
            "DefaultFramework=" & DefaultFramework})
    End Sub

    Private Shared Function ReadValue(ByVal values As Dictionary(Of String, String), ByVal name As String) As String
        Dim value As String = Nothing
        If values.TryGetValue(name, value) Then Return value
        Return String.Empty
    End Function
End Class
