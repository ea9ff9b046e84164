' Stand-in for the link exchange's member site that TNX drives, which can't be had here. On
' System.Net.HttpListener at http://127.0.0.1:PORT/ it serves the links page and the four scripts of
' the form's URL fields, at the paths of the form's default URLs. Its answers are computed from a state
' that is made at start from a small seed and that the requests change.
' Start: mono MemberSite.exe [PORT]   (8080 when none); it serves until it is killed.

Public Module Program

    Public Sub Main(ByVal args As String())
        Dim _oSite As New Site(If(args.Length > 0, CInt(args(0)), 8080))

        Console.WriteLine("Member site stand-in at " & _oSite.Address)
        _oSite.Serve()
    End Sub

End Module

Public Class Site

    ''' <summary>Links shown on one links page.</summary>
    Private Const PageSize As Integer = 4

    Private Class Link
        Public ID As Integer
        Public Url As String
        Public Rank As Integer
        ''' <summary>The rank that a recheck finds.</summary>
        Public RecheckRank As Integer
        Public Ads As New List(Of Placement)
    End Class

    Private Class Placement
        Public Number As Integer
        Public AdID As Integer
        Public MarkedForRemoval As Boolean
    End Class

    ''' <summary>The ad IDs the exchange accepts: the even numbers from 5000 to 5078.</summary>
    Public Shared ReadOnly Pool As Integer() = Enumerable.Range(0, 40).Select(Function(i) 5000 + 2 * i).ToArray()

    Private ReadOnly m_aoLinks As New List(Of Link)
    Private m_iLastPlacement As Integer = 1271700
    Private ReadOnly m_oListener As New HttpListener

    Public ReadOnly Address As String

    Public Sub New(ByVal i_iPort As Integer)
        ' Link ID, rank shown, rank a recheck finds, ads placed.
        AddLink(1001, 3, 3, 7)
        AddLink(1002, 0, 2, 5)
        AddLink(1003, 0, 0, 0)
        AddLink(1004, 1, 1, 2)
        AddLink(1005, 0, 4, 0)
        AddLink(1006, 2, 2, 3)
        AddLink(1007, 0, 0, 1)
        m_aoLinks(1).Ads(0).MarkedForRemoval = True

        Address = "http://127.0.0.1:" & i_iPort & "/"
        m_oListener.Prefixes.Add(Address)
        m_oListener.Start()
    End Sub

    Private Sub AddLink(ByVal i_iID As Integer, ByVal i_iRank As Integer, ByVal i_iRecheckRank As Integer, ByVal i_iAds As Integer)
        Dim _oLink As New Link With {.ID = i_iID, .Url = "http://site" & i_iID & ".example/page.html", .Rank = i_iRank, .RecheckRank = i_iRecheckRank}

        For _iAd = 0 To i_iAds - 1
            Place(_oLink, Pool(_iAd))
        Next
        m_aoLinks.Add(_oLink)
    End Sub

    Private Sub Place(ByVal i_oLink As Link, ByVal i_iAdID As Integer)
        m_iLastPlacement += 1
        i_oLink.Ads.Add(New Placement With {.Number = m_iLastPlacement, .AdID = i_iAdID})
    End Sub

    ''' <summary>Answers one request at a time, until the process is killed; so the state needs no lock.</summary>
    Public Sub Serve()
        Dim _oContext As HttpListenerContext
        Dim _abBody As Byte()

        Do
            _oContext = m_oListener.GetContext()
            _abBody = Encoding.UTF8.GetBytes(Answer(_oContext.Request))
            _oContext.Response.ContentType = "text/html; charset=utf-8"
            _oContext.Response.ContentLength64 = _abBody.Length
            _oContext.Response.OutputStream.Write(_abBody, 0, _abBody.Length)
            _oContext.Response.Close()
        Loop
    End Sub

    Private Function Answer(ByVal i_oRequest As HttpListenerRequest) As String
        Dim _oQuery = i_oRequest.QueryString
        Dim _oLink As Link = m_aoLinks.Find(Function(l) l.ID = Val(If(_oQuery("wlink"), _oQuery("linkid"))))

        Select Case i_oRequest.Url.AbsolutePath
            Case "/en/misc/ajax_openlistlinks3_w_all.php"
                ' One assignment for each ad of the pool that the link does not carry yet.
                If _oLink Is Nothing Then Return ""
                Return String.Concat(Pool.Where(Function(a) Not _oLink.Ads.Exists(Function(p) p.AdID = a)).Select(Function(a) "document.getElementById('lnknew_" & _oLink.ID & "_0').value='" & a & "';" & vbLf))
            Case "/en/misc/ajax_replacer2_w_all.php"
                Dim _iAdID = Val(_oQuery("lnknew"))
                If _oLink Is Nothing OrElse Not Pool.Contains(_iAdID) OrElse _oLink.Ads.Exists(Function(p) p.AdID = _iAdID) Then Return "0"
                Place(_oLink, _iAdID)
                Return "1"
            Case "/interface_scripts/ajax_remover_cron.php"
                Dim _sForm = New IO.StreamReader(i_oRequest.InputStream).ReadToEnd()
                Dim _iNumber = Val(_sForm.Split("&"c).Where(Function(f) f.StartsWith("arr=")).Select(Function(f) f.Substring(4)).FirstOrDefault())
                Dim _oPlacement = m_aoLinks.SelectMany(Function(l) l.Ads).FirstOrDefault(Function(p) p.Number = _iNumber)
                If _oPlacement Is Nothing Then Return "0"
                _oPlacement.MarkedForRemoval = True
                Return "1"
            Case "/en/misc/ajax_recheckpr2_w_all.php"
                If _oLink Is Nothing Then Return "0"
                _oLink.Rank = _oLink.RecheckRank
                Return CStr(_oLink.Rank)
            Case Else
                Return LinksPage(Math.Max(1, CInt(Val(_oQuery("page")))))
        End Select
    End Function

    ''' <summary>
    ''' Page n of the links: a first select for the language, a second with one option per page, and the
    ''' table maintableID, two heading rows then one row a link: an input whose value is "wlink_" and the
    ''' link ID, the link's page, a nested table with one row a placed ad and a last row that is no ad,
    ''' and the rank in pr_ and the link ID.
    ''' </summary>
    Private Function LinksPage(ByVal i_iPage As Integer) As String
        Dim _oHtml As New StringBuilder("<html><body>")

        _oHtml.Append("<select name=""comp""><option value=""2"">ru</option><option value=""1"" selected>en</option></select>")
        _oHtml.Append("<select name=""page"">")
        For _iPage = 1 To (m_aoLinks.Count + PageSize - 1) \ PageSize
            _oHtml.AppendFormat("<option value=""{0}""{1}>{0}</option>", _iPage, If(_iPage = i_iPage, " selected", ""))
        Next
        _oHtml.Append("</select><table id=""maintableID""><tr><th colspan=""4"">Links</th></tr><tr><th>ID</th><th>Page</th><th>Ads</th><th>PR</th></tr>")
        For Each _oLink In m_aoLinks.Skip((i_iPage - 1) * PageSize).Take(PageSize)
            _oHtml.AppendFormat("<tr><td><input type=""checkbox"" value=""wlink_{0}""></td><td><a href=""{1}"">{1}</a></td><td><div><table>", _oLink.ID, _oLink.Url)
            For Each _oPlacement In _oLink.Ads
                _oHtml.AppendFormat("<tr><td>{0}</td><td><span><a href=""#"" onclick=""{1}__({2},0);return false"">{3}</a></span></td></tr>",
                                    _oPlacement.AdID, If(_oPlacement.MarkedForRemoval, "undeleteOneLink", "deleteOneLink"), _oPlacement.Number, If(_oPlacement.MarkedForRemoval, "restore", "remove"))
            Next
            _oHtml.AppendFormat("<tr><td colspan=""2"">{0} ads</td></tr></table></div></td><td><span id=""pr_{1}"">{2}</span></td></tr>", _oLink.Ads.Count, _oLink.ID, _oLink.Rank)
        Next
        Return _oHtml.Append("</table></body></html>").ToString()
    End Function

End Class
