''' <summary>
''' Lets the user build an image for one large part: pick a part from the tree, drop a base image
''' and up to six digit images onto labels, then compose a preview. It saves the preview as a file
''' or hands it back to the main form. Selecting a tree node reads the part's canvas size, digit
''' count and digit rectangles into the fields below. It also enables that many drop labels. Label
''' colour is shared state: only digits whose label is in the OK colour are drawn, and each
''' composition is also kept in FormMain.mOldBanBitmap so the next selection can show it again.
''' </summary>
Public Class FormSubp
    '転送元：MADOテクスチャコンポーザターの大物パーツ貼付機能
    '単独で編成番号等を組み立て、プレビューを確認してパーツ印刷を行うための機能

    Private cNGcolor As Color = Color.Red
    ''' <summary>
    ''' The two colours also act as flags, because subImageCrt compares a label's ForeColor with
    ''' cOKcolor to decide whether that digit is drawn.
    ''' </summary>
    Private cOKcolor As Color = Color.Blue
    'パーツ情報
    Private mSizeX As Integer = 0
    Private mSizeY As Integer = 0

    '表示桁数、エリア情報を定義
    Private mMojisuu As Integer = 0
    ''' <summary>
    ''' Each array holds X, Y, width and height of one digit area in canvas pixels, filled from the
    ''' "banN" column as "x:y:w:h".
    ''' </summary>
    Private mNo1() As Integer = {0, 0, 0, 0}
    Private mNo2() As Integer = {0, 0, 0, 0}
    Private mNo3() As Integer = {0, 0, 0, 0}
    Private mNo4() As Integer = {0, 0, 0, 0}
    Private mNo5() As Integer = {0, 0, 0, 0}
    Private mNo6() As Integer = {0, 0, 0, 0}

#Region "サブルーチン・関数"
    ''' <summary>
    ''' Shows the message with the declaring type and method name under it; if showing that fails, a
    ''' second box shows only the new error's message.
    ''' </summary>
    Private Sub subErrMsgShow(ByVal inMsg As String, ByVal inMtype As String, ByVal inMname As String)
        'エラーメッセージを編集して表示する
        Try
            MessageBox.Show(inMsg & vbCrLf & vbCrLf & "SOURCE： " & inMtype & vbCrLf & "METHOD： " & inMname, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch er As Exception
            MessageBox.Show(er.Message, "異常メッセージ出力の異常", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "フォーム本体処理・初期化"
    ''' <summary>
    ''' Places this form at an offset from the main form and fills the tree with one node per part
    ''' row. Selecting the stored node then fires AfterSelect, which loads that part.
    ''' </summary>
    Private Sub FormSubp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pNode As TreeNode = Nothing
        'ロード時処理
        Try
            Me.SuspendLayout()
            '親画面と位置調整
            Me.Top = FormMain.Top + 30
            Me.Left = FormMain.Left + 70
            'ツールメッセージ
            ToolsMsg.Text = "データ読み込み中です。しばらくお待ちください。"

            'ツリービュー編集開始
            'ソート型をスライドショー順にする
            FormMain.madoSubPartsView.Sort = "subpartno ASC"
            For idx As Integer = 0 To FormMain.madoSubPartsView.Count - 1
                pNode = New TreeNode()
                pNode.Text = FormMain.madoSubPartsView.Item(idx).Item("spname").ToString
                pNode.Tag = idx
                STreeView.Nodes.Add(pNode)
            Next idx

            '前回使ったインデックスにカーソルをもっていく
            STreeView.SelectedNode = STreeView.Nodes.Item(FormMain.mOldTreeIndex)
            ToolsMsg.Text = "ツリーから作成番号を選択し、各領域に部品画像をドラッグドロップして下さい。"
        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' F2 runs the same composition as the preview button, passing Nothing for sender and args
    ''' because the handler does not use them.
    ''' </summary>
    Private Sub FormSubp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If UCase(e.KeyCode.ToString) = "F2" Then
                Call btnPreview_Click(Nothing, Nothing)
            End If
        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the digit labels, loads the selected part's size and digit rectangles, and puts a
    ''' black canvas of that size in the base box. The last composed image is then restored into the
    ''' preview.
    ''' </summary>
    Private Sub STreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles STreeView.AfterSelect
        Dim strSplit() As String = Nothing
        Dim bmpTemp As Bitmap = Nothing
        Dim grfTemp As Graphics = Nothing

        Dim idx As Integer
        Try
            '元選択インデックスを更新
            FormMain.mOldTreeIndex = STreeView.SelectedNode.Index
            'パーツデータのインデックス
            idx = CInt(e.Node.Tag)

            ' False keeps the part images already dropped; labels all turn NG and lose AllowDrop,
            ' then only the first mMojisuu are re-enabled below, so leftover images beyond the new
            ' count stay loaded but are skipped when composing.
            Call subHensyuInit(False)

            'パーツ名取得
            lblSpName.Text = FormMain.madoSubPartsView.Item(idx).Item("spname").ToString

            'BASE初期化
            Call subBasefileInit()

            'パーツサイズチェック
            Try
                ' "spsize" is "width:height"; for example "640:480" gives mSizeX 640 and mSizeY
                ' 480. On bad data a warning is shown and the sizes from the previous selection
                ' remain.
                strSplit = FormMain.madoSubPartsView.Item(idx).Item("spsize").ToString.Split(":"c)
                mSizeX = CInt(strSplit(0))
                mSizeY = CInt(strSplit(1))
            Catch er As Exception
                MessageBox.Show("パーツサイズの座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

            'パーツサイズにあわせて大きめのプレビュー画像を作る
            bmpTemp = New Bitmap(mSizeX, mSizeY)
            grfTemp = Graphics.FromImage(bmpTemp)
            grfTemp.FillRectangle(Brushes.Black, grfTemp.VisibleClipBounds)
            ' A clone is assigned because bmpTemp is disposed in Finally.
            picBaseFile.Image = CType(bmpTemp.Clone, Image)

            '１画面で表示できる桁数１～６
            mMojisuu = CInt(FormMain.madoSubPartsView.Item(idx).Item("msuu"))
            ' Each block below enables one more drop label and parses its rectangle. For example,
            ' msuu 3 enables labels 1 to 3, and "10:20:64:96" in ban1 puts digit 1 at (10,20),
            ' sized 64 by 96.
            If mMojisuu >= 1 Then
                lblNo1.AllowDrop = True
                lblNo1.ForeColor = cOKcolor
                Try
                    strSplit = FormMain.madoSubPartsView.Item(idx).Item("ban1").ToString.Split(":"c)
                    mNo1(0) = CInt(strSplit(0))
                    mNo1(1) = CInt(strSplit(1))
                    mNo1(2) = CInt(strSplit(2))
                    mNo1(3) = CInt(strSplit(3))
                Catch er As Exception
                    MessageBox.Show("１桁目の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try

            End If
            If mMojisuu >= 2 Then
                lblNo2.AllowDrop = True
                lblNo2.ForeColor = cOKcolor
                Try
                    strSplit = FormMain.madoSubPartsView.Item(idx).Item("ban2").ToString.Split(":"c)
                    mNo2(0) = CInt(strSplit(0))
                    mNo2(1) = CInt(strSplit(1))
                    mNo2(2) = CInt(strSplit(2))
                    mNo2(3) = CInt(strSplit(3))
                Catch er As Exception
                    MessageBox.Show("２桁目の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            If mMojisuu >= 3 Then
                lblNo3.AllowDrop = True
                lblNo3.ForeColor = cOKcolor
                Try
                    strSplit = FormMain.madoSubPartsView.Item(idx).Item("ban3").ToString.Split(":"c)
                    mNo3(0) = CInt(strSplit(0))
                    mNo3(1) = CInt(strSplit(1))
                    mNo3(2) = CInt(strSplit(2))
                    mNo3(3) = CInt(strSplit(3))
                Catch er As Exception
                    MessageBox.Show("３桁目の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            If mMojisuu >= 4 Then
                lblNo4.AllowDrop = True
                lblNo4.ForeColor = cOKcolor
                Try
                    strSplit = FormMain.madoSubPartsView.Item(idx).Item("ban4").ToString.Split(":"c)
                    mNo4(0) = CInt(strSplit(0))
                    mNo4(1) = CInt(strSplit(1))
                    mNo4(2) = CInt(strSplit(2))
                    mNo4(3) = CInt(strSplit(3))
                Catch er As Exception
                    MessageBox.Show("４桁目の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            If mMojisuu >= 5 Then
                lblNo5.AllowDrop = True
                lblNo5.ForeColor = cOKcolor
                Try
                    strSplit = FormMain.madoSubPartsView.Item(idx).Item("ban5").ToString.Split(":"c)
                    mNo5(0) = CInt(strSplit(0))
                    mNo5(1) = CInt(strSplit(1))
                    mNo5(2) = CInt(strSplit(2))
                    mNo5(3) = CInt(strSplit(3))
                Catch er As Exception
                    MessageBox.Show("５桁目の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            If mMojisuu >= 6 Then
                lblNo6.AllowDrop = True
                lblNo6.ForeColor = cOKcolor
                Try
                    strSplit = FormMain.madoSubPartsView.Item(idx).Item("ban6").ToString.Split(":"c)
                    mNo6(0) = CInt(strSplit(0))
                    mNo6(1) = CInt(strSplit(1))
                    mNo6(2) = CInt(strSplit(2))
                    mNo6(3) = CInt(strSplit(3))
                Catch er As Exception
                    MessageBox.Show("６桁目の座標データが不正です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If


            ' The preview was cleared by subBasefileInit above, so the previous composition is
            ' shown again as a clone, leaving the main form's copy independent.
            If FormMain.mOldBanBitmap Is Nothing = False Then
                picPreview.Image = CType(FormMain.mOldBanBitmap.Clone, Image)
            End If

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Finally
            ' Runs on every path, including errors, releasing the drawing surface and the
            ' temporary canvas.
            If grfTemp Is Nothing Then
            Else
                grfTemp.Dispose()
                grfTemp = Nothing
            End If
            If bmpTemp Is Nothing Then
            Else
                bmpTemp.Dispose()
                bmpTemp = Nothing
            End If

        End Try
    End Sub
#End Region

#Region "サブヘルパー"
    ''' <summary>
    ''' Accepts only file-list drags with the Copy effect; any other data gets None, so DragDrop is
    ''' never raised with non-file data.
    ''' </summary>
    Private Sub lbl_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblBaseFile.DragEnter, lblNo1.DragEnter, _
         lblNo2.DragEnter, lblNo3.DragEnter, lblNo4.DragEnter, lblNo5.DragEnter, lblNo6.DragEnter
        'ドラッグドロップ取り込み場所に部品ファイルが来た場合色をかえる（フォーカスを持っておくことでグリーディ入力を行う）

        Try
            '開始.Fromメソッドでラベルコントロールへのドラッグかを調べる
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                'オブジェクトがFileDropオブジェクトかを調べる
                '戻り値はドロップされたときのアクション
                e.Effect = DragDropEffects.Copy '[Copy]をする
            Else
                e.Effect = DragDropEffects.None '[None]の場合、ドロップされない
            End If
        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the default cursor on the whole form when the drag leaves any drop label.
    ''' </summary>
    Private Sub lbl_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNo1.DragLeave, _
        lblNo2.DragLeave, lblNo3.DragLeave, lblNo4.DragLeave, lblNo5.DragLeave, lblNo6.DragLeave, lblBaseFile.DragLeave
        'ドラッグドロップ取り込み場所から外れた場合マウスカーソルを標準に戻す
        Try
            '開始.クライアント領域にあるマウスカーソルを標準にもどす
            Me.Cursor = Cursors.Default
        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the first dropped file into the picture box that matches the label it was dropped on,
    ''' then updates whether preview is possible.
    ''' </summary>
    Private Sub lbl_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblBaseFile.DragDrop, lblNo1.DragDrop, _
        lblNo2.DragDrop, lblNo3.DragDrop, lblNo4.DragDrop, lblNo5.DragDrop, lblNo6.DragDrop
        Dim control As Label
        Dim strLoadFile As String
        Dim fileDrops() As String

        Try
            'イベントが発生したコントロールを取得
            control = CType(sender, Label)

            'ドロップされたファイル名を取得
            fileDrops = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
            ' Only the first file is used when several are dropped.
            strLoadFile = fileDrops(0)


            '画像ファイルだけをドラッグドロップに制限
            If fileDrops(0).EndsWith("bmp") = True OrElse fileDrops(0).EndsWith("png") = True _
                OrElse fileDrops(0).EndsWith("BMP") = True OrElse fileDrops(0).EndsWith("PNG") = True Then
            Else
                GoTo CRT_FIN
            End If

            'フォーカスがあるラベルにドロップされた場合、対象のファイルがそのコントロールの再読み込みを行う
            '再ロードのときは必ず前にセットしていたイメージを開放する
            Select Case UCase(control.Name)
                ' Dropping a new base clears the preview too, since subBasefileInit disposes both
                ' images.
                Case "LBLBASEFILE"
                    Call subBasefileInit()
                    picBaseFile.Load(strLoadFile)

                Case "LBLNO1"
                    ' The old image is disposed before loading so the replaced bitmap's resources
                    ' are released immediately.
                    If picNo1.Image Is Nothing Then
                    Else
                        picNo1.Image.Dispose()
                        picNo1.Image = Nothing
                    End If
                    picNo1.Load(strLoadFile)

                Case "LBLNO2"
                    If picNo2.Image Is Nothing Then
                    Else
                        picNo2.Image.Dispose()
                        picNo2.Image = Nothing
                    End If
                    picNo2.Load(strLoadFile)

                Case "LBLNO3"
                    If picNo3.Image Is Nothing Then
                    Else
                        picNo3.Image.Dispose()
                        picNo3.Image = Nothing
                    End If
                    picNo3.Load(strLoadFile)

                Case "LBLNO4"
                    If picNo4.Image Is Nothing Then
                    Else
                        picNo4.Image.Dispose()
                        picNo4.Image = Nothing
                    End If
                    picNo4.Load(strLoadFile)

                Case "LBLNO5"
                    If picNo5.Image Is Nothing Then
                    Else
                        picNo5.Image.Dispose()
                        picNo5.Image = Nothing
                    End If
                    picNo5.Load(strLoadFile)

                Case "LBLNO6"
                    If picNo6.Image Is Nothing Then
                    Else
                        picNo6.Image.Dispose()
                        picNo6.Image = Nothing
                    End If
                    picNo6.Load(strLoadFile)
            End Select
' Reached after every drop, accepted or skipped, so the preview button always reflects whether a
' base image exists.
CRT_FIN:
            'BASEがあれば印刷が可能になる
            If picBaseFile.Image Is Nothing = False Then
                btnPreview.Enabled = True
            Else
                btnPreview.Enabled = False
            End If

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Also called by the F2 key handler with Nothing arguments.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Try
            Call subImageCrt()

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub
#End Region

#Region "コマンドボタン"
    ''' <summary>
    ''' A preview must exist before saving, since subSaveFile clones picPreview.Image without
    ''' checking it.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If picPreview.Image Is Nothing Then
                MessageBox.Show("プレビュー画像が作成されていません。保存できません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Call subSaveFile()

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Composes and passes the preview image object itself, not a copy, to the main form's first
    ''' picture box. If composition exits early, whatever preview is currently shown, possibly none,
    ''' is passed.
    ''' </summary>
    Private Sub btnRetHen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetHen.Click
        Try
            Call subImageCrt()
            FormMain.picUnban1.Image = picPreview.Image
            Me.Close()

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the first return button, but the target is the main form's second picture box.
    ''' </summary>
    Private Sub btnRetHen2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetHen2.Click
        Try
            Call subImageCrt()
            FormMain.picUnban2.Image = picPreview.Image
            Me.Close()

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the other return buttons, but the target is the main form's third picture box.
    ''' </summary>
    Private Sub btnRetSyaryo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetSyaryo.Click
        Try
            Call subImageCrt()
            FormMain.picUnban3.Image = picPreview.Image
            Me.Close()

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub btnRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRet.Click
        Me.Close()

    End Sub
#End Region

#Region "操作関連"
    ''' <summary>
    ''' Draws the base image and then each enabled, loaded digit image into a new canvas of mSizeX
    ''' by mSizeY. It replaces the preview with a clone and keeps a second clone in
    ''' FormMain.mOldBanBitmap.
    ''' </summary>
    Private Sub subImageCrt()
        ' Created before the Try, so a zero or invalid size throws to the caller, whose own Catch
        ' shows the error.
        Dim bmpTemp As New Bitmap(mSizeX, mSizeY)
        Dim grfTemp As Graphics = Nothing
        Dim imgTemp As Imaging.ImageAttributes = Nothing
        Dim lrect As New Rectangle

        Try
            ' Nothing is composed without a base or without at least one digit image; the Finally
            ' still disposes the unused canvas.
            If picBaseFile.Image Is Nothing Then Exit Sub
            If picNo1.Image Is Nothing AndAlso picNo2.Image Is Nothing AndAlso picNo3.Image Is Nothing AndAlso _
                picNo4.Image Is Nothing AndAlso picNo5.Image Is Nothing AndAlso picNo6.Image Is Nothing Then Exit Sub

            imgTemp = New System.Drawing.Imaging.ImageAttributes()
            ' Pure black pixels in digit images become transparent, so only their non-black parts
            ' cover the base.
            imgTemp.SetColorKey(Color.Black, Color.Black)

            'プレビュー作成場所(parent)
            grfTemp = Graphics.FromImage(bmpTemp)

            'base
            grfTemp.DrawImage(picBaseFile.Image, (New Point(0, 0)))
            'parts
            If lblNo1.ForeColor = cOKcolor AndAlso picNo1.Image Is Nothing = False Then
                ' The whole source image is stretched into the area; for example a 32 by 48 digit
                ' image drawn into a 64 by 96 area is doubled. Digits are drawn in order 1 to 6,
                ' so a later digit covers an earlier one where areas overlap.
                lrect.X = mNo1(0) : lrect.Y = mNo1(1) : lrect.Width = mNo1(2) : lrect.Height = mNo1(3)
                grfTemp.DrawImage(picNo1.Image, lrect, 0, 0, picNo1.Image.Width, picNo1.Image.Height, GraphicsUnit.Pixel, imgTemp)
            End If
            If lblNo2.ForeColor = cOKcolor AndAlso picNo2.Image Is Nothing = False Then
                lrect.X = mNo2(0) : lrect.Y = mNo2(1) : lrect.Width = mNo2(2) : lrect.Height = mNo2(3)
                grfTemp.DrawImage(picNo2.Image, lrect, 0, 0, picNo2.Image.Width, picNo2.Image.Height, GraphicsUnit.Pixel, imgTemp)
            End If
            If lblNo3.ForeColor = cOKcolor AndAlso picNo3.Image Is Nothing = False Then
                lrect.X = mNo3(0) : lrect.Y = mNo3(1) : lrect.Width = mNo3(2) : lrect.Height = mNo3(3)
                grfTemp.DrawImage(picNo3.Image, lrect, 0, 0, picNo3.Image.Width, picNo3.Image.Height, GraphicsUnit.Pixel, imgTemp)
            End If
            If lblNo4.ForeColor = cOKcolor AndAlso picNo4.Image Is Nothing = False Then
                lrect.X = mNo4(0) : lrect.Y = mNo4(1) : lrect.Width = mNo4(2) : lrect.Height = mNo4(3)
                grfTemp.DrawImage(picNo4.Image, lrect, 0, 0, picNo4.Image.Width, picNo4.Image.Height, GraphicsUnit.Pixel, imgTemp)
            End If
            If lblNo5.ForeColor = cOKcolor AndAlso picNo5.Image Is Nothing = False Then
                lrect.X = mNo5(0) : lrect.Y = mNo5(1) : lrect.Width = mNo5(2) : lrect.Height = mNo5(3)
                grfTemp.DrawImage(picNo5.Image, lrect, 0, 0, picNo5.Image.Width, picNo5.Image.Height, GraphicsUnit.Pixel, imgTemp)
            End If
            If lblNo6.ForeColor = cOKcolor AndAlso picNo6.Image Is Nothing = False Then
                lrect.X = mNo6(0) : lrect.Y = mNo6(1) : lrect.Width = mNo6(2) : lrect.Height = mNo6(3)
                grfTemp.DrawImage(picNo6.Image, lrect, 0, 0, picNo6.Image.Width, picNo6.Image.Height, GraphicsUnit.Pixel, imgTemp)
            End If

            ' The old preview is disposed before replacing it so its bitmap is not left to the
            ' garbage collector.
            If picPreview.Image Is Nothing Then
            Else
                picPreview.Image.Dispose()
                picPreview.Image = Nothing
            End If
            picPreview.Image = CType(bmpTemp.Clone, Image)

            '印刷用に画像を保持する
            If FormMain.mOldBanBitmap Is Nothing = False Then
                FormMain.mOldBanBitmap.Dispose()
                FormMain.mOldBanBitmap = Nothing
            End If
            FormMain.mOldBanBitmap = CType(bmpTemp.Clone, Bitmap)

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Finally
            ' Disposes the graphics, the colour-key attributes and the canvas on every path; the
            ' preview and the stored bitmap are separate clones and stay valid.
            If grfTemp Is Nothing Then
            Else
                grfTemp.Dispose()
                grfTemp = Nothing
            End If
            If imgTemp Is Nothing Then
            Else
                imgTemp.Dispose()
                imgTemp = Nothing
            End If
            If bmpTemp Is Nothing Then
            Else
                bmpTemp.Dispose()
                bmpTemp = Nothing
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Disposes and clears the base and preview images; called on each tree selection and before a
    ''' new base is loaded.
    ''' </summary>
    Private Sub subBasefileInit()
        'ベース画像を初期化
        Try
            If picBaseFile.Image Is Nothing Then
            Else
                picBaseFile.Image.Dispose()
                picBaseFile.Image = Nothing
            End If
            If picPreview.Image Is Nothing Then
            Else
                picPreview.Image.Dispose()
                picPreview.Image = Nothing
            End If

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub
    ''' <summary>
    ''' Sets all six digit labels to NG and disables dropping on them. When inImgClr is True it also
    ''' disposes their images; with False, the only value used here, the images stay loaded.
    ''' </summary>
    Private Sub subHensyuInit(ByVal inImgClr As Boolean)
        Try
            lblNo1.AllowDrop = False
            If inImgClr = True AndAlso picNo1.Image Is Nothing = False Then
                picNo1.Image.Dispose()
                picNo1.Image = Nothing
            End If
            lblNo1.ForeColor = cNGcolor

            lblNo2.AllowDrop = False
            If inImgClr = True AndAlso picNo2.Image Is Nothing = False Then
                picNo2.Image.Dispose()
                picNo2.Image = Nothing
            End If
            lblNo2.ForeColor = cNGcolor

            lblNo3.AllowDrop = False
            If inImgClr = True AndAlso picNo3.Image Is Nothing = False Then
                picNo3.Image.Dispose()
                picNo3.Image = Nothing
            End If
            lblNo3.ForeColor = cNGcolor

            lblNo4.AllowDrop = False
            If inImgClr = True AndAlso picNo4.Image Is Nothing = False Then
                picNo4.Image.Dispose()
                picNo4.Image = Nothing
            End If
            lblNo4.ForeColor = cNGcolor

            lblNo5.AllowDrop = False
            If inImgClr = True AndAlso picNo5.Image Is Nothing = False Then
                picNo5.Image.Dispose()
                picNo5.Image = Nothing
            End If
            lblNo5.ForeColor = cNGcolor

            lblNo6.AllowDrop = False
            If inImgClr = True AndAlso picNo6.Image Is Nothing = False Then
                picNo6.Image.Dispose()
                picNo6.Image = Nothing
            End If
            lblNo6.ForeColor = cNGcolor

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub


    ''' <summary>
    ''' Asks for a PNG file name, starting in the main form's save folder if it exists or in My
    ''' Documents otherwise. It then writes a clone of the preview there.
    ''' </summary>
    Private Sub subSaveFile()
        Dim bmpTemp As Bitmap = Nothing
        Dim dlgSaveFile As SaveFileDialog = Nothing

        Try
            dlgSaveFile = New SaveFileDialog()
            dlgSaveFile.Filter = "PNGファイル(*.png)|*.png"
            dlgSaveFile.DefaultExt = "png"

            If IO.Directory.Exists(FormMain.mstrSaveDir) = True Then
                dlgSaveFile.InitialDirectory = FormMain.mstrSaveDir
            Else
                dlgSaveFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            End If

            ' Cancelling the dialog returns without writing; the Finally still disposes the
            ' dialog.
            If dlgSaveFile.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' A clone is saved so the displayed image is not tied to the file being written, and
            ' the clone is disposed in Finally.
            bmpTemp = CType(picPreview.Image.Clone, Bitmap)

            bmpTemp.Save(dlgSaveFile.FileName)

        Catch er As Exception
            Call subErrMsgShow(er.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Finally
            If bmpTemp Is Nothing Then
            Else
                bmpTemp.Dispose()
                bmpTemp = Nothing
            End If
            If dlgSaveFile Is Nothing Then
            Else
                dlgSaveFile.Dispose()
                dlgSaveFile = Nothing
            End If
        End Try
    End Sub
#End Region
End Class
