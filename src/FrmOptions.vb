''' <summary>
''' Options dialog that edits one folder path per framework version and the default target
''' framework, all held by the shared ESSingleton instance. On load, the singleton's values are
''' copied into the text boxes and combo box, and any empty path is filled with the directory of the
''' running runtime. Each browse button opens the folder dialog at its box's current path and writes
''' the result back only on OK. Close copies every field back to the singleton and persists them
''' through SaveIniValues.
''' </summary>
Public Class FrmOptions

    ''' <summary>
    ''' Seeding SelectedPath with the box's text opens the dialog at the current path; on Cancel the
    ''' box keeps its old text.
    ''' </summary>
    Private Sub ButtonFramework20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFramework20.Click
        Me.FolderBrowserDialog.SelectedPath = Me.TextBoxFramework20.Text
        If Me.FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.TextBoxFramework20.Text = Me.FolderBrowserDialog.SelectedPath
        End If
    End Sub

    Private Sub ButtonFramework30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFramework30.Click
        Me.FolderBrowserDialog.SelectedPath = Me.TextBoxFramework30.Text
        If Me.FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.TextBoxFramework30.Text = Me.FolderBrowserDialog.SelectedPath
        End If
    End Sub

    Private Sub ButtonFramework35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFramework35.Click
        Me.FolderBrowserDialog.SelectedPath = Me.TextBoxFramework35.Text
        If Me.FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.TextBoxFramework35.Text = Me.FolderBrowserDialog.SelectedPath
        End If
    End Sub

    Private Sub ButtonFramework40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFramework40.Click
        Me.FolderBrowserDialog.SelectedPath = Me.TextBoxFramework40.Text
        If Me.FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.TextBoxFramework40.Text = Me.FolderBrowserDialog.SelectedPath
        End If
    End Sub

    Private Sub FrmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The CSV is split on commas without trimming, so a list such as "a, b" yields an item "
        ' b" with a leading space.
        Dim lcVersions As String = FrameworkVersions.GetVersionsCSV
        Me.CboTargetFramework.Items.Clear()
        For Each lcKey As String In lcVersions.Split(","c)
            Me.CboTargetFramework.Items.Add(lcKey)
        Next
        ' Sorting is switched on after the items are added, so it reorders them; the saved
        ' FrameworkIndex therefore indexes the sorted order.
        Me.CboTargetFramework.Sorted = True
        ' The guard skips selection on an empty list; FrameworkIndex must still be below the item
        ' count, or the assignment throws.
        If Me.CboTargetFramework.Items.Count > 0 Then
            Me.CboTargetFramework.SelectedIndex = My.Settings.FrameworkIndex
        End If

        Dim oES As ESSingleton = ESSingleton.Instance
        Me.TextBoxFramework10.Text = oES.FrameworkPathV10
        Me.TextBoxFramework20.Text = oES.FrameworkPathV20
        Me.TextBoxFramework30.Text = oES.FrameworkPathV30
        Me.TextBoxFramework35.Text = oES.FrameworkPathV35
        Me.TextBoxFramework40.Text = oES.FrameworkPathV40
        Me.TextBoxFramework45.Text = oES.FrameworkPathV45
        ' This runs after the index is set, so the singleton's DefaultFramework text takes
        ' precedence over the FrameworkIndex selection.
        Me.CboTargetFramework.Text = oES.DefaultFramework

        ' Every empty version falls back to the same directory, the one for the runtime this
        ' program runs on. Because Close writes the boxes back, that fallback becomes the stored
        ' path once the user saves.
        If Me.TextBoxFramework10.Text.Length = 0 Then
            Me.TextBoxFramework10.Text = System.Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory()
        End If
        If Me.TextBoxFramework20.Text.Length = 0 Then
            Me.TextBoxFramework20.Text = System.Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory()
        End If
        If Me.TextBoxFramework30.Text.Length = 0 Then
            Me.TextBoxFramework30.Text = System.Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory()
        End If
        If Me.TextBoxFramework35.Text.Length = 0 Then
            Me.TextBoxFramework35.Text = System.Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory()
        End If
        If Me.TextBoxFramework40.Text.Length = 0 Then
            Me.TextBoxFramework40.Text = System.Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory()
        End If
        If Me.TextBoxFramework45.Text.Length = 0 Then
            Me.TextBoxFramework45.Text = System.Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' All properties are assigned before SaveIniValues so the persisted values match this
        ' dialog. FrameworkIndex in My.Settings is not updated here.
        Dim oES As ESSingleton = ESSingleton.Instance
        oES.FrameworkPathV10 = Me.TextBoxFramework10.Text
        oES.FrameworkPathV20 = Me.TextBoxFramework20.Text
        oES.FrameworkPathV30 = Me.TextBoxFramework30.Text
        oES.FrameworkPathV35 = Me.TextBoxFramework35.Text
        oES.FrameworkPathV40 = Me.TextBoxFramework40.Text
        oES.FrameworkPathV45 = Me.TextBoxFramework45.Text
        oES.DefaultFramework = Me.CboTargetFramework.Text
        oES.SaveIniValues()

        MessageBox.Show("Changes saved!")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same browse pattern as the other version buttons.
    ''' </summary>
    Private Sub ButtonFramework10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFramework10.Click
        Me.FolderBrowserDialog.SelectedPath = Me.TextBoxFramework10.Text
        If Me.FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.TextBoxFramework10.Text = Me.FolderBrowserDialog.SelectedPath
        End If
    End Sub

    Private Sub ButtonFramework45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFramework45.Click
        Me.FolderBrowserDialog.SelectedPath = Me.TextBoxFramework45.Text
        If Me.FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.TextBoxFramework45.Text = Me.FolderBrowserDialog.SelectedPath
        End If
    End Sub
End Class
