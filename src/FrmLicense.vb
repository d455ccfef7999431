Imports System.IO

''' <summary>
''' The registration screen: whether this copy is registered, the machine name that the licence
''' check uses and the registration code. It opens at start while the splash screen's thread still
''' paints, so the focus starts on the buttons: Mono shares one text caret among all threads.
''' </summary>
Public Class FrmLicense

    Private Sub FrmLicense_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim oES As ESSingleton = ESSingleton.Instance
        If Crypt.RegistrationOK(Path.Combine(Application.StartupPath, "license.license"), oES.Key, Environment.MachineName) Then
            Me.LblStatus.Text = "This copy of TELVILIO .NET FuZe is registered."
        Else
            Me.LblStatus.Text = "This copy of TELVILIO .NET FuZe is not registered."
        End If
        Me.LblMachine.Text = Environment.MachineName
        Me.TxtKey.Text = oES.Key
    End Sub

    ''' <summary>
    ''' Stores the registration code in the ini file.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim oES As ESSingleton = ESSingleton.Instance
        oES.Key = Me.TxtKey.Text.Trim
        oES.SaveIniValues()
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
