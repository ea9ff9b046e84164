''' <summary>
''' The jobs that talk to the member site, run as a user runs them against a fresh stand-in site on a
''' free loopback port: the form's five URL fields point at it, its buttons are pressed, and its
''' controls and the links page that the site then serves are read.
''' </summary>
Public Class SiteTests
    Implements IDisposable

    Private ReadOnly m_oSite As Process
    Private ReadOnly m_sSite As String
    Private ReadOnly m_sLinksPage As String
    Private ReadOnly m_oForm As New xfrmMain

    Public Sub New()
        Dim _oFreePort As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Dim _iPort As Integer

        _oFreePort.Start()
        _iPort = CType(_oFreePort.LocalEndpoint, Net.IPEndPoint).Port
        _oFreePort.Stop()
        ' As its own process, as a user starts it; it prints its address once it listens.
        m_oSite = Process.Start(New ProcessStartInfo(IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(SiteTests).Assembly.CodeBase).LocalPath), "MemberSite.exe"), _iPort) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        m_oSite.StandardOutput.ReadLine()
        m_sSite = "http://127.0.0.1:" & _iPort & "/"
        m_sLinksPage = m_sSite & "?lang=en"
        m_oForm.xtxtURL.Text = m_sLinksPage
        m_oForm.xtxtGetAdLinksURL.Text = m_sSite & "en/misc/ajax_openlistlinks3_w_all.php"
        m_oForm.xtxtAddAdLinkURL.Text = m_sSite & "en/misc/ajax_replacer2_w_all.php"
        m_oForm.xtxtRemoveAdLinkUrl.Text = m_sSite & "interface_scripts/ajax_remover_cron.php"
        m_oForm.xtxtCheckGooglePrURL.Text = m_sSite & "en/misc/ajax_recheckpr2_w_all.php"
        WaitForPage(AddressOf m_oForm.Show)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_oForm.Dispose()
        m_oSite.Kill()
    End Sub

    ''' <summary>Does what starts a page load, then pumps events until the page is in.</summary>
    Private Sub WaitForPage(ByVal i_oStart As Action)
        Dim _bLoaded As Boolean

        AddHandler m_oForm.xWB.DocumentCompleted, Sub() _bLoaded = True
        i_oStart()
        Assert.True(Threading.SpinWait.SpinUntil(Function()
                                                      Application.DoEvents()
                                                      Return _bLoaded
                                                  End Function, 10000))
    End Sub

    ''' <summary>Presses a button and counts the requests that the browser sends to a path meanwhile.</summary>
    Private Function Requests(ByVal i_oButton As Button, ByVal i_sPath As String) As Integer
        Dim _iCount As Integer

        AddHandler m_oForm.xWB.Navigated, Sub(s, e) If e.Url.AbsolutePath = "/" & i_sPath Then _iCount += 1
        i_oButton.PerformClick()
        Return _iCount
    End Function

    ''' <summary>The rows of the form's link list, their columns joined with spaces.</summary>
    Private Function LinkList() As String()
        Return m_oForm.xlvLinkIDs.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" ", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>For each link on a page that the site serves: the onclick function of each placed ad.</summary>
    Private Function AdsShown(ByVal i_iPage As Integer) As String()()
        Dim _oPage = New AngleSharp.Html.Parser.HtmlParser().ParseDocument(New Net.WebClient().DownloadString(m_sLinksPage & "&page=" & i_iPage))

        Return _oPage.QuerySelectorAll("#maintableID > tbody > tr").Skip(2).Select(
            Function(r) r.QuerySelectorAll("a[onclick]").Select(Function(a) a.GetAttribute("onclick").Split("_"c)(0)).ToArray()).ToArray()
    End Function

    Private Sub ImportPool()
        m_oForm.xtxtImportExport.Text = String.Join(Environment.NewLine, MemberSite.Site.Pool)
        m_oForm.xbtDoImport.PerformClick()
    End Sub

    <Fact>
    Public Sub GoLoadsTheTypedPage()
        m_oForm.xtxtURL.Text = m_sSite.TrimEnd("/"c) & "?lang=en&page=2"
        WaitForPage(AddressOf m_oForm.xbtNavigate.PerformClick)
        Assert.Equal(m_sLinksPage & "&page=2", m_oForm.xtxtURL.Text)
        Assert.NotNull(m_oForm.xWB.Document.GetElementById("pr_1005"))
    End Sub

    <Fact>
    Public Sub GetLinkIdsListsTheRowsBelowTheMaximum()
        m_oForm.xbtGetLinkIDs.PerformClick()
        Assert.Equal({"1002 5 2 0 http://site1002.example/page.html",
                      "1003 0 3 0 http://site1003.example/page.html",
                      "1004 2 4 1 http://site1004.example/page.html"}, LinkList())
    End Sub

    <Fact>
    Public Sub GetAdIdsReadsTheListingOfTheSelectedRow()
        m_oForm.xbtGetLinkIDs.PerformClick()
        m_oForm.xtxtAdIdStart.Text = ""
        ' With no row selected there is no listing to read.
        m_oForm.xbtGetAdIds.PerformClick()
        Assert.Empty(m_oForm.xlbxAdIDs.Items)
        Assert.Equal(Cursors.Default, m_oForm.Cursor)
        m_oForm.xlvLinkIDs.Items(0).Selected = True
        m_oForm.xbtGetAdIds.PerformClick()
        ' Link 1002 carries the first five ads of the pool.
        Assert.Equal(MemberSite.Site.Pool.Skip(5).Select(Function(a) a.ToString()), m_oForm.xlbxAdIDs.Items.Cast(Of String))
        Assert.Equal("35", m_oForm.xtxtValidAdLinks.Text)
    End Sub

    <Fact>
    Public Sub AddLinksFillsEachListedRowUpToTheMaximum()
        ImportPool()
        m_oForm.xbtGetLinkIDs.PerformClick()
        m_oForm.xbtAddLinks.PerformClick()
        Assert.Equal("14", m_oForm.xtxtLinksAdded.Text)
        Assert.Equal({7, 7, 7, 7}, AdsShown(1).Select(Function(a) a.Length))
        Assert.Empty(LinkList())
    End Sub

    <Fact>
    Public Sub AddLinksDropsRefusedIdsAndStopsWhenTheListRunsDry()
        ' 5001 is not in the pool; 5078 is taken once, then refused on the same link.
        m_oForm.xtxtImportExport.Text = "5001" & Environment.NewLine & "5078"
        m_oForm.xbtDoImport.PerformClick()
        m_oForm.xbtGetLinkIDs.PerformClick()
        m_oForm.xbtAddLinks.PerformClick()
        Assert.Equal("1", m_oForm.xtxtLinksAdded.Text)
        Assert.Equal("0", m_oForm.xtxtValidAdLinks.Text)
        Assert.Equal({"1002 6 2 0 http://site1002.example/page.html",
                      "1003 0 3 0 http://site1003.example/page.html",
                      "1004 2 4 1 http://site1004.example/page.html"}, LinkList())
        ' Pressed again with the list empty, it adds nothing.
        m_oForm.xbtAddLinks.PerformClick()
        Assert.Equal("0", m_oForm.xtxtLinksAdded.Text)
    End Sub

    <Fact>
    Public Sub AddLinksToAllPagesFillsBothPages()
        ImportPool()
        m_oForm.xtxtMaxLinksToAdd.Text = "4"
        m_oForm.xbtAddLinksToAllPages.PerformClick()
        Assert.Equal("14", m_oForm.xtxtLinksAdded.Text)
        Assert.Equal("2/2", m_oForm.xtxtCurrentPage.Text)
        Assert.Equal({7, 5, 4, 4}, AdsShown(1).Select(Function(a) a.Length))
        Assert.Equal({4, 4, 4}, AdsShown(2).Select(Function(a) a.Length))
    End Sub

    <Fact>
    Public Sub DeleteLinksAsksToRemoveEachPlacementOnThePage()
        ' 14 placements on page 1, one of them already marked for removal.
        Assert.Equal(13, Requests(m_oForm.xbtDeleteAdLinks, "interface_scripts/ajax_remover_cron.php"))
        Assert.All(AdsShown(1).SelectMany(Function(a) a), Sub(f) Assert.Equal("undeleteOneLink", f))
        Assert.Contains("deleteOneLink", AdsShown(2).SelectMany(Function(a) a))
    End Sub

    <Fact>
    Public Sub DeleteLinksFromAllPagesDoesBothPages()
        Assert.Equal(17, Requests(m_oForm.xbtDeleteLinksFromAllPages, "interface_scripts/ajax_remover_cron.php"))
        Assert.All(AdsShown(1).Concat(AdsShown(2)).SelectMany(Function(a) a), Sub(f) Assert.Equal("undeleteOneLink", f))
    End Sub

    <Fact>
    Public Sub CheckPrRechecksTheRowsWhoseRankIs0()
        m_oForm.xbtGetLinkIDs.PerformClick()
        Assert.Equal(2, Requests(m_oForm.xbtCheckGooglePR, "en/misc/ajax_recheckpr2_w_all.php"))
        Assert.Equal("1", m_oForm.xtxtNon0PrFound.Text)
        Assert.Equal({"1002 5 2 2 http://site1002.example/page.html",
                      "1003 0 3 0 http://site1003.example/page.html",
                      "1004 2 4 1 http://site1004.example/page.html"}, LinkList())
    End Sub

    <Fact>
    Public Sub CheckPrForAllPagesDoesBothPages()
        Assert.Equal(4, Requests(m_oForm.xbtCheckPrForAllPages, "en/misc/ajax_recheckpr2_w_all.php"))
        Assert.Equal("2", m_oForm.xtxtNon0PrFound.Text)
        Assert.Equal("2/2", m_oForm.xtxtCurrentPage.Text)
        Assert.Equal({"1005 0 1 4 http://site1005.example/page.html",
                      "1006 3 2 2 http://site1006.example/page.html",
                      "1007 1 3 0 http://site1007.example/page.html"}, LinkList())
    End Sub

    <Fact>
    Public Sub ExportNon0PrLinksWritesTheirUrls()
        m_oForm.xbtGetLinkIDs.PerformClick()
        m_oForm.xbtExportNon0PrLinks.PerformClick()
        Assert.Equal("http://site1004.example/page.html" & Environment.NewLine, m_oForm.xtxtNon0PrLinks.Text)
        Assert.Equal(0, m_oForm.Controls.GetChildIndex(m_oForm.xgrExportNon0PrLinks))
        m_oForm.xbtReturn.PerformClick()
        Assert.Equal(0, m_oForm.Controls.GetChildIndex(m_oForm.xgrGetLinks))
    End Sub

End Class
