<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLicense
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.LblMachineInfo = New System.Windows.Forms.Label()
        Me.LblMachine = New System.Windows.Forms.Label()
        Me.LblKey = New System.Windows.Forms.Label()
        Me.TxtKey = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblStatus
        '
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblStatus.Location = New System.Drawing.Point(12, 12)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(400, 20)
        Me.LblStatus.TabIndex = 0
        '
        'LblMachineInfo
        '
        Me.LblMachineInfo.Location = New System.Drawing.Point(12, 44)
        Me.LblMachineInfo.Name = "LblMachineInfo"
        Me.LblMachineInfo.Size = New System.Drawing.Size(120, 18)
        Me.LblMachineInfo.TabIndex = 1
        Me.LblMachineInfo.Text = "Machine name:"
        '
        'LblMachine
        '
        Me.LblMachine.Location = New System.Drawing.Point(138, 44)
        Me.LblMachine.Name = "LblMachine"
        Me.LblMachine.Size = New System.Drawing.Size(274, 18)
        Me.LblMachine.TabIndex = 2
        '
        'LblKey
        '
        Me.LblKey.Location = New System.Drawing.Point(12, 74)
        Me.LblKey.Name = "LblKey"
        Me.LblKey.Size = New System.Drawing.Size(120, 18)
        Me.LblKey.TabIndex = 3
        Me.LblKey.Text = "Registration code:"
        '
        'TxtKey
        '
        Me.TxtKey.Location = New System.Drawing.Point(138, 71)
        Me.TxtKey.Name = "TxtKey"
        Me.TxtKey.Size = New System.Drawing.Size(274, 22)
        Me.TxtKey.TabIndex = 6
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(256, 108)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(337, 108)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'FrmLicense
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 148)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.LblMachineInfo)
        Me.Controls.Add(Me.LblMachine)
        Me.Controls.Add(Me.LblKey)
        Me.Controls.Add(Me.TxtKey)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLicense"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TELVILIO .NET FuZe registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents LblMachineInfo As System.Windows.Forms.Label
    Friend WithEvents LblMachine As System.Windows.Forms.Label
    Friend WithEvents LblKey As System.Windows.Forms.Label
    Friend WithEvents TxtKey As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
