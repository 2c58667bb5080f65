Imports LanraVio

''' <summary>The number-plate window, opened by its button on the main window.</summary>
Public Class PlateWindowTests
    ''' <summary>Opens the number-plate window from main and runs work in it; later boxes get the replies.</summary>
    Private Shared Function InPlateWindow(main As FormMain, work As Action(Of FormSubp), Optional path As String = Nothing) As List(Of String)
        ' The work action is the first reply, so it runs on the first modal form that opens, which
        ' is the plate window. The OK that follows is repeated for every later box because
        ' Answering reuses its last reply. path goes into the name box of any file dialog, which
        ' is how the save dialog gets its file name.
        Return Answering(Sub() main.btnSubpH.PerformClick(), path, New Action(Of Form)(Sub(f) work(DirectCast(f, FormSubp))), DialogResult.OK)
    End Function

    ''' <summary>Drops a gray base and a red digit with a black left half and a blue digit on slots 1 and 2, and previews with F2.</summary>
    Private Shared Sub Compose(sp As FormSubp, dir As String)
        ' The base is 64x16, so the preview and the saved plate come out 64x16, as the later tests
        ' assert.
        Drop(sp.lblBaseFile, Img(dir, "base.png", 64, 16, Color.Gray))
        ' The black left half lets the tests show that black in a digit is drawn transparent: the
        ' preview keeps gray where it lies.
        Drop(sp.lblNo1, Img(dir, "1.png", 8, 8, Color.Red, Color.Black))
        Drop(sp.lblNo2, Img(dir, "2.png", 8, 8, Color.Blue))
        ' OnKeyUp is invoked directly by reflection, so the preview is built without a real key
        ' event.
        Raise(sp, "OnKeyUp", New KeyEventArgs(Keys.F2))
    End Sub

    <Fact>
    Public Sub OpensOverMainWithThePartsAndPreparesTheChosenOne()
        OnUi(Sub()
                 Dim main = OpenMain()
                 Dim index = -1
                 InPlateWindow(main, Sub(sp)
                                         ' The plate window opens 70 to the right of the main
                                         ' window's left edge and 30 below its top.
                                         Assert.Equal(New Point(main.Left + 70, main.Top + 30), sp.Location)
                                         ' OpenMain deleted the settings file, so this fresh main
                                         ' window starts on the first part.
                                         Assert.Equal(0, sp.STreeView.SelectedNode.Index)
                                         ' Each tuple is (part node, base width, base height,
                                         ' digit slots): part 0 is 64x16 with 4 slots, and part 1
                                         ' is 96x24 with 6 slots.
                                         For Each part In {(0, 64, 16, 4), (1, 96, 24, 6)}
                                             sp.STreeView.SelectedNode = sp.STreeView.Nodes(part.Item1)
                                             Assert.Equal(New Size(part.Item2, part.Item3), sp.picBaseFile.Image.Size)
                                             Assert.Equal(Black, Px(sp.picBaseFile, part.Item2 - 1, part.Item3 - 1))
                                             For n = 1 To 6
                                                 Dim lbl = sp.Controls("lblNo" & n)
                                                 ' For part 0, lblNo1 to lblNo4 accept drops and are
                                                 ' blue, while lblNo5 and lblNo6 refuse drops and are
                                                 ' red.
                                                 Assert.Equal(n <= part.Item4, lbl.AllowDrop)
                                                 Assert.Equal(If(n <= part.Item4, Color.Blue, Color.Red), lbl.ForeColor)
                                             Next
                                         Next
                                         sp.btnRet.PerformClick()
                                     End Sub)
                 ' The main window remembers the last part chosen (index 1) after 戻る.
                 Assert.Equal(1, main.mOldTreeIndex)
                 InPlateWindow(main, Sub(sp)
                                         ' Reopening selects that remembered part again.
                                         index = sp.STreeView.SelectedNode.Index
                                         sp.Close()
                                     End Sub)
                 Assert.Equal(1, index)
             End Sub)
    End Sub

    <Fact>
    Public Sub ComposesPreviewsAndSavesThePlate()
        Dim dir = TempDir("plate")
        ' This file name is what the save dialog is given through the path argument.
        Dim file = IO.Path.Combine(dir, "plate.png")
        OnUi(Sub()
                 Dim main = OpenMain()
                 Dim seen = InPlateWindow(main, Sub(sp)
                                                    Compose(sp, dir)
                                                    Dim p = sp.picPreview
                                                    ' The digits' pure black is transparent: the base shows through it.
                                                    Assert.Equal({Color.Gray.ToArgb(), Color.Red.ToArgb(), Color.Blue.ToArgb(), Color.Gray.ToArgb()}, {Px(p, 3, 8), Px(p, 12, 8), Px(p, 24, 8), Px(p, 40, 8)})
                                                    ' Answering fills in the path on the save dialog and
                                                    ' presses its save button, because the reply is OK.
                                                    sp.btnSave.PerformClick()
                                                    Using saved As New Bitmap(file)
                                                        Assert.Equal(Imaging.ImageFormat.Png.Guid, saved.RawFormat.Guid)
                                                        Assert.Equal(New Size(64, 16), saved.Size)
                                                        ' The blue digit pixel at (24,8) survives into the
                                                        ' file.
                                                        Assert.Equal(Color.Blue.ToArgb(), saved.GetPixel(24, 8).ToArgb())
                                                    End Using
                                                    ' Dropping a new base discards the preview, so the
                                                    ' next save is refused.
                                                    Drop(sp.lblBaseFile, Img(dir, "base.png", 64, 16, Color.Gray))
                                                    sp.btnSave.PerformClick()
                                                    sp.Close()
                                                End Sub, file)
                 ' The last box is that refusal, which says no preview image exists, so nothing
                 ' can be saved.
                 Assert.Equal("プレビュー画像が作成されていません。保存できません。", seen.Last())
             End Sub)
    End Sub

    <Fact>
    Public Sub SendsThePlateToItsNumberAreaAndCloses()
        Dim dir = TempDir("send")
        OnUi(Sub()
                 Dim main = OpenMain()
                 ' Each tuple pairs a send button's name with the main picture box it must fill.
                 For Each target In {("btnRetHen", main.picUnban1), ("btnRetHen2", main.picUnban2), ("btnRetSyaryo", main.picUnban3)}
                     Dim window As Form = Nothing
                     InPlateWindow(main, Sub(sp)
                                             window = sp
                                             Compose(sp, dir)
                                             DirectCast(sp.Controls(target.Item1), Button).PerformClick()
                                         End Sub)
                     ' The sent image is the whole 64x16 plate, digits included.
                     Assert.Equal(New Size(64, 16), target.Item2.Image.Size)
                     Assert.Equal(Color.Blue.ToArgb(), Px(target.Item2, 24, 8))
                     ' Sending hides the plate window, which ends its modal loop and returns
                     ' control here.
                     Assert.False(window.Visible)
                 Next
                 ' The last composed plate shows again on the next opening; 戻る sends nothing.
                 Dim shown = 0
                 ' The picture box is cleared so the test can show afterwards that 戻る sends
                 ' nothing back.
                 main.picUnban1.Image = Nothing
                 InPlateWindow(main, Sub(sp)
                                         shown = Px(sp.picPreview, 24, 8)
                                         sp.btnRet.PerformClick()
                                     End Sub)
                 Assert.Equal(Color.Blue.ToArgb(), shown)
                 Assert.Null(main.picUnban1.Image)
             End Sub)
    End Sub
End Class
