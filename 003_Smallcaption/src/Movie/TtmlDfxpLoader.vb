' Turns a TTML/DFXP caption document, read from a StringReader, into a list of timed caption
' commands, attaches matching style definitions to each one, and hands the result out through the
' CaptionLoaded event. ParseCaptionData drives the work and tries three ParseCaptions overloads in
' turn, stopping at the first that returns any caption: the root element's own namespace, then a
' fixed ttaf1 namespace, then a looser attribute-by-attribute walk of the root element. Each
' overload pairs with a ParseStyle overload that builds a style table keyed by id, and Findclass
' appends the matching style to a caption's cssstyle list. Intertime turns times into integer
' milliseconds. Afterwards missing or inverted end times are filled in and blank captions are
' dropped before the list is stored in Sami and raised.
Imports System.IO
Imports System.Xml
Imports System.Text.RegularExpressions

Namespace Movie
Public Class TtmlDfxpLoader
    Implements ICaptionPaser
    ''' <summary>
    ''' Raised once for each successful ParseCaptionData call, after end times are repaired and
    ''' blank captions are removed.
    ''' </summary>
    Public Event CaptionLoaded(ByVal caption As List(Of ICaptionCommand)) Implements ICaptionPaser.CaptionLoaded

    ''' <summary>
    ''' Holds the list from the latest parse; each ParseCaptionData call replaces it with a new list
    ''' rather than adding to the old one.
    ''' </summary>
    Private _sami As New List(Of ICaptionCommand)

    ''' <summary>
    ''' Actual initiation of creating commands for caption
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks></remarks>
    Public Sub ParseCaptionData(ByVal data As System.IO.StringReader) Implements ICaptionPaser.ParseCaptionData
        Try
            'variabel initiering
            Dim xdoc As XDocument = XDocument.Load(data)
            ' The first node from DescendantsAndSelf is the root itself, so xns is the root
            ' element's namespace, which the first attempt uses for body, div, p and the head
            ' styles.
            Dim xns As XNamespace = xdoc.Root.DescendantsAndSelf _
                .Select(Function(x As XElement) x.Name.Namespace).First
            ' Each fallback runs only when the one before it found no paragraphs. The first two
            ' skip a paragraph without a readable "begin"; any other exception (an "end" or "dur"
            ' TimeSpan.Parse rejects, a duplicate style id) jumps straight to the Catch, so the
            ' later fallbacks are skipped.
            Sami = ParseCaptions(xdoc, xns)
            If Sami.Count <= 0 Then
                Sami = ParseCaptions(xdoc)
            End If
            If Sami.Count <= 0 Then
                Sami = ParseCaptions(xdoc.Elements.First())
            End If

            If Sami.Count > 0 Then
                ' End times are repaired before blank captions are removed, so a blank caption's
                ' Start can still become the End of the caption before it. For example, captions
                ' starting at 1000 (End -1) and 3000 give the first one End = 3000, and a final
                ' caption at 5000 with End -1 gets 6500.
                For i = 0 To Sami.Count - 1
                    If i = Sami.Count - 1 Then
                        If (Sami(i).End <= Sami(i).Start) Then
                            ' The last caption has no successor, so it gets a fixed 1500 ms.
                            Sami(i).End = Sami(i).Start + 1500
                        End If
                    Else
                        If (Sami(i).End <= Sami(i).Start) Then
                            ' Depends on order: the first overload returns the list sorted by
                            ' Start, but the other two keep document order, so the next Start can
                            ' also lie before this one.
                            Sami(i).End = Sami(i + 1).Start
                        End If
                    End If
                Next
                ' Walking backwards keeps RemoveAt from shifting the indices not yet visited.
                For i = Sami.Count - 1 To 0 Step -1
                    ' Caption holds only the paragraph's text, so a paragraph with only
                    ' whitespace, or only markup and no text, is dropped.
                    If (Sami(i).Caption.Trim = "") Then
                        Sami.RemoveAt(i)
                    End If
                Next
            End If

            ' Listeners receive the same list instance that Sami holds. If anything above throws,
            ' no event is raised and the exception goes on to the caller.
            RaiseEvent CaptionLoaded(Sami)
        Catch ex As Exception
            ' Rethrows with the original stack trace, so the caller sees the same exception it
            ' would see without the Try.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Collection items building
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Sami() As List(Of ICaptionCommand) Implements ICaptionPaser.Sami
        Get
            Return _sami
        End Get
        Set(ByVal value As List(Of ICaptionCommand))
            ' Setting replaces the list outright; ParseCaptionData itself goes through this setter
            ' on each attempt.
            _sami = value
        End Set
    End Property

    ''' <summary>
    ''' Parse captions based on given namespace(w3 or www.w3....)
    ''' </summary>
    ''' <param name="xdoc"></param>
    ''' <param name="ns"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ParseCaptions(ByVal xdoc As XDocument, ByVal ns As XNamespace) As List(Of ICaptionCommand)
        ' Styles are read from head/styling/style in the same namespace ns, so a document whose
        ' styles sit in another namespace yields an empty table here.
        Dim _SortedStyles = ParseStyle(xdoc, ns) '<- parsing styles
        ' The query is deferred: it runs when ToList is called and again at Captions.Count below.
        ' Only p elements inside body/div are read, Caption is the joined text of all descendants
        ' (a br adds no space), Id carries the style attribute, and End falls back from end to
        ' begin+dur to -1, which the repair in ParseCaptionData later fills.
        Dim Captions As IEnumerable(Of ICaptionCommand) = (From item In xdoc.Descendants(ns + "body").Descendants(ns + "div").Descendants(ns + "p") _
                       Where item.Attribute("begin") IsNot Nothing AndAlso TimeSpan.TryParse(item.Attribute("begin").Value, Nothing) _
                       Select New CaptionCommand With { _
                        .Caption = item.Value, _
                        .Start = Intertime(System.TimeSpan.Parse(item.Attribute("begin").Value.ToString)), _
                                    .Id = If(Not item.Attribute("style") Is Nothing, _
                               item.Attribute("style").Value.ToString, _
                               ""), _
                                    .End = If(Not item.Attribute("end") Is Nothing, _
                                   Intertime(System.TimeSpan.Parse(item.Attribute("end").Value.ToString)), _
                                   If(Not item.Attribute("dur") Is Nothing, _
                                   Intertime(System.TimeSpan.Parse(item.Attribute("begin").Value.ToString) + System.TimeSpan.Parse(item.Attribute("dur").Value.ToString)), _
                                   -1))})

        ' Only the first body element that has any attributes is checked; its unqualified style
        ' attribute becomes the default style for paragraphs that name none.
        Dim _bodestylecheck = From bodstyle In xdoc.Descendants(ns + "body") _
                             Select bodstyle Where bodstyle.HasAttributes

        Dim _commonstyle As String = String.Empty

        If _bodestylecheck.Count > 0 Then
            For Each attr In _bodestylecheck(0).Attributes()
                If attr.Name = "style" Then
                    _commonstyle = attr.Value
                End If
            Next
        End If

        ' A paragraph without "begin", or with a begin TimeSpan.Parse cannot read, was skipped
        ' above; an unreadable "end" or "dur" still throws here, outside the Try.
        Dim toList = Captions.ToList

        ' An exception in this loop stops the remaining style assignments but is swallowed, and
        ' the captions are still returned.
        Try
            If toList.Count > 0 Then
                ' Captions.Count runs the query again on the unchanged document, so it equals
                ' toList.Count.
                For z = 0 To Captions.Count - 1
                    ' A paragraph's own style wins; the body style is used only when the paragraph
                    ' has none.
                    If toList(z).Id = "" Then
                        If (_commonstyle <> String.Empty) Then
                            toList(z).cssstyle = Findclass(_SortedStyles, _commonstyle, toList(z).cssstyle)
                        End If

                    Else
                        toList(z).cssstyle = Findclass(_SortedStyles, toList(z).Id, toList(z).cssstyle)
                    End If
                Next
            End If
        Catch ex As Exception

        End Try

        ' Sorting by Start lets the end-time repair take the next caption's Start; List.Sort is
        ' not stable, so captions with equal Start may swap places.
        toList.Sort(Function(elementA, elementB) elementA.Start.CompareTo(elementB.Start))

        Return toList
    End Function

    ''' <summary>
    ''' Parse if there is no defined namespace of the file
    ''' </summary>
    ''' <param name="xdoc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ParseCaptions(ByVal xdoc As XDocument) As List(Of ICaptionCommand)
        ' Same steps as the namespaced overload, but with the ttaf1 2006/10 namespace fixed; it
        ' runs when the root's own namespace found nothing.
        Dim _SortedStyles = ParseStyle(xdoc)
        Dim Captions As IEnumerable(Of ICaptionCommand) = (From item In xdoc.Descendants(XName.[Get]("body", "http://www.w3.org/2006/10/ttaf1")).Descendants(XName.[Get]("div", "http://www.w3.org/2006/10/ttaf1")).Descendants(XName.[Get]("p", "http://www.w3.org/2006/10/ttaf1")) _
                       Where item.Attribute("begin") IsNot Nothing AndAlso TimeSpan.TryParse(item.Attribute("begin").Value, Nothing) _
                       Select New CaptionCommand With { _
                        .Caption = item.Value, _
                        .Start = Intertime(System.TimeSpan.Parse(item.Attribute("begin").Value.ToString)), _
                                    .Id = If(Not item.Attribute("style") Is Nothing, _
                               item.Attribute("style").Value.ToString, _
                               ""), _
                                    .End = If(Not item.Attribute("end") Is Nothing, _
                                   Intertime(System.TimeSpan.Parse(item.Attribute("end").Value.ToString)), _
                                   If(Not item.Attribute("dur") Is Nothing, _
                                   Intertime(System.TimeSpan.Parse(item.Attribute("begin").Value.ToString) + System.TimeSpan.Parse(item.Attribute("dur").Value.ToString)), _
                                   -1))})

        Dim _bodestylecheck = From bodstyle In xdoc.Descendants(XName.[Get]("body", "http://www.w3.org/2006/10/ttaf1")) _
                             Select bodstyle Where bodstyle.HasAttributes
        Dim _commonstyle As String = String.Empty

        If _bodestylecheck.Count > 0 Then
            For Each attr In _bodestylecheck(0).Attributes()
                If attr.Name = "style" Then
                    _commonstyle = attr.Value
                End If
            Next
        End If

        Dim toList = Captions.ToList
        Try
            If toList.Count > 0 Then
                For z = 0 To Captions.Count - 1
                    If toList(z).Id = "" Then
                        If (_commonstyle <> String.Empty) Then
                            toList(z).cssstyle = Findclass(_SortedStyles, _commonstyle, toList(z).cssstyle)
                        End If

                    Else
                        toList(z).cssstyle = Findclass(_SortedStyles, toList(z).Id, toList(z).cssstyle)
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
        ' Unlike the namespaced overload, this list is not sorted and stays in document order.
        Return toList
    End Function

    ''' <summary>
    ''' Last effort to parse the data
    ''' </summary>
    ''' <param name="xelm"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ParseCaptions(ByVal xelm As XElement) As List(Of ICaptionCommand)
        Dim _SortedStyles As Collections.Generic.SortedList(Of String, IStyleClass)
        Dim _commonstyle As String = String.Empty
        Dim caption As List(Of ICaptionCommand)

        ' Finds p anywhere under the element, not only inside body/div, and keeps paragraphs that
        ' have no begin at all.
        Dim _paragraph = From Link In xelm.Descendants(XName.Get("p", "http://www.w3.org/2006/10/ttaf1")) _
                       Select Link
        ' Styles here are matched in the #styling namespace anywhere under the element, not under
        ' head/styling as in the other overloads.
        Dim _styling = From styling In xelm.Descendants(XName.Get("style", "http://www.w3.org/2006/04/ttaf1#styling")) _
                         Select styling
        Dim _metadata = From metas In xelm.Descendants(XName.Get("title", "http://www.w3.org/2006/10/ttaf1#metadata")) _
                         Select metas
        Dim _bodystyles = From bodys In xelm.Descendants(XName.Get("body", "http://www.w3.org/2006/10/ttaf1")) _
                      Select bodys

        ' Only the first body element's unqualified style attribute is read as the default style.
        If _bodystyles.Count > 0 Then
            For Each attris In _bodystyles(0).Attributes()
                If attris.Name = "style" Then
                    _commonstyle = attris.Value
                End If
            Next
        End If
        caption = New List(Of ICaptionCommand)
        If _paragraph.Count > 0 Then

            For Each item In _paragraph
                Dim captionCommand = New CaptionCommand

                For Each attr In item.Attributes()
                    ' A paragraph id is taken as the style lookup key only when the body names a
                    ' default style; that id then overrides the default in the loop below.
                    If attr.Name = "id" Then
                        If (_commonstyle <> String.Empty) Then
                            If (captionCommand.Id = "") Then
                                captionCommand.Id = attr.Value
                            End If
                        End If

                    ElseIf attr.Name = "start" Or attr.Name = "Start" Or attr.Name = "begin" Or attr.Name = "Begin" Or attr.Name = "BEGIN" Then
                        ' Each of these begin spellings is accepted. A value TimeSpan.Parse
                        ' rejects throws, and since there is no Try here, it goes through
                        ' ParseCaptionData to the caller.
                        captionCommand.Start = Intertime(System.TimeSpan.Parse(attr.Value.ToString))
                    ElseIf attr.Name = "style" Or attr.Name = "Style" Then

                    ElseIf attr.Name = "dur" Or attr.Name = "Dur" Or _
                     attr.Name = "DUR" Then
                        ' dur is added to whatever Start holds when it is read, so begin must come
                        ' before dur in the attribute order. For example, begin 00:00:02 followed
                        ' by dur 00:00:01.5 gives 2000 + 1500 = 3500.
                        captionCommand.End = captionCommand.Start + Intertime(System.TimeSpan.Parse(attr.Value.ToString))
                    ElseIf attr.Name = "end" Or attr.Name = "End" Or _
                     attr.Name = "END" Then
                        captionCommand.End = Intertime(System.TimeSpan.Parse(attr.Value.ToString))
                    End If
                Next

                captionCommand.Caption = item.Value
                caption.Add(captionCommand)
            Next
        End If

        Try
            'Parsing List
            _SortedStyles = ParseStyle(_styling)

            If caption.Count > 0 Then
                For x = 0 To caption.Count - 1
                    If caption(x).Id = "" Then
                        If (_commonstyle <> String.Empty) Then
                            caption(x).cssstyle = Findclass(_SortedStyles, _commonstyle, caption(x).cssstyle)
                        End If
                    Else
                        caption(x).cssstyle = Findclass(_SortedStyles, caption(x).Id, caption(x).cssstyle)
                    End If
                Next
            End If

        Catch ex As Exception

        End Try

        Return caption
    End Function

    ''' <summary>
    ''' Parsing document for style-sheets which returns as lookup list to search faster
    ''' </summary>
    ''' <param name="xdoc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ParseStyle(ByVal xdoc As XDocument) As SortedList(Of String, IStyleClass)
        Dim _stylecssList As New Collections.Generic.SortedList(Of String, IStyleClass)
        Dim _BodyStyles = From Link In xdoc.Descendants(XName.Get("head", "http://www.w3.org/2006/10/ttaf1")).Descendants(XName.Get("styling", "http://www.w3.org/2006/10/ttaf1")).Descendants(XName.[Get]("style", "http://www.w3.org/2006/10/ttaf1")) _
                                     Select Link
        ' A style element with no attributes is skipped; one without a plain id attribute is built
        ' but never stored.
        If _BodyStyles.Count > 0 Then
            For Each elmstyle In _BodyStyles
                If elmstyle.Attributes().Count > 0 Then
                    Dim _temp As New StyleClass
                    For Each attr In elmstyle.Attributes
                        _temp.Typecss = IStyleClass.CssType.ttaf1styling
                        ' For qualified names attr.Name.ToString gives {namespace}local, and only
                        ' the ttaf1 2006/04 #styling namespace is stripped. So tts:color becomes
                        ' color, while xml:id keeps its braces and fails the id check below.
                        _temp.Attributes.Add(attr.Name.ToString.Replace("{http://www.w3.org/2006/04/ttaf1#styling}", ""), attr.Value)
                    Next
                    If _temp.Attributes.ContainsKey("id") Then
                        ' SortedList.Add throws on a duplicate id. In the namespaced path that
                        ' exception goes on through ParseCaptionData, and nothing is loaded.
                        _stylecssList.Add(_temp.Attributes("id"), _temp)
                    End If
                End If
            Next
        End If

        Return _stylecssList
    End Function

    ''' <summary>
    ''' Parsing document for style-sheets which returns as lookup list to search faster
    ''' </summary>
    ''' <param name="xdoc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ParseStyle(ByVal xdoc As XDocument, ByVal ns As XNamespace) As SortedList(Of String, IStyleClass)
        Dim _stylecssList As New Collections.Generic.SortedList(Of String, IStyleClass)
        ' Elements come from the document's own namespace, but the attribute prefix stripped is
        ' still the fixed #styling one.
        Dim _BodyStyles = From Link In xdoc.Descendants(ns + "head").Descendants(ns + "styling").Descendants(ns + "style") _
                                     Select Link
        If _BodyStyles.Count > 0 Then
            For Each elmstyle In _BodyStyles
                If elmstyle.Attributes().Count > 0 Then
                    Dim _temp As New StyleClass
                    For Each attr In elmstyle.Attributes
                        _temp.Typecss = IStyleClass.CssType.ttaf1styling
                        _temp.Attributes.Add(attr.Name.ToString.Replace("{http://www.w3.org/2006/04/ttaf1#styling}", ""), attr.Value)
                    Next
                    If _temp.Attributes.ContainsKey("id") Then
                        _stylecssList.Add(_temp.Attributes("id"), _temp)
                    End If
                End If
            Next
        End If

        Return _stylecssList
    End Function

    ''' <summary>
    ''' Formatting style-lib and grabbing only necessary items
    ''' </summary>
    ''' <param name="xElm"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ParseStyle(ByVal xElm As IEnumerable(Of XElement)) As SortedList(Of String, IStyleClass)
        Dim _stylecssList As New Collections.Generic.SortedList(Of String, IStyleClass)
        ' Takes already-selected style elements, so it does not check where they sit in the
        ' document.
        Dim _BodyStyles = xElm
        If _BodyStyles.Count > 0 Then
            For Each elmstyle In _BodyStyles
                If elmstyle.Attributes().Count > 0 Then
                    Dim _temp As New StyleClass
                    For Each attr In elmstyle.Attributes
                        _temp.Typecss = IStyleClass.CssType.ttaf1styling
                        _temp.Attributes.Add(attr.Name.ToString.Replace("{http://www.w3.org/2006/04/ttaf1#styling}", ""), attr.Value)
                    Next
                    If _temp.Attributes.ContainsKey("id") Then
                        _stylecssList.Add(_temp.Attributes("id"), _temp)
                    End If
                End If
            Next
        End If

        Return _stylecssList
    End Function

    ''' <summary>
    ''' Search class according to element in body
    ''' </summary>
    ''' <param name="css"></param>
    ''' <param name="key"></param>
    ''' <param name="lis"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Findclass(ByVal css As Collections.Generic.SortedList(Of String, IStyleClass), ByVal key As String, ByVal lis As List(Of IStyleClass)) As List(Of IStyleClass)
        Try
            Dim _optimized As New StyleClass
            ' The SortedList indexer throws for an unknown key, and the Catch then returns lis
            ' unchanged, so a caption that names a missing style simply gets none. Because the
            ' entry is assigned to a StyleClass variable, an IStyleClass of another type also ends
            ' in the Catch.
            _optimized = css(key)
            If Not IsNothing(_optimized) Then
                If _optimized.Attributes.Count > 0 Then
                    ' Appends to the caller's list and returns that same list, so assigning the
                    ' result back to cssstyle keeps earlier entries; if lis is Nothing, the Add
                    ' throws and Nothing is returned.
                    lis.Add(_optimized)
                End If
            End If
        Catch e As Exception

        End Try
        Return lis
    End Function


    ''' <summary>
    ''' Formatting timer intervals
    ''' </summary>
    ''' <param name="tid"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Intertime(ByVal tid As TimeSpan) As Integer
        Dim time As Integer
        Dim doubleTime As Double

        ' Rounds to tenths of a second before scaling: 00:00:01.234 gives 1.2 and then 1200 ms,
        ' and 00:00:01.26 gives 1300.
        doubleTime = Math.Round(tid.TotalSeconds, 1)
        ' The Double is converted to Integer by rounding to nearest, which absorbs small floating
        ' error after the multiply; spans longer than Integer.MaxValue milliseconds overflow here.
        time = doubleTime * 1000
        Return time
    End Function

    ''' <summary>
    ''' Reading the inner most texts in DFXP docs
    ''' </summary>
    ''' <param name="parent"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ReadInnerXML(ByVal parent As XElement) As String
        Dim toTextParent As String
        Dim xReader As XmlReader
        xReader = parent.CreateReader
        ' MoveToContent places the reader on the element itself, so ReadInnerXml reads its
        ' children.
        xReader.MoveToContent()
        ' ReadInnerXml returns the markup inside the element, child tags included.
        toTextParent = xReader.ReadInnerXml
        ' The lazy pattern replaces each tag with a space, so Hello<br/>world becomes Hello world.
        toTextParent = Regex.Replace(toTextParent, "<.+?>", " ")
        Return toTextParent
    End Function
End Class

End Namespace
