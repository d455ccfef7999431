Imports System.IO

''' <summary>
''' Reports the program's use and builds to the vendor's web service and asks it for the latest
''' version.
''' </summary>
Public Class WebserviceCaller
    Private ReadOnly service As New Obrino.ServiceQuaveTia()

    ''' <summary>
    ''' The latest version that CheckVersion got from the service.
    ''' </summary>
    Public Property RetrievedVersionString As String

    Public Sub ReportFuZeUse()
        service.ReportUse()
    End Sub

    Public Sub ReportFuzeBuild(ByVal assembly As String)
        service.ReportBuild(Path.GetFileName(assembly))
    End Sub

    ''' <summary>
    ''' True when the service's latest version is newer than this program's.
    ''' </summary>
    Public Function CheckVersion() As Boolean
        RetrievedVersionString = service.GetLatestVersion()
        Return New Version(RetrievedVersionString) > GetType(WebserviceCaller).Assembly.GetName().Version
    End Function
End Class
