' Handles menu and selection events for the main form. The coordinate-data refresh works through
' four data sets in a fixed order (Parts, CarCategory, GouCategory, SubParts). For each set it
' backs up and downloads the .xml file, then the .xsd file, from cstrComposeDataUrl into the XMLDB
' folder, and stops at the first failure. After every file arrives, a fresh DataSet is built
' through subAdoTableCrt. The checked radio button is then re-set so that radSel_CheckedChanged
' rebuilds the tree from madoPartsView, grouped by gou or by car category. The help items open a
' web page, the read-me file or the version dialog.
Imports System.IO
Imports System.Xml
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Net

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    '最新リクエスト
    Private Sub MenusToolGetNewPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenusToolGetNewPoint.Click
        ' Created outside the inner Try so that the Finally block disposes it on every exit path,
        ' including each early Exit Sub.
        Dim mwc As New WebClient
        Try
            Dim msg As System.Windows.Forms.DialogResult
            msg = MessageBox.Show("最新座標データに更新します。(インターネット接続必須)" & ControlChars.CrLf & _
                                  "既に最新であってもダウンロードします。手抜きですいません。", Me.Text, _
                                  MessageBoxButtons.OKCancel, _
                                  MessageBoxIcon.Question, _
                                  MessageBoxDefaultButton.Button2)
            ' Cancel is the default button, so pressing Enter on the prompt also aborts. An Exit
            ' Sub here still runs the Finally block, which re-enables the form.
            If msg = Windows.Forms.DialogResult.Cancel Then Exit Sub
            ' Disables the form because the downloads below are synchronous and run on the UI
            ' thread, and input must be blocked until they finish.
            Me.Enabled = False
            Try
                ' Clears any earlier backups first, because File.Move throws when the destination
                ' already exists. File.Delete does not throw for a missing file. If a delete
                ' fails, the error is swallowed here and shows up as a failed backup move below.
                File.Delete(Application.StartupPath & "\XMLDB\Parts.bxml")
                File.Delete(Application.StartupPath & "\XMLDB\Parts.bxsd")
            Catch ex As Exception
            End Try
            Try
                ' A FileNotFoundException is ignored, so a first run with no local copy still goes
                ' on to download. Any other move failure stops the update before anything is
                ' overwritten.
                File.Move(Application.StartupPath & "\XMLDB\Parts.xml", Application.StartupPath & "\XMLDB\Parts.bxml")
            Catch ex As FileNotFoundException
            Catch ex As Exception
                MessageBox.Show("Parts.xml バックアップ失敗。最新取得を中止します。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Try
                ' The destination is free at this point because the old file has been moved aside.
                mwc.DownloadFile(cstrComposeDataUrl & "Parts.xml", Application.StartupPath & "\XMLDB\Parts.xml")
            Catch ex As Exception
                MessageBox.Show("接続できないか、Parts.xml が見つかりません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Puts the backup back in place. If no original existed, there is no .bxml, and
                ' this move throws into the outer handler. Sets finished before this point are not
                ' rolled back.
                File.Move(Application.StartupPath & "\XMLDB\Parts.bxml", Application.StartupPath & "\XMLDB\Parts.xml")
                Exit Sub
            End Try
            ' The schema is backed up only after its XML has downloaded, so a failure here leaves
            ' a new .xml next to the old .xsd.
            Try
                File.Move(Application.StartupPath & "\XMLDB\Parts.xsd", Application.StartupPath & "\XMLDB\Parts.bxsd")
            Catch ex As FileNotFoundException
            Catch ex As Exception
                MessageBox.Show("Parts.xsd バックアップ失敗。最新取得を中止します。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Try
                mwc.DownloadFile(cstrComposeDataUrl & "Parts.xsd", Application.StartupPath & "\XMLDB\Parts.xsd")
            Catch ex As Exception
                MessageBox.Show("接続できないか、Parts.xsd が見つかりません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                File.Move(Application.StartupPath & "\XMLDB\Parts.bxsd", Application.StartupPath & "\XMLDB\Parts.xsd")
                Exit Sub
            End Try
            ' Repeats the delete-backup, move, download, restore-on-failure sequence for
            ' CarCategory.
            Try
                File.Delete(Application.StartupPath & "\XMLDB\CarCategory.bxml")
                File.Delete(Application.StartupPath & "\XMLDB\CarCategory.bxsd")
            Catch ex As Exception
            End Try
            Try
                File.Move(Application.StartupPath & "\XMLDB\CarCategory.xml", Application.StartupPath & "\XMLDB\CarCategory.bxml")
            Catch ex As FileNotFoundException
            Catch ex As Exception
                MessageBox.Show("CarCategory.xml バックアップ失敗。最新取得を中止します。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Try
                mwc.DownloadFile(cstrComposeDataUrl & "CarCategory.xml", Application.StartupPath & "\XMLDB\CarCategory.xml")
            Catch ex As Exception
                MessageBox.Show("接続できないか、CarCategory.xml が見つかりません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                File.Move(Application.StartupPath & "\XMLDB\CarCategory.bxml", Application.StartupPath & "\XMLDB\CarCategory.xml")
                Exit Sub
            End Try
            Try
                File.Move(Application.StartupPath & "\XMLDB\CarCategory.xsd", Application.StartupPath & "\XMLDB\CarCategory.bxsd")
            Catch ex As FileNotFoundException
            Catch ex As Exception
                MessageBox.Show("CarCategory.xsd バックアップ失敗。最新取得を中止します。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Try
                mwc.DownloadFile(cstrComposeDataUrl & "CarCategory.xsd", Application.StartupPath & "\XMLDB\CarCategory.xsd")
            Catch ex As Exception
                MessageBox.Show("接続できないか、CarCategory.xsd が見つかりません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                File.Move(Application.StartupPath & "\XMLDB\CarCategory.bxsd", Application.StartupPath & "\XMLDB\CarCategory.xsd")
                Exit Sub
            End Try
            ' Same sequence for GouCategory.
            Try
                File.Delete(Application.StartupPath & "\XMLDB\GouCategory.bxml")
                File.Delete(Application.StartupPath & "\XMLDB\GouCategory.bxsd")
            Catch ex As Exception
            End Try
            Try
                File.Move(Application.StartupPath & "\XMLDB\GouCategory.xml", Application.StartupPath & "\XMLDB\GouCategory.bxml")
            Catch ex As FileNotFoundException
            Catch ex As Exception
                MessageBox.Show("GouCategory.xml バックアップ失敗。最新取得を中止します。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Try
                mwc.DownloadFile(cstrComposeDataUrl & "GouCategory.xml", Application.StartupPath & "\XMLDB\GouCategory.xml")
            Catch ex As Exception
                MessageBox.Show("接続できないか、GouCategory.xml が見つかりません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                File.Move(Application.StartupPath & "\XMLDB\GouCategory.bxml", Application.StartupPath & "\XMLDB\GouCategory.xml")
                Exit Sub
            End Try
            Try
                File.Move(Application.StartupPath & "\XMLDB\GouCategory.xsd", Application.StartupPath & "\XMLDB\GouCategory.bxsd")
            Catch ex As FileNotFoundException
            Catch ex As Exception
                MessageBox.Show("GouCategory.xsd バックアップ失敗。最新取得を中止します。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Try
                mwc.DownloadFile(cstrComposeDataUrl & "GouCategory.xsd", Application.StartupPath & "\XMLDB\GouCategory.xsd")
            Catch ex As Exception
                MessageBox.Show("接続できないか、GouCategory.xsd が見つかりません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                File.Move(Application.StartupPath & "\XMLDB\GouCategory.bxsd", Application.StartupPath & "\XMLDB\GouCategory.xsd")
                Exit Sub
            End Try
            ' Same sequence for SubParts, the last of the four sets. The reload below is reached
            ' only when all eight files have downloaded.
            Try
                File.Delete(Application.StartupPath & "\XMLDB\SubParts.bxml")
                File.Delete(Application.StartupPath & "\XMLDB\SubParts.bxsd")
            Catch ex As Exception
            End Try
            Try
                File.Move(Application.StartupPath & "\XMLDB\SubParts.xml", Application.StartupPath & "\XMLDB\SubParts.bxml")
            Catch ex As FileNotFoundException
            Catch ex As Exception
                MessageBox.Show("SubParts.xml バックアップ失敗。最新取得を中止します。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Try
                mwc.DownloadFile(cstrComposeDataUrl & "SubParts.xml", Application.StartupPath & "\XMLDB\SubParts.xml")
            Catch ex As Exception
                MessageBox.Show("接続できないか、SubParts.xml が見つかりません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                File.Move(Application.StartupPath & "\XMLDB\SubParts.bxml", Application.StartupPath & "\XMLDB\SubParts.xml")
                Exit Sub
            End Try
            Try
                File.Move(Application.StartupPath & "\XMLDB\SubParts.xsd", Application.StartupPath & "\XMLDB\SubParts.bxsd")
            Catch ex As FileNotFoundException
            Catch ex As Exception
                MessageBox.Show("SubParts.xsd バックアップ失敗。最新取得を中止します。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Try
                mwc.DownloadFile(cstrComposeDataUrl & "SubParts.xsd", Application.StartupPath & "\XMLDB\SubParts.xsd")
            Catch ex As Exception
                MessageBox.Show("接続できないか、SubParts.xsd が見つかりません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                File.Move(Application.StartupPath & "\XMLDB\SubParts.bxsd", Application.StartupPath & "\XMLDB\SubParts.xsd")
                Exit Sub
            End Try
            ' Replaces the DataSet outright instead of merging, so no rows from the old files
            ' survive. subAdoTableCrt then rebuilds its tables on the new instance.
            madoDset.Clear()
            madoDset.Dispose()
            madoDset = New DataSet
            subAdoTableCrt()
            ' Select Case True runs the first branch whose case is True. Setting the checked
            ' button False and then True raises CheckedChanged again, which forces the tree to
            ' rebuild from the reloaded data.
            Select Case True
                Case radSelGou.Checked
                    radSelGou.Checked = False
                    radSelGou.Checked = True
                Case radSelKind.Checked
                    radSelKind.Checked = False
                    radSelKind.Checked = True
            End Select
            ' Neither button was checked, so checking the gou button gives an initial grouping and
            ' triggers the rebuild.
            If Not radSelGou.Checked And Not radSelKind.Checked Then
                radSelGou.Checked = True
            End If
            ' Resets the editing state and the base-file display, because the previously selected
            ' vehicle may no longer match the new data.
            subHensyuInit(True)
            lblBaseName.Text = "ツリー表示から車両を選択して下さい。"
            subBasefileInit()
            ToolsMsg.Text = "ツリーから作成したい車両を選択し、各領域に部品画像をドラッグドロップして下さい。座標は左から X:→ Y:↓ WIDTH:幅 HEIGHT:高さ ﾌﾟﾚｰﾄ文字座標は X:→ Y:↓"
            MessageBox.Show("取得完了しました。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Reports the error with the declaring type and method name, taken by reflection.
            subErrMsgShow(ex.Message, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, Reflection.MethodBase.GetCurrentMethod.Name)
        Finally
            ' Runs on success, on failure and on every early Exit Sub.
            Me.Enabled = True
            mwc.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Process.Start hands the address to the shell's default handler. Any failure, such as no
    ''' registered handler, is ignored silently.
    ''' </summary>
    Private Sub MenusHelpfoxhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenusHelpfoxhelp.Click
        Try
            System.Diagnostics.Process.Start(cstrFoxHelphp)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The read-me is resolved against the application's startup folder, not the current directory.
    ''' </summary>
    Private Sub MenusHelpSetumei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenusHelpSetumei.Click
        Try
            System.Diagnostics.Process.Start(Application.StartupPath & "\" & cstrReadMe)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same silent-failure behaviour as the other help links.
    ''' </summary>
    Private Sub MenusHelpNews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenusHelpNews.Click
        Try
            System.Diagnostics.Process.Start(cstrFoxNewshp)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' ShowDialog does not dispose the form when it closes, so it is disposed explicitly
    ''' afterwards.
    ''' </summary>
    Private Sub MenusHelpVerinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenusHelpVerinfo.Click
        Try
            Dim fv As New FormVer
            fv.ShowDialog()
            fv.Dispose()
        Catch ex As Exception
            subErrMsgShow(ex.Message, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Bound to both radio buttons, so one selection change can run it twice: once for the button
    ''' being cleared and once for the one being checked. Only the call where a button is checked
    ''' fills the tree.
    ''' </summary>
    Private Sub radSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSelKind.CheckedChanged, radSelGou.CheckedChanged
        Try
            ' The tree is always emptied first, so a call where neither button is checked leaves
            ' it blank.
            TreeView.Nodes.Clear()
            ' The first row always opens a parent node, even when its key is empty (Nothing = "" in VB).
            Dim midxold As String = Nothing
            Dim midxnew As String = Nothing
            Dim mnode As TreeNode = Nothing
            Dim mlastnode As TreeNode = Nothing
            Select Case True
                Case radSelGou.Checked
                    ' Sorting by gousuu first keeps rows with the same gousuu adjacent. A parent
                    ' node is therefore opened only when the key changes. For example, the keys A,
                    ' A, B give two parents, with two children under A and one under B.
                    madoPartsView.Sort = "gousuu ASC,goudno ASC"
                    For i As Integer = 0 To madoPartsView.Count - 1
                        midxnew = madoPartsView(i)("gousuu").ToString
                        ' A change of key starts a new parent node. Every later row with the same
                        ' key attaches to that node.
                        If mnode Is Nothing OrElse midxnew <> midxold Then
                            midxold = midxnew
                            ' Single quotes are doubled so that a key containing one does not
                            ' break the filter expression. The parent's caption comes from the
                            ' first filtered row. If no gou row matches, the index throws and the
                            ' handler below reports it.
                            madoGouView.RowFilter = "gousuu = '" & midxnew.Replace("'", "''") & "'"
                            mnode = New TreeNode
                            mnode.Text = madoGouView(0)("gouname").ToString
                            TreeView.Nodes.Add(mnode)
                        End If
                        mlastnode = New TreeNode
                        mlastnode.Text = madoPartsView(i)("basename").ToString
                        ' Tag holds the row's position in madoPartsView under this sort order.
                        ' Code that reads the tag back must see the view sorted the same way.
                        mlastnode.Tag = i
                        mnode.Nodes.Add(mlastnode)
                    Next
                Case radSelKind.Checked
                    ' The same grouping as the gou branch, keyed on carcate and ordered by cardno
                    ' within each category.
                    madoPartsView.Sort = "carcate ASC,cardno ASC"
                    For i As Integer = 0 To madoPartsView.Count - 1
                        midxnew = madoPartsView(i)("carcate").ToString
                        If mnode Is Nothing OrElse midxnew <> midxold Then
                            midxold = midxnew
                            ' The category caption is looked up in madoCarView, with the same
                            ' quote escaping and the same first-row rule as the gou branch.
                            madoCarView.RowFilter = "carcate = '" & midxnew.Replace("'", "''") & "'"
                            mnode = New TreeNode
                            mnode.Text = madoCarView(0)("carcatename").ToString
                            TreeView.Nodes.Add(mnode)
                        End If
                        mlastnode = New TreeNode
                        ' In category mode the child text is prefixed with the gousuu value,
                        ' because children of different gou share one parent here.
                        mlastnode.Text = madoPartsView(i)("gousuu").ToString & " " & madoPartsView(i)("basename").ToString
                        mlastnode.Tag = i
                        mnode.Nodes.Add(mlastnode)
                    Next
            End Select
        Catch ex As Exception
            ' Reports the error and stops. Nodes added before the failure stay in the tree.
            subErrMsgShow(ex.Message, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, Reflection.MethodBase.GetCurrentMethod.Name)
            Exit Sub
        End Try
    End Sub
End Class
