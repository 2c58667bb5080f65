Imports System.Net

''' <summary>Starts the texture site's stand-in (stubs/site.py) on a free loopback port, serving a copy of its files, as the program's proxy.</summary>
Public Class SiteFixture
    Implements IDisposable
    ''' <summary>
    ''' TempDir empties the folder, so each fixture starts with only the copied files.
    ''' </summary>
    Public ReadOnly Folder As String = TempDir("site")
    Private ReadOnly Server As Process

    Public Sub New()
        Dim stubs = IO.Path.Combine(RepoDir, "stubs")
        ' The files are copied so a test can rename one (GouCategory.xml) without touching the
        ' checkout.
        For Each f In IO.Directory.GetFiles(IO.Path.Combine(stubs, "compose_data"))
            IO.File.Copy(f, IO.Path.Combine(Folder, IO.Path.GetFileName(f)), True)
        Next
        ' Binding to port 0 lets the system pick a free port. It is released again so the Python
        ' server can bind it.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = DirectCast(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' The script gets the port and the served folder as its arguments, quoted in case of
        ' spaces.
        Server = Process.Start(New ProcessStartInfo("python3", $"""{IO.Path.Combine(stubs, "site.py")}"" {port} ""{Folder}""") With {.UseShellExecute = False})
        ' Up to 100 connection attempts 100 ms apart, about 10 seconds in all, wait until the
        ' server accepts. If it never does, the loop simply ends.
        For i = 1 To 100
            Try
                Using c As New Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' The default proxy is set again after http_proxy, so requests that use it go to the local
        ' server.
        Environment.SetEnvironmentVariable("http_proxy", $"http://127.0.0.1:{port}")
        WebRequest.DefaultWebProxy = WebRequest.GetSystemWebProxy()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit shares one fixture across all of SiteTests and disposes it once, after the last
        ' test.
        Server.Kill()
    End Sub
End Class

''' <summary>Base download on demand and 最新座標取得 against the stand-in.</summary>
Public Class SiteTests
    Implements IClassFixture(Of SiteFixture)
    Private ReadOnly Site As SiteFixture
    Private Shared ReadOnly BaseDir As String = IO.Path.Combine(AppDir, "_parts", "000BaseFile")
    Private Shared ReadOnly Db As String = IO.Path.Combine(AppDir, "XMLDB")
    ''' <summary>
    ''' Four XML/XSD pairs, all of which 最新座標取得 replaces.
    ''' </summary>
    Private Shared ReadOnly DbFiles As String() = {"Parts.xml", "Parts.xsd", "CarCategory.xml", "CarCategory.xsd", "GouCategory.xml", "GouCategory.xsd", "SubParts.xml", "SubParts.xsd"}

    Public Sub New(site As SiteFixture)
        Me.Site = site
    End Sub

    ''' <summary>Selects キハ20, whose base is not shipped, with the download box set as given.</summary>
    Private Shared Function ChooseKiha20(download As Boolean, ByRef main As LanraVio.FormMain) As List(Of String)
        ' Both the base and its _tsmp sample are removed, so selecting the vehicle finds its base
        ' missing. File.Delete does nothing if a file is already gone.
        IO.File.Delete(IO.Path.Combine(BaseDir, "kiha20.png"))
        IO.File.Delete(IO.Path.Combine(BaseDir, "kiha20_tsmp.png"))
        Dim m = OpenMain()
        m.chkAutoDownload.Checked = download
        ' main is passed back ByRef because the return value is the list of box texts.
        main = m
        ' Node 0 under category 1 is キハ20 (compare the order checked in
        ' GetNewPointReplacesTheDatabaseKeepingBackups). Every box is answered OK.
        Return Answering(Sub() m.TreeView.SelectedNode = m.TreeView.Nodes(1).Nodes(0), Nothing, DialogResult.OK)
    End Function

    <Fact>
    Public Sub MissingBaseIsDownloadedWhenTheBoxIsChecked()
        OnUi(Sub()
                 Dim main As LanraVio.FormMain = Nothing
                 ' With downloading on, no box appears at all.
                 Assert.Empty(ChooseKiha20(True, main))
                 ' The downloaded base matches the served file byte for byte.
                 Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(Site.Folder, "kiha20.png")), IO.File.ReadAllBytes(IO.Path.Combine(BaseDir, "kiha20.png")))
                 Assert.True(IO.File.Exists(IO.Path.Combine(BaseDir, "kiha20_tsmp.png")))
                 Assert.Equal(128, main.picBaseFile.Image.Width)
                 Assert.Equal(128, main.picSampleFile.Image.Width)
             End Sub)
    End Sub

    <Fact>
    Public Sub MissingBaseIsNamedWhenTheBoxIsUnchecked()
        OnUi(Sub()
                 Dim main As LanraVio.FormMain = Nothing
                 Dim seen = ChooseKiha20(False, main)
                 ' With downloading off, exactly one box appears, and it names the full missing
                 ' path.
                 Assert.Single(seen)
                 Assert.Contains(IO.Path.Combine(BaseDir, "kiha20.png") & " が存在するか確認して下さい。", seen(0))
                 Assert.False(IO.File.Exists(IO.Path.Combine(BaseDir, "kiha20.png")))
             End Sub)
    End Sub

    ''' <summary>Runs 最新座標取得, answering its question with OK, and with the shipped database in place, and puts it back after check.</summary>
    Private Shared Sub GetNewPoint(check As Action(Of LanraVio.FormMain, List(Of String), Dictionary(Of String, String)))
        ' The shipped texts are read before the work moves to the UI thread. They serve both as
        ' the starting state and as the values compared by check.
        Dim shipped = DbFiles.ToDictionary(Function(f) f, Function(f) IO.File.ReadAllText(IO.Path.Combine(RepoDir, "src", "XMLDB", f)))
        OnUi(Sub()
                 Try
                     ' Writing the shipped files first removes whatever a previous run left
                     ' behind.
                     For Each f In DbFiles
                         IO.File.WriteAllText(IO.Path.Combine(Db, f), shipped(f))
                     Next
                     Dim main = OpenMain()
                     ' OK answers the question the menu asks, and it also answers every later box.
                     check(main, Answering(Sub() main.MenusToolGetNewPoint.PerformClick(), Nothing, DialogResult.OK), shipped)
                 Finally
                     ' The database is put back even when check fails, so later tests see the
                     ' shipped files.
                     For Each f In DbFiles
                         IO.File.WriteAllText(IO.Path.Combine(Db, f), shipped(f))
                     Next
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub GetNewPointReplacesTheDatabaseKeepingBackups()
        GetNewPoint(Sub(main, seen, shipped)
                        Assert.Equal("取得完了しました。", seen.Last())
                        For Each f In DbFiles
                            Assert.Equal(IO.File.ReadAllText(IO.Path.Combine(Site.Folder, f)), IO.File.ReadAllText(IO.Path.Combine(Db, f)))
                            ' The backup name puts a b in front of the extension: Parts.xml
                            ' becomes Parts.bxml and Parts.xsd becomes Parts.bxsd.
                            Assert.Equal(shipped(f), IO.File.ReadAllText(IO.Path.Combine(Db, IO.Path.ChangeExtension(f, ".b" & IO.Path.GetExtension(f).Substring(1)))))
                        Next
                        ' The tree is reloaded from the new database, giving these four vehicles
                        ' across its categories in this order.
                        Assert.Equal({"クハ100", "モハ101", "キハ20", "キハ40"}, main.TreeView.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).Select(Function(n) n.Text))
                    End Sub)
    End Sub

    <Fact>
    Public Sub GetNewPointPutsTheBackupBackWhenTheSiteLacksAFile()
        Dim lacking = IO.Path.Combine(Site.Folder, "GouCategory.xml")
        ' The file is renamed away so the site lacks it. Finally restores it, because the
        ' fixture's folder is shared with the other tests.
        IO.File.Move(lacking, lacking & ".away")
        Try
            GetNewPoint(Sub(main, seen, shipped)
                            ' The box says the connection failed or GouCategory.xml was not found.
                            Assert.Equal("接続できないか、GouCategory.xml が見つかりません。", seen.Last())
                            Assert.Equal(shipped("GouCategory.xml"), IO.File.ReadAllText(IO.Path.Combine(Db, "GouCategory.xml")))
                            ' The shipped text is back in place, and no .bxml backup remains.
                            Assert.False(IO.File.Exists(IO.Path.Combine(Db, "GouCategory.bxml")))
                        End Sub)
        Finally
            IO.File.Move(lacking & ".away", lacking)
        End Try
    End Sub
End Class
