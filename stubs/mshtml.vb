' Stand-in for the mshtml interop types (Internet Explorer's DOM) that xfrmMain reads through
' HtmlElement.DomElement. No registry serves that interop and the engine is not on this machine, so
' TNX.vbproj compiles this file into TNX off Windows, beside the WebBrowser stand-in of WebBrowser.vb.
' The classes wrap AngleSharp's elements, with only the members that xfrmMain calls: early-bound on the
' types it names, late-bound (Strict is off) on the elements it reaches through children.
Imports AngleSharp.Dom
Imports AngleSharp.Html.Dom

Namespace Global.mshtml

    ''' <summary>Any element; the ones the form names by type derive from it.</summary>
    Public Class HTMLGenericElement
        Protected ReadOnly m_oElement As IElement

        Friend Sub New(ByVal i_oElement As IElement)
            m_oElement = i_oElement
        End Sub

        ''' <summary>Wraps an element in the class that stands for its tag.</summary>
        Public Shared Function Wrap(ByVal i_oElement As IElement) As HTMLGenericElement
            Select Case i_oElement.LocalName
                Case "table" : Return New HTMLTable(i_oElement)
                Case "tr" : Return New HTMLTableRow(i_oElement)
                Case "td", "th" : Return New HTMLTableCell(i_oElement)
                Case "input" : Return New HTMLInputElement(i_oElement)
                Case "select" : Return New HTMLSelectElement(i_oElement)
                Case Else : Return New HTMLGenericElement(i_oElement)
            End Select
        End Function

        Public ReadOnly Property children(ByVal index As Integer) As Object
            Get
                Return Wrap(m_oElement.Children(index))
            End Get
        End Property

        Public ReadOnly Property innerText As String
            Get
                Return m_oElement.TextContent
            End Get
        End Property

        Public ReadOnly Property outerHTML As String
            Get
                Return m_oElement.OuterHtml
            End Get
        End Property

        ''' <summary>An anchor's link, made absolute against the page's address.</summary>
        Public ReadOnly Property href As String
            Get
                Return CType(m_oElement, IHtmlAnchorElement).Href
            End Get
        End Property
    End Class

    Public Class HTMLTable
        Inherits HTMLGenericElement

        Friend Sub New(ByVal i_oElement As IElement)
            MyBase.New(i_oElement)
        End Sub

        ''' <summary>The table's own rows, not those of tables nested in it.</summary>
        Public ReadOnly Property rows As HTMLTableRow()
            Get
                Return CType(m_oElement, IHtmlTableElement).Rows.Select(Function(r) New HTMLTableRow(r)).ToArray()
            End Get
        End Property
    End Class

    Public Class HTMLTableRow
        Inherits HTMLGenericElement

        Friend Sub New(ByVal i_oElement As IElement)
            MyBase.New(i_oElement)
        End Sub

        Public ReadOnly Property rowIndex As Integer
            Get
                Return CType(m_oElement, IHtmlTableRowElement).Index
            End Get
        End Property

        Public ReadOnly Property cells(ByVal index As Integer) As HTMLTableCell
            Get
                Return New HTMLTableCell(CType(m_oElement, IHtmlTableRowElement).Cells(index))
            End Get
        End Property
    End Class

    Public Class HTMLTableCell
        Inherits HTMLGenericElement

        Friend Sub New(ByVal i_oElement As IElement)
            MyBase.New(i_oElement)
        End Sub
    End Class

    Public Class HTMLInputElement
        Inherits HTMLGenericElement

        Friend Sub New(ByVal i_oElement As IElement)
            MyBase.New(i_oElement)
        End Sub

        Public ReadOnly Property value As String
            Get
                Return CType(m_oElement, IHtmlInputElement).Value
            End Get
        End Property
    End Class

    Public Class HTMLSelectElement
        Inherits HTMLGenericElement

        Friend Sub New(ByVal i_oElement As IElement)
            MyBase.New(i_oElement)
        End Sub

        Public ReadOnly Property value As String
            Get
                Return CType(m_oElement, IHtmlSelectElement).Value
            End Get
        End Property
    End Class

End Namespace
