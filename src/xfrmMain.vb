' Drives an embedded browser through a site's link-management pages. It reads the rows of the
' page's main table into a list view, then adds ad links to those pages, deletes them, or checks
' their PR by requesting service URLs built from the form's text boxes. Every step that navigates
' resets m_bDocumentComplete, calls Navigate, and pumps Application.DoEvents until the
' DocumentCompleted handler sets the flag; the pumping is also what lets the cancel button set
' m_bCancel mid-run. Each "all pages" handler repeats a single-page routine for page=1..N and then
' returns to the starting URL.
Imports mshtml
Imports System.Text
Imports System.Net
Imports System.IO

Public Class xfrmMain

    ''' <summary>
    ''' Set True only by xWB_DocumentCompleted. Each wait loop clears it before calling Navigate so
    ''' that a True left over from an earlier page cannot end the wait at once.
    ''' </summary>
    Dim m_bDocumentComplete As Boolean
    ''' <summary>
    ''' Cleared when a long operation starts and set by the cancel button. AddNewLinks also sets it
    ''' when the ad ID list runs empty, which makes the calling all-pages loop stop as well.
    ''' </summary>
    Dim m_bCancel As Boolean

    Private Sub xbtGetLinkIDs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtGetLinkIDs.Click
        GetLinkIDs()
    End Sub

    Private Sub xfrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opens whatever URL the designer put in the URL box, so the first page loads without user
        ' action.
        xWB.Navigate(xtxtURL.Text)
    End Sub


    Private Sub xWB_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles xWB.DocumentCompleted
        m_bDocumentComplete = True
    End Sub

    Private Sub xWB_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles xWB.Navigated
        ' Keeps the URL box in step with every navigation, including the service requests. For
        ' this reason the handlers copy the box to a local before they start and navigate back to
        ' that copy afterwards.
        xtxtURL.Text = e.Url.AbsoluteUri
    End Sub

    ''' <summary>
    ''' Fills the ad ID list in one of two ways. If start, range and count are all numeric, it
    ''' generates IDs. Otherwise it scrapes the IDs already attached to the selected link.
    ''' </summary>
    Private Sub xbtGetAdIds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtGetAdIds.Click
        Dim _iAdLink As Integer
        Dim _iCycle As Integer
        Dim _sAdID As String
        Dim _sLinkID As String
        Dim _sLinkSource As String
        Dim _sSourceDelimiter() As String
        Dim _sLinksWithAds() As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        m_bCancel = False
        xlbxAdIDs.Items.Clear()
        If IsNumeric(xtxtAdIdStart.Text) AndAlso IsNumeric(xtxtAdIdPlus.Text) AndAlso IsNumeric(xtxtNumberOfAds.Text) Then
            ' The count is capped to the range, because the random branch could never find more
            ' distinct values than the range supplies.
            If CInt(xtxtNumberOfAds.Text) > CInt(xtxtAdIdPlus.Text) Then xtxtNumberOfAds.Text = xtxtAdIdPlus.Text
            Randomize()
            For _iCycle = 1 To CInt(xtxtNumberOfAds.Text)
                ' Draws again until the value is new, so the list ends up without duplicates. In
                ' sequential mode there is no retry, because each cycle gives a different value.
                ' DoEvents inside the loop keeps cancel working during long runs of retries.
                Do
                    If CInt(xtxtNumberOfAds.Text) = CInt(xtxtAdIdPlus.Text) Then
                        ' When the count equals the range, the IDs run in order. For example,
                        ' start 1000 with range 5 and count 5 gives 1000, 1001, 1002, 1003 and
                        ' 1004.
                        _iAdLink = CDbl(xtxtAdIdStart.Text) + _iCycle - 1
                    Else
                        ' CInt rounds Rnd*range, so offsets run from 0 to range inclusive. Start
                        ' 1000 with range 10 can give any value from 1000 to 1010.
                        _iAdLink = CDbl(xtxtAdIdStart.Text) + CInt(Rnd(1) * CDbl(xtxtAdIdPlus.Text))
                    End If
                    Application.DoEvents()
                    If m_bCancel Then
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                Loop While CInt(xtxtNumberOfAds.Text) <> CInt(xtxtAdIdPlus.Text) AndAlso xlbxAdIDs.Items.Contains(_iAdLink)
                xlbxAdIDs.Items.Add(_iAdLink)
                xtxtValidAdLinks.Text = xlbxAdIDs.Items.Count
            Next
        ElseIf xlvLinkIDs.SelectedItems.Count > 0 Then
            ' Needs a selected row in xlvLinkIDs; with none selected, nothing is read.
            _sLinkID = xlvLinkIDs.SelectedItems(0).Text
            ReDim _sSourceDelimiter(0)
            ' This marker is the script text that sets the link's input to an ad ID. After the
            ' split, each piece after the first begins with one ID followed by a closing quote.
            _sSourceDelimiter(0) = "document.getElementById('lnknew_" & _sLinkID & "_0').value='"
            _sLinkSource = LoadHTMLDoc(xtxtGetAdLinksURL.Text & "?linkid=" & _sLinkID)
            _sLinksWithAds = _sLinkSource.Split(_sSourceDelimiter, StringSplitOptions.None)
            ' The loop starts at 1 because piece 0 is the page text before the first marker. A
            ' page without the marker gives one piece and adds nothing.
            For _iCycle = 1 To _sLinksWithAds.Length - 1
                ' Takes the text up to the first quote. For example, a piece starting "4521'..."
                ' yields "4521".
                _sAdID = _sLinksWithAds(_iCycle).Substring(0, _sLinksWithAds(_iCycle).IndexOf("'"))
                If Not xlbxAdIDs.Items.Contains(_sAdID) Then
                    xlbxAdIDs.Items.Add(_sAdID)
                End If
                xtxtValidAdLinks.Text = xlbxAdIDs.Items.Count
                Application.DoEvents()
                If m_bCancel Then
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
            Next _iCycle
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub xbtAddLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtAddLinks.Click
        Dim _sLink As String

        ' The URL is copied before AddNewLinks runs, because its requests rewrite the URL box
        ' through the Navigated handler.
        _sLink = xtxtURL.Text
        xtxtLinksAdded.Text = 0
        m_bCancel = False
        AddNewLinks()
        m_bDocumentComplete = False
        xWB.Navigate(_sLink)
        Do
            Application.DoEvents()
        Loop Until m_bDocumentComplete
        ' Reloads the original page and rereads it, so the counts shown reflect the links just
        ' added.
        GetLinkIDs()
    End Sub

    Private Sub xbtAddLinksToAllPages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtAddLinksToAllPages.Click
        Dim _iTotalPages As Integer
        Dim _sURL As String
        Dim _iPage As Integer
        Dim _oElements As HtmlElementCollection

        ' The page count is the number of options in the page's second select element. The first
        ' select holds the language, as read in DeleteAdLinks.
        _oElements = xWB.Document.GetElementsByTagName("select")
        _iTotalPages = _oElements(1).Children.Count
        _sURL = xtxtURL.Text
        xtxtLinksAdded.Text = 0
        m_bCancel = False
        For _iPage = 1 To _iTotalPages
            m_bDocumentComplete = False
            ' Assumes the base URL already has a query string, since the page number is appended
            ' with "&".
            xWB.Navigate(_sURL & "&page=" & _iPage)
            xtxtCurrentPage.Text = _iPage & "/" & _iTotalPages
            Do
                Application.DoEvents()
            Loop Until m_bDocumentComplete
            GetLinkIDs()
            ' GetLinkIDs must run first, because AddNewLinks works on the list view rows that it
            ' rebuilds for this page.
            AddNewLinks()
            If m_bCancel Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit For
            End If
        Next
        m_bDocumentComplete = False
        xWB.Navigate(_sURL)
        Do
            Application.DoEvents()
        Loop Until m_bDocumentComplete
    End Sub

    ''' <summary>
    ''' Tops up each listed link to the maximum. For each missing slot it picks a random ad ID from
    ''' the list and requests the add URL, and a response body of exactly "1" counts as success. Any
    ''' other response removes that ID from the list, and another ID is tried until one succeeds or
    ''' the list is empty.
    ''' </summary>
    Sub AddNewLinks()
        Dim _iMaxLinks As Integer
        Dim _iRandom As Integer
        Dim _sResponse As String
        Dim _oListItem As ListViewItem
        Dim _iLink As Integer

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        xlvLinkIDs.Focus()
        For Each _oListItem In xlvLinkIDs.Items
            _oListItem.Selected = True
            _oListItem.EnsureVisible()
            ' Subitem 1 holds the current link count from GetLinkIDs. With a maximum of 5 and 3
            ' existing links, 2 slots are filled; if the result is zero or less, the inner loop
            ' does not run.
            _iMaxLinks = Val(xtxtMaxLinksToAdd.Text) - Val(_oListItem.SubItems(1).Text)
            For _iLink = 1 To _iMaxLinks
                ' An empty list has no ID to send: stop as when it runs empty below.
                If xlbxAdIDs.Items.Count = 0 Then m_bCancel = True
                Do
                    If m_bCancel Then
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                    ' The pause box is read as milliseconds, and non-numeric text gives no pause.
                    ' The sleep blocks the UI thread, so cancel is noticed only after it ends.
                    Threading.Thread.Sleep(Val(xtxtPause.Text))
                    ' Int(Rnd*Count) gives an index from 0 to Count-1. With 4 IDs left, the index
                    ' is 0 to 3.
                    _iRandom = Int(Rnd(1) * xlbxAdIDs.Items.Count)
                    xlbxAdIDs.SelectedIndex = _iRandom
                    m_bDocumentComplete = False
                    xWB.Navigate(xtxtAddAdLinkURL.Text & "?wlink=" & _oListItem.Text & "&lnkold=&lnknew=" & xlbxAdIDs.Items(_iRandom))
                    Do
                        Application.DoEvents()
                    Loop Until m_bDocumentComplete
                    _sResponse = xWB.DocumentText
                    ' The ID is dropped on any response other than "1", so the list shrinks to IDs
                    ' the service has accepted or not yet tried.
                    If _sResponse <> "1" Then
                        xlbxAdIDs.Items.RemoveAt(_iRandom)
                        xtxtValidAdLinks.Text = xlbxAdIDs.Items.Count
                    End If
                Loop Until _sResponse = "1" OrElse xlbxAdIDs.Items.Count = 0
                If _sResponse = "1" Then
                    xtxtLinksAdded.Text = Val(xtxtLinksAdded.Text) + 1
                    ' Assigning with += converts the text to a number and back, so "3" becomes
                    ' "4". This keeps the row consistent if the same loop is read again.
                    _oListItem.SubItems(1).Text += 1
                End If
                ' Setting cancel here stops both this routine on its next slot and the all-pages
                ' loop that called it.
                If xlbxAdIDs.Items.Count = 0 Then m_bCancel = True
            Next
        Next
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' Rebuilds the list view from the table with id maintableID, keeping only links with fewer
    ''' existing ad links than the maximum. The columns are ID, link count, row number, PR and link
    ''' URL, and the other routines rely on these indexes (1 for the count, 3 for PR, 4 for the
    ''' URL).
    ''' </summary>
    Sub GetLinkIDs()
        Dim _oTable As mshtml.HTMLTable
        Dim _oCell As mshtml.HTMLTableCell
        Dim _oInput As mshtml.HTMLInputElement
        Dim _oSubTable As mshtml.HTMLTable
        Dim _oRow As mshtml.HTMLTableRow

        _oTable = xWB.Document.GetElementById("maintableID").DomElement
        xlvLinkIDs.Items.Clear()

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        For Each _oRow In _oTable.rows
            ' Rows 0 and 1 are skipped as header rows.
            If _oRow.rowIndex > 1 Then
                _oCell = _oRow.cells(0)
                _oInput = _oCell.children(0)

                ' The third cell wraps a nested table with one row per attached ad link plus one
                ' extra row, which is why 1 is subtracted from its row count.
                _oSubTable = _oRow.cells(2).children(0).children(0)
                If _oSubTable.rows.length - 1 < Val(xtxtMaxLinksToAdd.Text) Then
                    ' The link ID is the first cell's input value with its first 6 characters
                    ' removed. The same string is used to look up the element "pr_" & ID.
                    xlvLinkIDs.Items.Add(_oInput.value.Substring(6)).SubItems.Add(_oSubTable.rows.length - 1)
                    xlvLinkIDs.Items(xlvLinkIDs.Items.Count - 1).SubItems.Add(_oRow.rowIndex - 1)
                    ' CInt on the PR element's text means the element must hold a whole number for
                    ' the row to load.
                    xlvLinkIDs.Items(xlvLinkIDs.Items.Count - 1).SubItems.Add(CInt(xWB.Document.GetElementById("pr_" & _oInput.value.Substring(6)).DomElement.innerText))
                    xlvLinkIDs.Items(xlvLinkIDs.Items.Count - 1).SubItems.Add(_oRow.cells(1).children(0).href)
                End If
            End If
        Next
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub xbtDeleteAdLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtDeleteAdLinks.Click
        Dim _sURL As String

        _sURL = xtxtURL.Text
        m_bCancel = False
        DeleteAdLinks()
        m_bDocumentComplete = False
        xWB.Navigate(_sURL)
        Do
            Application.DoEvents()
        Loop Until m_bDocumentComplete
    End Sub

    ''' <summary>
    ''' Scans the current page for delete actions and collects them all before posting any. Each
    ''' post navigates the browser away from the document whose DOM is being read, so posting during
    ''' the scan would lose that document.
    ''' </summary>
    Sub DeleteAdLinks()
        Dim _ascii As New ASCIIEncoding
        Dim _oElements As HtmlElementCollection
        Dim _oSelect As mshtml.HTMLSelectElement
        Dim _oTable As mshtml.HTMLTable
        Dim _oTD As mshtml.HTMLTableCell
        Dim _oInput As mshtml.HTMLInputElement
        Dim _oSubTable As mshtml.HTMLTable
        Dim _oRow As mshtml.HTMLTableRow
        Dim _sLink As String
        Dim _iAdNo As Integer
        Dim _iLinkNo As Integer
        Dim _sParts() As String
        Dim _iLanguage As Integer
        Dim _aDeleteLinks As List(Of String)

        _oElements = xWB.Document.GetElementsByTagName("select")
        _oSelect = _oElements(0).DomElement
        ' The first select's value becomes the comp parameter of every post.
        _iLanguage = _oSelect.value
        _oTable = xWB.Document.GetElementById("maintableID").DomElement

        _aDeleteLinks = New List(Of String)

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        For Each _oRow In _oTable.rows
            If _oRow.rowIndex > 1 Then
                _oTD = _oRow.cells(0)
                _oInput = _oTD.children(0)
                _oSubTable = _oRow.cells(2).children(0).children(0)
                For Each _oSubRow As mshtml.HTMLTableRow In _oSubTable.rows
                    ' The last sub-row is skipped here, matching the count used in GetLinkIDs.
                    If _oSubRow.rowIndex < _oSubTable.rows.length - 1 Then
                        _sParts = _oSubRow.cells(1).children(0).children(0).outerHTML.Split(",")
                        ' This check has to come first because "undeleteOneLink__(" also contains
                        ' "deleteOneLink__(", so a link already deleted would otherwise be parsed
                        ' as a delete action.
                        If _sParts(0).IndexOf("undeleteOneLink") <> -1 Then
                            Continue For
                        End If
                        ' 16 is the length of "deleteOneLink__(". The text after it, up to the
                        ' first comma, is the ad number; for example, "...deleteOneLink__(1271717,
                        ' 0);return false" gives 1271717.
                        _iAdNo = _sParts(0).Substring(_sParts(0).IndexOf("deleteOneLink__(") + 16)
                        ' The second comma-separated part, cut before ");return false", is the
                        ' link index. In the same example it is " 0", which converts to 0.
                        _iLinkNo = _sParts(1).Substring(0, _sParts(1).IndexOf(");return false"))
                        _aDeleteLinks.Add("lang=ru&start=0&arr2=pages&arr=" & _iAdNo & "&choice=" & _iLinkNo & "&comp=" & _iLanguage)
                        If m_bCancel Then
                            Me.Cursor = System.Windows.Forms.Cursors.Default
                            Exit Sub
                        End If
                    End If
                Next
            End If
        Next
        For Each _sLink In _aDeleteLinks
            'post parameters: lang=ru&start=0&arr2=pages&arr=1271717&choice=0&comp=1
            m_bDocumentComplete = False
            ' Each collected entry is sent as a form-urlencoded POST body, ASCII-encoded, to the
            ' remove URL. The loop waits for each response before sending the next.
            xWB.Navigate(xtxtRemoveAdLinkUrl.Text, "_self", _ascii.GetBytes(_sLink), "Content-Type: application/x-www-form-urlencoded")
            Do
                Application.DoEvents()
            Loop Until m_bDocumentComplete
            If m_bCancel Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        Next
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub xbtDeleteLinksFromAllPages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtDeleteLinksFromAllPages.Click
        Dim _sURL As String
        Dim _iTotalPages As Integer
        Dim _iPage As Integer
        Dim _oElements As HtmlElementCollection

        _oElements = xWB.Document.GetElementsByTagName("select")
        _iTotalPages = _oElements(1).Children.Count
        _sURL = xtxtURL.Text
        m_bCancel = False
        For _iPage = 1 To _iTotalPages
            m_bDocumentComplete = False
            xWB.Navigate(_sURL & "&page=" & _iPage)
            xtxtCurrentPage.Text = _iPage & "/" & _iTotalPages
            Do
                Application.DoEvents()
            Loop Until m_bDocumentComplete
            DeleteAdLinks()
            If m_bCancel Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                ' Unlike the add and PR loops, cancel here returns at once, leaving the browser on
                ' the page being processed.
                Exit Sub
            End If
        Next
        m_bDocumentComplete = False
        xWB.Navigate(_sURL)
        Do
            Application.DoEvents()
        Loop Until m_bDocumentComplete

    End Sub

    ''' <summary>
    ''' Downloads a page synchronously, outside the embedded browser, and returns its body as text.
    ''' The UI is blocked until the download finishes.
    ''' </summary>
    Private Function LoadHTMLDoc(ByVal i_sURL As String) As String
        Dim _oWReq As System.Net.WebRequest
        Dim _oWRsp As System.Net.WebResponse
        Dim _oStream As System.IO.Stream
        Dim _oSR As System.IO.StreamReader
        Dim _sPageContents As String

        ' Get the response stream from the Web site.
        _oWReq = WebRequest.Create(i_sURL)
        ' The timeout is in milliseconds, so 36,000,000 is ten hours.
        _oWReq.Timeout = 36000000
        _oWRsp = _oWReq.GetResponse()
        Try
            _oStream = _oWRsp.GetResponseStream()

            ' Get the output from the response stream.
            _oSR = New StreamReader(_oStream)
            _sPageContents = _oSR.ReadToEnd()

            ' Cleanup.
            _oSR.Close()
        Finally
            ' Also when reading fails, so the connection is not left open.
            _oWRsp.Close()
        End Try

        ' Return the output.
        Return _sPageContents
    End Function

    Private Sub xbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtCancel.Click
        m_bCancel = True
    End Sub

    Private Sub xbtNavigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtNavigate.Click
        xWB.Navigate(xtxtURL.Text)
    End Sub

    Private Sub xbtCheckGooglePR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtCheckGooglePR.Click
        Dim _sLink As String

        _sLink = xtxtURL.Text
        xtxtNon0PrFound.Text = 0
        m_bCancel = False
        CheckGooglePR()
        m_bDocumentComplete = False
        xWB.Navigate(_sLink)
        Do
            Application.DoEvents()
        Loop Until m_bDocumentComplete
        GetLinkIDs()
    End Sub

    ''' <summary>
    ''' Requests the PR service for each listed link whose PR is not above zero. Any response body
    ''' other than "0" is counted and written into the PR column.
    ''' </summary>
    Sub CheckGooglePR()
        Dim _oListItem As ListViewItem
        Dim _sResponse As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        xlvLinkIDs.Focus()
        For Each _oListItem In xlvLinkIDs.Items
            ' Links that already show a positive PR are skipped. CInt throws if the column holds
            ' text that is not numeric.
            If CInt(_oListItem.SubItems(3).Text) > 0 Then Continue For
            _oListItem.Selected = True
            _oListItem.EnsureVisible()
            If m_bCancel Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            Threading.Thread.Sleep(Val(xtxtPause.Text))
            m_bDocumentComplete = False
            xWB.Navigate(xtxtCheckGooglePrURL.Text & "?wlink=" & _oListItem.Text)
            Do
                Application.DoEvents()
            Loop Until m_bDocumentComplete
            _sResponse = xWB.DocumentText
            If _sResponse <> "0" Then
                xtxtNon0PrFound.Text = Val(xtxtNon0PrFound.Text) + 1
                ' The raw response text is stored as is, so later CInt and comparison reads of
                ' this column depend on it being numeric.
                _oListItem.SubItems(3).Text = _sResponse
            End If
        Next
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub xbtCheckPrForAllPages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtCheckPrForAllPages.Click
        Dim _sURL As String
        Dim _iTotalPages As Integer
        Dim _iPage As Integer
        Dim _oElements As HtmlElementCollection

        _oElements = xWB.Document.GetElementsByTagName("select")
        _iTotalPages = _oElements(1).Children.Count
        _sURL = xtxtURL.Text
        xtxtNon0PrFound.Text = 0
        m_bCancel = False
        For _iPage = 1 To _iTotalPages
            m_bDocumentComplete = False
            xWB.Navigate(_sURL & "&page=" & _iPage)
            xtxtCurrentPage.Text = _iPage & "/" & _iTotalPages
            Do
                Application.DoEvents()
            Loop Until m_bDocumentComplete
            GetLinkIDs()
            CheckGooglePR()
            If m_bCancel Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit For
            End If
        Next
        m_bDocumentComplete = False
        xWB.Navigate(_sURL)
        Do
            Application.DoEvents()
        Loop Until m_bDocumentComplete
    End Sub

    Private Sub xbtExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtExit.Click
        Me.Close()
    End Sub

    Private Sub xbtDoImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtDoImport.Click
        Dim _asLines() As String
        Dim _iCounter As Integer

        _iCounter = 0
        ' Import accepts only lines that IsNumeric accepts, stored as Integer. The progress total
        ' counts every piece produced by the split, including those that are skipped.
        _asLines = xtxtImportExport.Text.Split(System.Environment.NewLine)
        m_bCancel = False
        xlbxAdIDs.Items.Clear()
        xgbImportExport.SendToBack()
        For Each _sLine As String In _asLines
            If IsNumeric(_sLine) Then
                xlbxAdIDs.Items.Add(CInt(_sLine))
                _iCounter += 1
                xlblCounter.Text = "Importing: " & _iCounter & "/" & _asLines.Count
                Application.DoEvents()
                If m_bCancel Then
                    Exit For
                End If
            End If
        Next
        xlblCounter.Text = ""
        xtxtValidAdLinks.Text = xlbxAdIDs.Items.Count
    End Sub

    Private Sub xbtDoReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtDoReturn.Click
        xgbImportExport.SendToBack()
    End Sub

    Private Sub xbtImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtImport.Click
        xgbImportExport.BringToFront()
    End Sub

    Private Sub xbtExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtExport.Click
        Dim _iCounter As Integer
        Dim _Stringbuilder As New System.Text.StringBuilder
        Dim _sID As String

        _iCounter = 0
        m_bCancel = False
        xtxtImportExport.Clear()
        ' Items may be Integers from generation or import, or Strings from scraping. Each is
        ' converted to a string as it is written out, one per line.
        For Each _sID In xlbxAdIDs.Items
            _Stringbuilder.AppendLine(_sID)
            _iCounter += 1
            xlblCounter.Text = "Exporting: " & _iCounter & "/" & xlbxAdIDs.Items.Count
            Application.DoEvents()
            If m_bCancel Then
                Exit For
            End If
        Next
        xtxtImportExport.Text = _Stringbuilder.ToString
        xlblCounter.Text = ""
        xgbImportExport.BringToFront()
    End Sub

    Private Sub xbtExportNon0PrLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtExportNon0PrLinks.Click
        Dim _Stringbuilder As New System.Text.StringBuilder
        Dim _oListItem As ListViewItem

        m_bCancel = False
        xtxtNon0PrLinks.Clear()
        For Each _oListItem In xlvLinkIDs.Items
            ' Compares the PR text with 0, so only links whose PR is non-zero have their URL
            ' (column 4) exported.
            If _oListItem.SubItems(3).Text <> 0 Then
                _Stringbuilder.AppendLine(_oListItem.SubItems(4).Text)
            End If
            Application.DoEvents()
            If m_bCancel Then
                Exit For
            End If
        Next
        xtxtNon0PrLinks.Text = _Stringbuilder.ToString
        xgrExportNon0PrLinks.BringToFront()
    End Sub

    Private Sub xbtReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbtReturn.Click
        ' Brings the main panel back in front of the PR export panel.
        xgrGetLinks.BringToFront()
    End Sub

End Class
