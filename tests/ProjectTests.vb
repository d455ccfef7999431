Public Class ProjectTests

    <Fact>
    Public Sub AddingTheExeFillsTreeListAndOutputPath()
        Dim folder As String = MakeSample()
        Dim app As String = Path.Combine(folder, "app.exe")
        Dim [lib] As String = Path.Combine(folder, "lib.dll")
        File.WriteAllText(Path.Combine(folder, "notnet.exe"), "not an assembly")
        WithMainWindow("1.0.0",
            Sub(form, dialogs, service)
                AddFile(form, dialogs, app)
                Assert.Equal(app, form.TextBoxMainAssembly.Text)
                Dim root As TreeNode = form.TreeViewDependencies.Nodes.Cast(Of TreeNode).Single()
                Assert.Equal(app, root.Text)
                Assert.Equal(0, root.Nodes("lib").ImageIndex)
                Assert.Equal(1, root.Nodes("mscorlib").ImageIndex)
                Assert.Equal(New Object() {[lib]}, form.ListAssembly.Items.Cast(Of Object).ToArray())
                Assert.Equal(Path.Combine(folder, "app_FuZed.exe"), form.TxtOutputPath.Text)

                ' Delete removes the selected assembly; Add exe/dll adds a dll again.
                form.ListAssembly.SelectedIndex = 0
                Dialogs.Raise(form.ListAssembly, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                Assert.Empty(form.ListAssembly.Items)
                AddFile(form, dialogs, [lib])
                Assert.Equal(New Object() {[lib]}, form.ListAssembly.Items.Cast(Of Object).ToArray())

                ' A main file that is not a .NET assembly is refused with a warning.
                form.TextBoxMainAssembly.Clear()
                dialogs.ExpectFile("Open", form.OpenFileDialogAddAssemblies, Path.Combine(folder, "notnet.exe"))
                dialogs.Expect("not a suitable dotNET assembly", "OK")
                form.ButAddFile.PerformClick()
                dialogs.WaitUntilAnswered()
            End Sub)
    End Sub

    <Fact>
    Public Sub MergeWritesASignedExeThatRunsWithoutTheDll()
        Dim folder As String = MakeSample()
        Dim key As String = Path.Combine(folder, "key.snk")
        Using rsa As New Security.Cryptography.RSACryptoServiceProvider(1024)
            File.WriteAllBytes(key, rsa.ExportCspBlob(True))
        End Using
        WithMainWindow("1.0.0",
            Sub(form, dialogs, service)
                AddFile(form, dialogs, Path.Combine(folder, "app.exe"))
                form.cbxPlatform.SelectedIndex = 0
                form.ChkSignKeyFile.Checked = True
                form.TxtKeyFile.Text = key
                form.btnMerge.PerformClick()

                ' Merge returns once the merger is done: the output is whole and signed with the key.
                Dim progress As FrmProgressInfo = CType(Dialogs.Field(form, "progress"), FrmProgressInfo)
                Dim merged As String = Path.Combine(folder, "app_FuZed.exe")
                Assert.True(progress.Visible)
                Assert.Contains("Adding assembly: " & Path.Combine(folder, "lib.dll"), progress.ListProgress.Items.Cast(Of String))
                Assert.Contains("Ready", progress.ListProgress.Items.Cast(Of String))
                Assert.Equal(8, Reflection.AssemblyName.GetAssemblyName(merged).GetPublicKeyToken().Length)
                Assert.Equal("Build report 1: app.exe", service.WaitForLine("Build report"))

                ' The merged exe runs alone in a folder of its own.
                Dim alone As String = Path.Combine(folder, "alone", "app_FuZed.exe")
                Directory.CreateDirectory(Path.GetDirectoryName(alone))
                File.Copy(merged, alone)
                Dim run As New ProcessStartInfo(alone) With {.UseShellExecute = False, .RedirectStandardOutput = True}
                Using merge As Process = Process.Start(run)
                    Assert.Equal("hello from lib", merge.StandardOutput.ReadToEnd().Trim())
                End Using
                progress.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub MergeChecksStopABadMerge()
        Dim folder As String = MakeSample()
        WithMainWindow("1.0.0",
            Sub(form, dialogs, service)
                AddFile(form, dialogs, Path.Combine(folder, "app.exe"))
                Dim output As String = form.TxtOutputPath.Text

                form.TxtOutputPath.Text = ""
                dialogs.Expect("No output name", "OK")
                form.btnMerge.PerformClick()
                dialogs.WaitUntilAnswered()

                form.TxtOutputPath.Text = output
                dialogs.Expect("Platform missing.", "OK")
                form.btnMerge.PerformClick()
                dialogs.WaitUntilAnswered()

                form.cbxPlatform.SelectedIndex = 0
                form.ChkGenerateLog.Checked = True
                dialogs.Expect("Logfile not specified.", "OK")
                form.btnMerge.PerformClick()
                dialogs.WaitUntilAnswered()

                form.ChkGenerateLog.Checked = False
                form.TxtOutputPath.Text = folder & Path.DirectorySeparatorChar
                dialogs.Expect("Error", "OK")
                form.btnMerge.PerformClick()
                dialogs.WaitUntilAnswered()

                form.TxtOutputPath.Text = output
                form.TxtKeyFile.Text = Path.Combine(folder, "missing.snk")
                dialogs.Expect("Error", "OK")
                form.btnMerge.PerformClick()
                dialogs.WaitUntilAnswered()

                Assert.Equal("Error: " & TELVILIO.My.Resources.Messages.Error_NoOutputPath, dialogs.Answered(6))
                Assert.Equal("Error: " & TELVILIO.My.Resources.Messages.Error_KeyFileNotExists, dialogs.Answered(7))
                Assert.False(File.Exists(output))

                ' The merger refuses a key file that holds no key: the progress shows the failure.
                File.WriteAllText(form.TxtKeyFile.Text, "no key")
                form.ChkSignKeyFile.Checked = True
                form.btnMerge.PerformClick()
                Dim progress As FrmProgressInfo = CType(Dialogs.Field(form, "progress"), FrmProgressInfo)
                Assert.Contains("ERROR: " & TELVILIO.My.Resources.Messages.Error_CantMerge, progress.ListProgress.Items.Cast(Of String))
                Assert.DoesNotContain("Ready", progress.ListProgress.Items.Cast(Of String))
                progress.Close()

                ' Without the merger the merge stops, and the form is usable again.
                Dim merger As String = Path.Combine(Application.StartupPath, "ILMerge.exe")
                File.Move(merger, merger & ".away")
                Try
                    dialogs.Expect("FuZe cannot continue", "OK")
                    form.btnMerge.PerformClick()
                    dialogs.WaitUntilAnswered()
                Finally
                    File.Move(merger & ".away", merger)
                End Try
                Assert.True(form.btnMerge.Enabled AndAlso form.ButAddFile.Enabled)
                Assert.Equal(Cursors.Default, form.Cursor)
            End Sub)
    End Sub

    <Fact>
    Public Sub KeyLogAndOutputButtonsFillTheirFields()
        Dim folder As String = MakeSample()
        Dim key As String = Path.Combine(folder, "key.snk")
        File.WriteAllText(key, "key")
        WithMainWindow("1.0.0",
            Sub(form, dialogs, service)
                dialogs.ExpectFile("Open", form.OpenFileDialogAddAssemblies, key)
                form.ButKeyFile.PerformClick()
                dialogs.ExpectFile("Open", form.OpenFileDialogAddAssemblies, Path.Combine(folder, "fuze.log"))
                form.ButLogFile.PerformClick()
                dialogs.ExpectFile("Select a filename", form.SaveFileDialog, Path.Combine(folder, "out.exe"))
                form.ButOutputPath.PerformClick()
                dialogs.WaitUntilAnswered()

                Assert.Equal(key, form.TxtKeyFile.Text)
                Assert.True(form.ChkSignKeyFile.Checked AndAlso form.TxtKeyFile.Enabled AndAlso form.ChkDelayedSign.Enabled)
                Assert.Equal(Path.Combine(folder, "fuze.log"), form.TxtLogFile.Text)
                Assert.True(form.ChkGenerateLog.Checked AndAlso form.TxtLogFile.Enabled)
                Assert.Equal(Path.Combine(folder, "out.exe"), form.TxtOutputPath.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SavedProjectReopensWithEveryField()
        Dim folder As String = MakeSample()
        Dim project As String = Path.Combine(folder, "sample.telvilio")
        Dim projectAs As String = Path.Combine(folder, "copy.telvilio")
        Dim fresh As String = Path.Combine(folder, "new.telvilio")
        WithMainWindow("1.0.0",
            Sub(form, dialogs, service)
                AddFile(form, dialogs, Path.Combine(folder, "app.exe"))
                form.ChkSignKeyFile.Checked = True
                form.TxtKeyFile.Text = Path.Combine(folder, "key.snk")
                form.ChkGenerateLog.Checked = True
                form.TxtLogFile.Text = Path.Combine(folder, "fuze.log")
                form.CboDebug.Text = "True"

                dialogs.ExpectFile("Select a filename for the TELVILIO project", form.SaveFileDialog, project)
                dialogs.Expect("Save successfull", "OK")
                ClickItem(form.vmcProjects, "Save project")
                dialogs.ExpectFile("Select a filename for the TELVILIO project", form.SaveFileDialog, projectAs)
                ClickItem(form.vmcProjects, "Save project as")
                dialogs.Expect("Start new project?", "Yes")
                ClickItem(form.vmcProjects, "New project")
                dialogs.WaitUntilAnswered()
                Assert.Equal("", form.TextBoxMainAssembly.Text & form.TxtKeyFile.Text & form.TxtLogFile.Text & form.TxtOutputPath.Text)

                ' The new project saves none of the old one's files.
                AddFile(form, dialogs, Path.Combine(folder, "lib.dll"))
                dialogs.ExpectFile("Select a filename for the TELVILIO project", form.SaveFileDialog, fresh)
                dialogs.Expect("Save successfull", "OK")
                ClickItem(form.vmcProjects, "Save project")
                dialogs.WaitUntilAnswered()
                Using stream As FileStream = File.OpenRead(fresh)
                    Dim saved As TELVILIOLinkerProject = CType(New Xml.Serialization.XmlSerializer(GetType(TELVILIOLinkerProject)).Deserialize(stream), TELVILIOLinkerProject)
                    Assert.Equal(New String() {Path.Combine(folder, "lib.dll")}, saved.Files.Select(Function(f) f.FileName).ToArray())
                End Using

                For Each saved As String In New String() {project, projectAs}
                    dialogs.ExpectFile("Select an TELVILIO project file", form.OpenFileDialog, saved)
                    ClickItem(form.vmcProjects, "Open project")
                    dialogs.WaitUntilAnswered()
                    Assert.Equal(Path.Combine(folder, "app.exe"), form.TextBoxMainAssembly.Text)
                    Assert.Equal(Path.Combine(folder, "key.snk"), form.TxtKeyFile.Text)
                    Assert.Equal(Path.Combine(folder, "fuze.log"), form.TxtLogFile.Text)
                    Assert.Equal(Path.Combine(folder, "app_FuZed.exe"), form.TxtOutputPath.Text)
                    Assert.True(form.ChkSignKeyFile.Checked AndAlso form.ChkGenerateLog.Checked)
                    Assert.Equal("True", form.CboDebug.Text)
                    form.TxtOutputPath.Clear()
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub OptionsAreSavedAndShownWhenReopened()
        WithMainWindow("1.0.0",
            Sub(form, dialogs, service)
                Dim shown As String = Nothing
                Try
                    dialogs.Expect("Options for TELVILIO .NET FuZe", Sub(f)
                                                                         CType(f, FrmOptions).TextBoxFramework20.Text = "/opt/framework/v2.0"
                                                                         CType(f, FrmOptions).btnClose.PerformClick()
                                                                     End Sub)
                    dialogs.Expect("", "OK")
                    ClickItem(form.vmcProjects, "Options")
                    dialogs.WaitUntilAnswered()
                    Assert.Equal("Changes saved!", dialogs.Answered(3).Substring(2))

                    ESSingleton.Instance.FrameworkPathV20 = ""
                    ESSingleton.Instance.ReloadIniValues()
                    dialogs.Expect("Options for TELVILIO .NET FuZe", Sub(f)
                                                                         shown = CType(f, FrmOptions).TextBoxFramework20.Text
                                                                         f.Close()
                                                                     End Sub)
                    ClickItem(form.vmcProjects, "Options")
                    dialogs.WaitUntilAnswered()
                    Assert.Equal("/opt/framework/v2.0", shown)
                Finally
                    File.Delete(Path.Combine(Application.StartupPath, "TELVILIO.ini"))
                    ESSingleton.Instance.ReloadIniValues()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub IncludingTheFrameworkAsksTheUnlicensedVersionToRegister()
        WithMainWindow("1.0.0",
            Sub(form, dialogs, service)
                dialogs.Expect("Unlicensed limitations!", "Cancel")
                Dialogs.Raise(form.cbxIncludeFramework, "OnClick", EventArgs.Empty)
                dialogs.WaitUntilAnswered()
                Assert.True(form.cbxIncludeFramework.Checked)

                ClickItem(form.vmcProjects, "Exit")
                Assert.True(form.IsDisposed)
            End Sub)
    End Sub
End Class
