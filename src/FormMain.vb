' Main window class that holds the designer-managed buttons and menu items together with the state
' the rest of the form shares. That state is a DataSet with one table and four views, four
' application-setting slots, a save directory, status colors, web addresses, background bitmaps,
' and a remembered bitmap and tree index. The constructor only builds the controls. Dispose
' releases the designer's component container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナに必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnUnban1 As System.Windows.Forms.Button
    Friend WithEvents btnNoplateSbase As System.Windows.Forms.Button
    Friend WithEvents btnIkisakiMaku As System.Windows.Forms.Button
    Friend WithEvents btnSyahyo As System.Windows.Forms.Button
    Friend WithEvents btnMakerPlate As System.Windows.Forms.Button
    Friend WithEvents btnNoplateFbase As System.Windows.Forms.Button
    Friend WithEvents btnKumeiFuda As System.Windows.Forms.Button
    Friend WithEvents btnSyubetuFuda As System.Windows.Forms.Button
    Friend WithEvents btnGousyaFuda As System.Windows.Forms.Button
    Friend WithEvents MenusFilePreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkAutoDownload As System.Windows.Forms.CheckBox
    Friend WithEvents btnNoplateFundo As System.Windows.Forms.Button
    Friend WithEvents btnNoplateSundo As System.Windows.Forms.Button
    Friend WithEvents MenusToolGetNewPoint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenusHelpNews As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenusHelpfoxhelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSubpH As System.Windows.Forms.Button

    Friend madoDset As DataSet
    Friend madoTbl As DataTable
    Friend madoGouView As DataView
    Friend madoCarView As DataView
    Friend madoPartsView As DataView
    Friend madoSubPartsView As DataView

    ''' <summary>
    ''' A VB array bound of 3 yields four elements, indices 0 through 3.
    ''' </summary>
    Friend mAppsets(3) As AppSetting
    Friend mstrSaveDir As String = Nothing

    Dim cNGcolor As Color = Color.Red
    Dim cOKcolor As Color = Color.Blue

    Dim cstrFoxHelphp As String = "http://railtexture.example/train_texture/compose/index.html"
    Dim cstrFoxNewshp As String = "http://railtexture.example/train_texture/compose/update_info.html"
    Dim cstrFoxhp As String = "http://railtexture.example/train_texture/index.html"
    Dim cstrComposeDataUrl As String = "http://railtexture.example/train_texture/compose_data/"
    Dim cstrReadMe As String = "readme.html"

    'ヘッドマーク没時の白色透過EF用
    Dim mbtmNoFBack As Bitmap
    Dim mintNoFBackX As Integer
    Dim mbtmNoSBack As Bitmap
    Dim mintNoSBackX As Integer

    ''' <summary>
    ''' Starts as Nothing and index 0, so code reading them must handle the case where nothing has
    ''' been stored yet.
    ''' </summary>
    Friend mOldBanBitmap As Bitmap = Nothing
    Friend mOldTreeIndex As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it has assigned it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            ' When disposing is False, the call is not an explicit Dispose, so the container is
            ' left alone; it may also be Nothing if the form has no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
