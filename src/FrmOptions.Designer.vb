<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOptions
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
        Me.TabControlMaster = New System.Windows.Forms.TabControl
        Me.TabPageFramework = New System.Windows.Forms.TabPage
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonFramework45 = New System.Windows.Forms.Button
        Me.TextBoxFramework45 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButtonFramework10 = New System.Windows.Forms.Button
        Me.TextBoxFramework10 = New System.Windows.Forms.TextBox
        Me.LblTargetFramework = New System.Windows.Forms.Label
        Me.CboTargetFramework = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonFramework40 = New System.Windows.Forms.Button
        Me.TextBoxFramework40 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonFramework35 = New System.Windows.Forms.Button
        Me.TextBoxFramework35 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonFramework30 = New System.Windows.Forms.Button
        Me.TextBoxFramework30 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonFramework20 = New System.Windows.Forms.Button
        Me.TextBoxFramework20 = New System.Windows.Forms.TextBox
        Me.TabPageGeneral = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbxSendData = New System.Windows.Forms.CheckBox
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.TabControlMaster.SuspendLayout()
        Me.TabPageFramework.SuspendLayout()
        Me.TabPageGeneral.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControlMaster
        '
        Me.TabControlMaster.Controls.Add(Me.TabPageFramework)
        Me.TabControlMaster.Controls.Add(Me.TabPageGeneral)
        Me.TabControlMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlMaster.Location = New System.Drawing.Point(0, 0)
        Me.TabControlMaster.Name = "TabControlMaster"
        Me.TabControlMaster.SelectedIndex = 0
        Me.TabControlMaster.Size = New System.Drawing.Size(630, 564)
        Me.TabControlMaster.TabIndex = 0
        '
        'TabPageFramework
        '
        Me.TabPageFramework.Controls.Add(Me.Label6)
        Me.TabPageFramework.Controls.Add(Me.ButtonFramework45)
        Me.TabPageFramework.Controls.Add(Me.TextBoxFramework45)
        Me.TabPageFramework.Controls.Add(Me.Label5)
        Me.TabPageFramework.Controls.Add(Me.ButtonFramework10)
        Me.TabPageFramework.Controls.Add(Me.TextBoxFramework10)
        Me.TabPageFramework.Controls.Add(Me.LblTargetFramework)
        Me.TabPageFramework.Controls.Add(Me.CboTargetFramework)
        Me.TabPageFramework.Controls.Add(Me.Label4)
        Me.TabPageFramework.Controls.Add(Me.ButtonFramework40)
        Me.TabPageFramework.Controls.Add(Me.TextBoxFramework40)
        Me.TabPageFramework.Controls.Add(Me.Label3)
        Me.TabPageFramework.Controls.Add(Me.ButtonFramework35)
        Me.TabPageFramework.Controls.Add(Me.TextBoxFramework35)
        Me.TabPageFramework.Controls.Add(Me.Label2)
        Me.TabPageFramework.Controls.Add(Me.ButtonFramework30)
        Me.TabPageFramework.Controls.Add(Me.TextBoxFramework30)
        Me.TabPageFramework.Controls.Add(Me.Label1)
        Me.TabPageFramework.Controls.Add(Me.ButtonFramework20)
        Me.TabPageFramework.Controls.Add(Me.TextBoxFramework20)
        Me.TabPageFramework.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFramework.Name = "TabPageFramework"
        Me.TabPageFramework.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFramework.Size = New System.Drawing.Size(622, 538)
        Me.TabPageFramework.TabIndex = 0
        Me.TabPageFramework.Text = "Framework Locations"
        Me.TabPageFramework.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(42, 351)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(161, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Location for .NET framework 4.5"
        '
        'ButtonFramework45
        '
        Me.ButtonFramework45.Image = Global.TELVILIO.My.Resources.Resources.IconFolder
        Me.ButtonFramework45.Location = New System.Drawing.Point(553, 361)
        Me.ButtonFramework45.Name = "ButtonFramework45"
        Me.ButtonFramework45.Size = New System.Drawing.Size(39, 38)
        Me.ButtonFramework45.TabIndex = 19
        Me.ButtonFramework45.UseVisualStyleBackColor = True
        '
        'TextBoxFramework45
        '
        Me.TextBoxFramework45.Location = New System.Drawing.Point(35, 371)
        Me.TextBoxFramework45.Name = "TextBoxFramework45"
        Me.TextBoxFramework45.Size = New System.Drawing.Size(512, 20)
        Me.TextBoxFramework45.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Location for .NET framework 1.0"
        '
        'ButtonFramework10
        '
        Me.ButtonFramework10.Image = Global.TELVILIO.My.Resources.Resources.IconFolder
        Me.ButtonFramework10.Location = New System.Drawing.Point(553, 30)
        Me.ButtonFramework10.Name = "ButtonFramework10"
        Me.ButtonFramework10.Size = New System.Drawing.Size(39, 38)
        Me.ButtonFramework10.TabIndex = 16
        Me.ButtonFramework10.UseVisualStyleBackColor = True
        '
        'TextBoxFramework10
        '
        Me.TextBoxFramework10.Location = New System.Drawing.Point(35, 40)
        Me.TextBoxFramework10.Name = "TextBoxFramework10"
        Me.TextBoxFramework10.Size = New System.Drawing.Size(512, 20)
        Me.TextBoxFramework10.TabIndex = 15
        '
        'LblTargetFramework
        '
        Me.LblTargetFramework.AutoSize = True
        Me.LblTargetFramework.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblTargetFramework.Location = New System.Drawing.Point(32, 398)
        Me.LblTargetFramework.Name = "LblTargetFramework"
        Me.LblTargetFramework.Size = New System.Drawing.Size(96, 13)
        Me.LblTargetFramework.TabIndex = 12
        Me.LblTargetFramework.Text = "Default framework:"
        '
        'CboTargetFramework
        '
        Me.CboTargetFramework.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTargetFramework.FormattingEnabled = True
        Me.CboTargetFramework.Items.AddRange(New Object() {".NET 2.0", ".NET 3.0", ".NET 3.5", ".NET 4.0"})
        Me.CboTargetFramework.Location = New System.Drawing.Point(35, 414)
        Me.CboTargetFramework.Name = "CboTargetFramework"
        Me.CboTargetFramework.Size = New System.Drawing.Size(282, 21)
        Me.CboTargetFramework.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 286)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Location for .NET framework 4.0"
        '
        'ButtonFramework40
        '
        Me.ButtonFramework40.Image = Global.TELVILIO.My.Resources.Resources.IconFolder
        Me.ButtonFramework40.Location = New System.Drawing.Point(553, 296)
        Me.ButtonFramework40.Name = "ButtonFramework40"
        Me.ButtonFramework40.Size = New System.Drawing.Size(39, 38)
        Me.ButtonFramework40.TabIndex = 10
        Me.ButtonFramework40.UseVisualStyleBackColor = True
        '
        'TextBoxFramework40
        '
        Me.TextBoxFramework40.Location = New System.Drawing.Point(35, 306)
        Me.TextBoxFramework40.Name = "TextBoxFramework40"
        Me.TextBoxFramework40.Size = New System.Drawing.Size(512, 20)
        Me.TextBoxFramework40.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(42, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Location for .NET framework 3.5"
        '
        'ButtonFramework35
        '
        Me.ButtonFramework35.Image = Global.TELVILIO.My.Resources.Resources.IconFolder
        Me.ButtonFramework35.Location = New System.Drawing.Point(553, 226)
        Me.ButtonFramework35.Name = "ButtonFramework35"
        Me.ButtonFramework35.Size = New System.Drawing.Size(39, 38)
        Me.ButtonFramework35.TabIndex = 7
        Me.ButtonFramework35.UseVisualStyleBackColor = True
        '
        'TextBoxFramework35
        '
        Me.TextBoxFramework35.Location = New System.Drawing.Point(35, 236)
        Me.TextBoxFramework35.Name = "TextBoxFramework35"
        Me.TextBoxFramework35.Size = New System.Drawing.Size(512, 20)
        Me.TextBoxFramework35.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(42, 146)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Location for .NET framework 3.0"
        '
        'ButtonFramework30
        '
        Me.ButtonFramework30.Image = Global.TELVILIO.My.Resources.Resources.IconFolder
        Me.ButtonFramework30.Location = New System.Drawing.Point(553, 156)
        Me.ButtonFramework30.Name = "ButtonFramework30"
        Me.ButtonFramework30.Size = New System.Drawing.Size(39, 38)
        Me.ButtonFramework30.TabIndex = 4
        Me.ButtonFramework30.UseVisualStyleBackColor = True
        '
        'TextBoxFramework30
        '
        Me.TextBoxFramework30.Location = New System.Drawing.Point(35, 166)
        Me.TextBoxFramework30.Name = "TextBoxFramework30"
        Me.TextBoxFramework30.Size = New System.Drawing.Size(512, 20)
        Me.TextBoxFramework30.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(42, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Location for .NET framework 2.0"
        '
        'ButtonFramework20
        '
        Me.ButtonFramework20.Image = Global.TELVILIO.My.Resources.Resources.IconFolder
        Me.ButtonFramework20.Location = New System.Drawing.Point(553, 91)
        Me.ButtonFramework20.Name = "ButtonFramework20"
        Me.ButtonFramework20.Size = New System.Drawing.Size(39, 38)
        Me.ButtonFramework20.TabIndex = 1
        Me.ButtonFramework20.UseVisualStyleBackColor = True
        '
        'TextBoxFramework20
        '
        Me.TextBoxFramework20.Location = New System.Drawing.Point(35, 101)
        Me.TextBoxFramework20.Name = "TextBoxFramework20"
        Me.TextBoxFramework20.Size = New System.Drawing.Size(512, 20)
        Me.TextBoxFramework20.TabIndex = 0
        '
        'TabPageGeneral
        '
        Me.TabPageGeneral.Controls.Add(Me.GroupBox1)
        Me.TabPageGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGeneral.Name = "TabPageGeneral"
        Me.TabPageGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGeneral.Size = New System.Drawing.Size(622, 538)
        Me.TabPageGeneral.TabIndex = 1
        Me.TabPageGeneral.Text = "General"
        Me.TabPageGeneral.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbxSendData)
        Me.GroupBox1.Location = New System.Drawing.Point(27, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(550, 132)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Anonymous data"
        '
        'cbxSendData
        '
        Me.cbxSendData.AutoSize = True
        Me.cbxSendData.Checked = True
        Me.cbxSendData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxSendData.Location = New System.Drawing.Point(40, 40)
        Me.cbxSendData.Name = "cbxSendData"
        Me.cbxSendData.Size = New System.Drawing.Size(381, 43)
        Me.cbxSendData.TabIndex = 0
        Me.cbxSendData.Text = "Allow FuZe to send data about how the program is used, ANONYMOUSLY," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to send to the developer. This data" & _
            " is solely for analysis and bugfixing " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "purposes and not shared with anyone."
        Me.cbxSendData.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 516)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(630, 48)
        Me.Panel1.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(527, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(91, 32)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "Save && close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 564)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControlMaster)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options for TELVILIO .NET FuZe"
        Me.TabControlMaster.ResumeLayout(False)
        Me.TabPageFramework.ResumeLayout(False)
        Me.TabPageFramework.PerformLayout()
        Me.TabPageGeneral.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControlMaster As System.Windows.Forms.TabControl
    Friend WithEvents TabPageFramework As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxFramework20 As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonFramework20 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonFramework40 As System.Windows.Forms.Button
    Friend WithEvents TextBoxFramework40 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonFramework35 As System.Windows.Forms.Button
    Friend WithEvents TextBoxFramework35 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonFramework30 As System.Windows.Forms.Button
    Friend WithEvents TextBoxFramework30 As System.Windows.Forms.TextBox
    Friend WithEvents LblTargetFramework As System.Windows.Forms.Label
    Friend WithEvents CboTargetFramework As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonFramework10 As System.Windows.Forms.Button
    Friend WithEvents TextBoxFramework10 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonFramework45 As System.Windows.Forms.Button
    Friend WithEvents TextBoxFramework45 As System.Windows.Forms.TextBox
    Friend WithEvents TabPageGeneral As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxSendData As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
