' Builds a 128x128 composite preview from a base image plus up to fifteen overlay images, resets
' the picture boxes and editing controls, saves the preview as a PNG file, and writes four window
' and option settings to an XML file. The label colour of each overlay works as its on/off flag:
' subHensyuInit sets every label to cNGcolor, and subImageCrt draws an overlay only once its label
' shows cOKcolor. picPreview.Image is the shared result. subImageCrt replaces it, subBasefileInit
' clears it, and subSaveFile reads it, so saving needs a preview to have been composed first.
' Every routine catches its own exceptions and reports them through subErrMsgShow instead of
' passing them to the caller.
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Reflection
Imports System.Xml
Imports System.Xml.Serialization

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    '変数の定義

    ''' <summary>
    ''' サブルーチン イメージ作成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subImageCrt()
        '変数の定義
        Dim bmp As New Bitmap(128, 128)
        ' gr and ia start as Nothing so the Finally block disposes only what was actually created;
        ' the early exit below leaves both unset, and only bmp is disposed.
        Dim gr As Graphics = Nothing
        Dim ia As ImageAttributes = Nothing
        ' One Rectangle structure is reused for every overlay; each block overwrites all four
        ' fields, so no position or size carries over from the previous overlay.
        Dim rc As New Rectangle
        '変数の定義 END
        Try
            ' Without a base image the routine returns before touching picPreview, so any earlier
            ' preview stays on screen.
            If picBaseFile.Image Is Nothing Then
                Exit Sub
            End If

            ' ia is passed only to the two final overlays, so black pixels become transparent in
            ' those two images and nowhere else.
            ia = New ImageAttributes()
            ' この位置でしか効かない
            ia.SetColorKey(Color.Black, Color.Black)

            ' The base image is drawn unscaled at the origin, so any part beyond 128x128 is
            ' clipped, and a smaller base leaves the rest of the new bitmap blank.
            gr = Graphics.FromImage(bmp)
            '元画像を描画
            gr.DrawImage(picBaseFile.Image, New Point(0, 0))


            ' Each overlay is drawn only when its label shows cOKcolor and its picture box holds
            ' an image. The image is stretched into the rectangle taken from its four numeric
            ' boxes. For example, X=10, Y=20, W=30, H=15 fills pixels 10–39 across and 20–34 down.
            ' Drawing order sets the layering, so later overlays cover earlier ones.
            If lblSyahyo.ForeColor = cOKcolor AndAlso picSyahyo.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numSyahyoX.Value)
                rc.Y = Convert.ToInt32(numSyahyoY.Value)
                rc.Width = Convert.ToInt32(numSyahyoW.Value)
                rc.Height = Convert.ToInt32(numSyahyoH.Value)
                gr.DrawImage(picSyahyo.Image, rc)
            End If

            ' The two plate bases are drawn early, so the plate images drawn last in the routine
            ' appear on top of them.
            If lblNoplateFbase.ForeColor = cOKcolor AndAlso picNoplateFbase.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numNoplateFbaseX.Value)
                rc.Y = Convert.ToInt32(numNoplateFbaseY.Value)
                rc.Width = Convert.ToInt32(numNoplateFbaseW.Value)
                rc.Height = Convert.ToInt32(numNoplateFbaseH.Value)
                gr.DrawImage(picNoplateFbase.Image, rc)
            End If

            If lblNoplateSbase.ForeColor = cOKcolor AndAlso picNoplateSbase.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numNoplateSbaseX.Value)
                rc.Y = Convert.ToInt32(numNoplateSbaseY.Value)
                rc.Width = Convert.ToInt32(numNoplateSbaseW.Value)
                rc.Height = Convert.ToInt32(numNoplateSbaseH.Value)
                gr.DrawImage(picNoplateSbase.Image, rc)
            End If

            If lblHoukoumaku.ForeColor = cOKcolor AndAlso picHoukouMaku.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numHoukouMakuX.Value)
                rc.Y = Convert.ToInt32(numHoukouMakuY.Value)
                rc.Width = Convert.ToInt32(numHoukouMakuW.Value)
                rc.Height = Convert.ToInt32(numHoukouMakuH.Value)
                gr.DrawImage(picHoukouMaku.Image, rc)
            End If

            If lblSyubetuFuda.ForeColor = cOKcolor AndAlso picSyubetuFuda.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numSyubetuFudaX.Value)
                rc.Y = Convert.ToInt32(numSyubetuFudaY.Value)
                rc.Width = Convert.ToInt32(numSyubetuFudaW.Value)
                rc.Height = Convert.ToInt32(numSyubetuFudaH.Value)
                gr.DrawImage(picSyubetuFuda.Image, rc)
            End If

            If lblGousyaFuda.ForeColor = cOKcolor AndAlso picGousyaFuda.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numGousyaFudaX.Value)
                rc.Y = Convert.ToInt32(numGousyaFudaY.Value)
                rc.Width = Convert.ToInt32(numGousyaFudaW.Value)
                rc.Height = Convert.ToInt32(numGousyaFudaH.Value)
                gr.DrawImage(picGousyaFuda.Image, rc)
            End If

            If lblHeadMark.ForeColor = cOKcolor AndAlso picHeadMark.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numHeadMarkX.Value)
                rc.Y = Convert.ToInt32(numHeadMarkY.Value)
                rc.Width = Convert.ToInt32(numHeadMarkW.Value)
                rc.Height = Convert.ToInt32(numHeadMarkH.Value)
                gr.DrawImage(picHeadMark.Image, rc)
            End If

            If lblMakerPlate.ForeColor = cOKcolor AndAlso picMakerPlate.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numMakerPlateX.Value)
                rc.Y = Convert.ToInt32(numMakerPlateY.Value)
                rc.Width = Convert.ToInt32(numMakerPlateW.Value)
                rc.Height = Convert.ToInt32(numMakerPlateH.Value)
                gr.DrawImage(picMakerPlate.Image, rc)
            End If

            If lblKumeiFuda.ForeColor = cOKcolor AndAlso picKumeiFuda.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numKumeiFudaX.Value)
                rc.Y = Convert.ToInt32(numKumeiFudaY.Value)
                rc.Width = Convert.ToInt32(numKumeiFudaW.Value)
                rc.Height = Convert.ToInt32(numKumeiFudaH.Value)
                gr.DrawImage(picKumeiFuda.Image, rc)
            End If

            If lblIkisakiMaku.ForeColor = cOKcolor AndAlso picIkisakiMaku.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numIkisakiMakuX.Value)
                rc.Y = Convert.ToInt32(numIkisakiMakuY.Value)
                rc.Width = Convert.ToInt32(numIkisakiMakuW.Value)
                rc.Height = Convert.ToInt32(numIkisakiMakuH.Value)
                gr.DrawImage(picIkisakiMaku.Image, rc)
            End If

            ' The three Unban overlays follow the same pattern. Convert.ToInt32 rounds a
            ' fractional Decimal to the nearest integer, with ties going to the even value.
            If lblUnban1.ForeColor = cOKcolor AndAlso picUnban1.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numUnban1X.Value)
                rc.Y = Convert.ToInt32(numUnban1Y.Value)
                rc.Width = Convert.ToInt32(numUnban1W.Value)
                rc.Height = Convert.ToInt32(numUnban1H.Value)
                gr.DrawImage(picUnban1.Image, rc)
            End If
            If lblUnban2.ForeColor = cOKcolor AndAlso picUnban2.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numUnban2X.Value)
                rc.Y = Convert.ToInt32(numUnban2Y.Value)
                rc.Width = Convert.ToInt32(numUnban2W.Value)
                rc.Height = Convert.ToInt32(numUnban2H.Value)
                gr.DrawImage(picUnban2.Image, rc)
            End If
            If lblUnban3.ForeColor = cOKcolor AndAlso picUnban3.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numUnban3X.Value)
                rc.Y = Convert.ToInt32(numUnban3Y.Value)
                rc.Width = Convert.ToInt32(numUnban3W.Value)
                rc.Height = Convert.ToInt32(numUnban3H.Value)
                gr.DrawImage(picUnban3.Image, rc)
            End If


            ' This overload copies the whole source image (0,0 to its width and height in pixels)
            ' into rc and applies ia's black colour key.
            If lblNoplateF.ForeColor = cOKcolor AndAlso picNoplateF.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numNoplateFX.Value)
                rc.Y = Convert.ToInt32(numNoplateFY.Value)
                rc.Width = Convert.ToInt32(numNoplateFW.Value)
                rc.Height = Convert.ToInt32(numNoplateFH.Value)
                gr.DrawImage(picNoplateF.Image, rc, 0, 0, picNoplateF.Image.Width, picNoplateF.Image.Height, GraphicsUnit.Pixel, ia)
            End If

            If lblNoplateS.ForeColor = cOKcolor AndAlso picNoplateS.Image IsNot Nothing Then
                rc.X = Convert.ToInt32(numNoplateSX.Value)
                rc.Y = Convert.ToInt32(numNoplateSY.Value)
                rc.Width = Convert.ToInt32(numNoplateSW.Value)
                rc.Height = Convert.ToInt32(numNoplateSH.Value)
                gr.DrawImage(picNoplateS.Image, rc, 0, 0, picNoplateS.Image.Width, picNoplateS.Image.Height, GraphicsUnit.Pixel, ia)
            End If

            ' The old preview image is disposed before it is replaced, which releases its GDI+
            ' resources.
            If picPreview.Image IsNot Nothing Then
                picPreview.Image.Dispose()
                picPreview.Image = Nothing
            End If
            ' A clone is assigned because bmp itself is disposed in the Finally block; the preview
            ' needs a bitmap of its own.
            picPreview.Image = CType(bmp.Clone, Image)

        Catch ex As Exception
            ' If an exception occurs, the previous preview stays in place, because the replacement
            ' happens only at the end of the Try block.
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        Finally
            ' The Finally block runs on every path, including the early Exit Sub when there is no
            ' base image.
            If gr IsNot Nothing Then
                gr.Dispose()
                gr = Nothing
            End If
            If ia IsNot Nothing Then
                ia.Dispose()
                ia = Nothing
            End If
            If bmp IsNot Nothing Then
                bmp.Dispose()
                bmp = Nothing
            End If
        End Try
    End Sub


    ''' <summary>
    ''' サブルーチン 初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subBasefileInit()
        ' Clears only the base, sample and preview images, disposing each one before setting it to
        ' Nothing; overlay images are left for subHensyuInit to handle.
        Try

            If picBaseFile.Image IsNot Nothing Then
                picBaseFile.Image.Dispose()
                picBaseFile.Image = Nothing
            End If
            If picSampleFile.Image IsNot Nothing Then
                picSampleFile.Image.Dispose()
                picSampleFile.Image = Nothing
            End If
            If picPreview.Image IsNot Nothing Then
                picPreview.Image.Dispose()
                picPreview.Image = Nothing
            End If

        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' サブルーチン 全てに非対応色付け
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subHensyuInit(ByVal inImgClr As Boolean)
        ' Puts every overlay section into its disabled state: dropping onto the label is turned
        ' off, the label is coloured cNGcolor, and the panel and button are disabled. With
        ' inImgClr True the overlay images are disposed too. With False they are kept, but
        ' subImageCrt skips them until something recolours their labels with cOKcolor.
        Try
            lblHoukoumaku.AllowDrop = False
            If inImgClr AndAlso picHoukouMaku.Image IsNot Nothing Then
                picHoukouMaku.Image.Dispose()
                picHoukouMaku.Image = Nothing
            End If
            lblHoukoumaku.ForeColor = cNGcolor
            pnlHoukoumaku.Enabled = False

            btnHoukoumaku.Enabled = False
            lblSyubetuFuda.AllowDrop = False
            If inImgClr AndAlso picSyubetuFuda.Image IsNot Nothing Then
                picSyubetuFuda.Image.Dispose()
                picSyubetuFuda.Image = Nothing
            End If
            lblSyubetuFuda.ForeColor = cNGcolor
            pnlSyubetuFuda.Enabled = False

            btnSyubetuFuda.Enabled = False
            lblGousyaFuda.AllowDrop = False
            If inImgClr AndAlso picGousyaFuda.Image IsNot Nothing Then
                picGousyaFuda.Image.Dispose()
                picGousyaFuda.Image = Nothing
            End If
            lblGousyaFuda.ForeColor = cNGcolor
            pnlGousyaFuda.Enabled = False

            btnGousyaFuda.Enabled = False
            lblHeadMark.AllowDrop = False
            If inImgClr AndAlso picHeadMark.Image IsNot Nothing Then
                picHeadMark.Image.Dispose()
                picHeadMark.Image = Nothing
            End If
            lblHeadMark.ForeColor = cNGcolor
            pnlHeadMark.Enabled = False

            btnHeadMark.Enabled = False
            lblMakerPlate.AllowDrop = False
            If inImgClr AndAlso picMakerPlate.Image IsNot Nothing Then
                picMakerPlate.Image.Dispose()
                picMakerPlate.Image = Nothing
            End If
            lblMakerPlate.ForeColor = cNGcolor
            pnlMakerPlate.Enabled = False

            btnMakerPlate.Enabled = False
            lblKumeiFuda.AllowDrop = False
            If inImgClr AndAlso picKumeiFuda.Image IsNot Nothing Then
                picKumeiFuda.Image.Dispose()
                picKumeiFuda.Image = Nothing
            End If
            lblKumeiFuda.ForeColor = cNGcolor
            pnlKumeiFuda.Enabled = False

            btnKumeiFuda.Enabled = False
            lblSyahyo.AllowDrop = False
            If inImgClr AndAlso picSyahyo.Image IsNot Nothing Then
                picSyahyo.Image.Dispose()
                picSyahyo.Image = Nothing
            End If
            lblSyahyo.ForeColor = cNGcolor
            pnlSyahyo.Enabled = False

            btnSyahyo.Enabled = False
            lblIkisakiMaku.AllowDrop = False
            If inImgClr AndAlso picIkisakiMaku.Image IsNot Nothing Then
                picIkisakiMaku.Image.Dispose()
                picIkisakiMaku.Image = Nothing
            End If
            lblIkisakiMaku.ForeColor = cNGcolor
            pnlIkisakiMaku.Enabled = False

            btnIkisakiMaku.Enabled = False
            lblUnban1.AllowDrop = False
            If inImgClr AndAlso picUnban1.Image IsNot Nothing Then
                picUnban1.Image.Dispose()
                picUnban1.Image = Nothing
            End If
            lblUnban1.ForeColor = cNGcolor
            pnlUnban1.Enabled = False

            btnUnban1.Enabled = False
            lblUnban2.AllowDrop = False
            If inImgClr AndAlso picUnban2.Image IsNot Nothing Then
                picUnban2.Image.Dispose()
                picUnban2.Image = Nothing
            End If
            lblUnban2.ForeColor = cNGcolor
            pnlUnban2.Enabled = False

            btnUnban2.Enabled = False
            lblUnban3.AllowDrop = False
            If inImgClr AndAlso picUnban3.Image IsNot Nothing Then
                picUnban3.Image.Dispose()
                picUnban3.Image = Nothing
            End If
            lblUnban3.ForeColor = cNGcolor
            pnlUnban3.Enabled = False

            btnUnban3.Enabled = False
            ' The front plate section also disables its clear and undo buttons and resets its
            ' NoString offsets, so re-enabling the section starts from zero offsets.
            lblNoplateF.AllowDrop = False
            If inImgClr AndAlso picNoplateF.Image IsNot Nothing Then
                picNoplateF.Image.Dispose()
                picNoplateF.Image = Nothing
            End If
            lblNoplateF.ForeColor = cNGcolor
            pnlNoplateF.Enabled = False
            btnNoplateFClr.Enabled = False
            btnNoplateFundo.Enabled = False
            numNoStringFX.Enabled = False
            numNoStringFX.Value = Decimal.Zero
            numNoStringFY.Value = Decimal.Zero
            numNoStringFX.Enabled = False
            numNoStringFY.Enabled = False
            lblNoplateFbase.AllowDrop = False
            If inImgClr AndAlso picNoplateFbase.Image IsNot Nothing Then
                picNoplateFbase.Image.Dispose()
                picNoplateFbase.Image = Nothing
            End If
            lblNoplateFbase.ForeColor = cNGcolor
            pnlNoplateFbase.Enabled = False
            btnNoplateFbase.Enabled = False
            ' The rear plate section repeats the front plate steps with its own S-suffixed
            ' controls.
            lblNoplateS.AllowDrop = False
            If inImgClr AndAlso picNoplateS.Image IsNot Nothing Then
                picNoplateS.Image.Dispose()
                picNoplateS.Image = Nothing
            End If
            lblNoplateS.ForeColor = cNGcolor
            pnlNoplateS.Enabled = False
            btnNoplateSClr.Enabled = False
            btnNoplateSundo.Enabled = False
            numNoStringSX.Value = Decimal.Zero
            numNoStringSY.Value = Decimal.Zero
            numNoStringSX.Enabled = False
            numNoStringSY.Enabled = False
            lblNoplateSbase.AllowDrop = False
            If inImgClr AndAlso picNoplateSbase.Image IsNot Nothing Then
                picNoplateSbase.Image.Dispose()
                picNoplateSbase.Image = Nothing
            End If
            lblNoplateSbase.ForeColor = cNGcolor
            pnlNoplateSbase.Enabled = False
            btnNoplateSbase.Enabled = False
        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' サブルーチン 保存
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subSaveFile()
        ' bmp and sfd start as Nothing so the Finally block disposes only what was created,
        ' including on cancel or error.
        Dim bmp As Bitmap = Nothing
        Dim sfd As SaveFileDialog = Nothing
        Try
            '「ファイルを保存」ダイアログボックスの作成
            sfd = New SaveFileDialog()
            '[ファイルの種類]に表示される選択肢を指定する
            sfd.Filter =
                "PNGファイル(*.png)|*.png"
            ' With DefaultExt set, a file name typed without an extension gets .png added by the
            ' dialog.
            sfd.DefaultExt = "png"


            ' Directory.Exists returns False for a missing, empty or Nothing path, so the dialog
            ' then opens in the user's Personal (Documents) folder. The chosen folder is not
            ' written back to mstrSaveDir here.
            If Directory.Exists(mstrSaveDir) Then
                sfd.InitialDirectory = mstrSaveDir
            Else
                sfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

            End If

            'ダイアログを表示する
            If sfd.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                ' On cancel nothing is written, and the Finally block still disposes sfd.
                Exit Sub
            End If


            ' The preview is cloned so the saved bitmap is separate from the picture box. If
            ' subImageCrt has not produced a preview, Image is Nothing, and the resulting
            ' exception is caught and shown below.
            bmp = CType(picPreview.Image.Clone(), Bitmap)

            ' No image format is passed; the file name comes from a dialog whose filter offers
            ' only PNG.
            Call bmp.Save(sfd.FileName)


        Catch ex As Exception
            ' Save failures, such as a locked or read-only target, end up here, and nothing is
            ' retried.
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        Finally
            If bmp IsNot Nothing Then
                bmp.Dispose()
                bmp = Nothing
            End If
            If sfd IsNot Nothing Then
                sfd.Dispose()
                sfd = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Fills slots 0 to 3 of mAppsets, creating any missing entry, then serializes the whole array,
    ''' so mAppsets must have at least four elements. Any further elements are written unchanged.
    ''' </summary>
    Private Sub subSaveSetting()
        Dim xSer As XmlSerializer
        Dim fs As FileStream
        Try
            If mAppsets(0) Is Nothing Then mAppsets(0) = New AppSetting
            mAppsets(0).IniKey = "SaveDir"
            mAppsets(0).IniData = mstrSaveDir

            If mAppsets(1) Is Nothing Then mAppsets(1) = New AppSetting
            mAppsets(1).IniKey = "Top"
            ' Top and Left are stored as text from the form's current position at the time of the
            ' call.
            mAppsets(1).IniData = Me.Top.ToString

            If mAppsets(2) Is Nothing Then mAppsets(2) = New AppSetting
            mAppsets(2).IniKey = "Left"
            mAppsets(2).IniData = Me.Left.ToString

            If mAppsets(3) Is Nothing Then mAppsets(3) = New AppSetting
            mAppsets(3).IniKey = "Filengmsg"
            ' The checkbox state is stored as "1" or "0" under the key Filengmsg.
            If chkAutoDownload.Checked Then
                mAppsets(3).IniData = "1"
            Else
                mAppsets(3).IniData = "0"
            End If


            xSer = New XmlSerializer(GetType(AppSetting()))
            ' FileMode.Create overwrites any existing file. The XMLDB folder under the startup
            ' path must already exist; otherwise the exception is caught and shown, and nothing is
            ' written.
            fs = New FileStream(Application.StartupPath + "\XMLDB\AppSetting.xml",
                    FileMode.Create)
            xSer.Serialize(fs, mAppsets)
            fs.Close()
        Catch ex As Exception
            Call subErrMsgShow(ex.Message, MethodBase.GetCurrentMethod.DeclaringType.ToString, MethodBase.GetCurrentMethod.Name)
        End Try

    End Sub
End Class




''' <summary>
''' Holds one key/value setting as two strings. The attributes rename the XML elements written for
''' the class and its two fields.
''' </summary>
<XmlRootAttribute("設定")>
Public Class AppSetting
    <XmlElementAttribute("キー")>
    Public IniKey As String

    <XmlElementAttribute("データ")>
    Public IniData As String

End Class
