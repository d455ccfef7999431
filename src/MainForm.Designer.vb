<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.LblPrimaryAssembly = New System.Windows.Forms.Label()
        Me.LblPrimaryAssemblyInfo = New System.Windows.Forms.Label()
        Me.OpenFileDialogAddAssemblies = New System.Windows.Forms.OpenFileDialog()
        Me.WorkerILMerge = New System.ComponentModel.BackgroundWorker()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkSignKeyFile = New System.Windows.Forms.CheckBox()
        Me.ChkGenerateLog = New System.Windows.Forms.CheckBox()
        Me.ChkDelayedSign = New System.Windows.Forms.CheckBox()
        Me.ButLogFile = New System.Windows.Forms.Button()
        Me.TxtKeyFile = New System.Windows.Forms.TextBox()
        Me.ChkUnionDuplicates = New System.Windows.Forms.CheckBox()
        Me.TxtLogFile = New System.Windows.Forms.TextBox()
        Me.ButKeyFile = New System.Windows.Forms.Button()
        Me.ChkCopyAttributes = New System.Windows.Forms.CheckBox()
        Me.LinkHomepage = New System.Windows.Forms.LinkLabel()
        Me.TxtOutputPath = New System.Windows.Forms.TextBox()
        Me.ButOutputPath = New System.Windows.Forms.Button()
        Me.btnMerge = New System.Windows.Forms.Button()
        Me.CboDebug = New System.Windows.Forms.ComboBox()
        Me.CboTargetFramework = New System.Windows.Forms.ComboBox()
        Me.ButAddFile = New System.Windows.Forms.Button()
        Me.ListAssembly = New System.Windows.Forms.ListBox()
        Me.cbxIncludeFramework = New System.Windows.Forms.CheckBox()
        Me.cbxPlatform = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelBasis = New System.Windows.Forms.TableLayoutPanel()
        Me.naviBarTELVILIOLinker = New Guifreaks.NavigationBar.NaviBar(Me.components)
        Me.naviBandHelp = New Guifreaks.NavigationBar.NaviBand(Me.components)
        Me.vmcHelp = New VistaMenuControl.VistaMenuControl()
        Me.NaviBandProjects = New Guifreaks.NavigationBar.NaviBand(Me.components)
        Me.vmcProjects = New VistaMenuControl.VistaMenuControl()
        Me.PanelDockTree = New System.Windows.Forms.Panel()
        Me.TreeViewDependencies = New System.Windows.Forms.TreeView()
        Me.ImageListTreenode = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PanelBasis = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxMainAssembly = New System.Windows.Forms.TextBox()
        Me.BoxOptions = New System.Windows.Forms.GroupBox()
        Me.BoxOutput = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbxInclude = New System.Windows.Forms.CheckBox()
        Me.LblOutputPath = New System.Windows.Forms.Label()
        Me.LblDebug = New System.Windows.Forms.Label()
        Me.LblTargetFramework = New System.Windows.Forms.Label()
        Me.LblAssemblyList = New System.Windows.Forms.Label()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelLastSaved = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.cbxClosed = New System.Windows.Forms.CheckBox()
        Me.cbxILMerge = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanelBasis.SuspendLayout()
        CType(Me.naviBarTELVILIOLinker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.naviBarTELVILIOLinker.SuspendLayout()
        Me.naviBandHelp.ClientArea.SuspendLayout()
        Me.naviBandHelp.SuspendLayout()
        Me.NaviBandProjects.ClientArea.SuspendLayout()
        Me.NaviBandProjects.SuspendLayout()
        Me.PanelDockTree.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PanelBasis.SuspendLayout()
        Me.BoxOptions.SuspendLayout()
        Me.BoxOutput.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblPrimaryAssembly
        '
        Me.LblPrimaryAssembly.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblPrimaryAssembly.AutoSize = True
        Me.LblPrimaryAssembly.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblPrimaryAssembly.Location = New System.Drawing.Point(111, 311)
        Me.LblPrimaryAssembly.Name = "LblPrimaryAssembly"
        Me.LblPrimaryAssembly.Size = New System.Drawing.Size(16, 13)
        Me.LblPrimaryAssembly.TabIndex = 0
        Me.LblPrimaryAssembly.Text = "..."
        '
        'LblPrimaryAssemblyInfo
        '
        Me.LblPrimaryAssemblyInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblPrimaryAssemblyInfo.AutoSize = True
        Me.LblPrimaryAssemblyInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblPrimaryAssemblyInfo.Location = New System.Drawing.Point(9, 311)
        Me.LblPrimaryAssemblyInfo.Name = "LblPrimaryAssemblyInfo"
        Me.LblPrimaryAssemblyInfo.Size = New System.Drawing.Size(96, 13)
        Me.LblPrimaryAssemblyInfo.TabIndex = 0
        Me.LblPrimaryAssemblyInfo.Text = "Primary assembly:"
        '
        'WorkerILMerge
        '
        Me.WorkerILMerge.WorkerReportsProgress = True
        '
        'ToolTips
        '
        Me.ToolTips.AutomaticDelay = 800
        Me.ToolTips.IsBalloon = True
        '
        'ChkSignKeyFile
        '
        Me.ChkSignKeyFile.AutoSize = True
        Me.ChkSignKeyFile.Enabled = False
        Me.ChkSignKeyFile.Location = New System.Drawing.Point(6, 49)
        Me.ChkSignKeyFile.Name = "ChkSignKeyFile"
        Me.ChkSignKeyFile.Size = New System.Drawing.Size(114, 17)
        Me.ChkSignKeyFile.TabIndex = 5
        Me.ChkSignKeyFile.Text = "Sign with key file"
        Me.ToolTips.SetToolTip(Me.ChkSignKeyFile, "Sign the output assembly with a key file")
        Me.ChkSignKeyFile.UseVisualStyleBackColor = True
        '
        'ChkGenerateLog
        '
        Me.ChkGenerateLog.AutoSize = True
        Me.ChkGenerateLog.Location = New System.Drawing.Point(6, 96)
        Me.ChkGenerateLog.Name = "ChkGenerateLog"
        Me.ChkGenerateLog.Size = New System.Drawing.Size(112, 17)
        Me.ChkGenerateLog.TabIndex = 13
        Me.ChkGenerateLog.Text = "Generate log file"
        Me.ToolTips.SetToolTip(Me.ChkGenerateLog, "Write results to a log file")
        Me.ChkGenerateLog.UseVisualStyleBackColor = True
        '
        'ChkDelayedSign
        '
        Me.ChkDelayedSign.AutoSize = True
        Me.ChkDelayedSign.Enabled = False
        Me.ChkDelayedSign.Location = New System.Drawing.Point(126, 49)
        Me.ChkDelayedSign.Name = "ChkDelayedSign"
        Me.ChkDelayedSign.Size = New System.Drawing.Size(92, 17)
        Me.ChkDelayedSign.TabIndex = 7
        Me.ChkDelayedSign.Text = "Delayed sign"
        Me.ToolTips.SetToolTip(Me.ChkDelayedSign, "Use delayed sign")
        Me.ChkDelayedSign.UseVisualStyleBackColor = True
        '
        'ButLogFile
        '
        Me.ButLogFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButLogFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButLogFile.Image = My.Resources.Resources.IconFolder
        Me.ButLogFile.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButLogFile.Location = New System.Drawing.Point(579, 116)
        Me.ButLogFile.Name = "ButLogFile"
        Me.ButLogFile.Size = New System.Drawing.Size(25, 21)
        Me.ButLogFile.TabIndex = 17
        Me.ToolTips.SetToolTip(Me.ButLogFile, "Click to select a log path")
        Me.ButLogFile.UseVisualStyleBackColor = True
        '
        'TxtKeyFile
        '
        Me.TxtKeyFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKeyFile.Enabled = False
        Me.TxtKeyFile.Location = New System.Drawing.Point(6, 68)
        Me.TxtKeyFile.MaxLength = 255
        Me.TxtKeyFile.Name = "TxtKeyFile"
        Me.TxtKeyFile.ReadOnly = True
        Me.TxtKeyFile.Size = New System.Drawing.Size(567, 22)
        Me.TxtKeyFile.TabIndex = 9
        Me.ToolTips.SetToolTip(Me.TxtKeyFile, "Path to the key file")
        '
        'ChkUnionDuplicates
        '
        Me.ChkUnionDuplicates.AutoSize = True
        Me.ChkUnionDuplicates.Checked = True
        Me.ChkUnionDuplicates.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkUnionDuplicates.Location = New System.Drawing.Point(126, 21)
        Me.ChkUnionDuplicates.Name = "ChkUnionDuplicates"
        Me.ChkUnionDuplicates.Size = New System.Drawing.Size(114, 17)
        Me.ChkUnionDuplicates.TabIndex = 3
        Me.ChkUnionDuplicates.Text = "Union duplicates"
        Me.ToolTips.SetToolTip(Me.ChkUnionDuplicates, "Union duplicate classes and references")
        Me.ChkUnionDuplicates.UseVisualStyleBackColor = True
        '
        'TxtLogFile
        '
        Me.TxtLogFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtLogFile.Enabled = False
        Me.TxtLogFile.Location = New System.Drawing.Point(6, 115)
        Me.TxtLogFile.MaxLength = 255
        Me.TxtLogFile.Name = "TxtLogFile"
        Me.TxtLogFile.ReadOnly = True
        Me.TxtLogFile.Size = New System.Drawing.Size(567, 22)
        Me.TxtLogFile.TabIndex = 15
        Me.ToolTips.SetToolTip(Me.TxtLogFile, "Path to the log file")
        '
        'ButKeyFile
        '
        Me.ButKeyFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButKeyFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButKeyFile.Image = My.Resources.Resources.IconFolder
        Me.ButKeyFile.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButKeyFile.Location = New System.Drawing.Point(579, 68)
        Me.ButKeyFile.Name = "ButKeyFile"
        Me.ButKeyFile.Size = New System.Drawing.Size(25, 21)
        Me.ButKeyFile.TabIndex = 11
        Me.ToolTips.SetToolTip(Me.ButKeyFile, "Click to select a key file")
        Me.ButKeyFile.UseVisualStyleBackColor = True
        '
        'ChkCopyAttributes
        '
        Me.ChkCopyAttributes.AutoSize = True
        Me.ChkCopyAttributes.Checked = True
        Me.ChkCopyAttributes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkCopyAttributes.Location = New System.Drawing.Point(4, 21)
        Me.ChkCopyAttributes.Name = "ChkCopyAttributes"
        Me.ChkCopyAttributes.Size = New System.Drawing.Size(105, 17)
        Me.ChkCopyAttributes.TabIndex = 1
        Me.ChkCopyAttributes.Text = "Copy attributes"
        Me.ToolTips.SetToolTip(Me.ChkCopyAttributes, "Copy assembly attributes")
        Me.ChkCopyAttributes.UseVisualStyleBackColor = True
        '
        'LinkHomepage
        '
        Me.LinkHomepage.ActiveLinkColor = System.Drawing.SystemColors.HotTrack
        Me.LinkHomepage.AutoSize = True
        Me.LinkHomepage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkHomepage.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkHomepage.LinkColor = System.Drawing.SystemColors.HotTrack
        Me.LinkHomepage.Location = New System.Drawing.Point(484, 615)
        Me.LinkHomepage.Name = "LinkHomepage"
        Me.LinkHomepage.Size = New System.Drawing.Size(127, 13)
        Me.LinkHomepage.TabIndex = 32
        Me.LinkHomepage.TabStop = True
        Me.LinkHomepage.Text = "http://www.vendor.example"
        Me.ToolTips.SetToolTip(Me.LinkHomepage, "Open the TELVILIO .NET FuZe site")
        Me.LinkHomepage.VisitedLinkColor = System.Drawing.SystemColors.HotTrack
        '
        'TxtOutputPath
        '
        Me.TxtOutputPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtOutputPath.Location = New System.Drawing.Point(6, 37)
        Me.TxtOutputPath.MaxLength = 255
        Me.TxtOutputPath.Name = "TxtOutputPath"
        Me.TxtOutputPath.ReadOnly = True
        Me.TxtOutputPath.Size = New System.Drawing.Size(567, 22)
        Me.TxtOutputPath.TabIndex = 2
        Me.ToolTips.SetToolTip(Me.TxtOutputPath, "Path to the output generated assembly")
        '
        'ButOutputPath
        '
        Me.ButOutputPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOutputPath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButOutputPath.Image = My.Resources.Resources.IconFolder
        Me.ButOutputPath.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButOutputPath.Location = New System.Drawing.Point(579, 37)
        Me.ButOutputPath.Name = "ButOutputPath"
        Me.ButOutputPath.Size = New System.Drawing.Size(25, 21)
        Me.ButOutputPath.TabIndex = 4
        Me.ToolTips.SetToolTip(Me.ButOutputPath, "Click to select the path to the output assembly")
        Me.ButOutputPath.UseVisualStyleBackColor = True
        '
        'btnMerge
        '
        Me.btnMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMerge.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMerge.Enabled = False
        Me.btnMerge.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMerge.Image = My.Resources.Resources.accept
        Me.btnMerge.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMerge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMerge.Location = New System.Drawing.Point(401, 195)
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.Size = New System.Drawing.Size(194, 32)
        Me.btnMerge.TabIndex = 10
        Me.btnMerge.Text = "Merge into 1 single executable"
        Me.btnMerge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTips.SetToolTip(Me.btnMerge, "Click to start merging")
        Me.btnMerge.UseVisualStyleBackColor = True
        '
        'CboDebug
        '
        Me.CboDebug.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDebug.FormattingEnabled = True
        Me.CboDebug.Items.AddRange(New Object() {"True", "False"})
        Me.CboDebug.Location = New System.Drawing.Point(59, 161)
        Me.CboDebug.Name = "CboDebug"
        Me.CboDebug.Size = New System.Drawing.Size(64, 21)
        Me.CboDebug.TabIndex = 6
        Me.ToolTips.SetToolTip(Me.CboDebug, "Set the debug parameter")
        '
        'CboTargetFramework
        '
        Me.CboTargetFramework.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTargetFramework.FormattingEnabled = True
        Me.CboTargetFramework.Items.AddRange(New Object() {".NET 2.0", ".NET 3.0", ".NET 3.5", ".NET 4.0"})
        Me.CboTargetFramework.Location = New System.Drawing.Point(213, 161)
        Me.CboTargetFramework.Name = "CboTargetFramework"
        Me.CboTargetFramework.Size = New System.Drawing.Size(190, 21)
        Me.CboTargetFramework.TabIndex = 8
        Me.ToolTips.SetToolTip(Me.CboTargetFramework, "Set the target framework to include into the target" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(you can choose fro" & _
                "m the installed frameworks on this system)")
        '
        'ButAddFile
        '
        Me.ButAddFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButAddFile.Image = My.Resources.Resources.IconAdd
        Me.ButAddFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButAddFile.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButAddFile.Location = New System.Drawing.Point(487, 192)
        Me.ButAddFile.Name = "ButAddFile"
        Me.ButAddFile.Size = New System.Drawing.Size(112, 30)
        Me.ButAddFile.TabIndex = 29
        Me.ButAddFile.Text = "Add exe/dll"
        Me.ButAddFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTips.SetToolTip(Me.ButAddFile, "Click to select and add assemblies to the list")
        Me.ButAddFile.UseVisualStyleBackColor = True
        '
        'ListAssembly
        '
        Me.ListAssembly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListAssembly.FormattingEnabled = True
        Me.ListAssembly.HorizontalScrollbar = True
        Me.ListAssembly.Location = New System.Drawing.Point(4, 93)
        Me.ListAssembly.Name = "ListAssembly"
        Me.ListAssembly.ScrollAlwaysVisible = True
        Me.ListAssembly.Size = New System.Drawing.Size(595, 93)
        Me.ListAssembly.Sorted = True
        Me.ListAssembly.TabIndex = 28
        Me.ToolTips.SetToolTip(Me.ListAssembly, "Assemblies to be merged")
        '
        'cbxIncludeFramework
        '
        Me.cbxIncludeFramework.AutoSize = True
        Me.cbxIncludeFramework.Location = New System.Drawing.Point(11, 209)
        Me.cbxIncludeFramework.Name = "cbxIncludeFramework"
        Me.cbxIncludeFramework.Size = New System.Drawing.Size(293, 17)
        Me.cbxIncludeFramework.TabIndex = 30
        Me.cbxIncludeFramework.Text = "Include all  framework dependencies into target exe"
        Me.ToolTips.SetToolTip(Me.cbxIncludeFramework, "Checking this will have the target exe have incorporate every framework dependenc" & _
                "y, so it can actually run without the framework.")
        Me.cbxIncludeFramework.UseVisualStyleBackColor = True
        '
        'cbxPlatform
        '
        Me.cbxPlatform.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPlatform.FormattingEnabled = True
        Me.cbxPlatform.Items.AddRange(New Object() {"x86", "x64"})
        Me.cbxPlatform.Location = New System.Drawing.Point(502, 161)
        Me.cbxPlatform.Name = "cbxPlatform"
        Me.cbxPlatform.Size = New System.Drawing.Size(93, 21)
        Me.cbxPlatform.TabIndex = 34
        Me.ToolTips.SetToolTip(Me.cbxPlatform, "Set the target framework")
        '
        'TableLayoutPanelBasis
        '
        Me.TableLayoutPanelBasis.ColumnCount = 3
        Me.TableLayoutPanelBasis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanelBasis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 620.0!))
        Me.TableLayoutPanelBasis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelBasis.Controls.Add(Me.naviBarTELVILIOLinker, 0, 0)
        Me.TableLayoutPanelBasis.Controls.Add(Me.PanelDockTree, 2, 0)
        Me.TableLayoutPanelBasis.Controls.Add(Me.PanelBasis, 1, 0)
        Me.TableLayoutPanelBasis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelBasis.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelBasis.Name = "TableLayoutPanelBasis"
        Me.TableLayoutPanelBasis.RowCount = 1
        Me.TableLayoutPanelBasis.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelBasis.Size = New System.Drawing.Size(1321, 662)
        Me.TableLayoutPanelBasis.TabIndex = 28
        '
        'naviBarTELVILIOLinker
        '
        Me.naviBarTELVILIOLinker.ActiveBand = Me.naviBandHelp
        Me.naviBarTELVILIOLinker.Controls.Add(Me.naviBandHelp)
        Me.naviBarTELVILIOLinker.Controls.Add(Me.NaviBandProjects)
        Me.naviBarTELVILIOLinker.Dock = System.Windows.Forms.DockStyle.Left
        Me.naviBarTELVILIOLinker.LayoutStyle = Guifreaks.NavigationBar.NaviLayoutStyle.Office2007Silver
        Me.naviBarTELVILIOLinker.Location = New System.Drawing.Point(3, 3)
        Me.naviBarTELVILIOLinker.Name = "naviBarTELVILIOLinker"
        Me.naviBarTELVILIOLinker.Size = New System.Drawing.Size(244, 656)
        Me.naviBarTELVILIOLinker.TabIndex = 27
        Me.naviBarTELVILIOLinker.Text = "Exit"
        Me.naviBarTELVILIOLinker.VisibleLargeButtons = 2
        '
        'naviBandHelp
        '
        '
        'naviBandHelp.ClientArea
        '
        Me.naviBandHelp.ClientArea.Controls.Add(Me.vmcHelp)
        Me.naviBandHelp.ClientArea.Location = New System.Drawing.Point(0, 0)
        Me.naviBandHelp.ClientArea.Name = "ClientArea"
        Me.naviBandHelp.ClientArea.Size = New System.Drawing.Size(242, 525)
        Me.naviBandHelp.ClientArea.TabIndex = 0
        Me.naviBandHelp.LayoutStyle = Guifreaks.NavigationBar.NaviLayoutStyle.Office2007Silver
        Me.naviBandHelp.Location = New System.Drawing.Point(1, 27)
        Me.naviBandHelp.Name = "naviBandHelp"
        Me.naviBandHelp.Size = New System.Drawing.Size(242, 525)
        Me.naviBandHelp.TabIndex = 0
        Me.naviBandHelp.Text = "Help / Info"
        '
        'vmcHelp
        '
        Me.vmcHelp.BackImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.vmcHelp.BackMenuImage = Nothing
        Me.vmcHelp.CheckOnClick = False
        Me.vmcHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vmcHelp.FlatSeparators = False
        Me.vmcHelp.FlatSeparatorsColor = System.Drawing.Color.Gainsboro
        Me.vmcHelp.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.vmcHelp.ItemHeight = 48
        Me.vmcHelp.ItemWidth = 150
        Me.vmcHelp.Location = New System.Drawing.Point(0, 0)
        Me.vmcHelp.MaximumSize = New System.Drawing.Size(300, 400)
        Me.vmcHelp.MenuEndColor = System.Drawing.Color.Silver
        Me.vmcHelp.MenuInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.vmcHelp.MenuOrientation = VistaMenuControl.VistaMenuControl.VistaMenuOrientation.VerticalStacked
        Me.vmcHelp.MenuOuterBorderColor = System.Drawing.Color.Silver
        Me.vmcHelp.MenuStartColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.vmcHelp.MinimumSize = New System.Drawing.Size(100, 46)
        Me.vmcHelp.Name = "vmcHelp"
        Me.vmcHelp.RenderSeparators = True
        Me.vmcHelp.SelectedItem = -1
        Me.vmcHelp.SideBar = False
        Me.vmcHelp.SideBarBitmap = Nothing
        Me.vmcHelp.SideBarCaption = "Vista Cool Menu"
        Me.vmcHelp.SideBarEndGradient = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.vmcHelp.SideBarFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.vmcHelp.SideBarFontColor = System.Drawing.Color.White
        Me.vmcHelp.SideBarStartGradient = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.vmcHelp.Size = New System.Drawing.Size(242, 400)
        Me.vmcHelp.TabIndex = 31
        '
        'NaviBandProjects
        '
        '
        'NaviBandProjects.ClientArea
        '
        Me.NaviBandProjects.ClientArea.Controls.Add(Me.vmcProjects)
        Me.NaviBandProjects.ClientArea.Location = New System.Drawing.Point(0, 0)
        Me.NaviBandProjects.ClientArea.Name = "ClientArea"
        Me.NaviBandProjects.ClientArea.Size = New System.Drawing.Size(242, 525)
        Me.NaviBandProjects.ClientArea.TabIndex = 0
        Me.NaviBandProjects.LayoutStyle = Guifreaks.NavigationBar.NaviLayoutStyle.Office2007Silver
        Me.NaviBandProjects.Location = New System.Drawing.Point(1, 27)
        Me.NaviBandProjects.Name = "NaviBandProjects"
        Me.NaviBandProjects.Size = New System.Drawing.Size(242, 525)
        Me.NaviBandProjects.TabIndex = 3
        Me.NaviBandProjects.Text = "Projects"
        '
        'vmcProjects
        '
        Me.vmcProjects.BackImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.vmcProjects.BackMenuImage = Nothing
        Me.vmcProjects.CheckOnClick = False
        Me.vmcProjects.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vmcProjects.FlatSeparators = False
        Me.vmcProjects.FlatSeparatorsColor = System.Drawing.Color.Gray
        Me.vmcProjects.ItemHeight = 48
        Me.vmcProjects.ItemWidth = 150
        Me.vmcProjects.Location = New System.Drawing.Point(0, 0)
        Me.vmcProjects.MaximumSize = New System.Drawing.Size(300, 400)
        Me.vmcProjects.MenuEndColor = System.Drawing.Color.LightGray
        Me.vmcProjects.MenuInnerBorderColor = System.Drawing.Color.Silver
        Me.vmcProjects.MenuOrientation = VistaMenuControl.VistaMenuControl.VistaMenuOrientation.VerticalStacked
        Me.vmcProjects.MenuOuterBorderColor = System.Drawing.Color.Silver
        Me.vmcProjects.MenuStartColor = System.Drawing.Color.Silver
        Me.vmcProjects.MinimumSize = New System.Drawing.Size(100, 46)
        Me.vmcProjects.Name = "vmcProjects"
        Me.vmcProjects.RenderSeparators = True
        Me.vmcProjects.SelectedItem = -1
        Me.vmcProjects.SideBar = False
        Me.vmcProjects.SideBarBitmap = Nothing
        Me.vmcProjects.SideBarCaption = "Vista Cool Menu"
        Me.vmcProjects.SideBarEndGradient = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.vmcProjects.SideBarFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.vmcProjects.SideBarFontColor = System.Drawing.Color.White
        Me.vmcProjects.SideBarStartGradient = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.vmcProjects.Size = New System.Drawing.Size(242, 400)
        Me.vmcProjects.TabIndex = 30
        '
        'PanelDockTree
        '
        Me.PanelDockTree.Controls.Add(Me.TreeViewDependencies)
        Me.PanelDockTree.Controls.Add(Me.Panel5)
        Me.PanelDockTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDockTree.Location = New System.Drawing.Point(873, 3)
        Me.PanelDockTree.Name = "PanelDockTree"
        Me.PanelDockTree.Size = New System.Drawing.Size(445, 656)
        Me.PanelDockTree.TabIndex = 3
        '
        'TreeViewDependencies
        '
        Me.TreeViewDependencies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewDependencies.ImageIndex = 0
        Me.TreeViewDependencies.ImageList = Me.ImageListTreenode
        Me.TreeViewDependencies.Location = New System.Drawing.Point(0, 58)
        Me.TreeViewDependencies.Name = "TreeViewDependencies"
        Me.TreeViewDependencies.SelectedImageIndex = 0
        Me.TreeViewDependencies.Size = New System.Drawing.Size(445, 598)
        Me.TreeViewDependencies.TabIndex = 4
        '
        'ImageListTreenode
        '
        Me.ImageListTreenode.ImageStream = CType(resources.GetObject("ImageListTreenode.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListTreenode.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListTreenode.Images.SetKeyName(0, "SolutionDependencies.png")
        Me.ImageListTreenode.Images.SetKeyName(1, "FrameworkDependencies.png")
        Me.ImageListTreenode.Images.SetKeyName(2, "ExternalDependencies.png")
        Me.ImageListTreenode.Images.SetKeyName(3, "UnknownDependency.png")
        Me.ImageListTreenode.Images.SetKeyName(4, "processs.png")
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Panel8)
        Me.Panel5.Controls.Add(Me.CheckBox3)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(445, 58)
        Me.Panel5.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(245, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "External dependencies"
        Me.ToolTip.SetToolTip(Me.Label5, "This is a dll, but is 'loosly' coupled, that means that is has not been reference" & _
                "d designtime, but only at runtime." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "These must always be ad" & _
                "ded manually")
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel6.Location = New System.Drawing.Point(224, 43)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(15, 15)
        Me.Panel6.TabIndex = 6
        Me.ToolTip.SetToolTip(Me.Panel6, "This is a dll, but is 'loosly' coupled, that means that is has not been reference" & _
                "d designtime, but only at runtime." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "These must always be ad" & _
                "ded manually")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(245, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Framework dependencies"
        Me.ToolTip.SetToolTip(Me.Label6, "This is a dll belonging to the Microsoft dotNET framework")
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.DarkOrange
        Me.Panel7.Location = New System.Drawing.Point(224, 23)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(15, 15)
        Me.Panel7.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.Panel7, "This is a dll belonging to the Microsoft dotNET framework")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(245, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Solution dependencies"
        Me.ToolTip.SetToolTip(Me.Label7, "This dependency is developed alongside the main executable (in the same solution)" & _
                "")
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.DimGray
        Me.Panel8.Location = New System.Drawing.Point(224, 4)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(15, 15)
        Me.Panel8.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.Panel8, "This dependency is developed alongside the main executable (in the same solution)" & _
                "")
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(12, 35)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(139, 17)
        Me.CheckBox3.TabIndex = 1
        Me.CheckBox3.Text = "Include dependencies"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Dependencies"
        '
        'PanelBasis
        '
        Me.PanelBasis.Controls.Add(Me.Label1)
        Me.PanelBasis.Controls.Add(Me.TextBoxMainAssembly)
        Me.PanelBasis.Controls.Add(Me.BoxOptions)
        Me.PanelBasis.Controls.Add(Me.LinkHomepage)
        Me.PanelBasis.Controls.Add(Me.BoxOutput)
        Me.PanelBasis.Controls.Add(Me.ButAddFile)
        Me.PanelBasis.Controls.Add(Me.LblAssemblyList)
        Me.PanelBasis.Controls.Add(Me.ListAssembly)
        Me.PanelBasis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBasis.Location = New System.Drawing.Point(253, 3)
        Me.PanelBasis.Name = "PanelBasis"
        Me.PanelBasis.Size = New System.Drawing.Size(614, 656)
        Me.PanelBasis.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(7, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Main assembly (exe):"
        '
        'TextBoxMainAssembly
        '
        Me.TextBoxMainAssembly.Location = New System.Drawing.Point(7, 43)
        Me.TextBoxMainAssembly.Name = "TextBoxMainAssembly"
        Me.TextBoxMainAssembly.ReadOnly = True
        Me.TextBoxMainAssembly.Size = New System.Drawing.Size(592, 22)
        Me.TextBoxMainAssembly.TabIndex = 33
        '
        'BoxOptions
        '
        Me.BoxOptions.Controls.Add(Me.cbxILMerge)
        Me.BoxOptions.Controls.Add(Me.cbxClosed)
        Me.BoxOptions.Controls.Add(Me.ChkSignKeyFile)
        Me.BoxOptions.Controls.Add(Me.ChkGenerateLog)
        Me.BoxOptions.Controls.Add(Me.ChkDelayedSign)
        Me.BoxOptions.Controls.Add(Me.ButLogFile)
        Me.BoxOptions.Controls.Add(Me.TxtKeyFile)
        Me.BoxOptions.Controls.Add(Me.ChkUnionDuplicates)
        Me.BoxOptions.Controls.Add(Me.TxtLogFile)
        Me.BoxOptions.Controls.Add(Me.ButKeyFile)
        Me.BoxOptions.Controls.Add(Me.ChkCopyAttributes)
        Me.BoxOptions.Location = New System.Drawing.Point(4, 228)
        Me.BoxOptions.Name = "BoxOptions"
        Me.BoxOptions.Size = New System.Drawing.Size(610, 145)
        Me.BoxOptions.TabIndex = 30
        Me.BoxOptions.TabStop = False
        Me.BoxOptions.Text = "Options"
        '
        'BoxOutput
        '
        Me.BoxOutput.Controls.Add(Me.Label3)
        Me.BoxOutput.Controls.Add(Me.cbxPlatform)
        Me.BoxOutput.Controls.Add(Me.TextBox)
        Me.BoxOutput.Controls.Add(Me.Label2)
        Me.BoxOutput.Controls.Add(Me.cbxIncludeFramework)
        Me.BoxOutput.Controls.Add(Me.cbxInclude)
        Me.BoxOutput.Controls.Add(Me.LblOutputPath)
        Me.BoxOutput.Controls.Add(Me.TxtOutputPath)
        Me.BoxOutput.Controls.Add(Me.ButOutputPath)
        Me.BoxOutput.Controls.Add(Me.btnMerge)
        Me.BoxOutput.Controls.Add(Me.CboDebug)
        Me.BoxOutput.Controls.Add(Me.LblDebug)
        Me.BoxOutput.Controls.Add(Me.LblTargetFramework)
        Me.BoxOutput.Controls.Add(Me.CboTargetFramework)
        Me.BoxOutput.Location = New System.Drawing.Point(4, 379)
        Me.BoxOutput.Name = "BoxOutput"
        Me.BoxOutput.Size = New System.Drawing.Size(610, 233)
        Me.BoxOutput.TabIndex = 31
        Me.BoxOutput.TabStop = False
        Me.BoxOutput.Text = "Output"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(443, 164)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Platform:"
        '
        'TextBox
        '
        Me.TextBox.Location = New System.Drawing.Point(6, 88)
        Me.TextBox.Multiline = True
        Me.TextBox.Name = "TextBox"
        Me.TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox.Size = New System.Drawing.Size(589, 67)
        Me.TextBox.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(3, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Comments:"
        '
        'cbxInclude
        '
        Me.cbxInclude.AutoSize = True
        Me.cbxInclude.Location = New System.Drawing.Point(11, 188)
        Me.cbxInclude.Name = "cbxInclude"
        Me.cbxInclude.Size = New System.Drawing.Size(139, 17)
        Me.cbxInclude.TabIndex = 29
        Me.cbxInclude.Text = "Include dependencies"
        Me.cbxInclude.UseVisualStyleBackColor = True
        '
        'LblOutputPath
        '
        Me.LblOutputPath.AutoSize = True
        Me.LblOutputPath.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblOutputPath.Location = New System.Drawing.Point(3, 21)
        Me.LblOutputPath.Name = "LblOutputPath"
        Me.LblOutputPath.Size = New System.Drawing.Size(97, 13)
        Me.LblOutputPath.TabIndex = 0
        Me.LblOutputPath.Text = "Output assembly:"
        '
        'LblDebug
        '
        Me.LblDebug.AutoSize = True
        Me.LblDebug.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblDebug.Location = New System.Drawing.Point(8, 164)
        Me.LblDebug.Name = "LblDebug"
        Me.LblDebug.Size = New System.Drawing.Size(45, 13)
        Me.LblDebug.TabIndex = 0
        Me.LblDebug.Text = "Debug:"
        '
        'LblTargetFramework
        '
        Me.LblTargetFramework.AutoSize = True
        Me.LblTargetFramework.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblTargetFramework.Location = New System.Drawing.Point(140, 164)
        Me.LblTargetFramework.Name = "LblTargetFramework"
        Me.LblTargetFramework.Size = New System.Drawing.Size(67, 13)
        Me.LblTargetFramework.TabIndex = 0
        Me.LblTargetFramework.Text = "Framework:"
        '
        'LblAssemblyList
        '
        Me.LblAssemblyList.AutoSize = True
        Me.LblAssemblyList.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblAssemblyList.Location = New System.Drawing.Point(3, 77)
        Me.LblAssemblyList.Name = "LblAssemblyList"
        Me.LblAssemblyList.Size = New System.Drawing.Size(115, 13)
        Me.LblAssemblyList.TabIndex = 27
        Me.LblAssemblyList.Text = "Assemblies to merge:"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Gray
        Me.ImageList.Images.SetKeyName(0, "New.png")
        Me.ImageList.Images.SetKeyName(1, "Open.png")
        Me.ImageList.Images.SetKeyName(2, "Recent.png")
        Me.ImageList.Images.SetKeyName(3, "Options.png")
        Me.ImageList.Images.SetKeyName(4, "Exit.png")
        Me.ImageList.Images.SetKeyName(5, "License.png")
        Me.ImageList.Images.SetKeyName(6, "About.png")
        Me.ImageList.Images.SetKeyName(7, "Help.png")
        Me.ImageList.Images.SetKeyName(8, "Save.png")
        Me.ImageList.Images.SetKeyName(9, "Updates.png")
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "telvilio"
        Me.OpenFileDialog.Filter = "TELVILIO .NET FuZe files|*.telvilio|All files|*.*"
        Me.OpenFileDialog.ShowReadOnly = True
        Me.OpenFileDialog.SupportMultiDottedExtensions = True
        Me.OpenFileDialog.Title = "Select an TELVILIO project file"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "telvilio"
        Me.SaveFileDialog.Filter = "TELVILIO .NET FuZe files|*.telvilio|All files|*.*"
        Me.SaveFileDialog.Title = "Select a filename for the TELVILIO project"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripStatusLabelLastSaved})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 640)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1321, 22)
        Me.StatusStrip.TabIndex = 29
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(115, 17)
        Me.ToolStripStatusLabel.Text = "ToolStripStatusLabel"
        '
        'ToolStripStatusLabelLastSaved
        '
        Me.ToolStripStatusLabelLastSaved.Name = "ToolStripStatusLabelLastSaved"
        Me.ToolStripStatusLabelLastSaved.Size = New System.Drawing.Size(167, 17)
        Me.ToolStripStatusLabelLastSaved.Text = "ToolStripStatusLabelLastSaved"
        '
        'ToolTip
        '
        Me.ToolTip.ToolTipTitle = "FuZe: "
        '
        'cbxClosed
        '
        Me.cbxClosed.AutoSize = True
        Me.cbxClosed.Checked = True
        Me.cbxClosed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxClosed.Location = New System.Drawing.Point(265, 49)
        Me.cbxClosed.Name = "cbxClosed"
        Me.cbxClosed.Size = New System.Drawing.Size(103, 17)
        Me.cbxClosed.TabIndex = 18
        Me.cbxClosed.Text = "Close assembly"
        Me.ToolTips.SetToolTip(Me.cbxClosed, "Default is true, if you check this," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " the result exe will be considered a " & _
                "single exe, rather than an archive")
        Me.cbxClosed.UseVisualStyleBackColor = True
        '
        'cbxILMerge
        '
        Me.cbxILMerge.AutoSize = True
        Me.cbxILMerge.Location = New System.Drawing.Point(265, 21)
        Me.cbxILMerge.Name = "cbxILMerge"
        Me.cbxILMerge.Size = New System.Drawing.Size(127, 17)
        Me.cbxILMerge.TabIndex = 19
        Me.cbxILMerge.Text = "Include merger info"
        Me.cbxILMerge.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1321, 662)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.TableLayoutPanelBasis)
        Me.Controls.Add(Me.LblPrimaryAssembly)
        Me.Controls.Add(Me.LblPrimaryAssemblyInfo)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(430, 470)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TELVILIO .NET Fuze"
        Me.TableLayoutPanelBasis.ResumeLayout(False)
        CType(Me.naviBarTELVILIOLinker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.naviBarTELVILIOLinker.ResumeLayout(False)
        Me.naviBandHelp.ClientArea.ResumeLayout(False)
        Me.naviBandHelp.ResumeLayout(False)
        Me.NaviBandProjects.ClientArea.ResumeLayout(False)
        Me.NaviBandProjects.ResumeLayout(False)
        Me.PanelDockTree.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PanelBasis.ResumeLayout(False)
        Me.PanelBasis.PerformLayout()
        Me.BoxOptions.ResumeLayout(False)
        Me.BoxOptions.PerformLayout()
        Me.BoxOutput.ResumeLayout(False)
        Me.BoxOutput.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblPrimaryAssembly As System.Windows.Forms.Label
    Friend WithEvents LblPrimaryAssemblyInfo As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialogAddAssemblies As System.Windows.Forms.OpenFileDialog
    Friend WithEvents WorkerILMerge As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanelBasis As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelDockTree As System.Windows.Forms.Panel
    Friend WithEvents TreeViewDependencies As System.Windows.Forms.TreeView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PanelBasis As System.Windows.Forms.Panel
    Friend WithEvents BoxOptions As System.Windows.Forms.GroupBox
    Friend WithEvents ChkSignKeyFile As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGenerateLog As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDelayedSign As System.Windows.Forms.CheckBox
    Friend WithEvents ButLogFile As System.Windows.Forms.Button
    Friend WithEvents TxtKeyFile As System.Windows.Forms.TextBox
    Friend WithEvents ChkUnionDuplicates As System.Windows.Forms.CheckBox
    Friend WithEvents TxtLogFile As System.Windows.Forms.TextBox
    Friend WithEvents ButKeyFile As System.Windows.Forms.Button
    Friend WithEvents ChkCopyAttributes As System.Windows.Forms.CheckBox
    Friend WithEvents LinkHomepage As System.Windows.Forms.LinkLabel
    Friend WithEvents BoxOutput As System.Windows.Forms.GroupBox
    Friend WithEvents cbxIncludeFramework As System.Windows.Forms.CheckBox
    Friend WithEvents cbxInclude As System.Windows.Forms.CheckBox
    Friend WithEvents LblOutputPath As System.Windows.Forms.Label
    Friend WithEvents TxtOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents ButOutputPath As System.Windows.Forms.Button
    Friend WithEvents btnMerge As System.Windows.Forms.Button
    Friend WithEvents CboDebug As System.Windows.Forms.ComboBox
    Friend WithEvents LblDebug As System.Windows.Forms.Label
    Friend WithEvents LblTargetFramework As System.Windows.Forms.Label
    Friend WithEvents CboTargetFramework As System.Windows.Forms.ComboBox
    Friend WithEvents ButAddFile As System.Windows.Forms.Button
    Friend WithEvents LblAssemblyList As System.Windows.Forms.Label
    Friend WithEvents ListAssembly As System.Windows.Forms.ListBox
    Private WithEvents naviBarTELVILIOLinker As Guifreaks.NavigationBar.NaviBar
    Friend WithEvents NaviBandProjects As Guifreaks.NavigationBar.NaviBand
    Private WithEvents naviBandHelp As Guifreaks.NavigationBar.NaviBand
    Friend WithEvents vmcHelp As VistaMenuControl.VistaMenuControl
    Friend WithEvents vmcProjects As VistaMenuControl.VistaMenuControl
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImageListTreenode As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripStatusLabelLastSaved As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMainAssembly As System.Windows.Forms.TextBox
    Friend WithEvents TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbxPlatform As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents cbxClosed As System.Windows.Forms.CheckBox
    Friend WithEvents cbxILMerge As System.Windows.Forms.CheckBox

End Class
