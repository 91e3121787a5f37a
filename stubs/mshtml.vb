' Stand-in for the mshtml COM library (Internet Explorer's HTML document), which needs Windows.
' It holds the members that ucLoadStocks calls and hands the parsing to HtmlAgilityPack.
' createDocumentFromUrl reads an http address with WebRequest (so http_proxy is honoured) or a file
' from disk, as UTF-8, and the document is complete at once.
Imports System.IO
Imports System.Net
Imports System.Text
Imports HtmlAgilityPack

Namespace Global.mshtml

    Public Interface IHTMLElement
        ReadOnly Property tagName As String
        ReadOnly Property innerText As String
        ReadOnly Property outerHTML As String
        Function getElementsByTagName(ByVal name As String) As IHTMLElementCollection
    End Interface

    Public Interface IHTMLElementCollection
        ReadOnly Property length As Integer
        Function item(ByVal index As Object) As Object
    End Interface

    Public Interface IHTMLDocument2
        ReadOnly Property readyState As String
        ReadOnly Property body As IHTMLElement
        Sub open(ByVal url As String, ByVal name As Object, ByVal features As Object, ByVal replace As Object)
        Sub write(ByVal ParamArray psarray As Object())
        Sub close()
    End Interface

    Public Class HTMLDocument
        Implements IHTMLDocument2, Global.Arrows.ucLoadStocks.IPersistStreamInit

        Private ReadOnly doc As New HtmlAgilityPack.HtmlDocument
        Private ReadOnly written As New StringBuilder

        Public Function createDocumentFromUrl(ByVal url As String, ByVal options As String) As IHTMLDocument2
            Dim html As String
            If url.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse url.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                Using response As WebResponse = WebRequest.Create(url).GetResponse(),
                      reader As New StreamReader(response.GetResponseStream(), Encoding.UTF8)
                    html = reader.ReadToEnd()
                End Using
            Else
                html = File.ReadAllText(url, Encoding.UTF8)
            End If
            Dim result As New HTMLDocument
            result.write(html)
            Return result
        End Function

        Public ReadOnly Property readyState As String Implements IHTMLDocument2.readyState
            Get
                Return "complete"
            End Get
        End Property

        Public ReadOnly Property body As IHTMLElement Implements IHTMLDocument2.body
            Get
                Return New Element(If(doc.DocumentNode.SelectSingleNode("//body"), doc.DocumentNode))
            End Get
        End Property

        Public Sub open(ByVal url As String, ByVal name As Object, ByVal features As Object, ByVal replace As Object) Implements IHTMLDocument2.open
            written.Clear()
            doc.LoadHtml("")
        End Sub

        Public Sub write(ByVal ParamArray psarray As Object()) Implements IHTMLDocument2.write
            For Each part As Object In psarray
                written.Append(Convert.ToString(part))
            Next
            doc.LoadHtml(written.ToString())
        End Sub

        Public Sub close() Implements IHTMLDocument2.close
        End Sub

        Public Sub GetClassID(ByRef pClassID As Guid) Implements Global.Arrows.ucLoadStocks.IPersistStreamInit.GetClassID
            pClassID = GetType(HTMLDocument).GUID
        End Sub

        Public Function IsDirty() As Integer Implements Global.Arrows.ucLoadStocks.IPersistStreamInit.IsDirty
            ' 1 is S_FALSE, so the document always reports itself unchanged, whatever was written.
            Return 1
        End Function

        Public Function Load(ByVal pstm As Runtime.InteropServices.ComTypes.IStream) As Integer Implements Global.Arrows.ucLoadStocks.IPersistStreamInit.Load
            ' The stream is not read, so nothing loads; mshtml would parse HTML from it.
            Return 0
        End Function

        Public Function Save(ByVal pstm As Runtime.InteropServices.ComTypes.IStream, ByVal fClearDirty As Boolean) As Integer Implements Global.Arrows.ucLoadStocks.IPersistStreamInit.Save
            Return 0
        End Function

        Public Function GetSizeMax(ByRef pcbSize As Long) As Integer Implements Global.Arrows.ucLoadStocks.IPersistStreamInit.GetSizeMax
            ' Counts the characters written, not the bytes of a saved stream.
            pcbSize = written.Length
            Return 0
        End Function

        Public Function InitNew() As Integer Implements Global.Arrows.ucLoadStocks.IPersistStreamInit.InitNew
            open("about:blank", Nothing, Nothing, Nothing)
            Return 0
        End Function
    End Class

    Friend Class Element
        Implements IHTMLElement, IHTMLElementCollection

        Private ReadOnly node As HtmlNode
        Private ReadOnly nodes As List(Of HtmlNode)

        Friend Sub New(ByVal node As HtmlNode, Optional ByVal nodes As List(Of HtmlNode) = Nothing)
            Me.node = node
            Me.nodes = nodes
        End Sub

        Public ReadOnly Property tagName As String Implements IHTMLElement.tagName
            Get
                Return node.Name.ToUpperInvariant()
            End Get
        End Property

        Public ReadOnly Property innerText As String Implements IHTMLElement.innerText
            Get
                Return HtmlEntity.DeEntitize(node.InnerText)
            End Get
        End Property

        Public ReadOnly Property outerHTML As String Implements IHTMLElement.outerHTML
            Get
                Return node.OuterHtml
            End Get
        End Property

        Public Function getElementsByTagName(ByVal name As String) As IHTMLElementCollection Implements IHTMLElement.getElementsByTagName
            ' Matches by exact tag name, so "*" finds nothing here, where mshtml returns every
            ' element.
            Return New Element(node, node.Descendants(name.ToLowerInvariant()).ToList())
        End Function

        Public ReadOnly Property length As Integer Implements IHTMLElementCollection.length
            Get
                Return nodes.Count
            End Get
        End Property

        Public Function item(ByVal index As Object) As Object Implements IHTMLElementCollection.item
            ' A name or id, or an index out of range, throws here; mshtml's item looks up names
            ' and gives null past the end.
            Return New Element(nodes(CInt(index)))
        End Function
    End Class

End Namespace
