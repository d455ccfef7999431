Imports System.Net
Imports System.Net.Sockets

Public Class WebServiceTests

    <Fact>
    Public Sub UsageAndBuildReportsReachTheService()
        Using service As New StandInService("1.0.0")
            Dim caller As New WebserviceCaller()
            caller.ReportFuZeUse()
            Assert.Equal("Usage report 1", service.WaitForLine("Usage report"))
            caller.ReportFuzeBuild(Path.Combine(Path.GetTempPath(), "sample", "app.exe"))
            Assert.Equal("Build report 1: app.exe", service.WaitForLine("Build report"))
        End Using
    End Sub

    <Fact>
    Public Sub CheckVersionIsTrueOnlyForANewerVersion()
        Using service As New StandInService("9.0.0")
            Dim caller As New WebserviceCaller()
            Assert.True(caller.CheckVersion())
            Assert.Equal("9.0.0", caller.RetrievedVersionString)
        End Using
        Using service As New StandInService("1.0.0")
            Assert.False(New WebserviceCaller().CheckVersion())
        End Using
    End Sub

    <Fact>
    Public Sub WithNoServiceTheReportFailsWithAMessage()
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        TELVILIO.My.MySettings.Default("dotNetFuze_Obrino_ServiceQuaveTia") = String.Format("http://127.0.0.1:{0}/servicequavetia.asmx", port)
        Dim failure As WebException = Assert.Throws(Of WebException)(Sub() Call New WebserviceCaller().ReportFuZeUse())
        Assert.NotEmpty(failure.Message)
    End Sub

    <Fact>
    Public Sub StartShowsTheUpdateNoticeForANewerVersion()
        WithMainWindow("9.0.0",
            Sub(form, dialogs, service)
                Dim notice As FrmUpdate = Nothing
                Dialogs.WaitFor(Function()
                                    notice = Application.OpenForms.OfType(Of FrmUpdate).FirstOrDefault()
                                    Return notice IsNot Nothing
                                End Function)
                Assert.Equal("A new version of TELVILIO .NET FuZe is available: 9.0.0", CStr(notice.Invoke(Function() notice.LblNewVersion.Text)))
                notice.Invoke(Sub() notice.btnClose.PerformClick())
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdatesItemSaysUpToDateOrShowsTheNewVersion()
        WithMainWindow("1.0.0",
            Sub(form, dialogs, service)
                service.WaitForLine("Version check")
                Dialogs.WaitFor(Function() Not form.BackgroundWorker.IsBusy)
                dialogs.Expect("Version check complete", "OK")
                ClickItem(form.vmcHelp, "Updates")
                dialogs.WaitUntilAnswered()
                Assert.StartsWith("Version check complete: This version of TELVILIO .NET FuZe is up to date", dialogs.Answered(2))

                ' A version published since the start: the item waits for the check and shows the notice alone.
                Using newer As New StandInService("9.0.0")
                    dialogs.Expect("Update available", Sub(f) CType(f, FrmUpdate).btnClose.PerformClick())
                    ClickItem(form.vmcHelp, "Updates")
                    dialogs.WaitUntilAnswered()
                End Using
                Assert.Equal(4, dialogs.Answered.Count)
            End Sub)
    End Sub
End Class
