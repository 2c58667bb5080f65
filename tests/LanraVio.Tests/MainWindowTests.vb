''' <summary>The jobs of the main window and the rules they rest on.</summary>
Public Class MainWindowTests
    ''' <summary>
    ''' The plate areas take digit images that build up along the plate, so they are left out of
    ''' Singles; their base areas stay in it.
    ''' </summary>
    Private Shared ReadOnly Plates As String() = {"NoplateF", "NoplateS"}
    ''' <summary>The 13 single-image part areas.</summary>
    Private Shared ReadOnly Singles As String() = DataTests.Areas.Select(Function(a) a(0)).Except(Plates).ToArray()

    Private Shared Function Pic(main As Form, suffix As String) As PictureBox
        Return DirectCast(DataTests.Ctl(main, "pic" & suffix), PictureBox)
    End Function

    Private Shared Function Num(main As Form, name As String) As NumericUpDown
        Return DirectCast(DataTests.Ctl(main, "num" & name), NumericUpDown)
    End Function

    ''' <summary>Chooses the vehicle at index i of the first collection (0 クハ100, 1 モハ101).</summary>
    Private Shared Sub Choose(main As LanraVio.FormMain, i As Integer)
        main.TreeView.SelectedNode = main.TreeView.Nodes(0).Nodes(i)
    End Sub

    ''' <summary>Chooses both vehicles of the first collection, which between them have all 13 single-image areas, dropping a part of its own size on each.</summary>
    Private Shared Sub DropOnAllSingles(main As LanraVio.FormMain, dir As String)
        ' Neither vehicle has all 13 areas, so both are chosen in turn, and only the labels that
        ' accept drops on the current vehicle get a picture.
        For i = 0 To 1
            Choose(main, i)
            For Each s In Singles.Where(Function(x) DataTests.Ctl(main, "lbl" & x).AllowDrop)
                ' Width 10 plus the area's index in Singles gives each area its own size, from
                ' 10x6 up to 22x6, so a picture in the wrong box is caught.
                Drop(DataTests.Ctl(main, "lbl" & s), Img(dir, s & ".png", 10 + Array.IndexOf(Singles, s), 6, Color.Red))
            Next
        Next
    End Sub

    <Fact>
    Public Sub StartFindsItsDataFromAnyFolderAndGivesItsMessageWithout()
        OnUi(Sub()
                 Dim seen As List(Of String) = Nothing
                 ' Starting with the working directory in an unrelated temporary folder still
                 ' finds the database and shows no message.
                 Dim main = OpenMain(seen, workDir:=TempDir("elsewhere"))
                 Assert.Empty(seen)
                 Assert.Equal(2, main.TreeView.Nodes.Count)
                 Try
                     ' Removing one schema file is enough to make loading fail: the message names
                     ' the menu command to fetch the data, and the tree stays empty.
                     IO.File.Delete(IO.Path.Combine(AppDir, "XMLDB", "GouCategory.xsd"))
                     main = OpenMain(seen)
                     Assert.Equal("座標データが見つかりません。メニューのツールから「最新座標取得」を選択して下さい。", seen(0))
                     Assert.Equal(0, main.TreeView.Nodes.Count)
                 Finally
                     RestoreData()
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub DroppedPartsShowInTheirBoxes()
        Dim dir = TempDir("parts")
        OnUi(Sub()
                 Dim main = OpenMain()
                 DropOnAllSingles(main, dir)
                 For Each s In Singles
                     Assert.Equal(New Size(10 + Array.IndexOf(Singles, s), 6), Pic(main, s).Image.Size)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub ClearButtonsEmptyTheirPart()
        Dim dir = TempDir("clear")
        OnUi(Sub()
                 Dim main = OpenMain()
                 DropOnAllSingles(main, dir)
                 For Each s In Singles
                     Dim btn = DirectCast(DataTests.Ctl(main, "btn" & s), Button)
                     ' A clear button is disabled while its area is absent from the current
                     ' vehicle, so 1 - Index switches to the other vehicle, whose buttons include
                     ' it.
                     If Not btn.Enabled Then Choose(main, 1 - main.TreeView.SelectedNode.Index)
                     btn.PerformClick()
                     Assert.Null(Pic(main, s).Image)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub PlateDigitsRunAlongAndUndoAndClear()
        Dim dir = TempDir("digits")
        Dim digit = Img(dir, "d.png", 10, 16, Color.White)
        OnUi(Sub()
                 Dim main = OpenMain()
                 For Each p In {"F", "S"}
                     Choose(main, If(p = "F", 0, 1))
                     Dim plate = Pic(main, "Noplate" & p)
                     Drop(DataTests.Ctl(main, "lblNoplate" & p), digit)
                     Drop(DataTests.Ctl(main, "lblNoplate" & p), digit)
                     ' Each dropped digit moves X along by its width: two 10-wide digits leave it
                     ' at 10 + 10 = 20.
                     Assert.Equal(20D, Num(main, "NoString" & p & "X").Value)
                     ' The plate image keeps the plate size, 48 wide and 16 high on the front or
                     ' 12 on the side, however many digits it holds.
                     Assert.Equal(New Size(48, If(p = "F", 16, 12)), plate.Image.Size)
                     ' Pixels 5 and 15 fall in the first and second digit; pixel 25 lies past
                     ' both, on the plate's black.
                     Assert.Equal({White, White, Black}, {Px(plate, 5, 5), Px(plate, 15, 5), Px(plate, 25, 5)})
                     ' Undo takes off only the last digit, moving X back by its width to 10 and
                     ' blacking out its place.
                     DirectCast(DataTests.Ctl(main, "btnNoplate" & p & "undo"), Button).PerformClick()
                     Assert.Equal(10D, Num(main, "NoString" & p & "X").Value)
                     Assert.Equal(Black, Px(plate, 15, 5))
                     ' Clear empties the plate and puts the next digit back at X 0.
                     DirectCast(DataTests.Ctl(main, "btnNoplate" & p & "Clr"), Button).PerformClick()
                     Assert.Null(plate.Image)
                     Assert.Equal(0D, Num(main, "NoString" & p & "X").Value)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub ManualBaseStaysUntilReleased()
        Dim dir = TempDir("manual")
        Dim own = Img(dir, "own.png", 128, 128, Color.Gray)
        ' The 64-wide own_tsmp.png beside own.png is what the sample box shows after the drop, in
        ' place of the 128-wide sample that comes with a database base.
        Img(dir, "own_tsmp.png", 64, 64, Color.Gray)
        OnUi(Sub()
                 Dim main = OpenMain()
                 Choose(main, 0)
                 Drop(main.lblBaseFile, own)
                 Assert.Equal("手動ロード", main.lblBaseFile.Text)
                 Assert.Equal(64, main.picSampleFile.Image.Width)
                 Assert.True(main.btnClrCopy.Enabled)
                 ' The manual base survives a change of vehicle: the gray pixel is still there
                 ' after choosing モハ101.
                 Choose(main, 1)
                 Assert.Equal(Color.Gray.ToArgb(), Px(main.picBaseFile, 1, 1))
                 ' Releasing the manual base reloads the current vehicle's own base and sample,
                 ' and disables the button again.
                 main.btnClrCopy.PerformClick()
                 Assert.Equal("moha101.png", main.lblBaseFile.Text)
                 Assert.Equal(White, Px(main.picBaseFile, 1, 1))
                 Assert.Equal(128, main.picSampleFile.Image.Width)
                 Assert.False(main.btnClrCopy.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub F2PreviewsTheTexture()
        Dim dir = TempDir("f2")
        OnUi(Sub()
                 Dim main = OpenMain()
                 ' With no vehicle chosen, F2 produces no preview.
                 Press(main, Keys.F2)
                 Assert.Null(main.picPreview.Image)
                 Choose(main, 0)
                 Drop(main.lblHeadMark, Img(dir, "h.png", 4, 4, Color.Red))
                 Press(main, Keys.F2)
                 Assert.Equal(New Size(128, 128), main.picPreview.Image.Size)
                 ' The 4x4 red head mark is stretched over its area, which covers (28,40), while
                 ' (100,100) keeps the white of the base.
                 Assert.Equal({Color.Red.ToArgb(), White}, {Px(main.picPreview, 28, 40), Px(main.picPreview, 100, 100)})
             End Sub)
    End Sub

    ''' <summary>Saves through the save dialog, answering it with path; returns the folder it opened in.</summary>
    Private Shared Function SaveAs(save As Action, path As String) As String
        ' Single requires exactly one dialog, and its result is the folder the save dialog opened
        ' in.
        Return Answering(save, path, DialogResult.OK).Single()
    End Function

    <Fact>
    Public Sub SaveWritesThePreviewAsPng()
        Dim dir = TempDir("save")
        OnUi(Sub()
                 Dim main = OpenMain()
                 Choose(main, 0)
                 Drop(main.lblHeadMark, Img(dir, "h.png", 4, 4, Color.Red))
                 Dim opened = SaveAs(Sub() main.btnSave.PerformClick(), IO.Path.Combine(dir, "button.png"))
                 ' With no save folder chosen, the save dialog opens in the user's Documents
                 ' folder.
                 Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Personal), opened)
                 Using saved As New Bitmap(IO.Path.Combine(dir, "button.png"))
                     Assert.Equal(Imaging.ImageFormat.Png.Guid, saved.RawFormat.Guid)
                     Assert.Equal(Color.Red.ToArgb(), saved.GetPixel(28, 40).ToArgb())
                 End Using
                 ' Clearing the head mark does not reach the file that Ctrl+S writes next, which
                 ' still holds the red head mark at (28,40).
                 main.btnHeadMark.PerformClick()
                 SaveAs(Sub() Press(main, Keys.Control Or Keys.S), IO.Path.Combine(dir, "menu.png"))
                 Using saved As New Bitmap(IO.Path.Combine(dir, "menu.png"))
                     Assert.Equal(Color.Red.ToArgb(), saved.GetPixel(28, 40).ToArgb())
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub NewClearsPartsPreviewAndManualBase()
        Dim dir = TempDir("new")
        OnUi(Sub()
                 Dim main = OpenMain()
                 Choose(main, 0)
                 Drop(main.lblBaseFile, Img(dir, "own.png", 128, 128, Color.Gray))
                 Drop(main.lblHeadMark, Img(dir, "h.png", 4, 4, Color.Red))
                 Drop(main.lblNoplateF, Img(dir, "d.png", 10, 16, Color.White))
                 main.btnPreview.PerformClick()
                 ' Ctrl+N empties every part and the preview and drops the manual base, so the
                 ' chosen vehicle's own file and white pixels come back.
                 Press(main, Keys.Control Or Keys.N)
                 Assert.Null(main.picHeadMark.Image)
                 Assert.Null(main.picNoplateF.Image)
                 Assert.Null(main.picPreview.Image)
                 Assert.Equal("kuha100.png", main.lblBaseFile.Text)
                 Assert.Equal(White, Px(main.picBaseFile, 1, 1))
             End Sub)
    End Sub

    <Fact>
    Public Sub ChosenSaveFolderIsKeptAndUsed()
        Dim dir = TempDir("folder")
        OnUi(Sub()
                 Dim main = OpenMain()
                 ' The folder command's dialog is answered with dir; the choice is kept in
                 ' mstrSaveDir, outlasts a restart that keeps settings, and becomes the folder the
                 ' save dialog opens in.
                 Answering(Sub() main.MenusToolCastamu.PerformClick(), dir, DialogResult.OK)
                 Assert.Equal(dir, main.mstrSaveDir)
                 main = OpenMain(keepSettings:=True)
                 Assert.Equal(dir, main.mstrSaveDir)
                 Choose(main, 0)
                 Assert.Equal(dir, SaveAs(Sub() main.btnSave.PerformClick(), IO.Path.Combine(dir, "t.png")))
             End Sub)
    End Sub

    <Fact>
    Public Sub HelpLinksAndManualOpenWithoutError()
        OnUi(Sub()
                 Dim main = OpenMain()
                 ' None of the help menu items or the link picture may bring up a message.
                 Assert.Empty(Answering(Sub()
                                            main.MenusHelpfoxhelp.PerformClick()
                                            main.MenusHelpSetumei.PerformClick()
                                            main.MenusHelpNews.PerformClick()
                                            Raise(main.picLink, "OnClick", EventArgs.Empty)
                                        End Sub, Nothing, DialogResult.OK))
                 Assert.True(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "readme.html")))
             End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksFirstThenSavesSettings()
        OnUi(Sub()
                 Dim main = OpenMain()
                 ' Cancel leaves the window open and writes no settings; OK closes it, and only
                 ' then does the settings file appear.
                 Assert.Equal({"終了してもよろしいですか"}, Answering(Sub() main.MenusFileEnd.PerformClick(), Nothing, DialogResult.Cancel))
                 Assert.False(main.IsDisposed)
                 Assert.False(IO.File.Exists(Settings))
                 Answering(Sub() main.Close(), Nothing, DialogResult.OK)
                 Assert.True(main.IsDisposed)
                 Assert.True(IO.File.Exists(Settings))
             End Sub)
    End Sub

    <Fact>
    Public Sub PreviewDrawsEnabledLayersInOrderStretchedWithPlateBlackTransparent()
        Dim dir = TempDir("layers")
        Dim gray = Color.Gray.ToArgb()
        OnUi(Sub()
                 Dim main = OpenMain()
                 Choose(main, 0)
                 Drop(main.lblBaseFile, Img(dir, "own.png", 128, 128, Color.Gray))
                 ' 方向幕 8:4:48:12, a 24x6 picture stretched twice: left half red, right half blue.
                 Drop(main.lblHoukoumaku, Img(dir, "rb.png", 24, 6, Color.Blue, Color.Red))
                 Drop(main.lblGousyaFuda, Img(dir, "m.png", 8, 6, Color.Magenta))
                 ' ヘッドマーク moved over the left quarter of 方向幕; it is drawn later.
                 Drop(main.lblHeadMark, Img(dir, "g.png", 6, 6, Color.Lime))
                 ' Each entry is a letter, a colon and a value: v(0) names the spinner and
                 ' Substring(2) gives the number, putting the head mark at 8,4 with size 12x12.
                 For Each v In {"X:8", "Y:4", "W:12", "H:12"}
                     Num(main, "HeadMark" & v(0)).Value = CInt(v.Substring(2))
                 Next
                 ' 種別札 64:4:24:12, pure black stays opaque.
                 Drop(main.lblSyubetuFuda, Img(dir, "k.png", 12, 6, Color.Black))
                 Drop(main.lblUnban1, Img(dir, "y.png", 12, 6, Color.Yellow))
                 ' 号車札 is cleared after its drop, so its magenta must not show in the preview.
                 main.btnGousyaFuda.PerformClick()
                 ' The front plate over its base: the plate's black lets the base through.
                 Drop(main.lblNoplateFbase, Img(dir, "base.png", 48, 16, Color.Cyan))
                 ' Moves the plate base down to Y 64, so the plate sits over it.
                 main.numNoplateFbaseY.Value = 64
                 Drop(main.lblNoplateF, Img(dir, "d.png", 8, 16, Color.White))
                 main.btnPreview.PerformClick()
                 Dim p = main.picPreview
                 ' 方向幕 spans x 8 to 56, with red on 8 to 32 and blue on 32 to 56; the lime head
                 ' mark covers x 8 to 20 and is drawn later, so (14,10) is lime and (26,10) is
                 ' still red.
                 Assert.Equal({Color.Lime.ToArgb(), Color.Red.ToArgb(), Color.Blue.ToArgb(), gray}, {Px(p, 14, 10), Px(p, 26, 10), Px(p, 44, 10), Px(p, 2, 30)})
                 ' 種別札 spans x 64 to 88, so (76,10) is black, kept opaque; (104,10) is the gray of
                 ' the base.
                 Assert.Equal({Black, Color.Yellow.ToArgb(), gray}, {Px(p, 76, 10), Px(p, 68, 26), Px(p, 104, 10)})
                 ' The 8-wide white digit sits at the plate's left, so (10,70) is white; at
                 ' (40,70) the plate is black, so the cyan base shows through.
                 Assert.Equal({White, Color.Cyan.ToArgb()}, {Px(p, 10, 70), Px(p, 40, 70)})
                 ' モハ101 has no 運行番号1: its picture stays but is no longer drawn.
                 Choose(main, 1)
                 main.btnPreview.PerformClick()
                 Assert.NotNull(main.picUnban1.Image)
                 ' モハ101 has no 運行番号1 area, so the yellow at (68,26) gives way to the base's gray.
                 Assert.Equal(gray, Px(main.picPreview, 68, 26))
             End Sub)
    End Sub

    <Fact>
    Public Sub PlateDigitXIsCappedAndUndoIsOneStepAndClearDropsIt()
        Dim dir = TempDir("cap")
        OnUi(Sub()
                 Dim main = OpenMain()
                 Choose(main, 0)
                 Drop(main.lblNoplateF, Img(dir, "a.png", 10, 16, Color.Red))
                 main.numNoStringFX.Value = 120
                 main.numNoStringFY.Value = 3
                 ' 120 + 16 = 136 would run past the texture, so X stops at 128.
                 Drop(main.lblNoplateF, Img(dir, "b.png", 16, 16, Color.Blue))
                 Assert.Equal(128D, main.numNoStringFX.Value)
                 main.btnNoplateFundo.PerformClick()
                 Assert.Equal(120D, main.numNoStringFX.Value)
                 ' Undo keeps a single step: after X is set by hand, a second undo leaves X at 30
                 ' and only the first red digit remains.
                 main.numNoStringFX.Value = 30
                 main.btnNoplateFundo.PerformClick()
                 Assert.Equal(30D, main.numNoStringFX.Value)
                 Assert.Equal(Color.Red.ToArgb(), Px(main.picNoplateF, 5, 5))
                 ' Clear zeroes both X and Y, and an undo after it brings back no picture.
                 main.btnNoplateFClr.PerformClick()
                 Assert.Equal({0D, 0D}, {main.numNoStringFX.Value, main.numNoStringFY.Value})
                 main.btnNoplateFundo.PerformClick()
                 Assert.Null(main.picNoplateF.Image)
             End Sub)
    End Sub

    <Fact>
    Public Sub DropsTakeBmpAndPngInOneCaseAndButtonsFollowTheBase()
        Dim dir = TempDir("drops")
        OnUi(Sub()
                 Dim main = OpenMain()
                 ' Neither .jpg nor the mixed-case .Png is taken; extensions pass in all-lower or
                 ' all-upper case, as the drops below show.
                 For Each ignored In {Img(dir, "a.jpg", 128, 128, Color.Red), Img(dir, "a.Png", 128, 128, Color.Red)}
                     Drop(main.lblBaseFile, ignored)
                     Assert.Null(main.picBaseFile.Image)
                     ' Without a base, preview and save stay disabled on both the buttons and the
                     ' menu.
                     Assert.False(main.btnPreview.Enabled OrElse main.btnSave.Enabled OrElse main.MenusFilePreview.Enabled OrElse main.MenusFileNsave.Enabled)
                 Next
                 Drop(main.lblBaseFile, Img(dir, "a.BMP", 128, 128, Color.Red))
                 Assert.Equal("手動ロード", main.lblBaseFile.Text)
                 Assert.True(main.btnPreview.Enabled AndAlso main.btnSave.Enabled AndAlso main.MenusFilePreview.Enabled AndAlso main.MenusFileNsave.Enabled)
                 Choose(main, 0)
                 For Each t In {("b.bmp", 4), ("c.PNG", 5), ("d.png", 6)}
                     Drop(main.lblHeadMark, Img(dir, t.Item1, t.Item2, 3, Color.Red))
                     Assert.Equal(t.Item2, main.picHeadMark.Image.Width)
                 Next
                 ' A .gif is refused, so the head mark keeps the 6-wide picture from before.
                 Drop(main.lblHeadMark, Img(dir, "e.gif", 9, 9, Color.Red))
                 Assert.Equal(6, main.picHeadMark.Image.Width)
             End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSavedOnCloseAreRestoredAndBadOnesLeaveDefaults()
        OnUi(Sub()
                 Dim main = OpenMain()
                 Dim start = main.Location
                 Assert.True(main.chkAutoDownload.Checked)
                 main.mstrSaveDir = AppDir
                 main.Location = New Point(start.X + 40, start.Y + 30)
                 main.chkAutoDownload.Checked = False
                 main = OpenMain(keepSettings:=True)
                 Dim saved = Xml.Linq.XDocument.Load(Settings)
                 ' The settings file stores keys and values in matching order; Filengmsg holds 0
                 ' for the unchecked automatic download box.
                 Assert.Equal({"SaveDir", "Top", "Left", "Filengmsg"}, saved.Descendants("キー").Select(Function(k) k.Value))
                 Assert.Equal({AppDir, (start.Y + 30).ToString, (start.X + 40).ToString, "0"}, saved.Descendants("データ").Select(Function(k) k.Value))
                 Assert.Equal(AppDir, main.mstrSaveDir)
                 Assert.Equal(New Point(start.X + 40, start.Y + 30), main.Location)
                 Assert.False(main.chkAutoDownload.Checked)
                 ' A top that is no number leaves the place as designed; a garbled file leaves every default.
                 Answering(Sub() main.Close(), Nothing, DialogResult.OK)
                 ' Entry 1 is Top; when it is not a number, the window keeps its designed place,
                 ' but the save folder is still read.
                 saved.Descendants("データ")(1).Value = "top"
                 saved.Save(Settings)
                 main = OpenMain(keepSettings:=True)
                 Assert.Equal(start, main.Location)
                 Assert.Equal(AppDir, main.mstrSaveDir)
                 Answering(Sub() main.Close(), Nothing, DialogResult.OK)
                 ' A file that is not well-formed XML leaves every setting at its default: no save
                 ' folder, the designed place and automatic download on.
                 IO.File.WriteAllText(Settings, "<garbled")
                 main = OpenMain(keepSettings:=True)
                 Assert.Equal({"", start.ToString, "True"}, {main.mstrSaveDir, main.Location.ToString, main.chkAutoDownload.Checked.ToString})
             End Sub)
    End Sub
End Class
