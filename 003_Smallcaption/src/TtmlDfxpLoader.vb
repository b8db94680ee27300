' Reads a Timed Text (TTML/DFXP) XML document into a list of caption commands. Each command holds
' its text, a start time in milliseconds and any matching style classes. ParseCaptionData tries
' three ParseCaptions overloads in turn: the root's namespace, then a fixed ttaf1 namespace, then
' a scan of the root element, and keeps the first one that yields captions. Each overload builds
' an id-keyed style table with its matching ParseStyle overload and attaches styles through
' Findclass, using the caption's own key or else the body's style attribute. ParseBegin and
' Intertime turn begin attributes into millisecond starts, and the final list replaces Sami and is
' raised through CaptionLoaded.
Imports System
Imports System.Xml
Imports System.Xml.Linq
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text.RegularExpressions


Public Class TtmlDfxpLoader
    Implements ICaptionPaser

    ''' <summary>
    ''' Backs Sami. ParseCaptionData replaces it with a new list on every call instead of adding to
    ''' the old one.
    ''' </summary>
    Private _sami As New List(Of ICaptionCommand)

    Public Event CaptionLoaded As ICaptionPaser.CaptionLoadedEventHandler Implements ICaptionPaser.CaptionLoaded

    ''' <summary>
    ''' Each fallback runs only when the previous attempt produced no captions. A document that
    ''' matches its root namespace never reaches the fixed-namespace or element-scan paths.
    ''' </summary>
    Public Sub ParseCaptionData(data As System.IO.StringReader) Implements ICaptionPaser.ParseCaptionData
        Try
            Dim xdoc = XDocument.Load(data)
            ' The first item of DescendantsAndSelf is the root itself, so xns is the root
            ' element's namespace. A root with no namespace gives the empty namespace.
            Dim xns = xdoc.Root.DescendantsAndSelf().Select(Function(x) x.Name.Namespace).First
            Sami = ParseCaptions(xdoc, xns)
            If Sami.Count <= 0 Then Sami = ParseCaptions(xdoc)
            ' The element scan reads begin with TimeSpan.Parse, so a malformed time on this path
            ' throws out of ParseCaptionData instead of being skipped.
            If Sami.Count <= 0 Then Sami = ParseCaptions(xdoc.Elements.First())

            If Sami.Count > 0 Then
                ' Walking backward keeps RemoveAt from shifting entries not yet checked. A p
                ' holding only a line-break element has an empty Value and is dropped here.
                For i = Sami.Count - 1 To 0 Step -1
                    If Sami(i).Caption.Trim = "" Then Sami.RemoveAt(i)
                Next
            End If

            ' Any exception thrown above goes on to the caller, so listeners get no
            ' CaptionLoaded event at all for that document.
            RaiseEvent CaptionLoaded(Sami)
        Catch ex As Exception
            ' A bare Throw passes the exception on with its original stack trace.
            Throw
        End Try

    End Sub

    Public Property Sami() As List(Of ICaptionCommand) Implements ICaptionPaser.Sami
        Get
            Return _sami
        End Get
        Set(ByVal value As List(Of ICaptionCommand))
            _sami = value
        End Set

    End Property

    ''' <summary>
    ''' Namespace-aware path: p elements under body/div in ns become captions, get their styles
    ''' attached, and are then sorted by start.
    ''' </summary>
    Private Function ParseCaptions(xdoc As XDocument, ns As XNamespace) As List(Of ICaptionCommand)
        ' This call sits outside any Try. A repeated style id makes SortedList.Add throw, which
        ' aborts the whole load.
        Dim cssstyle As SortedList(Of String, IStyleClass) = ParseStyle(xdoc, ns)
        Dim idx As String = String.Empty
        ' This query is deferred. It runs at ToList below, outside the inner Try. A p without a
        ' begin attribute, or with a time that cannot be read, is skipped.
        Dim captionCommands As IEnumerable(Of ICaptionCommand) = From node In xdoc.Descendants(ns + "body").Descendants(ns + "div").Descendants(ns + "p")
                                Let beginTime = ParseBegin(node.Attribute("begin"))
                                Where beginTime.HasValue
                                Select New CaptionCommand With _
                                        {
                                        .Caption = node.Value,
                                        .Start = Intertime(beginTime.Value),
                                        .Id = If(node.Attribute("style") IsNot Nothing, node.Attribute("style").Value.ToString, "")
                                        }

        ' The first body that carries any attribute supplies the default style key idx for
        ' captions without their own style. If that body has attributes but no style, idx stays
        ' empty and no default applies.
        Dim linqQuery = From item In xdoc.Descendants(ns + "body")
                        Where item.HasAttributes
                        Select item

        If linqQuery.Count > 0 Then
            For Each attribut In linqQuery(0).Attributes
                ' The string converts to an XName with no namespace, so only an unqualified style
                ' attribute matches.
                If attribut.Name = "style" Then
                    idx = attribut.Value
                End If
            Next
        End If


        Dim _caplist As List(Of ICaptionCommand) = captionCommands.ToList

        Try
            If _caplist.Count > 0 Then
                ' On this path Id holds the p's style attribute. For example, a p with style="s1"
                ' receives style s1 and not the body's default as well.
                For i = 0 To captionCommands.Count - 1
                    If _caplist(i).Id = "" Then
                        If idx <> String.Empty Then
                            _caplist(i).cssstyle = Findclass(cssstyle, idx, _caplist(i).cssstyle)
                        End If
                    Else
                        _caplist(i).cssstyle = Findclass(cssstyle, _caplist(i).Id, _caplist(i).cssstyle)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try

        ' List.Sort is not stable, so two captions with the same start can swap relative to
        ' document order.
        _caplist.Sort(Function(ByVal elementA As ICaptionCommand, ByVal elementB As ICaptionCommand) elementA.Start.CompareTo(elementB.Start))

        Return _caplist
    End Function

    ''' <summary>
    ''' Works like the namespace-aware path, but body/div/p are fixed to the ttaf1 namespace. There
    ''' is no sort, so captions keep document order.
    ''' </summary>
    Private Function ParseCaptions(xdoc As XDocument) As List(Of ICaptionCommand)
        Dim cssstyle As SortedList(Of String, IStyleClass) = ParseStyle(xdoc)
        Dim idx As String = String.Empty
        Dim captionCommands As IEnumerable(Of ICaptionCommand) = From node In xdoc.Descendants(XName.Get("body", "http://www.w3.org/2006/10/ttaf1")).Descendants(XName.Get("div", "http://www.w3.org/2006/10/ttaf1")).Descendants(XName.Get("p", "http://www.w3.org/2006/10/ttaf1"))
                                Let beginTime = ParseBegin(node.Attribute(XName.Get("begin", "")))
                                Where beginTime.HasValue
                                Select New CaptionCommand With _
                                        {
                                        .Caption = node.Value,
                                        .Start = Intertime(beginTime.Value),
                                        .Id = If(node.Attribute("style") IsNot Nothing, node.Attribute("style").Value.ToString, "")
                                        }

        Dim linqQuery = From item In xdoc.Descendants(XName.Get("body", "http://www.w3.org/2006/10/ttaf1"))
                        Where item.HasAttributes
                        Select item

        If linqQuery.Count > 0 Then
            For Each attribut In linqQuery(0).Attributes
                If attribut.Name = "style" Then
                    idx = attribut.Value
                End If
            Next
        End If


        Dim _caplist As List(Of ICaptionCommand) = captionCommands.ToList

        Try
            If _caplist.Count > 0 Then
                For i = 0 To captionCommands.Count - 1
                    If _caplist(i).Id = "" Then
                        If idx <> String.Empty Then
                            _caplist(i).cssstyle = Findclass(cssstyle, idx, _caplist(i).cssstyle)
                        End If
                    Else
                        _caplist(i).cssstyle = Findclass(cssstyle, _caplist(i).Id, _caplist(i).cssstyle)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try


        Return _caplist
    End Function

    ''' <summary>
    ''' Element scan: p elements in the ttaf1 namespace anywhere under xelm, with styles read from
    ''' style elements in the styling namespace. Unlike the other paths, a p without a begin-like
    ''' attribute is still kept, with CaptionCommand's default Start.
    ''' </summary>
    Private Function ParseCaptions(xelm As XElement) As List(Of ICaptionCommand)
        Dim idx As String = [String].Empty
        Dim linqlink = From Link In xelm.Descendants(XName.Get("p", "http://www.w3.org/2006/10/ttaf1"))
        Dim sstylecss = From styling In xelm.Descendants(XName.Get("style", "http://www.w3.org/2006/04/ttaf1#styling"))
        Dim metajoin = From metas In xelm.Descendants(XName.Get("title", "http://www.w3.org/2006/10/ttaf1#metadata"))
        Dim linqbody = From bodys In xelm.Descendants(XName.Get("body", "http://www.w3.org/2006/10/ttaf1"))


        If linqbody.Count > 0 Then
            For Each attribut In linqbody(0).Attributes
                If attribut.Name = "style" Then
                    idx = attribut.Value
                End If
            Next
        End If


        Dim work As New List(Of ICaptionCommand)

        If linqlink.Count > 0 Then
            For Each nodeinfo As XElement In linqlink
                Dim Item As New CaptionCommand
                For Each attributet In nodeinfo.Attributes
                    Select Case attributet.Name
                        Case "id"
                            ' The p's id is recorded as its style key only when the body has a
                            ' default style. When the body has no style, every caption on this
                            ' path stays unstyled.
                            If idx <> String.Empty Then
                                If Item.Id = "" Then Item.Id = attributet.Value
                            End If
                        ' Only these exact unqualified names match, so "BeGin" is ignored.
                        ' TimeSpan.Parse accepts clock values such as 00:00:05.5 but throws on a
                        ' unit value such as 5s.
                        Case "start", "Start", "begin", "Begin", "BEGIN"
                            Item.Start = Intertime(TimeSpan.Parse(attributet.Value.ToString()))
                        ' Style attributes are matched here but have no effect on this path.
                        Case "style", "Style"
                    End Select
                Next
                Item.Caption = nodeinfo.Value
                work.Add(Item)
            Next
        End If

        ' ParseStyle is inside this Try, so a repeated style id leaves every caption of this path
        ' without styles instead of failing the load.
        Try
            Dim csslis As SortedList(Of String, IStyleClass) = ParseStyle(sstylecss)
            If work.Count > 0 Then
                For VarI = 0 To work.Count - 1
                    If work(VarI).Id = "" Then
                        If idx <> String.Empty Then
                            work(VarI).cssstyle = Findclass(csslis, idx, work(VarI).cssstyle)
                        End If
                    Else
                        work(VarI).cssstyle = Findclass(csslis, work(VarI).Id, work(VarI).cssstyle)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try


        Return work

    End Function

    ''' <summary>
    ''' Collects head/styling/style elements in the ttaf1 namespace into a table keyed by each
    ''' style's id. Attribute names have the styling namespace stripped, so a color attribute in
    ''' that namespace is stored as color. Names in other namespaces keep their braced namespace, so
    ''' only an unqualified id attribute can supply the key.
    ''' </summary>
    Private Function ParseStyle(xdoc As XDocument) As SortedList(Of String, IStyleClass)
        Dim Sumlist As New SortedList(Of String, IStyleClass)
        Dim topstylelist = From classes In xdoc.Descendants(XName.Get("head", "http://www.w3.org/2006/10/ttaf1")).Descendants(XName.Get("styling", "http://www.w3.org/2006/10/ttaf1")).Descendants(XName.Get("style", "http://www.w3.org/2006/10/ttaf1"))

        If topstylelist.Count > 0 Then
            For Each b As XElement In topstylelist
                If b.Attributes.Count > 0 Then
                    Dim cssstyle As New StyleClass
                    For Each attrib As XAttribute In b.Attributes
                        cssstyle.Typecss = IStyleClass.CssType.ttaf1styling
                        cssstyle.Attributes.Add(attrib.Name.ToString.Replace("{http://www.w3.org/2006/04/ttaf1#styling}", ""), attrib.Value)
                    Next
                    If cssstyle.Attributes("id") <> Nothing Then
                        Sumlist.Add(cssstyle.Attributes("id"), cssstyle)
                    End If
                End If
            Next
        End If

        Return Sumlist
    End Function


    ''' <summary>
    ''' Builds the same id-keyed table from head/styling/style elements in the namespace passed in.
    ''' </summary>
    Private Function ParseStyle(xdoc As XDocument, ns As XNamespace) As SortedList(Of String, IStyleClass)
        Dim Sumlist As New SortedList(Of String, IStyleClass)
        Dim topstylelist = From classes In xdoc.Descendants(ns + "head").Descendants(ns + "styling").Descendants(ns + "style")

        If topstylelist.Count > 0 Then
            For Each b As XElement In topstylelist
                If b.Attributes.Count > 0 Then
                    Dim cssstyle As New StyleClass
                    For Each attrib As XAttribute In b.Attributes
                        cssstyle.Typecss = IStyleClass.CssType.ttaf1styling
                        cssstyle.Attributes.Add(attrib.Name.ToString.Replace("{http://www.w3.org/2006/04/ttaf1#styling}", ""), attrib.Value)
                    Next
                    If cssstyle.Attributes("id") <> Nothing Then
                        Sumlist.Add(cssstyle.Attributes("id"), cssstyle)
                    End If
                End If
            Next
        End If

        Return Sumlist
    End Function

    ''' <summary>
    ''' Builds the same table from style elements the caller has already selected, as the element
    ''' scan does.
    ''' </summary>
    Private Function ParseStyle(xElm As IEnumerable(Of XElement)) As SortedList(Of String, IStyleClass)
        Dim Sumlist As New SortedList(Of String, IStyleClass)
        Dim topstylelist = xElm


        If topstylelist.Count > 0 Then
            For Each b As XElement In topstylelist
                If b.Attributes.Count > 0 Then
                    Dim cssstyle As New StyleClass
                    For Each attrib As XAttribute In b.Attributes
                        cssstyle.Typecss = IStyleClass.CssType.ttaf1styling
                        cssstyle.Attributes.Add(attrib.Name.ToString.Replace("{http://www.w3.org/2006/04/ttaf1#styling}", ""), attrib.Value)
                    Next
                    If cssstyle.Attributes("id") <> Nothing Then
                        Sumlist.Add(cssstyle.Attributes("id"), cssstyle)
                    End If
                End If
            Next
        End If

        Return Sumlist
    End Function


    ''' <summary>
    ''' Looks up key and appends the style found to lis, then returns lis. A missing key makes the
    ''' indexer throw KeyNotFoundException, which is swallowed, so lis comes back unchanged. A style
    ''' with no attributes is not appended.
    ''' </summary>
    Private Function Findclass(css As SortedList(Of String, IStyleClass), key As String, lis As List(Of IStyleClass)) As List(Of IStyleClass)
        Try
            Dim cssstyle As New StyleClass
            cssstyle = CType(css(key), StyleClass)
            If Not IsNothing(cssstyle) Then
                If cssstyle.Attributes.Count > 0 Then lis.Add(cssstyle)
            End If
        Catch ex As Exception
        End Try
        Return lis
    End Function

    ''' <summary>
    ''' Returns Nothing for a missing or unreadable value, and the query callers then skip that p.
    ''' TimeSpan.TryParse handles clock forms, e.g. 00:00:05.500 gives 5.5 s, and it reads a bare
    ''' number such as 5 as days. Otherwise a number with a unit suffix is tried: 12.5s gives 12.5
    ''' s, and 1500ms gives 1.5 s through Case Else.
    ''' </summary>
    Private Function ParseBegin(attr As XAttribute) As TimeSpan?
        If attr Is Nothing Then Return Nothing
        Dim v As String = attr.Value.Trim()
        Dim t As TimeSpan
        If TimeSpan.TryParse(v, t) Then Return t
        ' Backtracking lets "ms" match after "m" fails at the end anchor. Unit forms not listed
        ' here, such as frames or ticks, return Nothing.
        Dim m = Regex.Match(v, "^(\d+(?:\.\d+)?)(h|m|s|ms)$")
        If Not m.Success Then Return Nothing
        Dim n As Double = Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
        Select Case m.Groups(2).Value
            Case "h" : Return TimeSpan.FromHours(n)
            Case "m" : Return TimeSpan.FromMinutes(n)
            Case "s" : Return TimeSpan.FromSeconds(n)
            Case Else : Return TimeSpan.FromMilliseconds(n)
        End Select
    End Function

    ''' <summary>
    ''' Rounds to tenths of a second before converting to milliseconds, e.g. 1.26 s becomes 1.3 and
    ''' then 1300. Times past Int32.MaxValue milliseconds make CInt throw OverflowException.
    ''' </summary>
    Private Function Intertime(tid As TimeSpan) As Integer
        Dim Rund As Double = Math.Round(tid.TotalSeconds, 1)
        Return CInt(Rund * 1000)
    End Function

    ''' <summary>
    ''' Returns the element's inner markup with every tag replaced by one space, e.g. a&lt;br/&gt;b
    ''' gives "a b". The lazy match ends each replacement at the first closing bracket.
    ''' </summary>
    Private Function ReadInnerXML(parent As XElement) As String
        Dim reader As XmlReader = parent.CreateReader()
        reader.MoveToContent()
        Dim rstr As String = reader.ReadInnerXml()
        rstr = Regex.Replace(rstr, "<.+?>", " ")
        Return rstr
    End Function

End Class
