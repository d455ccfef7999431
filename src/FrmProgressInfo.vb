Imports Devv.Core.Utils.Status

''' <summary>
''' The merge's progress window: the progress lines, the percentage, the log file and the target.
''' </summary>
Public Class FrmProgressInfo

    Public Property Logfile() As String
        Get
            Return Me.LblLogfile.Tag
        End Get
        Set(ByVal value As String)
            Me.LblLogfile.Tag = value
            Me.LblLogfile.Text = "Log file: " & value
        End Set
    End Property

    Public Property TargetName() As String
        Get
            Return Me.LblTarget.Tag
        End Get
        Set(ByVal value As String)
            Me.LblTarget.Tag = value
            Me.LblTarget.Text = "Target: " & value
        End Set
    End Property

    Public Sub EnableButtons(ByVal enable As Boolean)
        Me.btnClose.Enabled = enable
    End Sub

    ''' <summary>
    ''' Line adds a rule, Blank an empty line and ErrorMessage a line marked as an error; the other
    ''' types add the text as it is.
    ''' </summary>
    Public Sub AddProgress(ByVal type As MessageType, ByVal text As String)
        Select Case type
            Case MessageType.Line
                text = New String("-"c, 80)
            Case MessageType.Blank
                text = String.Empty
            Case MessageType.ErrorMessage
                text = "ERROR: " & text
        End Select
        Me.ListProgress.Items.Add(text)
        Me.ListProgress.TopIndex = Me.ListProgress.Items.Count - 1
    End Sub

    Public Sub AddPercentage(ByVal percent As Integer)
        Me.ProgressBarMerge.Value = percent
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
