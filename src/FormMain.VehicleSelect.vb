' Loads the vehicle row picked in the tree view into the editing screen. The tree node's Tag gives
' a row index into madoPartsView. Unless a manual load is active, the handler finds the base image
' and its sample image under the startup folder and loads them. If auto-download is checked, a
' missing file is fetched from cstrComposeDataUrl and loaded again. Whether the base image loaded
' decides if preview and save are enabled. Each part field that is not blank then switches on that
' part's controls and fills its X, Y, W and H boxes from a colon-separated string.
Imports System.IO
Imports System.Net

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "イベント"

    '---------------------------------------------------------------------------------------------------------------
    'ツリービュー選択時
    '---------------------------------------------------------------------------------------------------------------
    Private Sub TreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect
        Dim vaItem() As String = Nothing
        Dim vstrBaseFilePath As String = Nothing
        Dim vstrSampleFilePath As String = Nothing
        Dim vstrSampleFile As String = Nothing
        Dim vintPos As Integer
        Dim vintDotPos As Integer
        Dim vblnBaseNG As Boolean = False

        ' One WebClient serves both the base and the sample download. It is created outside the
        ' Try so the outer Finally can dispose it on every exit, including the early Return.
        Dim vobjWC As WebClient = New WebClient
        Try
            ' Level 0 nodes have no row behind them, so nothing is loaded for them. Only child
            ' nodes carry a row index in Tag.
            If e.Node.Level < 1 Then Return
            ' Tag must convert to an integer row index. If it does not, CInt throws, and the outer
            ' Catch reports the error before any control is changed.
            vintPos = CInt(e.Node.Tag)

            ' This runs before any of the row's fields are applied. Whatever it sets is then
            ' overwritten by the per-part blocks below, but only for fields this row actually has.
            subHensyuInit(False)
            lblBaseName.Text = madoPartsView(vintPos)("basename").ToString

            ' While lblBaseFile shows "手動ロード", the whole base and sample loading block is skipped.
            ' picBaseFile keeps whatever image it already has, and vblnBaseNG stays False, so only
            ' a Nothing image can disable the buttons below.
            If lblBaseFile.Text <> "手動ロード" Then

                'ベースファイル読込み(ベースファイル初期化からの場合はスキップ)
                subBasefileInit()
                'ベースファイルのcarcate以降変更時
                madoCarView.RowFilter = "carcate = '" & madoPartsView(vintPos)("carcate").ToString & "'"
                'ベースファイル読込み座標
                lblBaseFile.Text = madoPartsView(vintPos)("basefile").ToString.Trim
                ' InStr is 1-based and finds the first dot. For "abc.png" it returns 4. A name
                ' with no dot returns 0, which leaves vstrSampleFile as Nothing.
                vintDotPos = InStr(lblBaseFile.Text, ".")
                ' "_tsmp" is inserted before the first dot. "abc.png" gives "abc" & "_tsmp" &
                ' ".png", which is "abc_tsmp.png". Because only the first dot counts, "a.b.png"
                ' gives "a_tsmp.b.png".
                If vintDotPos > 0 Then vstrSampleFile = lblBaseFile.Text.Substring(0, vintDotPos - 1) & "_tsmp" & lblBaseFile.Text.Substring(vintDotPos - 1)
                ' The base file and its sample file both live in the same folder,
                ' _parts\000BaseFile under the application's startup path.
                vstrBaseFilePath = IO.Path.Combine(Application.StartupPath, "_parts", "000BaseFile", lblBaseFile.Text)
                vstrSampleFilePath = IO.Path.Combine(Application.StartupPath, "_parts", "000BaseFile", vstrSampleFile)

                ' The error image is put in place before loading. Any failed load therefore leaves
                ' it on screen instead of the previous vehicle's picture. Clone gives the box its
                ' own Image instance.
                picBaseFile.Image = CType(picBaseFile.ErrorImage.Clone, Image)
                Try
                    ' Load reads the file synchronously. A missing file raises
                    ' FileNotFoundException, which is the only case that can trigger a download.
                    picBaseFile.Load(vstrBaseFilePath)
                Catch ex As FileNotFoundException
                    ' The flag is raised before any download attempt. It is cleared only after
                    ' both the download and the reload succeed.
                    vblnBaseNG = True
                    If chkAutoDownload.Checked Then
                        ' The form is disabled during the blocking download so the user cannot
                        ' start another selection. The Finally below turns it back on for every
                        ' path.
                        Me.Enabled = False
                        Try
                            ' The file name is appended to cstrComposeDataUrl as-is, so the URL must
                            ' already end with its separator. The download writes straight to the
                            ' local path that failed to load, and is then loaded again from there.
                            vobjWC.DownloadFile(cstrComposeDataUrl & lblBaseFile.Text, vstrBaseFilePath)
                            ' Loading from the freshly written local file confirms that the
                            ' downloaded data is a readable image. A bad file throws here, and the
                            ' flag stays set.
                            picBaseFile.Load(vstrBaseFilePath)
                            vblnBaseNG = False
                        Catch
                            ' A failure in either the download or the reload ends up here.
                            ' vblnBaseNG stays True, so preview and save end up disabled.
                            MessageBox.Show("接続できないか、ＵＲＬが見つかりません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Else
                        ' Without auto-download, the message shows the full expected path so the
                        ' user can place the file there by hand.
                        MessageBox.Show("ベースファイルが見つかりません。" & vbCrLf & vstrBaseFilePath & " が存在するか確認して下さい。" & vbCrLf & vbCrLf & "右上リンクよりベースファイルをダウンロードし上記パスへ格納して下さい。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Catch
                    ' Any other load error also marks the base as failed, but silently. An example
                    ' is a file that exists but is not a valid image.
                    vblnBaseNG = True
                Finally
                    ' Enabled is set on every path, including those that never disabled the form.
                    Me.Enabled = True
                End Try

                '変換後サンプル画像のロード
                picSampleFile.Image = CType(picSampleFile.ErrorImage.Clone, Image)
                ' The sample image is optional. None of its failures touch vblnBaseNG or show a
                ' message; it just keeps the error image.
                Try
                    picSampleFile.Load(vstrSampleFilePath)
                Catch ex As FileNotFoundException
                    If chkAutoDownload.Checked Then
                        Me.Enabled = False
                        Try
                            ' The URL is built the same way as the base download, from the derived
                            ' "_tsmp" name, and the file is written to the path that failed to
                            ' load.
                            vobjWC.DownloadFile(cstrComposeDataUrl & vstrSampleFile, vstrSampleFilePath)
                            picSampleFile.Load(vstrSampleFilePath)
                        Catch
                        End Try
                    End If
                Catch
                Finally
                    ' This restores the form after a sample download just as for the base file.
                    Me.Enabled = True
                End Try

            End If

            'ボタンEnable
            ' picBaseFile shows the error image after a failed load, so the flag decides.
            If picBaseFile.Image IsNot Nothing AndAlso Not vblnBaseNG Then
                ' Preview and save are enabled as a set, buttons and menu items together, so the
                ' toolbar and the menu always agree.
                btnPreview.Enabled = True
                btnSave.Enabled = True
                MenusFilePreview.Enabled = True
                MenusFileNsave.Enabled = True
            Else
                ' All four are disabled when the base image is missing or failed. This stops
                ' preview or save from running against the error image.
                btnPreview.Enabled = False
                btnSave.Enabled = False
                MenusFilePreview.Enabled = False
                MenusFileNsave.Enabled = False
            End If

            '行先番号設定ありの場合は表示
            If madoPartsView(vintPos)("houkoumaku").ToString.TrimEnd <> "" Then
                ' The label accepts drops, its panel and button are enabled, and it is drawn in
                ' cOKcolor to show the part is available for this vehicle.
                lblHoukoumaku.AllowDrop = True
                pnlHoukoumaku.Enabled = True
                btnHoukoumaku.Enabled = True
                lblHoukoumaku.ForeColor = cOKcolor
                Try
                    ' Splitting on ':' turns "120:45:64:32" into four strings. These give X=120,
                    ' Y=45, W=64 and H=32 in the boxes below.
                    vaItem = madoPartsView(vintPos)("houkoumaku").ToString.Split(":"c)
                    ' Fewer than four items, a non-numeric item, or a value outside a box's
                    ' Minimum and Maximum all throw. Boxes filled before the failure keep their
                    ' new values.
                    numHoukouMakuX.Value = CInt(vaItem(0))
                    ToolTip.SetToolTip(numHoukouMakuX, vaItem(0))
                    numHoukouMakuY.Value = CInt(vaItem(1))
                    numHoukouMakuW.Value = CInt(vaItem(2))
                    numHoukouMakuH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numHoukouMakuX, vaItem(0))
                    ToolTip.SetToolTip(numHoukouMakuY, vaItem(1))
                    ToolTip.SetToolTip(numHoukouMakuW, vaItem(2))
                    ToolTip.SetToolTip(numHoukouMakuH, vaItem(3))
                Catch ex As Exception
                    ' Only this part is reported. The handler goes on with the remaining fields of
                    ' the same row.
                    MessageBox.Show("方向幕の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The same "X:Y:W:H" rule applies to the type plate coordinates.
            If madoPartsView(vintPos)("syubetufuda").ToString.TrimEnd <> "" Then
                lblSyubetuFuda.AllowDrop = True
                pnlSyubetuFuda.Enabled = True
                btnSyubetuFuda.Enabled = True
                lblSyubetuFuda.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("syubetufuda").ToString.Split(":"c)
                    ' The boxes are filled in X, Y, W, H order, and the tooltips then show the raw
                    ' text taken from the field.
                    numSyubetuFudaX.Value = CInt(vaItem(0))
                    numSyubetuFudaY.Value = CInt(vaItem(1))
                    numSyubetuFudaW.Value = CInt(vaItem(2))
                    numSyubetuFudaH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numSyubetuFudaX, vaItem(0))
                    ToolTip.SetToolTip(numSyubetuFudaY, vaItem(1))
                    ToolTip.SetToolTip(numSyubetuFudaW, vaItem(2))
                    ToolTip.SetToolTip(numSyubetuFudaH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("種別札の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The car number plate uses the same parse. A malformed value shows its own message
            ' and does not stop the later parts.
            If madoPartsView(vintPos)("gousyafuda").ToString.TrimEnd <> "" Then
                lblGousyaFuda.AllowDrop = True
                pnlGousyaFuda.Enabled = True
                btnGousyaFuda.Enabled = True
                lblGousyaFuda.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("gousyafuda").ToString.Split(":"c)
                    numGousyaFudaX.Value = CInt(vaItem(0))
                    numGousyaFudaY.Value = CInt(vaItem(1))
                    numGousyaFudaW.Value = CInt(vaItem(2))
                    numGousyaFudaH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numGousyaFudaX, vaItem(0))
                    ToolTip.SetToolTip(numGousyaFudaY, vaItem(1))
                    ToolTip.SetToolTip(numGousyaFudaW, vaItem(2))
                    ToolTip.SetToolTip(numGousyaFudaH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("号車札の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The head mark field follows the same rule. Its panel is enabled even if the
            ' coordinates then fail to parse.
            If madoPartsView(vintPos)("headmark").ToString.TrimEnd <> "" Then
                lblHeadMark.AllowDrop = True
                pnlHeadMark.Enabled = True
                btnHeadMark.Enabled = True
                lblHeadMark.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("headmark").ToString.Split(":"c)
                    numHeadMarkX.Value = CInt(vaItem(0))
                    numHeadMarkY.Value = CInt(vaItem(1))
                    numHeadMarkW.Value = CInt(vaItem(2))
                    numHeadMarkH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numHeadMarkX, vaItem(0))
                    ToolTip.SetToolTip(numHeadMarkY, vaItem(1))
                    ToolTip.SetToolTip(numHeadMarkW, vaItem(2))
                    ToolTip.SetToolTip(numHeadMarkH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("ﾍｯﾄﾞﾏｰｸの座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The maker plate is parsed the same way into its four boxes.
            If madoPartsView(vintPos)("makerplate").ToString.TrimEnd <> "" Then
                lblMakerPlate.AllowDrop = True
                pnlMakerPlate.Enabled = True
                btnMakerPlate.Enabled = True
                lblMakerPlate.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("makerplate").ToString.Split(":"c)
                    numMakerPlateX.Value = CInt(vaItem(0))
                    numMakerPlateY.Value = CInt(vaItem(1))
                    numMakerPlateW.Value = CInt(vaItem(2))
                    numMakerPlateH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numMakerPlateX, vaItem(0))
                    ToolTip.SetToolTip(numMakerPlateY, vaItem(1))
                    ToolTip.SetToolTip(numMakerPlateW, vaItem(2))
                    ToolTip.SetToolTip(numMakerPlateH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("ﾒｰｶｰﾌﾟﾚｰﾄの座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The same colon-separated rule applies to the district name plate coordinates.
            If madoPartsView(vintPos)("kumeifuda").ToString.TrimEnd <> "" Then
                lblKumeiFuda.AllowDrop = True
                pnlKumeiFuda.Enabled = True
                btnKumeiFuda.Enabled = True
                lblKumeiFuda.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("kumeifuda").ToString.Split(":"c)
                    numKumeiFudaX.Value = CInt(vaItem(0))
                    numKumeiFudaY.Value = CInt(vaItem(1))
                    numKumeiFudaW.Value = CInt(vaItem(2))
                    numKumeiFudaH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numKumeiFudaX, vaItem(0))
                    ToolTip.SetToolTip(numKumeiFudaY, vaItem(1))
                    ToolTip.SetToolTip(numKumeiFudaW, vaItem(2))
                    ToolTip.SetToolTip(numKumeiFudaH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("区名札の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The car ticket coordinates are parsed the same way.
            If madoPartsView(vintPos)("syahyo").ToString.TrimEnd <> "" Then
                lblSyahyo.AllowDrop = True
                pnlSyahyo.Enabled = True
                btnSyahyo.Enabled = True
                lblSyahyo.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("syahyo").ToString.Split(":"c)
                    numSyahyoX.Value = CInt(vaItem(0))
                    numSyahyoY.Value = CInt(vaItem(1))
                    numSyahyoW.Value = CInt(vaItem(2))
                    numSyahyoH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numSyahyoX, vaItem(0))
                    ToolTip.SetToolTip(numSyahyoY, vaItem(1))
                    ToolTip.SetToolTip(numSyahyoW, vaItem(2))
                    ToolTip.SetToolTip(numSyahyoH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("車票の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The destination curtain field uses the same four-part format.
            If madoPartsView(vintPos)("ikisakimaku").ToString.TrimEnd <> "" Then
                lblIkisakiMaku.AllowDrop = True
                pnlIkisakiMaku.Enabled = True
                btnIkisakiMaku.Enabled = True
                lblIkisakiMaku.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("ikisakimaku").ToString.Split(":"c)
                    numIkisakiMakuX.Value = CInt(vaItem(0))
                    numIkisakiMakuY.Value = CInt(vaItem(1))
                    numIkisakiMakuW.Value = CInt(vaItem(2))
                    numIkisakiMakuH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numIkisakiMakuX, vaItem(0))
                    ToolTip.SetToolTip(numIkisakiMakuY, vaItem(1))
                    ToolTip.SetToolTip(numIkisakiMakuW, vaItem(2))
                    ToolTip.SetToolTip(numIkisakiMakuH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("行先幕の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The three run-number fields are handled one after another with the same pattern,
            ' each independent of the others.
            If madoPartsView(vintPos)("unban1").ToString.TrimEnd <> "" Then
                lblUnban1.AllowDrop = True
                pnlUnban1.Enabled = True
                btnUnban1.Enabled = True
                lblUnban1.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("unban1").ToString.Split(":"c)
                    numUnban1X.Value = CInt(vaItem(0))
                    numUnban1Y.Value = CInt(vaItem(1))
                    numUnban1W.Value = CInt(vaItem(2))
                    numUnban1H.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numUnban1X, vaItem(0))
                    ToolTip.SetToolTip(numUnban1Y, vaItem(1))
                    ToolTip.SetToolTip(numUnban1W, vaItem(2))
                    ToolTip.SetToolTip(numUnban1H, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("運行番号１の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' Run number 2 works exactly like run number 1, with its own boxes and message.
            If madoPartsView(vintPos)("unban2").ToString.TrimEnd <> "" Then
                lblUnban2.AllowDrop = True
                pnlUnban2.Enabled = True
                btnUnban2.Enabled = True
                lblUnban2.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("unban2").ToString.Split(":"c)
                    numUnban2X.Value = CInt(vaItem(0))
                    numUnban2Y.Value = CInt(vaItem(1))
                    numUnban2W.Value = CInt(vaItem(2))
                    numUnban2H.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numUnban2X, vaItem(0))
                    ToolTip.SetToolTip(numUnban2Y, vaItem(1))
                    ToolTip.SetToolTip(numUnban2W, vaItem(2))
                    ToolTip.SetToolTip(numUnban2H, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("運行番号２の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' Run number 3 is the last of the three run-number fields.
            If madoPartsView(vintPos)("unban3").ToString.TrimEnd <> "" Then
                lblUnban3.AllowDrop = True
                pnlUnban3.Enabled = True
                btnUnban3.Enabled = True
                lblUnban3.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("unban3").ToString.Split(":"c)
                    numUnban3X.Value = CInt(vaItem(0))
                    numUnban3Y.Value = CInt(vaItem(1))
                    numUnban3W.Value = CInt(vaItem(2))
                    numUnban3H.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numUnban3X, vaItem(0))
                    ToolTip.SetToolTip(numUnban3Y, vaItem(1))
                    ToolTip.SetToolTip(numUnban3W, vaItem(2))
                    ToolTip.SetToolTip(numUnban3H, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("運行番号３の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The front number plate does more than the other parts. It enables separate clear and
            ' undo buttons, and it resets the NoString X/Y offsets to 0 and enables them before
            ' the plate coordinates are read.
            If madoPartsView(vintPos)("noplatef").ToString.TrimEnd <> "" Then
                lblNoplateF.AllowDrop = True
                pnlNoplateF.Enabled = True
                btnNoplateFClr.Enabled = True
                btnNoplateFundo.Enabled = True
                lblNoplateF.ForeColor = cOKcolor
                ' The offsets are reset whenever this row has a front plate, so values from the
                ' previously selected vehicle never carry over.
                numNoStringFX.Value = 0
                numNoStringFY.Value = 0
                numNoStringFX.Enabled = True
                numNoStringFY.Enabled = True
                Try
                    vaItem = madoPartsView(vintPos)("noplatef").ToString.Split(":"c)
                    numNoplateFX.Value = CInt(vaItem(0))
                    numNoplateFY.Value = CInt(vaItem(1))
                    numNoplateFW.Value = CInt(vaItem(2))
                    numNoplateFH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numNoplateFX, vaItem(0))
                    ToolTip.SetToolTip(numNoplateFY, vaItem(1))
                    ToolTip.SetToolTip(numNoplateFW, vaItem(2))
                    ToolTip.SetToolTip(numNoplateFH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("ﾅﾝﾊﾞｰﾌﾟﾚｰﾄ(ﾌﾛﾝﾄ)の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The front plate base has its own coordinates and button, separate from the front
            ' plate itself.
            If madoPartsView(vintPos)("noplatefbase").ToString.TrimEnd <> "" Then
                lblNoplateFbase.AllowDrop = True
                pnlNoplateFbase.Enabled = True
                btnNoplateFbase.Enabled = True
                lblNoplateFbase.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("noplatefbase").ToString.Split(":"c)
                    numNoplateFbaseX.Value = CInt(vaItem(0))
                    numNoplateFbaseY.Value = CInt(vaItem(1))
                    numNoplateFbaseW.Value = CInt(vaItem(2))
                    numNoplateFbaseH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numNoplateFbaseX, vaItem(0))
                    ToolTip.SetToolTip(numNoplateFbaseY, vaItem(1))
                    ToolTip.SetToolTip(numNoplateFbaseW, vaItem(2))
                    ToolTip.SetToolTip(numNoplateFbaseH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("ﾅﾝﾊﾞｰﾌﾟﾚｰﾄﾍﾞｰｽ(ﾌﾛﾝﾄ)の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The side number plate mirrors the front plate. It has clear and undo buttons and its
            ' NoString offsets are reset to 0 and enabled.
            If madoPartsView(vintPos)("noplates").ToString.TrimEnd <> "" Then
                lblNoplateS.AllowDrop = True
                pnlNoplateS.Enabled = True
                lblNoplateS.ForeColor = cOKcolor
                btnNoplateSClr.Enabled = True
                btnNoplateSundo.Enabled = True
                numNoStringSX.Value = 0
                numNoStringSY.Value = 0
                numNoStringSX.Enabled = True
                numNoStringSY.Enabled = True
                Try
                    vaItem = madoPartsView(vintPos)("noplates").ToString.Split(":"c)
                    numNoplateSX.Value = CInt(vaItem(0))
                    numNoplateSY.Value = CInt(vaItem(1))
                    numNoplateSW.Value = CInt(vaItem(2))
                    numNoplateSH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numNoplateSX, vaItem(0))
                    ToolTip.SetToolTip(numNoplateSY, vaItem(1))
                    ToolTip.SetToolTip(numNoplateSW, vaItem(2))
                    ToolTip.SetToolTip(numNoplateSH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("ﾅﾝﾊﾞｰﾌﾟﾚｰﾄ(ｻｲﾄﾞ)の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            ' The side plate base is the last part field. It is parsed the same way as the front
            ' plate base.
            If madoPartsView(vintPos)("noplatesbase").ToString.TrimEnd <> "" Then
                lblNoplateSbase.AllowDrop = True
                pnlNoplateSbase.Enabled = True
                btnNoplateSbase.Enabled = True
                lblNoplateSbase.ForeColor = cOKcolor
                Try
                    vaItem = madoPartsView(vintPos)("noplatesbase").ToString.Split(":"c)
                    numNoplateSbaseX.Value = CInt(vaItem(0))
                    numNoplateSbaseY.Value = CInt(vaItem(1))
                    numNoplateSbaseW.Value = CInt(vaItem(2))
                    numNoplateSbaseH.Value = CInt(vaItem(3))
                    ToolTip.SetToolTip(numNoplateSbaseX, vaItem(0))
                    ToolTip.SetToolTip(numNoplateSbaseY, vaItem(1))
                    ToolTip.SetToolTip(numNoplateSbaseW, vaItem(2))
                    ToolTip.SetToolTip(numNoplateSbaseH, vaItem(3))
                Catch ex As Exception
                    MessageBox.Show("ﾅﾝﾊﾞｰﾌﾟﾚｰﾄﾍﾞｰｽ(ｻｲﾄﾞ)の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If

            ' Leaving here skips the Catch, but the Finally below still disposes the WebClient.
            Exit Sub
        Catch ex As Exception
            ' Any error not caught inside the handler is reported with the declaring type and
            ' method name. This includes a bad Tag, a missing column, or a null part field.
            ' Controls already updated keep their state.
            subErrMsgShow(ex.Message, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, Reflection.MethodBase.GetCurrentMethod.Name)
        Finally
            ' Disposal happens exactly once per selection, whether the handler returned early,
            ' finished, or failed.
            vobjWC.Dispose()
        End Try

    End Sub

#End Region

End Class
