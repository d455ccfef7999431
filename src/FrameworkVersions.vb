Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Public Class FrameworkVersions
    ''' <summary>
    ''' The .NET Framework versions installed here, comma separated: the version folders beside the
    ''' running runtime's folder (v2.0.50727, v3.5, v4.0.30319 on Windows; 2.0-api to 4.8-api and
    ''' 4.5 under Mono).
    ''' </summary>
    Public Shared Function GetVersionsCSV() As String
        Dim runtimeFolder As String = RuntimeEnvironment.GetRuntimeDirectory().TrimEnd(Path.DirectorySeparatorChar)
        Dim versions As New List(Of String)
        For Each folder As String In Directory.GetDirectories(Path.GetDirectoryName(runtimeFolder))
            If Regex.IsMatch(Path.GetFileName(folder), "^v?\d") Then versions.Add(Path.GetFileName(folder))
        Next
        Return String.Join(",", versions)
    End Function
End Class
