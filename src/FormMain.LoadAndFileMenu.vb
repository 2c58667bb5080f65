' Builds the main form's startup and shutdown behaviour and its File and Tool menu handlers. On
' load, madoDset is created first, then subAdoTableCrt fills it with four tables from the XMLDB
' folder under the startup path and builds sorted views over them. Next, saved settings from
' AppSetting.xml restore the save folder, window position and auto-download checkbox. On close,
' the user confirms, the data objects are released and subSaveSetting runs. Every handler sends
' its exceptions to subErrMsgShow, which reports the type and method that failed.
Imports System.IO
Imports System.Reflection

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the exception text, then a blank line, then the declaring type as SOURCE and the
    ''' method name as METHOD, in an error box titled with the form caption; callers pass these from
    ''' MethodBase.GetCurrentMethod.
    ''' </summary>
    Private Sub subErrMsgShow(ByVal inMsg As String, ByVal inMtype As String, ByVal inMname As String)
        Try
            MessageBox.Show(String.Concat(inMsg, ControlChars.CrLf, ControlChars.CrLf, "SOURCE： ", inMtype, ControlChars.CrLf, "METHOD： ", inMname), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            ' If the formatted box itself throws, only that second exception's message is shown,
            ' so error reporting never raises out of a handler.
            MessageBox.Show(ex.Message, "異常メッセージ出力の異常", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters here: madoDset must exist before subAdoTableCrt adds tables to it, and the
    ''' edit area is reset only after the data is loaded.
    ''' </summary>
    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Layout is suspended while many controls change and resumed in the Finally block, so
            ' it resumes even when loading fails.
            Me.SuspendLayout()
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            '                                                                                 メインフォーム タイトル表示
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            Me.Text = My.Application.Info.Title
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            madoDset = New DataSet 'データセットのインスタンスを作成
            '-----------------------------------------------------------------------------------------------------------------------
            '                                               グループマスター・車両カテゴリー・部品位置データベースXML再構成
            '-----------------------------------------------------------------------------------------------------------------------
            Call subAdoTableCrt()
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            '                                                                               真っ白ヘッダー部クリア
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            Call subHensyuInit(True)
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            '                                                                            コモンエリア初期化
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            lblBaseName.Text = "ツリー表示から車両を選択して下さい。"
            radSelGou.Checked = True
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            MenusToolGetNewPoint.Enabled = True
            ' No vehicle is selected yet, so preview, save and the plate clear and undo buttons
            ' start disabled; the Preview and Save menu handlers below check the button state, so
            ' those actions stay blocked too.
            btnClrCopy.Enabled = False
            btnPreview.Enabled = False
            btnSave.Enabled = False
            MenusFilePreview.Enabled = False
            MenusFileNsave.Enabled = False
            btnNoplateFClr.Enabled = False
            btnNoplateFundo.Enabled = False
            btnNoplateSClr.Enabled = False
            btnNoplateSundo.Enabled = False
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            '                                                     実行環境設定XMLより、ユーザ指定の格納フォルダを読み込む
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            Dim fa_xml As FileStream = Nothing
            Try
                ' The settings file holds an array of AppSetting entries, each read through its
                ' IniData text.
                Dim s As New Xml.Serialization.XmlSerializer(GetType(AppSetting()))
                ' This path is built from StartupPath, like the data files in subAdoTableCrt.
                fa_xml = New FileStream(Application.StartupPath & "\XMLDB\AppSetting.xml", FileMode.Open)
                mAppsets = DirectCast(s.Deserialize(fa_xml), AppSetting())
                fa_xml.Close()
            Catch ex As Exception
            Finally
                ' A missing or unreadable settings file is ignored and leaves mAppsets as it was,
                ' so the code below falls back to defaults.
                If fa_xml IsNot Nothing Then
                    fa_xml.Close()
                    fa_xml.Dispose()
                End If
            End Try
            '-------------------------------------------------------------------------------------------------------------------------------------------------
            If mAppsets Is Nothing OrElse mAppsets.Length < 4 Then Array.Resize(mAppsets, 4)
            ' After the resize, the array has at least four slots, and slots the file did not
            ' supply are Nothing. For example, a file with two entries gets slots 2 and 3 added as
            ' Nothing. Slot 0 gives the save folder, or an empty string when it is absent.
            If mAppsets(0) Is Nothing Then
                mstrSaveDir = ""
            Else
                mstrSaveDir = mAppsets(0).IniData
            End If
            '                                                                             フォーム位置を調整
            If mAppsets.Length >= 3 AndAlso mAppsets(1) IsNot Nothing AndAlso mAppsets(2) IsNot Nothing Then
                ' The position is applied only when both values are numeric. For example, IniData
                ' "120" in slot 1 and "80" in slot 2 give Top 120 and Left 80. A non-numeric value
                ' in either slot leaves the designer position.
                If IsNumeric(mAppsets(1).IniData) = True AndAlso IsNumeric(mAppsets(2).IniData) = True Then
                    Me.Top = CInt(mAppsets(1).IniData) : Me.Left = CInt(mAppsets(2).IniData)
                End If
            End If
            '                                                                             「ベースファイルが無い時自動ダウンロードする」
            If mAppsets(3) Is Nothing Then
                chkAutoDownload.Checked = True
            Else
                ' Only the exact text "1" turns auto-download on. Any other stored value, such as
                ' "0" or "", turns it off, while a missing slot 3 turns it on.
                If mAppsets(3).IniData = "1" Then
                    chkAutoDownload.Checked = True
                Else
                    chkAutoDownload.Checked = False
                End If
            End If
            '-------------------------------------------------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    Private Sub FormMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Closing is refused silently while the cursor is anything other than the default
            ' cursor, such as a wait cursor set during a long operation.
            If Me.Cursor.ToString <> System.Windows.Forms.Cursors.Default.ToString Then
                e.Cancel = True
                Exit Sub
            End If
            ' The second button, Cancel, is the default, so pressing Enter on this prompt keeps
            ' the application open.
            Dim dr As DialogResult = MessageBox.Show("終了してもよろしいですか", Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If dr = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
            ' The table and dataset are released only after the user has confirmed, so a cancelled
            ' close leaves the loaded data in place.
            If Not IsNothing(madoTbl) Then
                madoTbl.Dispose()
                madoTbl = Nothing
            End If
            If Not IsNothing(madoDset) Then
                madoDset.Dispose()
                madoDset = Nothing
            End If
            '                                                                  終了時の環境設定を保存
            subSaveSetting()
        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        Finally
        End Try
    End Sub

    '★サブルーチン
    Private Sub subAdoTableCrt()
        ' fa and fa_xsd are reassigned for each of the four tables, each pair closed after its table is read.
        Dim fa As StreamReader = Nothing
        Dim fa_xsd As StreamReader = Nothing
        Try
            ' The status text is replaced with the usage hint only after all four tables and their
            ' views are built, so the loading message remains when an error occurs.
            ToolsMsg.Text = "データ読み込み中です。しばらくお待ちください。"
            '----------------------------------------------------------------------------       データセットにテーブル データ取り込み[グループ]
            fa_xsd = New StreamReader(Application.StartupPath & "\XMLDB\GouCategory.xsd", System.Text.Encoding.UTF8)
            ' Each table is created under its fixed name and given its columns from the .xsd
            ' before it is added. The matching .xml is then read into the table looked up by that
            ' same name, so the schema file must be read first for each table.
            madoTbl = New DataTable("GouCategory")
            madoTbl.ReadXmlSchema(fa_xsd)
            madoDset.Tables.Add(madoTbl)
            madoTbl.Dispose()
            madoTbl = Nothing
            fa = New StreamReader(Application.StartupPath & "\XMLDB\GouCategory.xml", System.Text.Encoding.UTF8)
            ' ReadXml fills the table that is already registered in madoDset, so the rows land in
            ' the dataset-owned table whose columns were set by the schema.
            madoDset.Tables("GouCategory").ReadXml(fa)
            fa_xsd.Dispose() : fa.Dispose()
            '-----------------------------------------------------------------------       データセットにテーブル データ取り込み[感動車両カテゴリー]
            fa_xsd = New StreamReader(Application.StartupPath & "\XMLDB\CarCategory.xsd", System.Text.Encoding.UTF8)
            madoTbl = New DataTable("CarCategory")
            madoTbl.ReadXmlSchema(fa_xsd)
            madoDset.Tables.Add(madoTbl)
            madoTbl.Dispose()
            madoTbl = Nothing
            fa = New StreamReader(Application.StartupPath & "\XMLDB\CarCategory.xml", System.Text.Encoding.UTF8)
            madoDset.Tables("CarCategory").ReadXml(fa)
            fa_xsd.Dispose() : fa.Dispose()
            '-----------------------------------------------------------------------       データセットにテーブル データ取り込み[部品位置]
            fa_xsd = New StreamReader(Application.StartupPath & "\XMLDB\Parts.xsd", System.Text.Encoding.UTF8)
            madoTbl = New DataTable("Parts")
            madoTbl.ReadXmlSchema(fa_xsd)
            madoDset.Tables.Add(madoTbl)
            madoTbl.Dispose()
            madoTbl = Nothing
            fa = New StreamReader(Application.StartupPath & "\XMLDB\Parts.xml", System.Text.Encoding.UTF8)
            madoDset.Tables("Parts").ReadXml(fa)
            fa_xsd.Dispose() : fa.Dispose()
            '----------------------------------------------------------------------------       データセットにテーブル データ取り込み[サブ部品位置]
            fa_xsd = New StreamReader(Application.StartupPath & "\XMLDB\SubParts.xsd", System.Text.Encoding.UTF8)
            madoTbl = New DataTable("SubParts")
            madoTbl.ReadXmlSchema(fa_xsd)
            madoDset.Tables.Add(madoTbl)
            madoTbl.Dispose()
            madoTbl = Nothing
            fa = New StreamReader(Application.StartupPath & "\XMLDB\SubParts.xml", System.Text.Encoding.UTF8)
            madoDset.Tables("SubParts").ReadXml(fa)
            '----------------------------------------------------------------------------         取り込み後　読み取り専用接続のデータビュー生成
            madoGouView = New DataView(madoDset.Tables("GouCategory"))
            madoGouView.Sort = "gousuu ASC"
            madoCarView = New DataView(madoDset.Tables("CarCategory"))
            madoCarView.Sort = "carcate ASC"
            madoPartsView = New DataView(madoDset.Tables("Parts"))
            madoSubPartsView = New DataView(madoDset.Tables("SubParts"))
            madoSubPartsView.Sort = "subpartno ASC"
            ToolsMsg.Text = "ツリーから作成したい車両を選択し、各領域に部品画像をドラッグドロップして下さい。座標は左から X:→ Y:↓ WIDTH:幅 HEIGHT:高さ ﾌﾟﾚｰﾄ文字座標は X:→ Y:↓"
        Catch ex As FileNotFoundException   'ファイルが見つからなかった時スルー
            ' Any missing .xsd or .xml file ends loading here. Tables read before it stay in
            ' madoDset, and the views are not created. The user is directed to the Tool menu to
            ' fetch the latest coordinate data.
            MessageBox.Show("座標データが見つかりません。メニューのツールから「最新座標取得」を選択して下さい。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ToolsMsg.Text = "メニューの「ツール」から「最新座標読込」を行ってください。"
        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        Finally
            ' Both readers are disposed again here to cover the path where an exception skipped
            ' their per-table disposal, including the SubParts pair.
            If fa_xsd IsNot Nothing Then
                fa_xsd.Dispose()
                fa_xsd = Nothing
            End If
            If fa IsNot Nothing Then
                fa.Dispose()
                fa = Nothing
            End If
        End Try
    End Sub

#Region "Click"

#Region "メニュー"

    Private Sub MenusFileNew_Click(sender As Object, e As EventArgs) Handles MenusFileNew.Click
        Try
            ' A new document resets the base file, clears the edit header and then reuses the
            ' clear button's handler, passing no sender or event arguments.
            Call subBasefileInit()
            Call subHensyuInit(True)
            Call btnClrCopy_Click(Nothing, Nothing)
        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub MenusFilePreview_Click(sender As Object, e As EventArgs) Handles MenusFilePreview.Click
        Try
            ' The menu item acts only when the matching button is enabled, so the menu follows the
            ' same availability rules as the toolbar buttons.
            If btnPreview.Enabled = True Then
                Call subImageCrt()
            End If
        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub MenusFileNsave_Click(sender As Object, e As EventArgs) Handles MenusFileNsave.Click
        Try
            If btnSave.Enabled = True Then
                Call subSaveFile()
            End If
        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub MenusFileEnd_Click(sender As Object, e As EventArgs) Handles MenusFileEnd.Click
        Try
            ' Application.Exit raises FormClosing on the open forms, so the confirmation and
            ' cursor checks in FormMain_FormClosing still apply here.
            Application.Exit()
        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub MenusToolCastamu_Click(sender As Object, e As EventArgs) Handles MenusToolCastamu.Click
        Try
            Dim flform As FolderBrowserDialog = Nothing
            flform = New FolderBrowserDialog
            flform.Description = "通常使用する格納フォルダを指定して下さい。"
            ' The dialog opens at the current save folder. Only OK replaces mstrSaveDir, and
            ' cancelling keeps the previous value.
            flform.SelectedPath = mstrSaveDir
            If flform.ShowDialog = Windows.Forms.DialogResult.OK Then
                mstrSaveDir = flform.SelectedPath : Exit Sub
            End If

        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

#End Region

#End Region

End Class
