' Lets the user drop bitmap or PNG files onto labels to load the matching picture boxes, with
' clear buttons, undo for the two number-plate composites, and preview and save buttons.
' lbl_DragEnter accepts only file drops, and lbl_DragDrop then routes the first dropped file by
' the label's name. Most labels simply replace one picture box's image. The base-file label also
' loads a sample image, and the two number-plate labels paste the file onto a growing composite
' through fncNoImageAdd. That function and the undo and clear handlers share the snapshot fields
' mbtmNoFBack/mbtmNoSBack and mintNoFBackX/mintNoSBackX.
Option Explicit On 

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' リンク
    ''' </summary>
    Private Sub picLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLink.Click
        Try
            ' Opens the target held in cstrFoxhp with the shell; any failure is swallowed, so a
            ' click that cannot open it does nothing visible.
            System.Diagnostics.Process.Start(Me.cstrFoxhp)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' ドラッグ開始
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lbl_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblSyubetuFuda.DragEnter, lblSyahyo.DragEnter, lblNoplateS.DragEnter, lblNoplateSbase.DragEnter, lblNoplateF.DragEnter, lblNoplateFbase.DragEnter, lblMakerPlate.DragEnter, lblKumeiFuda.DragEnter, lblIkisakiMaku.DragEnter, lblHoukoumaku.DragEnter, lblHeadMark.DragEnter, lblGousyaFuda.DragEnter, lblBaseFile.DragEnter, lblUnban1.DragEnter, lblUnban2.DragEnter, lblUnban3.DragEnter
        Try
            ' Only file-list data gets the Copy effect; with None the cursor shows no-drop and
            ' DragDrop is not raised for this label.
            If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
                ' Copy the data to the drag-and-drop feedback arrow. 
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' ドラッグ解除
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lbl_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSyahyo.DragLeave, lblNoplateS.DragLeave, lblNoplateSbase.DragLeave, lblNoplateF.DragLeave, lblNoplateFbase.DragLeave, lblMakerPlate.DragLeave, lblKumeiFuda.DragLeave, lblIkisakiMaku.DragLeave, lblHoukoumaku.DragLeave, lblHeadMark.DragLeave, lblGousyaFuda.DragLeave, lblBaseFile.DragLeave, lblUnban1.DragLeave, lblUnban2.DragLeave, lblUnban3.DragLeave, lblSyubetuFuda.DragLeave
        Try
            ' Puts the form's cursor back to the default when a drag leaves any of the labels.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try

    End Sub

    ''' <summary>
    ''' ドロップ操作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lbl_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblSyahyo.DragDrop, lblNoplateS.DragDrop, lblNoplateSbase.DragDrop, lblNoplateF.DragDrop, lblNoplateFbase.DragDrop, lblMakerPlate.DragDrop, lblKumeiFuda.DragDrop, lblIkisakiMaku.DragDrop, lblHoukoumaku.DragDrop, lblHeadMark.DragDrop, lblGousyaFuda.DragDrop, lblBaseFile.DragDrop, lblUnban1.DragDrop, lblUnban2.DragDrop, lblUnban3.DragDrop, lblSyubetuFuda.DragDrop
        Try
            ' The sender is always one of the labels in the Handles list, so its Name is what
            ' picks the target picture box below.
            Dim lbl As Label = CType(sender, Label)
            Dim astrFileName As String
            Dim strBaseName As String = Nothing
            Dim aFiles() As String

            ' Only the first file of a multi-file drop is used; the rest are ignored.
            aFiles = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
            astrFileName = aFiles(0)            'ファイル名
            ' The test is on the raw ending and is case-sensitive, so only all-lower or all-upper
            ' "bmp"/"png" endings pass. For example, "a.Png" is skipped and nothing loads, but the
            ' enable/disable block below still runs.
            If (aFiles(0).EndsWith("bmp") = True) OrElse _
                (aFiles(0).EndsWith("png") = True) OrElse _
                (aFiles(0).EndsWith("BMP") = True) OrElse _
                (aFiles(0).EndsWith("PNG") = True) Then
                ' The name is upper-cased so the Case strings can be written in capitals whatever
                ' the designer casing is.
                Select Case UCase(lbl.Name)
                    Case "LBLBASEFILE"
                        ' The base state is reset before anything new is loaded, so a failed load
                        ' below leaves the base cleared rather than half-replaced.
                        Call Me.subBasefileInit()
                        ' The sample path is the dropped path with "_tsmp" inserted before the
                        ' last dot. For example, "C:\a\train.png" has its dot at 1-based position
                        ' 11, giving "C:\a\train" & "_tsmp" & ".png" = "C:\a\train_tsmp.png".
                        ' Without a dot, strBaseName stays Nothing.
                        Dim aFP As Integer = InStrRev(astrFileName, ".")
                        If aFP > 0 Then
                            strBaseName = astrFileName.Substring(0, aFP - 1) & _
                                                    "_tsmp" & astrFileName.Substring(aFP - 1)
                        End If

                        ' The sample box is first given a clone of its error image so that the
                        ' unconditional Dispose further down always has an image to dispose. The
                        ' clone keeps that Dispose from destroying the control's own ErrorImage.
                        picSampleFile.Image = CType(picSampleFile.ErrorImage.Clone, Image)
                        Try
                            ' A failed base load is rethrown to the outer Catch, which shows the
                            ' message. The label text, the restore button and the preview/save
                            ' enabling below are then all skipped.
                            picBaseFile.Load(astrFileName)
                        Catch ex As Exception
                            Throw ex
                        End Try

                        Try
                            picSampleFile.Image.Dispose()
                            picSampleFile.Image = Nothing
                            ' A missing or unreadable "_tsmp" file is not an error: the catch just
                            ' shows the error image in the sample box.
                            picSampleFile.Load(strBaseName)
                        Catch ex As Exception
                            picSampleFile.Image = CType(picSampleFile.ErrorImage.Clone, Image)
                        End Try

                        ' Marks the base as loaded by hand; btnClrCopy_Click undoes this by
                        ' clearing the text and reloading from the tree selection.
                        lblBaseFile.Text = "手動ロード"
                        btnClrCopy.Enabled = True

                    Case "LBLHOUKOUMAKU"
                        ' Each simple target follows the same order: dispose the old image and set
                        ' it to Nothing, then Load the file, so the previous bitmap's resources
                        ' are released before it is replaced.
                        If (Not picHoukouMaku.Image Is Nothing) Then
                            picHoukouMaku.Image.Dispose()
                            picHoukouMaku.Image = Nothing
                        End If
                        picHoukouMaku.Load(astrFileName)

                    Case "LBLSYUBETUFUDA"
                        If (Not picSyubetuFuda.Image Is Nothing) Then
                            picSyubetuFuda.Image.Dispose()
                            picSyubetuFuda.Image = Nothing
                        End If
                        picSyubetuFuda.Load(astrFileName)

                    Case "LBLGOUSYAFUDA"
                        If (Not picGousyaFuda.Image Is Nothing) Then
                            picGousyaFuda.Image.Dispose()
                            picGousyaFuda.Image = Nothing
                        End If
                        picGousyaFuda.Load(astrFileName)

                    Case "LBLHEADMARK"
                        If (Not picHeadMark.Image Is Nothing) Then
                            picHeadMark.Image.Dispose()
                            picHeadMark.Image = Nothing
                        End If
                        picHeadMark.Load(astrFileName)

                    Case "LBLMAKERPLATE"
                        If (Not picMakerPlate.Image Is Nothing) Then
                            picMakerPlate.Image.Dispose()
                            picMakerPlate.Image = Nothing
                        End If
                        picMakerPlate.Load(astrFileName)

                    Case "LBLKUMEIFUDA"
                        If (Not picKumeiFuda.Image Is Nothing) Then
                            picKumeiFuda.Image.Dispose()
                            picKumeiFuda.Image = Nothing
                        End If
                        picKumeiFuda.Load(astrFileName)

                    Case "LBLSYAHYO"
                        If (Not picSyahyo.Image Is Nothing) Then
                            picSyahyo.Image.Dispose()
                            picSyahyo.Image = Nothing
                        End If
                        picSyahyo.Load(astrFileName)

                    Case "LBLIKISAKIMAKU"
                        If (Not picIkisakiMaku.Image Is Nothing) Then
                            picIkisakiMaku.Image.Dispose()
                            picIkisakiMaku.Image = Nothing
                        End If
                        picIkisakiMaku.Load(astrFileName)

                    Case "LBLUNBAN1"
                        If (Not picUnban1.Image Is Nothing) Then
                            picUnban1.Image.Dispose()
                            picUnban1.Image = Nothing
                        End If
                        picUnban1.Load(astrFileName)

                    Case "LBLUNBAN2"
                        If (Not picUnban2.Image Is Nothing) Then
                            picUnban2.Image.Dispose()
                            picUnban2.Image = Nothing
                        End If
                        picUnban2.Load(astrFileName)

                    Case "LBLUNBAN3"
                        If (Not picUnban3.Image Is Nothing) Then
                            picUnban3.Image.Dispose()
                            picUnban3.Image = Nothing
                        End If
                        picUnban3.Load(astrFileName)

                    Case "LBLNOPLATEF"
                        ' The file is pasted onto the existing front-plate image at the current
                        ' X/Y inside a canvas of the W/H size. The returned stop X becomes the
                        ' next start X, so successive drops line up left to right.
                        Dim aintX As Integer = fncNoImageAdd(Me.picNoplateF, astrFileName, _
                                                             CType(numNoplateFW.Value, Integer), _
                                                             CType(numNoplateFH.Value, Integer), _
                                                             CType(numNoStringFX.Value, Integer), _
                                                             CType(numNoStringFY.Value, Integer))
                        ' A return of 0 means fncNoImageAdd failed, so the start X is left as it
                        ' was; Y is never advanced.
                        If aintX <> 0 Then
                            numNoStringFX.Value = aintX
                        End If

                    Case "LBLNOPLATEFBASE"
                        If (Not picNoplateFbase.Image Is Nothing) Then
                            picNoplateFbase.Image.Dispose()
                            picNoplateFbase.Image = Nothing
                        End If
                        picNoplateFbase.Load(astrFileName)

                    Case "LBLNOPLATES"
                        ' Same as the front plate, but using the S-side size, position fields and
                        ' picture box.
                        Dim aintX As Integer = fncNoImageAdd(Me.picNoplateS, astrFileName, _
                                                             CType(numNoplateSW.Value, Integer), _
                                                             CType(numNoplateSH.Value, Integer), _
                                                             CType(numNoStringSX.Value, Integer), _
                                                             CType(numNoStringSY.Value, Integer))
                        If aintX <> 0 Then
                            numNoStringSX.Value = aintX
                        End If

                    Case "LBLNOPLATESBASE"
                        If (Not picNoplateSbase.Image Is Nothing) Then
                            picNoplateSbase.Image.Dispose()
                            picNoplateSbase.Image = Nothing
                        End If
                        picNoplateSbase.Load(astrFileName)
                End Select
            End If
            ' Runs after every drop, including ignored files. Preview and save, both as buttons
            ' and as menu items, are enabled only while a base image is loaded.
            If Not picBaseFile.Image Is Nothing Then
                btnPreview.Enabled = True
                btnSave.Enabled = True
                Me.MenusFilePreview.Enabled = True
                Me.MenusFileNsave.Enabled = True
            Else
                btnPreview.Enabled = False
                btnSave.Enabled = False
                Me.MenusFilePreview.Enabled = False
                Me.MenusFileNsave.Enabled = False
            End If
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub btnClrCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClrCopy.Click
        Try
            ' Clears the manual-load marker set by a base-file drop.
            lblBaseFile.Text = ""
            Call Me.subBasefileInit()

            ' After the base is reset, the tree's selection handler is run again with the current
            ' node, so the base is reloaded from the tree choice instead of the dropped file.
            Dim args As System.Windows.Forms.TreeViewEventArgs = New System.Windows.Forms.TreeViewEventArgs(TreeView.SelectedNode)
            TreeView_AfterSelect(Nothing, args)
            ' Disabled again until the next manual base-file drop.
            btnClrCopy.Enabled = False
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Try
            ' Preview only builds the composed image; nothing is written.
            Call Me.subImageCrt()
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The image is rebuilt right before saving so the saved output matches the current
            ' inputs.
            Call Me.subImageCrt()
            Call Me.subSaveFile()
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    'フォトショップＨ説明
    Private Sub btnSubpH_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSubpH.Click
        Try
            ' Shown modally; Dispose is needed afterwards because a form closed from ShowDialog is
            ' hidden, not disposed.
            Dim aFrmsub As New FormSubp
            aFrmsub.ShowDialog()
            aFrmsub.Dispose()
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' 消去クリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSyoukyo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHoukoumaku.Click, btnSyubetuFuda.Click, btnGousyaFuda.Click, btnHeadMark.Click, btnIkisakiMaku.Click, btnKumeiFuda.Click, btnSyahyo.Click, btnMakerPlate.Click, btnUnban1.Click, btnUnban2.Click, btnUnban3.Click, btnNoplateFbase.Click, btnNoplateSbase.Click
        Try
            Dim Btn As Button = CType(sender, Button)

            ' The button's upper-cased name picks which picture box to empty. The two number-plate
            ' composites are cleared by their own handlers, because those also reset the position
            ' and the undo snapshot.
            Select Case UCase(Btn.Name)
                Case "BTNHOUKOUMAKU"
                    If (Not picHoukouMaku.Image Is Nothing) Then
                        picHoukouMaku.Image.Dispose()
                        picHoukouMaku.Image = Nothing
                    End If

                Case "BTNSYUBETUFUDA"
                    If (Not picSyubetuFuda.Image Is Nothing) Then
                        picSyubetuFuda.Image.Dispose()
                        picSyubetuFuda.Image = Nothing
                    End If

                Case "BTNGOUSYAFUDA"
                    If (Not picGousyaFuda.Image Is Nothing) Then
                        picGousyaFuda.Image.Dispose()
                        picGousyaFuda.Image = Nothing
                    End If

                Case "BTNHEADMARK"
                    If (Not picHeadMark.Image Is Nothing) Then
                        picHeadMark.Image.Dispose()
                        picHeadMark.Image = Nothing
                    End If

                Case "BTNMAKERPLATE"
                    If (Not picMakerPlate.Image Is Nothing) Then
                        picMakerPlate.Image.Dispose()
                        picMakerPlate.Image = Nothing
                    End If

                Case "BTNKUMEIFUDA"
                    If (Not picKumeiFuda.Image Is Nothing) Then
                        picKumeiFuda.Image.Dispose()
                        picKumeiFuda.Image = Nothing
                    End If

                Case "BTNSYAHYO"
                    If (Not picSyahyo.Image Is Nothing) Then
                        picSyahyo.Image.Dispose()
                        picSyahyo.Image = Nothing
                    End If

                Case "BTNIKISAKIMAKU"
                    If (Not picIkisakiMaku.Image Is Nothing) Then
                        picIkisakiMaku.Image.Dispose()
                        picIkisakiMaku.Image = Nothing
                    End If

                Case "BTNUNBAN1"
                    If (Not picUnban1.Image Is Nothing) Then
                        picUnban1.Image.Dispose()
                        picUnban1.Image = Nothing
                    End If

                Case "BTNUNBAN2"
                    If (Not picUnban2.Image Is Nothing) Then
                        picUnban2.Image.Dispose()
                        picUnban2.Image = Nothing
                    End If

                Case "BTNUNBAN3"
                    If (Not picUnban3.Image Is Nothing) Then
                        picUnban3.Image.Dispose()
                        picUnban3.Image = Nothing
                    End If

                Case "BTNNOPLATEFBASE"
                    If (Not picNoplateFbase.Image Is Nothing) Then
                        picNoplateFbase.Image.Dispose()
                        picNoplateFbase.Image = Nothing
                    End If

                Case "BTNNOPLATESBASE"
                    If (Not picNoplateSbase.Image Is Nothing) Then
                        picNoplateSbase.Image.Dispose()
                        picNoplateSbase.Image = Nothing
                    End If
            End Select
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try

    End Sub

    ''' <summary>
    ''' Ｆ消去クリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNoplateFClr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNoplateFClr.Click
        Try
            ' Clearing also resets the paste position to 0,0, so the next dropped file starts at
            ' the canvas's top-left corner.
            If (Not picNoplateF.Image Is Nothing) Then
                picNoplateF.Image.Dispose()
                picNoplateF.Image = Nothing
            End If
            Me.numNoStringFX.Value = 0
            Me.numNoStringFY.Value = 0

            ' The undo snapshot is dropped too, so a clear cannot be undone with btnNoplateFundo.
            If (Not mbtmNoFBack Is Nothing) Then
                mbtmNoFBack.Dispose()
                mbtmNoFBack = Nothing
            End If
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try

    End Sub
    ''' <summary>
    ''' Ｓ消去クリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNoplateSClr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNoplateSClr.Click
        ' Mirror of the front-plate clear for the S-side picture box, position fields and
        ' snapshot.
        Try
            If (Not picNoplateS.Image Is Nothing) Then
                picNoplateS.Image.Dispose()
                picNoplateS.Image = Nothing
            End If
            Me.numNoStringSX.Value = 0
            Me.numNoStringSY.Value = 0

            If (Not mbtmNoSBack Is Nothing) Then
                mbtmNoSBack.Dispose()
                mbtmNoSBack = Nothing
            End If
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Fテキストアンドゥ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNoplateFundo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNoplateFundo.Click
        Try
            ' One level of undo: it only acts if fncNoImageAdd stored a snapshot since the last
            ' undo or clear.
            If Not mbtmNoFBack Is Nothing Then
                ' A clone is assigned so the picture box owns its own bitmap and the snapshot can
                ' be disposed right after.
                picNoplateF.Image = CType(mbtmNoFBack.Clone, Bitmap)
                mbtmNoFBack.Dispose()
                mbtmNoFBack = Nothing
                ' Restores the start X saved before the last paste, so the next drop goes where
                ' the undone file was.
                Me.numNoStringFX.Value = mintNoFBackX
            End If
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub
    ''' <summary>
    ''' Sテキストアンドゥ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNoplateSundo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNoplateSundo.Click
        Try
            ' Mirror of the front-plate undo for the S-side picture box and fields.
            If Not mbtmNoSBack Is Nothing Then
                picNoplateS.Image = CType(mbtmNoSBack.Clone, Bitmap)
                mbtmNoSBack.Dispose()
                mbtmNoSBack = Nothing
                Me.numNoStringSX.Value = mintNoSBackX
            End If
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' 並べる
    ''' </summary>
    ''' <param name="inPic">該当のPictureBoxオブジェクト</param>
    ''' <param name="inFileName">追加するファイル名</param>
    ''' <param name="inWidth">キャンバス幅</param>
    ''' <param name="inHeight">キャンバス高さ</param>
    ''' <param name="inStringX">並べ開始X座標</param>
    ''' <param name="inStringY">並べ開始Y座標</param>
    ''' <returns>文字列停止座標、0はエラー</returns>
    ''' <remarks></remarks>
    Private Function fncNoImageAdd(ByVal inPic As PictureBox, ByVal inFileName As String, _
                                   ByVal inWidth As Integer, ByVal inHeight As Integer, _
                                   ByVal inStringX As Integer, ByVal inStringY As Integer) As Integer

        ' Locals start as Nothing so the Finally block can tell which objects were actually
        ' created before a failure.
        Dim lbtmFile As Bitmap = Nothing
        Dim lbtmTemp As Bitmap = Nothing
        Dim lintStringX As Integer
        Dim lgrphCanvas As Graphics = Nothing
        Dim larect As Rectangle
        Try
            'アンドゥ
            If inPic.Name = "picNoplateS" Then
                If Not mbtmNoSBack Is Nothing Then
                    mbtmNoSBack.Dispose()
                    mbtmNoSBack = Nothing
                End If
                If Not inPic.Image Is Nothing Then
                    ' The snapshot is taken before composing. If composing then fails, undo still
                    ' restores the image as it was before this call.
                    mbtmNoSBack = CType(inPic.Image.Clone, Bitmap)
                End If
                ' The start X saved here is what the undo handlers restore into the numeric field.
                mintNoSBackX = CType(numNoStringSX.Value, Integer)
            Else
                If Not mbtmNoFBack Is Nothing Then
                    mbtmNoFBack.Dispose()
                    mbtmNoFBack = Nothing
                End If
                If Not inPic.Image Is Nothing Then
                    mbtmNoFBack = CType(inPic.Image.Clone, Bitmap)
                End If
                mintNoFBackX = CType(numNoStringFX.Value, Integer)
            End If

            ' The canvas is always rebuilt at the current W/H, so changing the size between drops
            ' grows the composite or crops it.
            larect.X = 0
            larect.Y = 0
            larect.Width = inWidth
            larect.Height = inHeight

            lbtmTemp = New Bitmap(larect.Width, larect.Height)
            lbtmFile = New Bitmap(inFileName)
            lgrphCanvas = Graphics.FromImage(lbtmTemp)
            ' Black fill gives every area not covered by an image a black background.
            lgrphCanvas.FillRectangle(Brushes.Black, larect)
            If Not inPic.Image Is Nothing Then
                ' The existing composite is redrawn unscaled at the origin; any part beyond the
                ' new canvas size is cut off.
                lgrphCanvas.DrawImage(inPic.Image, 0, 0)
            End If
            ' The new file is drawn at its own size with its top-left corner at the given X/Y.
            lgrphCanvas.DrawImage(lbtmFile, inStringX, inStringY)

            If Not inPic.Image Is Nothing Then
                inPic.Image.Dispose()
                inPic.Image = Nothing
            End If
            ' A clone is handed to the picture box because lbtmTemp itself is disposed in Finally.
            inPic.Image = CType(lbtmTemp.Clone, Image)

            ' The stop X is capped at 128. For example, start 110 with a 30-pixel file gives 140,
            ' so 128 is returned; start 10 with a 24-pixel file gives 34.
            If (inStringX + lbtmFile.Width) > 128 Then
                lintStringX = 128
            Else
                lintStringX = inStringX + lbtmFile.Width
            End If
        Catch ex As Exception
            Me.subErrMsgShow(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            ' 0 is the error signal the callers check before updating the start X.
            lintStringX = 0
        Finally
            If Not lgrphCanvas Is Nothing Then
                lgrphCanvas.Dispose()
                lgrphCanvas = Nothing
            End If
            If Not lbtmTemp Is Nothing Then
                lbtmTemp.Dispose()
                lbtmTemp = Nothing
            End If
            ' Disposing the bitmap read from disk releases its hold on the dropped file once
            ' composing ends, whether it succeeded or failed.
            If Not lbtmFile Is Nothing Then
                lbtmFile.Dispose()
                lbtmFile = Nothing
            End If
        End Try
        fncNoImageAdd = lintStringX
    End Function


End Class
