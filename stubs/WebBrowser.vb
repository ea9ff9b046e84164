' Stand-in for the browser engine behind System.Windows.Forms.WebBrowser (Internet Explorer's), which
' this machine lacks: Mono's WebBrowser has no engine here, so it never raises DocumentCompleted, and
' its HtmlElement.DomElement throws. TNX.vbproj compiles this file into TNX off Windows, where a type
' declared in source takes the place of the referenced one of the same name. It loads a page on a
' worker thread, parses it with AngleSharp and raises Navigated and DocumentCompleted on the control's
' thread, with only the members that xfrmMain and its Designer use. DomElement hands out the mshtml
' stand-ins of mshtml.vb.
Imports AngleSharp
Imports AngleSharp.Dom

Namespace Global.System.Windows.Forms

    Public Class WebBrowser
        Inherits Control

        ''' <summary>Counts the Navigate calls; a page that comes in for an earlier one is dropped.</summary>
        Private m_iNavigation As Integer
        Private m_oDocument As HtmlDocument
        Private m_sDocumentText As String
        ''' <summary>Shows the loaded document's text, so that a person sees which page is loaded.</summary>
        Private ReadOnly m_txtPage As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

        Public Event Navigated As WebBrowserNavigatedEventHandler
        Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler

        Public Sub New()
            Controls.Add(m_txtPage)
        End Sub

        Public ReadOnly Property Document As HtmlDocument
            Get
                Return m_oDocument
            End Get
        End Property

        ''' <summary>The response body exactly as received.</summary>
        Public ReadOnly Property DocumentText As String
            Get
                Return m_sDocumentText
            End Get
        End Property

        Public Sub Navigate(ByVal urlString As String)
            Navigate(urlString, Nothing, Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' Returns at once; the page loads while the caller pumps Application.DoEvents. With postData the
        ''' request is a POST that carries additionalHeaders.
        ''' </summary>
        Public Sub Navigate(ByVal urlString As String, ByVal targetFrameName As String, ByVal postData As Byte(), ByVal additionalHeaders As String)
            Dim _oUrl As New Uri(urlString)
            Dim _iNavigation As Integer

            m_iNavigation += 1
            _iNavigation = m_iNavigation
            Threading.Tasks.Task.Run(Sub() LoadPage(_oUrl, postData, additionalHeaders, _iNavigation))
        End Sub

        ''' <summary>
        ''' Runs on a worker thread. A failed load (unknown host, refused connection, an HTTP error) gives
        ''' the error's text as the document, as a browser shows an error page.
        ''' </summary>
        Private Sub LoadPage(ByVal i_oUrl As Uri, ByVal i_abPostData As Byte(), ByVal i_sHeaders As String, ByVal i_iNavigation As Integer)
            Dim _oClient As New Net.WebClient With {.Encoding = System.Text.Encoding.UTF8}
            Dim _sText As String
            Dim _oDocument As IDocument

            Try
                If i_abPostData Is Nothing Then
                    _sText = _oClient.DownloadString(i_oUrl)
                Else
                    _oClient.Headers.Add(i_sHeaders)
                    _sText = _oClient.Encoding.GetString(_oClient.UploadData(i_oUrl, i_abPostData))
                End If
            Catch ex As Exception
                _sText = ex.Message
            End Try
            _oDocument = BrowsingContext.[New](AngleSharp.Configuration.Default).OpenAsync(Sub(r) r.Content(_sText).Address(i_oUrl)).Result
            Try
                BeginInvoke(New Action(Sub() ShowPage(i_oUrl, _sText, _oDocument, i_iNavigation)))
            Catch ex As InvalidOperationException
                ' The control was disposed before the page came in: nobody waits for it.
            End Try
        End Sub

        Private Sub ShowPage(ByVal i_oUrl As Uri, ByVal i_sText As String, ByVal i_oDocument As IDocument, ByVal i_iNavigation As Integer)
            If i_iNavigation <> m_iNavigation Then Exit Sub
            m_sDocumentText = i_sText
            m_oDocument = New HtmlDocument(i_oDocument)
            m_txtPage.Text = i_sText
            RaiseEvent Navigated(Me, New WebBrowserNavigatedEventArgs(i_oUrl))
            RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(i_oUrl))
        End Sub

    End Class

    Public Class HtmlDocument
        Private ReadOnly m_oDocument As IDocument

        Friend Sub New(ByVal i_oDocument As IDocument)
            m_oDocument = i_oDocument
        End Sub

        Public Function GetElementById(ByVal id As String) As HtmlElement
            Dim _oElement As IElement = m_oDocument.GetElementById(id)

            If _oElement Is Nothing Then Return Nothing
            Return New HtmlElement(_oElement)
        End Function

        Public Function GetElementsByTagName(ByVal tagName As String) As HtmlElementCollection
            Return New HtmlElementCollection(m_oDocument.GetElementsByTagName(tagName))
        End Function
    End Class

    Public Class HtmlElement
        Private ReadOnly m_oElement As IElement

        Friend Sub New(ByVal i_oElement As IElement)
            m_oElement = i_oElement
        End Sub

        Public ReadOnly Property Children As HtmlElementCollection
            Get
                Return New HtmlElementCollection(m_oElement.Children)
            End Get
        End Property

        ''' <summary>The element as the mshtml stand-in of its tag.</summary>
        Public ReadOnly Property DomElement As Object
            Get
                Return mshtml.HTMLGenericElement.Wrap(m_oElement)
            End Get
        End Property
    End Class

    Public Class HtmlElementCollection
        Private ReadOnly m_oElements As IHtmlCollection(Of IElement)

        Friend Sub New(ByVal i_oElements As IHtmlCollection(Of IElement))
            m_oElements = i_oElements
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As HtmlElement
            Get
                Return New HtmlElement(m_oElements(index))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_oElements.Length
            End Get
        End Property
    End Class

End Namespace
