<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProgressInfo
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
        Me.ListProgress = New System.Windows.Forms.ListBox()
        Me.ProgressBarMerge = New System.Windows.Forms.ProgressBar()
        Me.LblLogfile = New System.Windows.Forms.Label()
        Me.LblTarget = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListProgress
        '
        Me.ListProgress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListProgress.HorizontalScrollbar = True
        Me.ListProgress.Location = New System.Drawing.Point(12, 12)
        Me.ListProgress.Name = "ListProgress"
        Me.ListProgress.Size = New System.Drawing.Size(560, 290)
        Me.ListProgress.TabIndex = 0
        '
        'ProgressBarMerge
        '
        Me.ProgressBarMerge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMerge.Location = New System.Drawing.Point(12, 310)
        Me.ProgressBarMerge.Name = "ProgressBarMerge"
        Me.ProgressBarMerge.Size = New System.Drawing.Size(560, 18)
        Me.ProgressBarMerge.TabIndex = 1
        '
        'LblLogfile
        '
        Me.LblLogfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblLogfile.Location = New System.Drawing.Point(12, 334)
        Me.LblLogfile.Name = "LblLogfile"
        Me.LblLogfile.Size = New System.Drawing.Size(460, 18)
        Me.LblLogfile.TabIndex = 2
        Me.LblLogfile.Text = "Log file: none"
        '
        'LblTarget
        '
        Me.LblTarget.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblTarget.Location = New System.Drawing.Point(12, 356)
        Me.LblTarget.Name = "LblTarget"
        Me.LblTarget.Size = New System.Drawing.Size(460, 18)
        Me.LblTarget.TabIndex = 3
        Me.LblTarget.Text = "Target:"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(497, 340)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 28)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmProgressInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 381)
        Me.Controls.Add(Me.ListProgress)
        Me.Controls.Add(Me.ProgressBarMerge)
        Me.Controls.Add(Me.LblLogfile)
        Me.Controls.Add(Me.LblTarget)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "FrmProgressInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FuZe progress"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListProgress As System.Windows.Forms.ListBox
    Friend WithEvents ProgressBarMerge As System.Windows.Forms.ProgressBar
    Friend WithEvents LblLogfile As System.Windows.Forms.Label
    Friend WithEvents LblTarget As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
