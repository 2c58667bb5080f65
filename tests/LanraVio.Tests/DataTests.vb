''' <summary>The shipped coordinate database, base textures and the vehicle choice.</summary>
Public Class DataTests
    ''' <summary>The 15 part areas: the suffix of their lbl/num controls and their Parts column.</summary>
    Public Shared ReadOnly Areas As String()() = {
        New String() {"HoukouMaku", "houkoumaku"}, New String() {"SyubetuFuda", "syubetufuda"},
        New String() {"GousyaFuda", "gousyafuda"}, New String() {"HeadMark", "headmark"},
        New String() {"MakerPlate", "makerplate"}, New String() {"KumeiFuda", "kumeifuda"},
        New String() {"Syahyo", "syahyo"}, New String() {"IkisakiMaku", "ikisakimaku"},
        New String() {"Unban1", "unban1"}, New String() {"Unban2", "unban2"}, New String() {"Unban3", "unban3"},
        New String() {"NoplateF", "noplatef"}, New String() {"NoplateFbase", "noplatefbase"},
        New String() {"NoplateS", "noplates"}, New String() {"NoplateSbase", "noplatesbase"}}

    ''' <summary>
    ''' Find searches nested containers too, and Single throws unless exactly one control has the
    ''' name, so each lookup also checks that the name is unique.
    ''' </summary>
    Public Shared Function Ctl(main As Form, name As String) As Control
        Return main.Controls.Find(name, True).Single()
    End Function

    ''' <summary>
    ''' Flattens a tree depth-first: each node's text, then its children in brackets, with siblings
    ''' joined by commas; for example a collection with two vehicles gives 第1集 通勤形[クハ100,モハ101].
    ''' </summary>
    Private Shared Function Texts(nodes As TreeNodeCollection) As String
        Return String.Join(",", nodes.Cast(Of TreeNode).Select(Function(n) n.Text & If(n.Nodes.Count > 0, "[" & Texts(n.Nodes) & "]", "")))
    End Function

    <Fact>
    Public Sub TreeShowsCollectionsAndCategories()
        OnUi(Sub()
                 Dim main = OpenMain()
                 Assert.True(main.radSelGou.Checked)
                 ' Grouping by collection is the default; checking radSelKind rebuilds the same
                 ' vehicles under kind nodes, with the vehicle texts changed as shown.
                 Assert.Equal("第1集 通勤形[クハ100,モハ101],第2集 気動車[キハ20]", Texts(main.TreeView.Nodes))
                 main.radSelKind.Checked = True
                 Assert.Equal("電車[01 クハ100,01 モハ101],気動車[02 キハ20]", Texts(main.TreeView.Nodes))
             End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingVehiclesLoadsBaseAndEnablesExactlyItsAreas()
        OnUi(Sub()
                 Dim main = OpenMain()
                 For Each node As TreeNode In main.TreeView.Nodes(0).Nodes
                     main.TreeView.SelectedNode = node
                     ' A vehicle node's Tag is the index of its row in madoPartsView, the row the
                     ' window loads the base file and the areas from.
                     Dim row = main.madoPartsView(CInt(node.Tag))
                     Assert.Equal(node.Text, main.lblBaseName.Text)
                     Assert.Equal(row("basefile").ToString, main.lblBaseFile.Text)
                     Assert.Equal(128, main.picBaseFile.Image.Width)
                     Assert.Equal(128, main.picSampleFile.Image.Width)
                     Assert.True(main.btnPreview.Enabled AndAlso main.btnSave.Enabled)
                     For Each a In Areas
                         Dim area = row(a(1)).ToString
                         Dim lbl = Ctl(main, "lbl" & a(0))
                         ' The two comparisons run left to right, so this is (area <> "") =
                         ' AllowDrop: a label accepts drops exactly when its area has coordinates.
                         Assert.True(area <> "" = lbl.AllowDrop, a(1))
                         Assert.Equal(If(area <> "", Color.Blue, Color.Red), lbl.ForeColor)
                         If area = "" Then Continue For
                         ' Reads the X, Y, W and H spinners in that order; joined with colons they
                         ' must give back the stored text, such as 8:4:48:12 for 方向幕.
                         Dim nums = "XYWH".Select(Function(c) CInt(DirectCast(Ctl(main, "num" & a(0) & c), NumericUpDown).Value).ToString)
                         Assert.Equal(area, String.Join(":", nums))
                     Next
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub BadCoordinatesGiveTheirMessage()
        ' The test rewrites the shipped Parts.xml in place, so RestoreData in the Finally block is
        ' what keeps later tests on the original data.
        Dim parts = IO.Path.Combine(AppDir, "XMLDB", "Parts.xml")
        OnUi(Sub()
                 Try
                     ' The width field of the 方向幕 area becomes x, which cannot be read as a
                     ' number.
                     IO.File.WriteAllText(parts, IO.File.ReadAllText(parts).Replace("8:4:48:12", "8:4:x:12"))
                     Dim main = OpenMain()
                     ' Answering runs the action, answers each dialog with OK and returns what the
                     ' dialogs showed, so the message is seen exactly once.
                     Dim seen = Answering(Sub() main.TreeView.SelectedNode = main.TreeView.Nodes(0).Nodes(0), Nothing, DialogResult.OK)
                     Assert.Equal({"方向幕の座標データが不正です。"}, seen)
                     ' Even with the bad width, the area stays enabled (blue) and its readable Y
                     ' of 4 is still loaded.
                     Assert.Equal(Color.Blue, main.lblHoukoumaku.ForeColor)
                     Assert.Equal(4D, main.numHoukouMakuY.Value)
                 Finally
                     RestoreData()
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub NumberPlateWindowListsSubParts()
        OnUi(Sub()
                 Dim main = OpenMain()
                 Dim names As String = Nothing
                 ' Here the third argument handles the form the button opens: it reads the form's
                 ' tree and closes it so the click can return.
                 Answering(Sub() main.btnSubpH.PerformClick(), Nothing,
                           New Action(Of Form)(Sub(f)
                                                   names = Texts(DirectCast(f, LanraVio.FormSubp).STreeView.Nodes)
                                                   f.Close()
                                               End Sub))
                 Assert.Equal("編成番号 4桁,列車番号 6桁", names)
             End Sub)
    End Sub
End Class
