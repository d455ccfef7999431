''' <summary>
''' The notice that a newer version is available.
''' </summary>
Public Class FrmUpdate

    ''' <summary>
    ''' The version the web service gave.
    ''' </summary>
    Public Property RetrievedVersionString As String

    Private Sub FrmUpdate_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.LblNewVersion.Text = String.Format("A new version of TELVILIO .NET FuZe is available: {0}", RetrievedVersionString)
    End Sub
End Class
