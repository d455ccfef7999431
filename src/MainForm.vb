' Collects a main executable and its referenced assemblies, shows their reference tree, gathers
' merge options and runs ILMerge.exe from the application folder as a separate process to produce
' one output assembly. On load it restores settings, fills the menus and framework list, checks a
' license file and starts an update check on the BackgroundWorker. Adding an executable calls
' LoadAssembliesToTreeview, which walks references through RecursiveLoadAssemblies and fills the
' tree, the assembly list and the current project; the shared AssemblyList and counter fields
' bound that walk. ButMerge_Click validates the inputs, builds the command line from the tree and
' option controls, and pumps messages until the merger exits. The project menu saves and loads the
' current project through Loader.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Threading
Imports Devv.Core.Utils
Imports Devv.Core.Erroo
Imports Devv.Core.Utils.AssemblyUtil
Imports Devv.Core.Utils.Status
Imports Devv.Core.Utils.Framework
Imports System.Runtime.InteropServices
Imports System.IO

Public Partial Class MainForm
    Inherits Form
    ''' <summary>
    ''' Standard Win32 nCmdShow values for ShowWindow: 7 shows the window minimized without
    ''' activating it, 1 shows it normally and 0 hides it.
    ''' </summary>
    Const SW_SHOWMINNOACTIVE As Integer = 7
    Const SW_SHOWNORMAL As Integer = 1
    Const SW_HIDE As Integer = 0

    ''' <summary>
    ''' Win32 call that returns the handle of the console window attached to this process, or zero
    ''' when there is none.
    ''' </summary>
    <DllImport("kernel32.dll", SetLastError:=True)> _
    Private Shared Function GetConsoleWindow() As IntPtr
    End Function

    ''' <summary>
    ''' Win32 call that changes a window's show state using one of the constants above; its result
    ''' is nonzero if the window was visible before the call.
    ''' </summary>
    <DllImport("user32.dll", SetLastError:=True)> _
    Private Shared Function ShowWindow(ByVal hwnd As IntPtr, ByVal nCmdShow As Integer) As Integer
    End Function

    ''' <summary>
    ''' A new instance is created on every merge click. The WorkerILMerge handlers also use it, so
    ''' they rely on a merge having created it first.
    ''' </summary>
    Private progress As FrmProgressInfo
    ''' <summary>
    ''' Receives a file entry for each added file and an assemblymember for each top-level reference
    ''' found. StartNewProject replaces it, SaveProject copies the controls into it, and LoadProject
    ''' fills it from a file.
    ''' </summary>
    Private currentproject As New TELVILIOLinkerProject
    ''' <summary>
    ''' The count of descents for RecursiveLoadAssemblies, reset for each tree that
    ''' LoadAssembliesToTreeview builds.
    ''' </summary>
    Private counter As Integer = 0
    ''' <summary>
    ''' Set in MainForm_Load. IncludeDependencies reads the framework folders from it, so that
    ''' method can only work after the form has loaded.
    ''' </summary>
    Dim telvilioInstance As ESSingleton
    ''' <summary>
    ''' Holds lowercase "name.dll" strings for references already placed in the tree. It is cleared
    ''' before each top-level reference, so it stops repeats only within one branch. SaveProject
    ''' also reads it.
    ''' </summary>
    Dim AssemblyList As New ArrayList()
    ''' <summary>
    ''' The use-report thread and the build-report thread are both stored here, and each start
    ''' overwrites the reference held by the previous one.
    ''' </summary>
    Dim trd As Thread
    ''' <summary>
    ''' Only BackgroundWorker_DoWork sets this, and only to True. Once a newer version has been
    ''' found, the Updates menu no longer shows its up-to-date message.
    ''' </summary>
    Private NewVersionAvailable As Boolean = False


#Region "Variables"

#End Region

    ''' <summary>
    ''' The order matters: settings are upgraded first, then the splash screen, the expiry check,
    ''' the restored options, the menus, the ini values, the license check and finally the update
    ''' check. Calling Close here only requests closing, so the rest of the handler still runs.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Upgrade runs only while the FirstRun setting is still true; clearing the flag makes
        ' later starts skip it.
        If My.Settings.FirstRun Then
            My.Settings.Upgrade()
            My.Settings.FirstRun = False
        End If

        ' First show the splash screen
        SplashScreen.ShowSplashScreen()

        SplashScreen.SetStatus("Starting...")

        Dim versions As String() = Nothing
        Dim installedframeworks As String
        ' Once the fixed date in dtExpireDate has passed, the user can choose between the purchase
        ' page (Yes) and the license dialog (No).
        Dim dtExpireDate As New Date(2013, 12, 1)

        If (dtExpireDate < DateTime.Now) Then

            If MessageBox.Show("This version is expired and will close, please click 'YES' to visit the purchasing site, click 'NO' to goto the registration screen", "License expired", MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Warning) = DialogResult.Yes Then
                System.Diagnostics.Process.Start("https://secure.avangate.com/order/checkout.php?PRODS=4570757&QTY=1&CART=1")
                Me.Close()
            Else

                Dim registerform As New FrmLicense
                ' If the license dialog returns OK the form closes; any other result lets loading
                ' continue.
                If registerform.ShowDialog = Windows.Forms.DialogResult.OK Then Me.Close()

            End If

        End If

        ' The version text of the running assembly is appended to the designer's title; the
        ' license markers are added after it further down.
        Me.Text = Me.Text & " " & GetFriendlyVersion(Assembly.GetExecutingAssembly())

        ChkCopyAttributes.Checked = My.Settings.CopyAttributes
        ChkUnionDuplicates.Checked = My.Settings.UnionDuplicates
        ' The comma-separated list is split into one combo item per piece, so "a,b" gives two
        ' items. An empty string still yields one empty item.
        installedframeworks = FrameworkVersions.GetVersionsCSV
        CboTargetFramework.Items.Clear()
        versions = installedframeworks.Split(",")
        For Each s As String In versions
            CboTargetFramework.Items.Add(s)
        Next
        ' Sorting is switched on after the items are added, so the stored FrameworkIndex refers to
        ' a position in the sorted list. It must be below the item count, or the assignment
        ' throws.
        CboTargetFramework.Sorted = True
        If CboTargetFramework.Items.Count > 0 Then CboTargetFramework.SelectedIndex = My.Settings.FrameworkIndex


        ' ButMerge_Click and SaveProject read this combo through its lowercased Text, comparing it
        ' to "true" and "false", so the item order must match this index choice.
        If My.Settings.Debug Then
            CboDebug.SelectedIndex = 0
        Else
            CboDebug.SelectedIndex = 1
        End If

        If Not String.IsNullOrEmpty(My.Settings.LastFolder) Then Me.OpenFileDialogAddAssemblies.InitialDirectory = My.Settings.LastFolder

        ToolStripStatusLabel.Text = "No file selected"

        ToolStripStatusLabelLastSaved.Text = "Project not saved yet"

        ' vmcProjects_VistaMenuItemClick dispatches on these caption strings, so a caption can
        ' only be changed together with the matching test there. The image indexes point into
        ' ImageList.
        Me.vmcProjects.Items.Add("New project", "Add a new merge/link project", Me.ImageList.Images(0))
        Me.vmcProjects.Items.Add("Open project", "Open an existing project", Me.ImageList.Images(1))
        Me.vmcProjects.Items.Add("Save project", "Save the current project", Me.ImageList.Images(8))
        Me.vmcProjects.Items.Add("Save project as", "Save the current project as", Me.ImageList.Images(8))

        Me.vmcProjects.Items.Add("Recent projects", "Open a recently openend project", Me.ImageList.Images(2))
        Me.vmcProjects.Items.Add("Options", "Options for TELVILIO .NET FuZe", Me.ImageList.Images(3))
        Me.vmcProjects.Items.Add("Exit", "Exit TELVILIO .NET FuZe", Me.ImageList.Images(4))
        Me.vmcProjects.SideBar = False
        Me.vmcProjects.CheckOnClick = True

        Me.vmcHelp.Items.Add("License", "View license of TELVILIO .NET FuZe", Me.ImageList.Images(5))
        Me.vmcHelp.Items.Add("Info", "Information about TELVILIO .NET FuZe", Me.ImageList.Images(6))
        Me.vmcHelp.Items.Add("Help", "Open help for TELVILIO .NET FuZe", Me.ImageList.Images(7))
        Me.vmcHelp.Items.Add("Updates", "Check for updates", Me.ImageList.Images(9))
        Me.vmcHelp.SideBar = False
        Me.vmcHelp.CheckOnClick = True

        ' The colours are set by index for the seven project items added above; a new item needs
        ' its own pair of lines.
        Me.vmcProjects.Items(0).CaptionColor = Color.Black
        Me.vmcProjects.Items(0).ContentColor = Color.DarkBlue
        Me.vmcProjects.Items(1).CaptionColor = Color.Black
        Me.vmcProjects.Items(1).ContentColor = Color.DarkBlue
        Me.vmcProjects.Items(2).CaptionColor = Color.Black
        Me.vmcProjects.Items(2).ContentColor = Color.DarkBlue
        Me.vmcProjects.Items(3).CaptionColor = Color.Black
        Me.vmcProjects.Items(3).ContentColor = Color.DarkBlue
        Me.vmcProjects.Items(4).CaptionColor = Color.Black
        Me.vmcProjects.Items(4).ContentColor = Color.DarkBlue
        Me.vmcProjects.Items(5).CaptionColor = Color.Black
        Me.vmcProjects.Items(5).ContentColor = Color.DarkBlue
        Me.vmcProjects.Items(6).CaptionColor = Color.Black
        Me.vmcProjects.Items(6).ContentColor = Color.DarkBlue

        ' The same colour pair is set for the four help items, indices 0 to 3.
        Me.vmcHelp.Items(0).CaptionColor = Color.Black
        Me.vmcHelp.Items(0).ContentColor = Color.DarkBlue
        Me.vmcHelp.Items(1).CaptionColor = Color.Black
        Me.vmcHelp.Items(1).ContentColor = Color.DarkBlue
        Me.vmcHelp.Items(2).CaptionColor = Color.Black
        Me.vmcHelp.Items(2).ContentColor = Color.DarkBlue
        Me.vmcHelp.Items(3).CaptionColor = Color.Black
        Me.vmcHelp.Items(3).ContentColor = Color.DarkBlue
        SplashScreen.SetStatus("Finished loading!")
        ' Finally close the splash screen
        SplashScreen.CloseForm()

        ' ESSingleton.Instance is read once and kept in telvilioInstance for the rest of the
        ' form's life.
        telvilioInstance = ESSingleton.Instance
        ' The ini values must be loaded before the licence check, which reads telvilioInstance.Key.
        telvilioInstance.ReloadIniValues() ' Load the ini-file.


        ' Check if license exists.
        If Not System.IO.File.Exists(Path.Combine(Application.StartupPath, "license.license")) Then
            ' Without a license file the title only gets the UNREGISTERED marker and the program
            ' keeps running.
            Me.Text = Me.Text & " UNREGISTERED"
        Else
            ' The machine name is passed to Crypt.RegistrationOK along with the license path and
            ' the key read from the ini file.
            Dim m As String = Environment.MachineName

            If Not Crypt.RegistrationOK(Path.Combine(Application.StartupPath, "license.license"), telvilioInstance.Key, m) Then
                ' Invalid! --> no license, wrong license code
                MessageBox.Show("Licensefile and regcode do not match or are invalid. This program will shut down, please contact support@vendor.example", "Trial limitations", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' On a failed check the form is asked to close after the warning.
                Me.Close()
            Else

                ' A text that already carries the unregistered marker is handled here before the
                ' registered marker is appended.
                If Text.Contains("UNREGISTERED") Then Text.Replace("UNREGISTERED", "REGISTERED")
                ' On a successful check the registered marker is appended to the title.
                Me.Text = Me.Text & "  REGISTERED"
            End If
        End If

        ' Check for updates
        BackgroundWorker.RunWorkerAsync()

    End Sub
    ''' <summary>
    ''' F1 anywhere on the form opens the support page through the shell. Setting Handled stops the
    ''' event from going on to parent controls.
    ''' </summary>
    Private Sub MainForm_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        Process.Start("  http://www.vendor.example/en-us/support.aspx/")
        hlpevent.Handled = True
    End Sub

#Region "Selecting files + validation"
    ''' <summary>
    ''' After clicking OK on the OpenFileDialog we will
    ''' store the folder of the selected file in the settings.
    ''' </summary>
    Private Sub OpenFile_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialogAddAssemblies.FileOk

        ' Any OK on this dialog stores its folder, including the key-file and log-file picks that
        ' reuse the same dialog. MainForm_Load uses the stored folder as the starting directory on
        ' the next run.
        My.Settings.LastFolder = Path.GetDirectoryName(OpenFileDialogAddAssemblies.FileName)

    End Sub

    ''' <summary>
    ''' Adds the selected files. An executable becomes the main assembly and triggers the reference
    ''' walk; other files go to ListAssembly.
    ''' </summary>
    Private Sub ButAddFile_Click(sender As Object, e As EventArgs) Handles ButAddFile.Click
        Me.Cursor = Cursors.WaitCursor
        OpenFileDialogAddAssemblies.CheckFileExists = True
        OpenFileDialogAddAssemblies.Multiselect = True
        OpenFileDialogAddAssemblies.FileName = String.Empty
        ' Before a main assembly exists, the filter offers executables as well as dlls. After
        ' that, only dlls can be picked.
        If TextBoxMainAssembly.Text.Trim.Length = 0 Then
            OpenFileDialogAddAssemblies.Filter = ".NET Executable|*.exe|assemblies|*.dll"
        Else
            OpenFileDialogAddAssemblies.Filter = ".NET Assembly|*.dll"
        End If

        If OpenFileDialogAddAssemblies.ShowDialog() = DialogResult.OK Then
            ' Merge is enabled as soon as the dialog returns OK, before any file has been checked.
            btnMerge.Enabled = True

            'Check files
            Dim files() As String = OpenFileDialogAddAssemblies.FileNames
            Dim bExists As Boolean
            Dim sExt As String

            For i As Integer = 0 To files.Length - 1

                ' Check if it's an assembly!
                sExt = Path.GetExtension(files(i)).ToLower.Replace(".", "")

                If sExt <> "dll" AndAlso sExt <> "exe" Then
                    Continue For
                End If

                bExists = False
                ' The duplicate test is an exact, case-sensitive string comparison against every
                ' list item.
                For i2 As Integer = 0 To ListAssembly.Items.Count - 1
                    If files(i) = ListAssembly.Items(i2).ToString Then
                        bExists = True
                    End If
                Next

                If Not bExists Then
                    ' Any path containing ".exe" (in any case) becomes the main assembly and
                    ' rebuilds the tree. In a multi-selection the last such file wins.
                    If files(i).ToLower.IndexOf(".exe") > -1 Then
                        TextBoxMainAssembly.Text = files(i)
                        LoadAssembliesToTreeview(files(i), True)
                        'Set outputpath.
                        If TxtOutputPath.Text.Length = 0 Then
                            Dim strpath As String = Path.GetDirectoryName(files(i))
                            Dim str As String = Path.GetFileNameWithoutExtension(files(i))
                            ' For example, "dir\Tool.exe" proposes "dir\Tool_FuZed.exe", but only
                            ' when no output path has been entered yet.
                            TxtOutputPath.Text = Path.Combine(strpath, String.Format("{0}_FuZed.exe", str))
                        End If
                    Else
                        ListAssembly.Items.Add(files(i))
                    End If
                End If

                ' Runs for every accepted dll or exe, including files already in the list, so the
                ' project can hold the same path more than once.
                currentproject.Files.Add(New essfiles(files(i)))

            Next

        End If
        Me.Cursor = Cursors.Default
    End Sub
#End Region
    ''' <summary>
    ''' Merge stays enabled while the list holds any item. The label shows the file name of the
    ''' selected item, or "..." when nothing is selected.
    ''' </summary>
    Private Sub ListAssembly_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListAssembly.SelectedIndexChanged

        If Me.ListAssembly.Items.Count > 0 Then
            Me.btnMerge.Enabled = True
        Else
            Me.btnMerge.Enabled = False
        End If

        If Me.ListAssembly.SelectedItem IsNot Nothing Then
            Me.LblPrimaryAssembly.Text = Path.GetFileName(Me.ListAssembly.SelectedItem.ToString)
        Else
            Me.LblPrimaryAssembly.Text = "..."
        End If

    End Sub

    ''' <summary>
    ''' Delete removes the item from the list only; the tree and currentproject.Files keep their
    ''' entries.
    ''' </summary>
    Private Sub ListAssembly_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ListAssembly.KeyDown
        If e.KeyCode = Keys.Delete AndAlso Me.ListAssembly.SelectedItem IsNot Nothing Then
            Me.ListAssembly.Items.Remove(Me.ListAssembly.SelectedItem)
        End If
    End Sub

    ''' <summary>
    ''' Delayed signing and the key path can only be edited while signing is switched on.
    ''' </summary>
    Private Sub ChkSignKeyFile_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkSignKeyFile.CheckedChanged
        Me.ChkDelayedSign.Enabled = Me.ChkSignKeyFile.Checked
        Me.TxtKeyFile.Enabled = Me.ChkSignKeyFile.Checked
    End Sub
    Private Sub ButKeyFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButKeyFile.Click
        Me.SelectKeyFile()
    End Sub
    Private Sub TxtKeyFile_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtKeyFile.Leave

        If Not String.IsNullOrEmpty(Me.TxtKeyFile.Text) Then
            Me.TxtKeyFile.Text = Me.TxtKeyFile.Text.Trim
        End If

    End Sub
    Private Sub ChkGenerateLog_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkGenerateLog.CheckedChanged
        Me.TxtLogFile.Enabled = Me.ChkGenerateLog.Checked
    End Sub
    Private Sub ButLogFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButLogFile.Click
        Me.SelectLogFile()
    End Sub
    Private Sub TxtLogFile_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtLogFile.Leave

        If Not String.IsNullOrEmpty(Me.TxtLogFile.Text) Then
            Me.TxtLogFile.Text = Me.TxtLogFile.Text.Trim
        End If

    End Sub
    ''' <summary>
    ''' Reuses the add-assemblies dialog, so SetOpenFileDefaults first turns off multiselect and the
    ''' existence check and sets the key filter. ButAddFile_Click sets its own values again before
    ''' each use.
    ''' </summary>
    Private Sub SelectKeyFile()

        SetOpenFileDefaults("Strong Name Key|*.snk", "")
        If Not String.IsNullOrEmpty(Me.TxtKeyFile.Text) Then Me.OpenFileDialogAddAssemblies.FileName = Path.GetFileName(Me.TxtKeyFile.Text)

        ' Only a path longer than three characters is used to seed the starting folder.
        If Me.TxtKeyFile.Text.Length > 3 Then
            Me.OpenFileDialogAddAssemblies.InitialDirectory = Path.GetDirectoryName(Me.TxtKeyFile.Text)
        End If

        If Me.OpenFileDialogAddAssemblies.ShowDialog() = DialogResult.OK Then
            ' Picking a file also ticks signing, which enables the related controls through
            ' ChkSignKeyFile_CheckedChanged.
            Me.ChkSignKeyFile.Checked = True
            Me.TxtKeyFile.Text = Me.OpenFileDialogAddAssemblies.FileName
            Me.TxtKeyFile.Focus()
        End If

    End Sub
    Private Sub SelectLogFile()

        ' Because the existence check is off, a new log file name can be typed; "FuzeLog.log" is
        ' offered when the box is empty.
        SetOpenFileDefaults("Log file|*.log", "FuzeLog.log")
        If Not String.IsNullOrEmpty(Me.TxtLogFile.Text) Then Me.OpenFileDialogAddAssemblies.FileName = Path.GetFileName(Me.TxtLogFile.Text)

        If Me.TxtLogFile.Text.Length > 3 Then
            Me.OpenFileDialogAddAssemblies.InitialDirectory = Path.GetDirectoryName(Me.TxtLogFile.Text)
        End If

        If Me.OpenFileDialogAddAssemblies.ShowDialog() = DialogResult.OK Then
            ' Picking a log file ticks the log option, which enables its text box.
            Me.ChkGenerateLog.Checked = True
            Me.TxtLogFile.Text = Me.OpenFileDialogAddAssemblies.FileName
            Me.TxtLogFile.Focus()
        End If

    End Sub
    Private Sub ButOutputPath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButOutputPath.Click
        Me.SelectOutputPath()
    End Sub
    ''' <summary>
    ''' Despite its name this handles Leave and trims the path when focus moves away.
    ''' </summary>
    Private Sub TxtOutputPath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtOutputPath.Leave

        If Not String.IsNullOrEmpty(Me.TxtOutputPath.Text) Then
            Me.TxtOutputPath.Text = Me.TxtOutputPath.Text.Trim
        End If

    End Sub
    Private Sub SelectOutputPath()

        ' The default extension "exe" is replaced by the main assembly's own extension when one is
        ' set.
        Me.SaveFileDialog.FileName = Me.TxtOutputPath.Text
        Me.SaveFileDialog.DefaultExt = "exe"
        Me.SaveFileDialog.Filter = "Executable|*.exe"
        Me.SaveFileDialog.Title = "Select a filename"
        Me.SaveFileDialog.OverwritePrompt = True

        If (Me.TextBoxMainAssembly.Text.Length > 0) Then Me.SaveFileDialog.DefaultExt = Path.GetExtension(Me.TextBoxMainAssembly.Text)
        ' Only the file name part is put back into the dialog; the folder comes from the dialog
        ' itself.
        If Not String.IsNullOrEmpty(Me.TxtOutputPath.Text.Trim) Then Me.SaveFileDialog.FileName = Path.GetFileName(Me.TxtOutputPath.Text)

        If Me.SaveFileDialog.ShowDialog() = DialogResult.OK Then
            Me.TxtOutputPath.Text = Me.SaveFileDialog.FileName
            Me.TxtOutputPath.Focus()
        End If

    End Sub

#Region "Merging"
    ''' <summary>
    ''' Validates the inputs, reports the build on a background thread, collects assembly paths from
    ''' the tree, builds the ILMerge command line and waits for the merger while keeping the UI
    ''' responsive.
    ''' </summary>
    Private Sub ButMerge_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMerge.Click

        Dim ListFiles As List(Of String)
        Dim psi As ProcessStartInfo
        Dim fi As FileInfo

        Me.Cursor = Cursors.WaitCursor
        ' The progress window is created before validation, but it is only shown once all checks
        ' pass; each early return leaves it hidden.
        progress = New FrmProgressInfo
        progress.EnableButtons(False)

        If Me.TxtOutputPath.Text.Trim.Length = 0 Then
            Me.ButOutputPath.Focus()
            MessageBox.Show("Please specify an output assemblyname first", "No output name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Return
        End If

        If Me.cbxPlatform.Text.Trim.Length = 0 Then
            MessageBox.Show("Please select a platform first", "Platform missing.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cbxPlatform.Focus()
            Me.Cursor = Cursors.Default
            Return
        End If

        If Me.ChkGenerateLog.Checked Then


            If Me.TxtLogFile.Text.Length = 0 Then
                MessageBox.Show("Specify a logfile first or uncheck the log option", "Logfile not specified.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.ButLogFile.Focus()
                Me.Cursor = Cursors.Default
                Return
            End If

            ' The progress window gets a lowercased copy of the path, while the command line uses
            ' the text as typed.
            progress.Logfile = TxtLogFile.Text.ToLower
        End If

        ' The output path must pass ValidatePath; it is trimmed once it does.
        If Not IOUtil.ValidatePath(Me.TxtOutputPath.Text) Then
            MessageBox.Show(My.Resources.Messages.Error_NoOutputPath, _
                            My.Resources.Messages.ErrorTerm, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.TxtOutputPath.Focus()
            Me.Cursor = Cursors.Default
            Return
        Else
            Me.TxtOutputPath.Text = Me.TxtOutputPath.Text.Trim
        End If

        ' The existence check runs only when the key-file text passes ValidatePath, so an empty
        ' box skips it.
        If IOUtil.ValidatePath(Me.TxtKeyFile.Text) Then
            If Not File.Exists(Me.TxtKeyFile.Text) Then
                MessageBox.Show(My.Resources.Messages.Error_KeyFileNotExists, _
                                My.Resources.Messages.ErrorTerm, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Return
            End If
        End If

        'Output should not exist.

        If File.Exists(Me.TxtOutputPath.Text) Then
            Try
                fi = New FileInfo(Me.TxtOutputPath.Text)
                fi.Attributes = FileAttributes.Normal
                fi.Delete()
                fi = Nothing
            Catch
                MessageBox.Show(My.Resources.Messages.Error_OutputPathInUse, _
                                      My.Resources.Messages.ErrorTerm, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Return
            End Try
        End If

        progress.Show()
        progress.AddProgress(MessageType.Build, "Start build")
        progress.AddProgress(MessageType.Line, "")
        progress.AddProgress(MessageType.Parse, "Premerge")

        Try

            ' The build is reported on a background thread so the merge does not wait for it.
            ' IsBackground lets the process exit even if the report is still running.
            trd = New Thread(AddressOf ThreadFuzeBuildTask)
            trd.IsBackground = True
            trd.Priority = ThreadPriority.Highest

            trd.Start()
        Catch ex As Exception

        End Try

        ' Pre-merge checks and validations
        Me.PreMerge()

        'Create assembly parameters for custom (non .net framework) assemblies
        Dim sFiles As String = String.Empty
        ' The paths come from the dependency tree; framework assemblies are included only when
        ' cbxIncludeFramework is checked.
        ListFiles = TreeviewUtils.GetAssemblyList(TreeViewDependencies, Me.cbxIncludeFramework.Checked)

        'Add references
        progress.AddProgress(MessageType.Build, "Adding assemblies")
        For j As Integer = 0 To ListFiles.Count - 1
            progress.AddProgress(MessageType.Build, String.Format("Adding assembly: {0}", ListFiles(j).ToLower))
            ' Each path is quoted and padded with spaces; for a.dll and b.dll the text becomes '
            ' "a.dll"  "b.dll" '.
            sFiles = sFiles & " " & """" & ListFiles(j) & """" & " "
        Next
        progress.AddProgress(MessageType.Build, "Done adding assemblies")
        Me.Cursor = Cursors.WaitCursor
        ' The inputs stay disabled until the finally block below re-enables them.
        Me.EnableForm(False)

        'So, get the framework locations, the matching version of the frameworks and add them to the list.
        'As the framework-dll's needed vary per framework, we need to keep the chosen framework and add all the dll's.

        If Me.cbxIncludeFramework.Checked Then
            progress.AddProgress(MessageType.Blank, String.Empty)
            progress.AddProgress(MessageType.Parse, "Adding framework dependencies")
        End If

        If Me.cbxIncludeFramework.Checked Then
            progress.AddProgress(MessageType.Parse, "Framework")
        End If

        ' These lines only inform the user; the matching switches are added to the command line
        ' further down.
        If Me.cbxClosed.Checked Then progress.AddProgress(MessageType.Roundup, "This will be a closed executable.")
        'Log
        If Me.ChkGenerateLog.Checked Then progress.AddProgress(MessageType.Roundup, "Adding the log at: " & TxtLogFile.Text.ToLower)
        'Attributes
        If Me.ChkCopyAttributes.Checked Then progress.AddProgress(MessageType.Roundup, "Attributes of assemblies are copied into the result")
        'Debug
        If CboDebug.Text.ToLower = "true" Then
            progress.AddProgress(MessageType.Roundup, "A debug .pdb file is created off this fuze process")
        Else
            progress.AddProgress(MessageType.Roundup, "No debug info is created off this fuze process")
        End If

        ' Framework.

        If Me.cbxInclude.Checked Then
            progress.AddProgress(MessageType.Parse, "Including dependencies")
        End If

        'Start linking/merging using ILMmerge.

        psi = New ProcessStartInfo()
        ' psi gathers the arguments. The process itself is started with the ILMerge path and
        ' psi.Arguments.
        psi.CreateNoWindow = True
        psi.UseShellExecute = False
        psi.FileName = "ilmerge.exe"

        ' The same ILMerge.exe that is started below.
        If Not File.Exists(Path.Combine(Application.StartupPath, "ILMerge.exe")) Then
            Dim err As String = "FuZe aborted, because linkers wasn't found, please contact software supplier!"
            progress.AddProgress(MessageType.ErrorMessage, err)
            MessageBox.Show(err, "FuZe cannot continue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            progress.EnableButtons(True)
            Me.EnableForm(True)
            Me.Cursor = Cursors.Default
            Return
        End If
        ' File names are not case-sensitive on Windows, so "IlMerge.exe" names the same file that
        ' was checked above.
        psi.FileName = Path.Combine(Application.StartupPath, "IlMerge.exe")

        psi.WindowStyle = ProcessWindowStyle.Normal
        ' For the two files above this gives: /out:"out.exe" "a.dll"  "b.dll" /wildcards
        ' /target:exe, followed by any optional switches.
        psi.Arguments = "/out:""" & Me.TxtOutputPath.Text & """" & sFiles & "/wildcards /target:exe"


        ' The log switch is added only when logging is ticked and a log path is present.
        If Me.TxtLogFile.Text.Length > 0 And Me.ChkGenerateLog.Checked Then psi.Arguments = psi.Arguments & " /log:""" & Me.TxtLogFile.Text & """"
        If Me.cbxClosed.Checked Then psi.Arguments = psi.Arguments & " /closed " 'Default. If checked, then all references will be merged, so output 1 single assembly.
        If Me.ChkCopyAttributes.Checked Then psi.Arguments = psi.Arguments & " /copyattrs "
        If Me.ChkSignKeyFile.Checked Then psi.Arguments = psi.Arguments & " /keyfile:""" & Me.TxtKeyFile.Text & """"
        ' Delayed signing is passed only together with signing by key file.
        If Me.ChkSignKeyFile.Checked And Me.ChkDelayedSign.Checked Then psi.Arguments = psi.Arguments & " /delaysign "
        ' Debug info is suppressed only when the combo reads "false".
        If CboDebug.Text.ToLower = "false" Then psi.Arguments = psi.Arguments & " /ndebug "
        ' When ticked, the full command line is echoed to the progress window.
        If Me.cbxILMerge.Checked Then
            progress.AddProgress(MessageType.Roundup, "Merge: " & psi.Arguments)
        End If

        ' Create full merge and build assembly.
        Dim merge As Process = System.Diagnostics.Process.Start(Path.Combine(Application.StartupPath, "ILMerge.exe"), psi.Arguments)


        psi.CreateNoWindow = True

        Try
            progress.AddProgress(MessageType.Build, "Building")
            progress.AddProgress(MessageType.Line, "")
            ' The windows are kept painted until the merger is done, and its exit code tells
            ' whether it merged.
            While Not merge.WaitForExit(100)
                Application.DoEvents()
            End While
            ' An exit code of zero counts as a successful merge; any other code reports
            ' Error_CantMerge.
            If merge.ExitCode = 0 Then
                progress.AddProgress(MessageType.Roundup, "Ready")
            Else
                progress.AddProgress(MessageType.ErrorMessage, My.Resources.Messages.Error_CantMerge)
            End If

        Catch
            'Do nothing
        Finally
            ' Runs on success and failure alike, so the form and the progress buttons are always
            ' re-enabled and the output path is handed to the progress window.
            merge.Dispose()
            progress.AddProgress(MessageType.Line, "")
            progress.AddProgress(MessageType.Roundup, Me.TxtOutputPath.Text)
            progress.TargetName = Me.TxtOutputPath.Text
            progress.EnableButtons(True)
            Me.EnableForm(True)
            Me.btnMerge.Enabled = True

            Me.Cursor = Cursors.Default

        End Try


    End Sub
    ''' <summary>
    ''' Maps the chosen TargetPlatform to the framework folder held by telvilioInstance and returns
    ''' every dll path in it, each preceded by a space, for example " p1 p2" for two files.
    ''' </summary>
    Private Function IncludeDependencies(ByVal selectedframework As TargetPlatform) As String

        'Add all framework dependencies.
        Dim frameworklocation As String
        Dim files As String()

        Select Case selectedframework
            Case TargetPlatform.One
                'v1.0
                frameworklocation = Me.telvilioInstance.FrameworkPathV10
                selectedframework = TargetPlatform.One
            Case TargetPlatform.Two
                'v2.0
                frameworklocation = Me.telvilioInstance.FrameworkPathV20
                selectedframework = TargetPlatform.Two
            Case TargetPlatform.Three
                '3.0
                frameworklocation = Me.telvilioInstance.FrameworkPathV30
                selectedframework = TargetPlatform.Three
            Case TargetPlatform.ThreePointFive
                '3.5
                frameworklocation = Me.telvilioInstance.FrameworkPathV35
                selectedframework = TargetPlatform.ThreePointFive
            Case TargetPlatform.Four
                '4.0
                frameworklocation = Me.telvilioInstance.FrameworkPathV40
                selectedframework = TargetPlatform.Four
        End Select

        'Return value
        Dim allfilesforlinking As String

        'Get the files.
        files = System.IO.Directory.GetFiles(frameworklocation, "*.dll")

        ' Add projects' own framework version
        For Each m As String In files
            allfilesforlinking = allfilesforlinking & " " & m
        Next

        Return allfilesforlinking

    End Function

    ''' <summary>
    ''' Starts a fixed external tool with fixed arguments and waits for it to finish; any failure to
    ''' start is swallowed.
    ''' </summary>
    Private Shared Sub LaunchCommandLineApp()
        Dim ProcessInfo As ProcessStartInfo

        ProcessInfo = New ProcessStartInfo()
        ProcessInfo.CreateNoWindow = False
        ProcessInfo.UseShellExecute = False

        ProcessInfo.FileName = "dcm2jpg.exe"
        ProcessInfo.WindowStyle = ProcessWindowStyle.Hidden

        ProcessInfo.Arguments = "-f j -o ""C:\"" -z 1.0 -s y C:\Dir"

        Try
            Using proc As Process = Process.Start(ProcessInfo)
                proc.WaitForExit()
            End Using
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' The argument must be an ILMerging.ILMerge instance. An exception from Merge is returned as
    ''' e.Result rather than thrown, so the completion handler reads it from there.
    ''' </summary>
    Private Sub WorkerILMerge_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) _
         Handles WorkerILMerge.DoWork
        ' Do the merge
        Try
            CType(e.Argument, ILMerging.ILMerge).Merge()
            e.Result = Nothing
        Catch ex As Exception
            e.Result = ex
        End Try
    End Sub
    ''' <summary>
    ''' The output file is inspected after the worker has finished, and the form is re-enabled
    ''' before any message is shown.
    ''' </summary>
    Private Sub WorkerILMerge_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles WorkerILMerge.RunWorkerCompleted
        Dim fi As New FileInfo(Me.TxtOutputPath.Text)

        progress.EnableButtons(True)
        Me.Cursor = Cursors.Default
        Me.EnableForm(True)

        If e.Error IsNot Nothing Then
            ErrorHandler.Handle(e.Error)
        End If

        If e.Result IsNot Nothing Then
            MessageBox.Show(My.Resources.Messages.Error_MergeException & Environment.NewLine & CType(e.Result, Exception).Message, _
                            My.Resources.Messages.ErrorTerm, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else

            ' An output that is missing or smaller than 4096 bytes counts as a failed merge; a
            ' 2000-byte file, for example, reports Error_CantMerge.
            If Not fi.Exists OrElse fi.Length < 4096 Then
                MessageBox.Show(My.Resources.Messages.Error_CantMerge, My.Resources.Messages.ErrorTerm, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(My.Resources.Messages.AssembliesMerged, My.Resources.Messages.Done, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Unticks signing and logging when their paths are empty, so those switches are left out of
    ''' the command line. An output path shorter than five characters reopens the save dialog;
    ''' "a.exe" (five characters) passes.
    ''' </summary>
    Private Sub PreMerge()

        If String.IsNullOrEmpty(Me.TxtKeyFile.Text) Then Me.ChkSignKeyFile.Checked = False
        If String.IsNullOrEmpty(Me.TxtLogFile.Text) Then Me.ChkGenerateLog.Checked = False
        If TxtOutputPath.Text.Length < 5 Then SelectOutputPath()

    End Sub
    ''' <summary>
    ''' DoEvents lets the enabled state repaint at once, since the caller goes on working on the UI
    ''' thread.
    ''' </summary>
    Private Sub EnableForm(ByVal Enable As Boolean)
        Me.ListAssembly.Enabled = Enable
        Me.ButAddFile.Enabled = Enable
        Me.BoxOptions.Enabled = Enable
        Me.BoxOutput.Enabled = Enable
        Me.btnMerge.Enabled = Enable
        Application.DoEvents()
    End Sub
#End Region

#Region "Info"
    Private Sub LinkHomepage_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkHomepage.LinkClicked
        ' The link's visible text is what gets opened.
        Process.Start(Me.LinkHomepage.Text)
    End Sub
#End Region

    ''' <summary>
    ''' Resets the shared open-file dialog for single, possibly new file picks with the given filter
    ''' and suggested name.
    ''' </summary>
    Private Sub SetOpenFileDefaults(ByVal filter As String, ByVal defaultFileName As String)
        Me.OpenFileDialogAddAssemblies.CheckFileExists = False
        Me.OpenFileDialogAddAssemblies.Multiselect = False
        Me.OpenFileDialogAddAssemblies.Filter = filter
        Me.OpenFileDialogAddAssemblies.FileName = defaultFileName
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Dispatches on the item caption, so these strings must match those added in MainForm_Load.
    ''' </summary>
    Private Sub vmcHelp_VistaMenuItemClick(ByVal e As VistaMenuControl.VistaMenuControl.VistaMenuItemClickArgs) Handles vmcHelp.VistaMenuItemClick
        If e.Item.Text = "License" Then
            Dim frmlic As New FrmLicense
            frmlic.ShowDialog()

        End If
        If e.Item.Text = "Info" Then
            Dim frmabout As New FrmAbout
            frmabout.ShowDialog()
        End If
        If e.Item.Text = "Help" Then
            Try
                ' When the manual file is missing nothing happens; only a failure to start the
                ' reader shows the message.
                If System.IO.File.Exists(Path.Combine(Application.StartupPath, "TELVILIO Linker Manual.pdf")) Then
                    System.Diagnostics.Process.Start("AcroRd32.exe", """" & Path.Combine(Application.StartupPath, "TELVILIO Linker Manual.pdf") & """")
                End If
            Catch ex As Exception
                MessageBox.Show("Something went wrong opening the help PDF." & Environment.NewLine & "Please ensure the helpfile (TELVILIO Linker Manual.pdf) is in place and the Acrobat reader is installed", "Cannot open TELVILIO manual", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If

        If e.Item.Text = "Updates" Then
            Cursor = Cursors.WaitCursor
            Try
                ' RunWorkerAsync throws if the startup check is still running, and that exception
                ' ends up in the empty catch. Otherwise the loop pumps messages until the check is
                ' done.
                BackgroundWorker.RunWorkerAsync()
                ' The flag is read once the check has completed.
                While BackgroundWorker.IsBusy
                    Application.DoEvents()
                    Thread.Sleep(50)
                End While

                ' When a newer version was found, BackgroundWorker_DoWork has already shown its
                ' notice, so only the up-to-date case is reported here.
                If Not NewVersionAvailable Then

                    Dim strcurrentversion As String = My.Application.Info.Version.ToString()

                    MessageBox.Show("This version of TELVILIO .NET FuZe is up to date ('" + strcurrentversion + "')", "Version check complete", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            Catch ex As Exception

            Finally
                Cursor = Cursors.Default
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Loads the main assembly, adds it as a node and, for each direct reference, adds a child
    ''' node, walks deeper through RecursiveLoadAssemblies and records an assemblymember in the
    ''' current project.
    ''' </summary>
    Private Sub LoadAssembliesToTreeview(ByVal assemblyname As String, ByVal clearTreeview As Boolean)

        If clearTreeview Then TreeViewDependencies.Nodes.Clear()
        counter = 0
        Dim rootnode As TreeNode
        Dim internodeimage As Integer
        Dim node As TreeNode
        TreeViewDependencies.BeginUpdate()
        Try
            Dim reflist As AssemblyName()
            ' LoadFile loads the file into this process. A file that is not a .NET assembly throws
            ' and lands in the catch below.
            Dim a As Assembly = Assembly.LoadFile(assemblyname)
            If a IsNot Nothing Then

                node = New TreeNode(assemblyname, 4, 4)
                TreeViewDependencies.Nodes.Add(node)
                rootnode = TreeViewDependencies.Nodes(0)
                rootnode.Tag = String.Empty

                reflist = a.GetReferencedAssemblies()
                For Each item As AssemblyName In reflist
                    ' A reference whose full name contains any of these three token strings is
                    ' marked as framework (image 1). All other references get image 0 and their
                    ' resolved path is added to ListAssembly.
                    If item.FullName.IndexOf("b77a5c561934e089") > -1 _
                        Or item.FullName.IndexOf("b03f5f7f11d50a3a") > -1 _
                        Or item.FullName.IndexOf("31bf3856ad364e35") > -1 Then
                        internodeimage = 1
                    Else
                        internodeimage = 0
                        If item.Name.Trim.Length > 0 Then ListAssembly.Items.Add(TreeviewUtils.FindFullPath(assemblyname, item.Name))
                    End If
                    ' The key is the name with its last dotted part removed, so "System.Xml" gets
                    ' the key "System". RecursiveLoadAssemblies compares names against this key.
                    rootnode = node.Nodes.Add(Path.GetFileNameWithoutExtension(item.Name), item.Name, internodeimage)
                    rootnode.Tag = String.Format("File: {0}.dll  Info: {1}", item.Name, item.FullName)

                    ' Clearing the list per top-level reference means two branches can both expand
                    ' the same assembly.
                    AssemblyList.Clear()
                    RecursiveLoadAssemblies(rootnode, item.Name)

                    Dim ass As New assemblymember
                    ass.filename = item.Name
                    ass.frameworkmember = (internodeimage = 1)
                    ' The token bytes become lowercase hex without separators, for example bytes
                    ' AB CD give "abcd".
                    ass.PublicKeyToken = BitConverter.ToString(item.GetPublicKeyToken).Replace("-", "").ToLower
                    ' AssemblyLocation receives the reference's display name, not a file path.
                    ass.AssemblyLocation = item.FullName
                    currentproject.assemblymembers.Add(ass)

                Next

            End If

            TreeViewDependencies.EndUpdate()
            Me.TreeViewDependencies.Refresh()
            Me.TreeViewDependencies.ExpandAll()

        Catch ex As Exception
            TreeViewDependencies.EndUpdate()
            ' Any exception during the walk, including one from loading a nested reference, shows
            ' this warning. FindString matches by prefix, ignoring case.
            MessageBox.Show("This is not an assembly that can be merged. " & Environment.NewLine & _
                            "It is not a .net assembly." & Environment.NewLine & _
                            " It will be skipped.", _
                            "not a suitable dotNET assembly", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If ListAssembly.Items.IndexOf(assemblyname) > -1 Then
                ListAssembly.Items.RemoveAt(ListAssembly.FindString(assemblyname))
            End If
        End Try
    End Sub


    ''' <summary>
    ''' A name containing ".exe" or ".dll" is returned unchanged. Otherwise "name.dll" is looked up
    ''' in the runtime directory of the CLR running this program, so "System.Xml" yields that
    ''' folder's System.Xml.dll. No match returns an empty string.
    ''' </summary>
    Private Function GetFrameworkAssemblyLocation(ByVal assemblyname As String) As String
        Dim assemblyLocation As String = String.Empty
        If assemblyname.IndexOf(".exe") > -1 Or assemblyname.IndexOf(".dll") > -1 Then
            'Everything checks out fine
            assemblyLocation = assemblyname
        Else
            'return the path with the assemblies
            Dim runtimeDirectory As String

            runtimeDirectory = System.Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory()
            'check if it contains the missing assembly.
            Dim files As String()
            files = System.IO.Directory.GetFiles(runtimeDirectory, assemblyname & ".dll")
            If files.Length > 0 Then assemblyLocation = files(0)

        End If

        Return assemblyLocation
    End Function

    ''' <summary>
    ''' Adds a child node for each reference of the given assembly and recurses into it. Revisits
    ''' are limited through AssemblyList and the shared counter.
    ''' </summary>
    Private Sub RecursiveLoadAssemblies(ByVal parentnode As TreeNode, ByVal assemblyname As String)
        Dim internodeimage As Integer
        Dim node As TreeNode


        Dim newassemblyname As String
        Dim fullassemblypath As String


        fullassemblypath = GetFrameworkAssemblyLocation(assemblyname)

        ' An empty location, meaning the assembly was not found, ends this branch without error.
        If fullassemblypath.Trim.Length > 0 Then
            ' A load failure here propagates up to the catch in LoadAssembliesToTreeview.
            Dim loadedAssembly As Assembly = Assembly.LoadFile(fullassemblypath)


            Dim reflist As AssemblyName() = loadedAssembly.GetReferencedAssemblies()
            For Each item As AssemblyName In reflist

                If item.FullName.IndexOf("b77a5c561934e089") > -1 _
                    Or item.FullName.IndexOf("b03f5f7f11d50a3a") > -1 _
                    Or item.FullName.IndexOf("31bf3856ad364e35") > -1 Then
                    'It's a framework dll
                    internodeimage = 1
                Else
                    internodeimage = 0
                    ' The list entry is added before the skip test below, so a non-framework
                    ' reference met twice is listed twice.
                    If item.Name.Trim.Length > 0 Then ListAssembly.Items.Add(TreeviewUtils.FindFullPath(assemblyname, item.Name))
                End If

                ' A reference is skipped when its name equals the parent node's key, ignoring
                ' case, or when it already appears in AssemblyList as "name.dll".
                If item.Name.ToLower = parentnode.Name.ToLower Or AssemblyList.IndexOf(String.Format("{0}.dll", item.Name.ToLower)) > -1 Then
                    'Skip it 
                Else
                    newassemblyname = item.Name.ToLower

                    node = parentnode.Nodes.Add(Path.GetFileNameWithoutExtension(item.Name), item.Name, internodeimage)
                    node.Tag = String.Format("File: {0}.dll  Info: {1}", item.Name, item.FullName)
                    AssemblyList.Add(String.Format("{0}.dll", newassemblyname))

                    ' counter is reset for each tree, so the cap of 1000 descents covers one
                    ' tree. Past the cap, nodes are still added but no longer expanded.
                    If counter < 1000 Then
                        counter = counter + 1

                        RecursiveLoadAssemblies(node, item.Name)
                    End If
                End If

            Next

        End If

    End Sub

#Region "New, load and save files + projects"
    ''' <summary>
    ''' Resets the project, the lists, the tree and the paths; the option checkboxes other than the
    ''' two include boxes keep their state.
    ''' </summary>
    Private Sub StartNewProject()

        ListAssembly.Items.Clear()
        currentproject = New TELVILIOLinkerProject
        AssemblyList.Clear()

        TextBoxMainAssembly.Text = String.Empty
        ToolStripStatusLabel.Text = "New project created (not saved yet!)"
        ToolStripStatusLabelLastSaved.Text = "New project not saved"
        TxtKeyFile.Clear()
        TxtLogFile.Clear()
        TxtOutputPath.Clear()
        TreeViewDependencies.Nodes.Clear()
        Me.btnMerge.Enabled = False
        Me.cbxInclude.Checked = False
        Me.cbxIncludeFramework.Checked = False
    End Sub

    ''' <summary>
    ''' Each caption is tested in turn. The captions are distinct, so at most one branch runs per
    ''' click.
    ''' </summary>
    Private Sub vmcProjects_VistaMenuItemClick(ByVal e As VistaMenuControl.VistaMenuControl.VistaMenuItemClickArgs) Handles vmcProjects.VistaMenuItemClick
        If e.Item.Text = "New project" Then
            If MessageBox.Show("Clear current project and loose all changes?", "Start new project?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ToolStripStatusLabel.Text = "New Project: " & ""
                ToolStripStatusLabelLastSaved.Text = ""
                StartNewProject()
            End If

        End If
        If e.Item.Text = "Open project" Then

            If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' LoadProject fills the controls, and the status bar then shows the project path.
                LoadProject(OpenFileDialog.FileName)
                ToolStripStatusLabel.Text = "Project: " & OpenFileDialog.FileName
                ToolStripStatusLabelLastSaved.Text = ""
            End If

        End If

        If e.Item.Text = "Save project" Then
            ' Saving is offered only when the list has items or a main assembly is set; both save
            ' items always ask for a file name.
            If ListAssembly.Items.Count > 0 Or TextBoxMainAssembly.Text.Trim.Length > 0 Then

                If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    SaveProject(SaveFileDialog.FileName)
                    ToolStripStatusLabel.Text = SaveFileDialog.FileName
                    ' The "d" format writes the short date of the current culture.
                    ToolStripStatusLabelLastSaved.Text = "Last saved: " & Date.Now.ToString("d")
                    MessageBox.Show("Configuration file successfully saved!", "Save successfull", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("Nothing to save yet", "No save required", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


        End If
        If e.Item.Text = "Options" Then
            Dim frm As New FrmOptions
            frm.ShowDialog()
        End If


        If e.Item.Text = "Save project as" Then
            If ListAssembly.Items.Count > 0 Or TextBoxMainAssembly.Text.Trim.Length > 0 Then
                If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    SaveProject(SaveFileDialog.FileName)
                    ToolStripStatusLabel.Text = "Project: " & SaveFileDialog.FileName
                    ToolStripStatusLabelLastSaved.Text = "Last saved: " & Date.Now.ToString("d")
                End If
            Else
                MessageBox.Show("Nothing to save yet", "No save required", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If
        If e.Item.Text = "Exit" Then
            Me.Close()
        End If


    End Sub
    ''' <summary>
    ''' Copies the control values into currentproject and writes it. CreateDate is set to now on
    ''' every save, just like LastSaved.
    ''' </summary>
    Private Sub SaveProject(ByVal filename As String)
        currentproject.SignWithKey = ChkSignKeyFile.Checked
        currentproject.DelayedSign = ChkDelayedSign.Checked
        currentproject.GenerateLog = ChkGenerateLog.Checked
        currentproject.Debug = CboDebug.Text.ToLower = "true"
        currentproject.LastSaved = DateTime.Now
        currentproject.CreateDate = DateTime.Now

        currentproject.MainAssemblyName = TextBoxMainAssembly.Text
        currentproject.StrongNameKeyFile = TxtKeyFile.Text
        currentproject.OutputAssembly = TxtOutputPath.Text
        currentproject.LogFileName = TxtLogFile.Text

        ' Each "name.dll" entry from the last walk is added only if no file with that exact name
        ' is stored yet.
        For Each item As String In AssemblyList
            ' A file saved before is not added again.
            If Not currentproject.Files.Exists(Function(f) f.FileName = item) Then currentproject.Files.Add(New essfiles(item))
        Next

        Loader.SaveConfigFile(Of TELVILIOLinkerProject)(currentproject, filename, False)

    End Sub
    ''' <summary>
    ''' Fills currentproject from the file and copies its values into the controls. ListAssembly is
    ''' not refilled, and each stored file becomes a flat tree node appended to the existing nodes.
    ''' </summary>
    Private Sub LoadProject(ByVal filename As String)
        Loader.LoadConfigFile(Of TELVILIOLinkerProject)(filename, False, Me.currentproject)

        ChkSignKeyFile.Checked = currentproject.SignWithKey
        ChkDelayedSign.Checked = currentproject.DelayedSign
        ChkGenerateLog.Checked = currentproject.GenerateLog
        ' The union-duplicates option is not read from the project; loading always clears it.
        ChkUnionDuplicates.Checked = False
        TxtKeyFile.Text = currentproject.StrongNameKeyFile
        TxtOutputPath.Text = currentproject.OutputAssembly
        TxtLogFile.Text = currentproject.LogFileName
        TextBoxMainAssembly.Text = currentproject.MainAssemblyName
        For Each item As essfiles In Me.currentproject.Files
            TreeViewDependencies.Nodes.Add(item.FileName)
        Next
        If currentproject.Debug Then
            CboDebug.Text = "True"
        Else
            CboDebug.Text = "False"
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The splash screen is shown with fixed pauses of 1.5 and 1 seconds before Load runs;
    ''' MainForm_Load updates the same splash screen and closes it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        SplashScreen.ShowSplashScreen()
        Thread.Sleep(1500)
        SplashScreen.SetStatus("Loading framework lists")
        Thread.Sleep(1000)
        SplashScreen.SetStatus("framework prerequisits ready")
    End Sub

    ''' <summary>
    ''' The tooltip follows the Tag of the node under the mouse and is reset only when its text
    ''' changes. Nodes without a Tag, such as those added by LoadProject, clear it.
    ''' </summary>
    Private Sub TreeViewDependencies_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeViewDependencies.MouseMove
        Dim theLoc As TreeNode = Me.TreeViewDependencies.GetNodeAt(e.X, e.Y)

        If Not theLoc Is Nothing AndAlso theLoc.Tag IsNot Nothing Then
            If theLoc.Tag.ToString <> Me.ToolTip.GetToolTip(Me.TreeViewDependencies) Then
                Me.ToolTip.SetToolTip(Me.TreeViewDependencies, theLoc.Tag.ToString)
            End If
        Else
            Me.ToolTip.SetToolTip(Me.TreeViewDependencies, "")
        End If

    End Sub

    ''' <summary>
    ''' The use report is sent once per start, on a background thread so the window is not held up.
    ''' </summary>
    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        trd = New Thread(AddressOf ThreadFuzeUseTask)
        trd.IsBackground = True
        trd.Start()
    End Sub

    ''' <summary>
    ''' A failure is shown in a message box raised from this background thread.
    ''' </summary>
    Private Sub ThreadFuzeUseTask()
        Try
            Dim wsc As New WebserviceCaller()
            wsc.ReportFuZeUse()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the main assembly text from the background thread; any failure of the report is
    ''' ignored.
    ''' </summary>
    Private Sub ThreadFuzeBuildTask()
        Try
            Dim wsc As New WebserviceCaller()

            wsc.ReportFuzeBuild(Me.TextBoxMainAssembly.Text)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When the service reports a newer version, the flag is set and FrmUpdate is shown modally
    ''' near the lower right of the primary working area. For a 1920x1040 area and a 300x150 form,
    ''' Top is 890 and Left is 1520.
    ''' </summary>
    Private Sub BackgroundWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker.DoWork
        Try
            Dim wsc As New WebserviceCaller()
            If wsc.CheckVersion() Then
                NewVersionAvailable = True
                Dim notify As New FrmUpdate
                notify.RetrievedVersionString = wsc.RetrievedVersionString

                Dim desktopTaskbarLocation As Rectangle = Screen.PrimaryScreen.WorkingArea
                notify.Top = desktopTaskbarLocation.Height - notify.Height
                notify.Left = desktopTaskbarLocation.Width - notify.Width - 100

                notify.ShowDialog()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' IncludeDependencies selects a framework folder from these values.
    ''' </summary>
    Public Enum TargetPlatform
        One
        Two
        Three
        ThreePointFive
        Four
        FourPointFive
    End Enum

    ''' <summary>
    ''' Without a license file, OK unticks the box and opens the purchase page, while Cancel returns
    ''' and leaves the box ticked.
    ''' </summary>
    Private Sub cbxIncludeFramework_Click(sender As Object, e As EventArgs) Handles cbxIncludeFramework.Click
        If cbxIncludeFramework.Checked And Not File.Exists(Path.Combine(Application.StartupPath, "license.license")) Then
            If MessageBox.Show("This unlicensed version cannot link the framework. To include the .net framework into your exe, you need the registered version!" & Environment.NewLine & "Click OK to visit the register site", "Unlicensed limitations!", MessageBoxButtons.OKCancel, MessageBoxIcon.Error) _
               = Windows.Forms.DialogResult.OK Then
                cbxIncludeFramework.Checked = False
                System.Diagnostics.Process.Start("https://secure.avangate.com/order/checkout.php?PRODS=4570757&QTY=1&CART=1")
            Else
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards the worker's percentage to the progress window, which must already have been
    ''' created by a merge.
    ''' </summary>
    Private Sub WorkerILMerge_ProgressChanged(sender As Object, e As Global.System.ComponentModel.ProgressChangedEventArgs) Handles WorkerILMerge.ProgressChanged
        progress.AddPercentage(e.ProgressPercentage)
    End Sub

    Private Sub Incorporate()

    End Sub
End Class
