Public Class LicenceTests

    <Fact>
    Public Sub RegistrationOKRefusesWhatWasNotIssued()
        Dim licence As String = Path.GetTempFileName()
        Try
            File.WriteAllText(licence, "ABCD-1234")
            Assert.False(Crypt.RegistrationOK(licence, "ABCD-1234", Environment.MachineName))
            File.WriteAllText(licence, Environment.MachineName)
            Assert.False(Crypt.RegistrationOK(licence, "ABCD-1234", Environment.MachineName))
            Assert.False(Crypt.RegistrationOK(licence, "", Environment.MachineName))
            Assert.False(Crypt.RegistrationOK(licence & ".missing", "ABCD-1234", Environment.MachineName))
        Finally
            File.Delete(licence)
        End Try
    End Sub

    <Fact>
    Public Sub UnmatchedLicenceFileWarnsAndCloses()
        Dim licence As String = Path.Combine(Application.StartupPath, "license.license")
        RunOnUiThread(
            Sub()
                Using service As New StandInService("1.0.0"), dialogs As New Dialogs()
                    File.WriteAllText(licence, "not issued for this machine")
                    Try
                        dialogs.Expect("License expired", "No")
                        dialogs.Expect("TELVILIO .NET FuZe registration", "Cancel")
                        dialogs.Expect("Trial limitations", "OK")
                        Dim form As New MainForm()
                        form.Show()
                        dialogs.WaitUntilAnswered()
                        service.WaitForLine("Usage report")
                        Assert.StartsWith("Trial limitations: Licensefile and regcode do not match or are invalid", dialogs.Answered(2))
                        Assert.True(form.IsDisposed)
                    Finally
                        File.Delete(licence)
                    End Try
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpBandOpensLicenceAboutAndManual()
        Dim reader As String = Path.Combine(Path.GetTempPath(), "fuze" & Guid.NewGuid().ToString("N"))
        Dim opened As String = Path.Combine(reader, "opened.txt")
        Directory.CreateDirectory(reader)
        File.WriteAllText(Path.Combine(reader, "AcroRd32.exe"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & opened & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(reader, "AcroRd32.exe")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", reader & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        WithMainWindow("1.0.0",
            Sub(form, dialogs, service)
                Dim licence As FrmLicense = Nothing
                Dim about As FrmAbout = Nothing
                Try
                    dialogs.Expect("TELVILIO .NET FuZe registration", Sub(f)
                                                                          licence = CType(f, FrmLicense)
                                                                          licence.TxtKey.Text = "ABCD-1234"
                                                                          licence.btnOK.PerformClick()
                                                                      End Sub)
                    ClickItem(form.vmcHelp, "License")
                    dialogs.Expect("Info", Sub(f)
                                               about = CType(f, FrmAbout)
                                               about.btnOK.PerformClick()
                                           End Sub)
                    ClickItem(form.vmcHelp, "Info")
                    dialogs.WaitUntilAnswered()
                    Assert.Equal("This copy of TELVILIO .NET FuZe is not registered.", licence.LblStatus.Text)
                    Assert.Equal(Environment.MachineName, licence.LblMachine.Text)
                    Assert.Equal(DialogResult.OK, licence.DialogResult)
                    Assert.Contains("Key=ABCD-1234", File.ReadAllLines(Path.Combine(Application.StartupPath, "TELVILIO.ini")))
                    Assert.Equal("Version 1.0", about.LblVersion.Text)

                    ClickItem(form.vmcHelp, "Help")
                    Dialogs.WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllText(opened).Length > 0)
                    Assert.Equal(Path.Combine(Application.StartupPath, "TELVILIO Linker Manual.pdf"), File.ReadAllText(opened).Trim())
                Finally
                    File.Delete(Path.Combine(Application.StartupPath, "TELVILIO.ini"))
                    ESSingleton.Instance.ReloadIniValues()
                End Try
            End Sub)
    End Sub
End Class
