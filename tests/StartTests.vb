Imports Guifreaks.NavigationBar

Public Class StartTests

    <Fact>
    Public Sub MainWindowComesUpWithBandsMenusAndTree()
        WithMainWindow("1.0.0",
            Sub(form, dialogs, service)
                Dim bar As NaviBar = Dialogs.FindControls(Of NaviBar)(form).Single()
                Assert.Equal(New String() {"Help / Info", "Projects"}, Dialogs.FindControls(Of NaviBand)(bar).Select(Function(b) b.Text).ToArray())
                Assert.Equal(7, form.vmcProjects.Items.Count)
                Assert.Equal(4, form.vmcHelp.Items.Count)
                Assert.Equal(5, form.ImageListTreenode.Images.Count)
                Assert.Equal(10, form.ImageList.Images.Count)
                Assert.True(form.Text.EndsWith("UNREGISTERED"))
                Assert.Equal("False", form.CboDebug.Text)

                ' The middle column's buttons and boxes show whole inside every control that holds them.
                For Each c As Control In New Control() {form.ButAddFile, form.ButKeyFile, form.ButLogFile, form.ButOutputPath, form.cbxPlatform, form.btnMerge}
                    Dim holder As Control = c.Parent
                    While holder IsNot Nothing
                        Assert.True(holder.RectangleToScreen(holder.ClientRectangle).Contains(c.RectangleToScreen(c.ClientRectangle)), c.Name & " is cut by " & holder.Name)
                        holder = holder.Parent
                    End While
                Next

                ' The Projects band's button shows its menu.
                Assert.False(form.NaviBandProjects.Visible)
                Dialogs.ClickButton(bar, "Projects")
                Assert.True(form.NaviBandProjects.Visible)
                Assert.Same(form.NaviBandProjects, bar.ActiveBand)

                service.WaitForLine("Usage report")
            End Sub)
    End Sub
End Class
