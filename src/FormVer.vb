''' <summary>
''' バージョン情報: My.Application.Info のタイトル、バージョン、著作権を表示する。
''' </summary>
Public Class FormVer

    ''' <summary>
    ''' Fills the labels from the assembly's attributes when the form loads.
    ''' </summary>
    Private Sub FormVer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "バージョン " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub

End Class
