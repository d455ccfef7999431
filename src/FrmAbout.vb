Imports System.Reflection
Imports Devv.Core.Utils.AssemblyUtil

''' <summary>
''' The program's name, its version and its homepage.
''' </summary>
Public Class FrmAbout

    Private Sub FrmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.LblProduct.Text = "TELVILIO .NET FuZe"
        Me.LblVersion.Text = "Version " & GetFriendlyVersion(Assembly.GetExecutingAssembly())
    End Sub

    Private Sub LinkHomepage_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkHomepage.LinkClicked
        Process.Start(Me.LinkHomepage.Text)
    End Sub
End Class
