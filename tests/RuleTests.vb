Public Class RuleTests

    <Fact>
    Public Sub AssemblyListKeepsTheMainProgramFirstAndTheFrameworkOnlyWhenAsked()
        RunOnUiThread(
            Sub()
                Dim folder As String = MakeSample()
                Dim tree As New TreeView()
                Dim root As TreeNode = tree.Nodes.Add(Path.Combine(folder, "app.exe"))
                root.Nodes.Add("lib", "lib", 0).Nodes.Add("lib", "lib", 0)
                root.Nodes.Add("mscorlib", "mscorlib", 1)

                Dim files As List(Of String) = TreeviewUtils.GetAssemblyList(tree, False)
                Assert.Equal(New String() {Path.Combine(folder, "app.exe"), Path.Combine(folder, "lib.dll")}, files.ToArray())
                files = TreeviewUtils.GetAssemblyList(tree, True)
                Assert.Equal(3, files.Count)
                Assert.Equal("mscorlib.dll", Path.GetFileName(files(1)))
            End Sub)
    End Sub

    <Fact>
    Public Sub FindFullPathSearchesSubfoldersExecutablesParentsAndThenAsks()
        RunOnUiThread(
            Sub()
                Dim folder As String = MakeSample()
                Dim name As String = "x" & Guid.NewGuid().ToString("N")
                Dim main As String = Path.Combine(folder, "sub", "app.exe")
                Directory.CreateDirectory(Path.Combine(folder, "sub", "deep"))
                Directory.CreateDirectory(Path.Combine(folder, "other"))
                File.WriteAllText(Path.Combine(folder, "sub", "deep", name & "a.dll"), "")
                File.WriteAllText(Path.Combine(folder, "sub", name & "b.exe"), "")
                File.WriteAllText(Path.Combine(folder, "other", name & "c.dll"), "")

                Assert.Equal(Path.Combine(folder, "sub", "deep", name & "a.dll"), TreeviewUtils.FindFullPath(main, name.ToUpper() & "A"))
                Assert.Equal(Path.Combine(folder, "sub", name & "b.exe"), TreeviewUtils.FindFullPath(main, name & "b"))
                Assert.Equal(Path.Combine(folder, "other", name & "c.dll"), TreeviewUtils.FindFullPath(main, name & "c"))
                Using dialogs As New Dialogs()
                    dialogs.Expect("Library not found", "No")
                    Assert.Equal("", TreeviewUtils.FindFullPath(main, name & "d"))
                    Assert.Empty(dialogs.Answered.Where(Function(a) Not a.StartsWith("Library not found")))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub IniValuesAreReadByNameAndMissingOnesAreEmpty()
        Dim ini As String = Path.Combine(Application.StartupPath, "TELVILIO.ini")
        Try
            File.WriteAllLines(ini, New String() {"[TELVILIO]", "Key = ABCD-1234", "FrameworkPathV40=/opt/framework/v4.0", "; a comment"})
            ESSingleton.Instance.ReloadIniValues()
            Assert.Equal("ABCD-1234", ESSingleton.Instance.Key)
            Assert.Equal("/opt/framework/v4.0", ESSingleton.Instance.FrameworkPathV40)
            Assert.Equal("", ESSingleton.Instance.FrameworkPathV20)

            File.Delete(ini)
            ESSingleton.Instance.ReloadIniValues()
            Assert.Equal("", ESSingleton.Instance.Key & ESSingleton.Instance.FrameworkPathV40)
        Finally
            File.Delete(ini)
            ESSingleton.Instance.ReloadIniValues()
        End Try
    End Sub

    <Fact>
    Public Sub RegistryValueIsTheDefaultBeforeTheProgramsKeyExists()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\QuaveTia", False)
        Assert.Equal("default", RegistryAccess.GetStringRegistryValue("DotNETFuze", "Value", "default"))
    End Sub

    <Fact>
    Public Sub FrameworkVersionsListTheInstalledVersionFolders()
        Dim versions As String() = FrameworkVersions.GetVersionsCSV().Split(","c)
        Assert.True(versions.Length > TELVILIO.My.MySettings.Default.FrameworkIndex)
        Assert.All(versions, Sub(v) Assert.True(Directory.Exists(Path.Combine(Path.GetDirectoryName(Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory().TrimEnd("/"c)), v))))
    End Sub
End Class
