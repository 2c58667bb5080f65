''' <summary>
''' Checks that the main window opens as the My.Forms default instance, titled with the
''' application's title, and that the version menu shows exactly one box containing バージョン情報 and the
''' application version.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowOpensWithTitleAndVersionDialog()
        OnUi(Sub()
                 Dim main = OpenMain()
                 Assert.True(main.Visible)
                 Assert.Same(main, LanraVio.My.MyProject.Forms.FormMain)
                 Assert.Equal(LanraVio.My.MyProject.Application.Info.Title, main.Text)
                 Dim seen = Answering(Sub() main.MenusHelpVerinfo.PerformClick(), Nothing, DialogResult.OK)
                 Assert.Single(seen)
                 Assert.Contains("バージョン情報", seen(0))
                 Assert.Contains(LanraVio.My.MyProject.Application.Info.Version.ToString, seen(0))
             End Sub)
    End Sub
End Class
