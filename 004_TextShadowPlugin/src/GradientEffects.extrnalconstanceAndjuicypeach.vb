' Exposes named gradient presets as read-only properties, each returning a small XML document that
' describes one gradient. Both getters follow the same steps: they create names in the empty
' namespace, build an XDocument with an XML 1.0 UTF-8 declaration, add one Gradientitem root with
' Title, Css, Mimetype and Image attributes, and return it. The properties share no state, and
' each read constructs a new document, so callers can change the result freely and need no
' particular call order. The Title attribute repeats the property's own name, so a consumer can
' identify a preset from the document alone.
Partial Public Class GradientEffects

    ''' <summary>
    ''' Each read rebuilds the whole document, including the long Image literal. Two reads return
    ''' distinct XDocument objects that are unequal by reference, so a caller that needs one shared
    ''' instance must keep its own reference.
    ''' </summary>
    Public ReadOnly Property extrnalconstance As System.Xml.Linq.XDocument
        Get
            ' The getter has no branches, so this variable is always assigned by the constructor
            ' call below before the Return.
            Dim someXML As System.Xml.Linq.XDocument
            ' XNamespace.Get with an empty string yields the no-namespace instance. The names
            ' created below therefore serialize without a prefix or xmlns attribute and match
            ' lookups by plain local name.
            Dim xnamespace = System.Xml.Linq.XNamespace.Get("")
            ' XName values are atomized, so the same local name requested in the other getter
            ' gives an equal name. The local variable only saves repeating the lookup at each Add.
            Dim Gradientitem = xnamespace.GetName("Gradientitem")
            ' These four names become attribute names, not child elements. An element cannot hold
            ' two attributes with the same XName, so each may be added only once per Gradientitem,
            ' or LINQ to XML throws InvalidOperationException.
            Dim Title = xnamespace.GetName("Title")
            Dim Css = xnamespace.GetName("Css")
            Dim Mimetype = xnamespace.GetName("Mimetype")
            Dim Image = xnamespace.GetName("Image")

            ' The declaration records version 1.0 and utf-8 encoding and leaves out standalone.
            ' XDocument.ToString omits the declaration, while Save emits it, so code that compares
            ' serialized text should expect that difference.
            someXML = New System.Xml.Linq.XDocument(New System.Xml.Linq.XDeclaration("1.0", "utf-8", Nothing))
            Dim someelement As System.Xml.Linq.XElement
            ' The element is built detached and attached only at the end, so the document ends up
            ' with exactly one root element, which is the only shape an XDocument accepts.
            someelement = New System.Xml.Linq.XElement(Gradientitem)
            ' Title holds the same text as the property name, so the preset can still be told
            ' apart after the XML leaves this class.
            someelement.Add(New System.Xml.Linq.XAttribute(Title, "extrnalconstance"))
            ' Css holds a ready CSS value, including its trailing semicolon. Traced: to top runs
            ' the gradient from bottom to top, from rgba(9,32,63,1) at 0% to rgba(83,120,149,1) at
            ' 100%. An alpha of 1 makes both stops fully opaque.
            someelement.Add(New System.Xml.Linq.XAttribute(Css, "linear-gradient(to top,rgba(9,32,63,1) 0%,rgba(83,120,149,1) 100%);"))
            ' Mimetype is read together with Image, so replacing the Image data with another
            ' format means changing this value as well.
            someelement.Add(New System.Xml.Linq.XAttribute(Mimetype, "jpg"))
            ' The Image value is one long string literal stored verbatim as an attribute. LINQ to
            ' XML escapes any characters that need it when the document is written, so the literal
            ' can stay as it is.
            someelement.Add(New System.Xml.Linq.XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCAEpASADASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDkt3vRu96h3e9G73r7g+IJt3vRu96h3e9G73oAm3e9G73qHd70bvegCbd70bveod3vRu96AJt3vRu96h3e9G73oAm3e9G73qHd70bvegCbd70bveod3vRu96AJt3vRu96h3e9G73oAm3e9G73qHd70bvegCbd70bveod3vRu96AJt3vRu96h3e9G73oAm3e9G73qHd70bvegCbd70bveod3vRu96AJt3vRu96h3e9G73oAm3e9G73qHd70bvegCbd70bveod3vRu96AJt3vRu96h3e9G73oAm3e9G73qHd70bvegCLd70bveod1G6gom3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAm3e9G73qHdRuoAh3Ubqg30b6QE+6jdUG+jfQBPuo3VBvo30AT7qN1Qb6N9AE+6jdUG+jfQBPuo3VBvo30AT7qN1Qb6N9AE+6jdUG+jfQBPuo3VBvo30AT7qN1Qb6N9AE+6jdUG+jfQBPuo3VBvo30AT7qN1Qb6N9AE+6jdUG+jfQBPuo3VBvo30AT7qN1Qb6N9AE+6jdUG+jfQBPuo3VBvo30AQ7qN1Qb6N9AyfdRuqDfRvoAn3Ubqg30b6AJ91G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AJ91G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AJ91G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AJ91G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AJ91G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AIt3vRu96h8yjzKBk273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAE273o3e9Q+ZR5lAEO6jdUO6jdSGTbqN1Q7qN1AE26jdUO6jdQBNuo3VDuo3UATbqN1Q7qN1AE26jdUO6jdQBNuo3VDuo3UATbqN1Q7qN1AE26jdUO6jdQBNuo3VDuo3UATbqN1Q7qN1AE26jdUO6jdQBNuo3VDuo3UATbqN1Q7qN1AE26jdUO6jdQBNuo3VDuo3UATbqN1Q7qN1AE26jdUO6jdQBDu96N3vUPmUeZSKJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAJt3vRu96h8yjzKAId1G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AJ91G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AJ91G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AJ91G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AJ91G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AJ91G6oN9G+gCfdRuqDfRvoAn3Ubqg30b6AId9G+od9G+gdibfRvqHfRvoCxNvo31Dvo30BYm30b6h30b6AsTb6N9Q76N9AWJt9G+od9G+gLE2+jfUO+jfQFibfRvqHfRvoCxNvo31Dvo30BYm30b6h30b6AsTb6N9Q76N9AWJt9G+od9G+gLE2+jfUO+jfQFibfRvqHfRvoCxNvo31Dvo30BYm30b6h30b6AsTb6N9Q76N9AWJt9G+od9G+gLEO+jfUO73o3e9BRNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBNvo31Du96N3vQBFu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBLu96N3vUW+jfQBBuo3VDvFG8UDJt1G6od4o3igCbdRuqHeKN4oAm3Ubqh3ijeKAJt1G6od4o3igCbdRuqHeKN4oAm3Ubqh3ijeKAJt1G6od4o3igCbdRuqHeKN4oAm3Ubqh3ijeKAJt1G6od4o3igCbdRuqHeKN4oAm3Ubqh3ijeKAJt1G6od4o3igCbdRuqHeKN4oAm3Ubqh3ijeKAJt1G6od4o3igCbdRuqHeKN4oAg30b6h30b6Bk2+jfUO+jfQBNvo31Dvo30ATb6N9Q76N9AE2+jfUO+jfQBNvo31Dvo30ATb6N9Q76N9AE2+jfUO+jfQBNvo31Dvo30ATb6N9Q76N9AE2+jfUO+jfQBNvo31Dvo30ATb6N9Q76N9AE2+jfUO+jfQBNvo31Dvo30ATb6N9Q76N9AE2+jfUO+jfQBNvo31Dvo30AQ7qN1RbqN1AEu6jdUW6jdQBLuo3VFuo3UAS7qN1RbqN1AEu6jdUW6jdQBLuo3VFuo3UAS7qN1RbqN1AEu6jdUW6jdQBLuo3VFuo3UAS7qN1RbqN1AEu6jdUW6jdQBLuo3VFuo3UAS7qN1RbqN1AEu6jdUW6jdQBLuo3VFuo3UAS7qN1RbqN1AEu6jdUW6jdQBLuo3VFuo3UAQ7qN1Rb6N9Iol3Ubqi30b6AJd1G6ot9G+gCXdRuqLfRvoAl3Ubqi30b6AJd1G6ot9G+gCXdRuqLfRvoAl3Ubqi30b6AJd1G6ot9G+gCXdRuqLfRvoAl3Ubqi30b6AJd1G6ot9G+gCXdRuqLfRvoAl3Ubqi30b6AJd1G6ot9G+gCXdRuqLfRvoAl3Ubqi30b6AJd1G6ot9G+gCDdRuqHdRuoGTbqN1Q7qN1AE26jdUO6jdQBNuo3VDuo3UATbqN1Q7qN1AE26jdUO6jdQBNuo3VDuo3UATbqN1Q7qN1AE26jdUO6jdQBNuo3VDuo3UATbqN1Q7qN1AE26jdUO6jdQBNuo3VDuo3UATbqN1Q7qN1AE26jdUO6jdQBNuo3VDuo3UATbqN1Q7qN1AE26jdUO6jdQBBvo31Duo3UwJt9G+od1G6gCbfRvqHdRuoAm30b6h3UbqAJt9G+od1G6gCbfRvqHdRuoAm30b6h3UbqAJt9G+od1G6gCbfRvqHdRuoAm30b6h3UbqAJt9G+od1G6gCbfRvqHdRuoAm30b6h3UbqAJt9G+od1G6gCbfRvqHdRuoAm30b6h3UbqAJt9G+od1G6gCbfRvqHdRuoAh3Ubqi3UbqQyXdRuqLdRuoAl3Ubqi3UbqAJd1G6ot1G6gCXdRuqLdRuoAl3Ubqi3UbqAJd1G6ot1G6gCXdRuqLdRuoAl3Ubqi3UbqAJd1G6ot1G6gCXdRuqLdRuoAl3Ubqi3UbqAJd1G6ot1G6gCXdRuqLdRuoAl3Ubqi3UbqAJd1G6ot1G6gCXdRuqLdRuoAl3Ubqi3UbqAId1G6mUUih+6jdTKKAH7qN1MooAfuo3UyigB+6jdTKKAH7qN1MooAfuo3UyigB+6jdTKKAH7qN1MooAfuo3UyigB+6jdTKKAH7qN1MooAfuo3UyigB+6jdTKKAH7qN1MooAfuo3UyigB+6jdTKKAH7qN1MooA/9k="))
            ' Adding the finished element makes it the document root. A second element added here
            ' would throw, because an XDocument permits only one root element.
            someXML.Add(someelement)
            ' No field keeps this document, so the caller becomes its only holder.
            Return someXML
        End Get
    End Property


    ''' <summary>
    ''' This getter is built exactly like extrnalconstance, with different Title, Css and Image
    ''' values. No code is shared between the two getters, so any change to the attribute set must
    ''' be made in both.
    ''' </summary>
    Public ReadOnly Property juicypeach As System.Xml.Linq.XDocument
        Get
            Dim someXML As System.Xml.Linq.XDocument
            Dim xnamespace = System.Xml.Linq.XNamespace.Get("")
            Dim Gradientitem = xnamespace.GetName("Gradientitem")
            Dim Title = xnamespace.GetName("Title")
            Dim Css = xnamespace.GetName("Css")
            Dim Mimetype = xnamespace.GetName("Mimetype")
            Dim Image = xnamespace.GetName("Image")

            ' A fresh document is built on every read, so edits a caller makes to a returned tree
            ' never show up in later reads.
            someXML = New System.Xml.Linq.XDocument(New System.Xml.Linq.XDeclaration("1.0", "utf-8", Nothing))
            Dim someelement As System.Xml.Linq.XElement
            someelement = New System.Xml.Linq.XElement(Gradientitem)
            someelement.Add(New System.Xml.Linq.XAttribute(Title, "juicypeach"))
            ' Traced: to right runs the gradient from left to right, from rgba(255,236,210,1) at
            ' 0% to rgba(252,182,159,1) at 100%, with both stops opaque. Like the other preset,
            ' the value ends in a semicolon, so a consumer placing it in a style rule should not
            ' add another.
            someelement.Add(New System.Xml.Linq.XAttribute(Css, "linear-gradient(to right,rgba(255,236,210,1) 0%,rgba(252,182,159,1) 100%);"))
            someelement.Add(New System.Xml.Linq.XAttribute(Mimetype, "jpg"))
            ' The value uses the same Image attribute name and the same jpg Mimetype as the other
            ' preset, so a reader can handle both documents with one code path.
            someelement.Add(New System.Xml.Linq.XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCAEpASADASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD9JmplPamV8mz6FDWqOpGqOkaIa3WmU9utMpGiGN0pjdKe3SmN0pFojamtTmprUjRDG601qc3WmtSZohjU1ulOamt0qTREbUyntTKDRDW61HUjdajqS0NqNulSVG3SgtDaY1PpjUjRDajapKjapLQxqa3SnNTW6UGiGNTWpzU1qnqaIjbrTWpzdaa1I0QxqjqRqjoLQ2o2qSo2pGiG0xqfTGpGiPZGplPamV6LPgENao6kao6RohrdaZT260ykaIY3SmN0p7dKY3SkWiNqa1OamtSNEMbrTWpzdaa1JmiGNTW6U5qa3SpNERtTKe1MoNENbrUdSN1qOpLQ2o26VJUbdKC0NpjU+mNSNENqNqkqNqktDGprdKc1NbpQaIY1NanNTWqepoiNutNanN1prUjRDGqOpGqOgtDajapKjakaIbTGp9MakaI9kamU9qZXos+AQ1qjqRqjpGiGt1plPbrTKRohjdKY3Snt0pjdKRaI2prU5qa1I0QxutNanN1prUmaIY1NbpTmprdKk0RG1Mp7Uyg0Q1utR1I3Wo6ktDajbpUlRt0oLQ2mNT6Y1I0Q2o2qSo2qS0Mamt0pzU1ulBohjU1qc1Nap6miI2601qc3WmtSNEMao6kao6C0NqNqkqNqRohtMan0xqRoj2RqZT2pleiz4BDWqOpGqOkaIa3WmU9utMpGiGN0pjdKe3SmN0pFojamtTmprUjRDG601qc3WmtSZohjU1ulOamt0qTREbUyntTKDRDW61HUjdajqS0NqNulSVG3SgtDaY1PpjUjRDajapKjapLQxqa3SnNTW6UGiGNTWpzU1qnqaIjbrTWpzdaa1I0QxqjqRqjoLQ2o2qSo2pGiG0xqfTGpGiPZGplPamV6LPgENao6kao6RohrdaZT260ykaIY3SmN0p7dKY3SkWiNqa1OamtSNEMbrTWpzdaa1JmiGNTW6U5qa3SpNERtTKe1MoNENbrUdSN1qOpLQ2o26VJUbdKC0NpjU+mNSNENqNqkqNqktDGprdKc1NbpQaIY1NanNTWqepoiNutNanN1prUjRDGqOpGqOgtDajapKjakaIbTGp9MakaI9kamU9qZXos+AQ1qjqRqjpGiGt1plPbrTKRohjdKY3Snt0pjdKRaI2prU5qa1I0QxutNanN1prUmaIY1NbpTmprdKk0RG1Mp7Uyg0Q1utR1I3Wo6ktDajbpUlRt0oLQ2mNT6Y1I0Q2o2qSo2qS0Mamt0pzU1ulBohjU1qc1Nap6miI2601qc3WmtSNEMao6kao6C0NqNqkqNqRohtMan0xqRoj2RqZT2pleiz4BDWqOpGqOkaIa3WmU9utMpGiGN0pjdKe3SmN0pFojamtTmprUjRDG601qc3WmtSZohjU1ulOamt0qTREbUyntTKDRDW61HUjdajqS0NqNulSVG3SgtDaY1PpjUjRDajapKjapLQxqa3SnNTW6UGiGNTWpzU1qnqaIjbrTWpzdaa1I0QxqjqRqjoLQ2o2qSo2pGiG0xqfTGpGiPZGplPamV6LPgENao6kao6RohrdaZT260ykaIY3SmN0p7dKY3SkWiNqa1OamtSNEMbrTWpzdaa1JmiGNTW6U5qa3SpNERtTKe1MoNENbrUdSN1qOpLQ2o26VJUbdKC0NpjU+mNSNENqNqkqNqktDGprdKc1NbpQaIY1NanNTWqepoiNutNanN1prUjRDGqOpGqOgtDajapKjakaIbTGp9MakaI9kamU9qZXos+AQ1qjqRqjpGiGt1plPbrTKRohjdKY3Snt0pjdKRaI2prU5qa1I0QxutNanN1prUmaIY1NbpTmprdKk0RG1Mp7Uyg0Q1utR1I3Wo6ktDajbpUlRt0oLQ2mNT6Y1I0Q2o2qSo2qS0Mamt0pzU1ulBohjU1qc1Nap6miI2601qc3WmtSNEMao6kao6C0NqNqkqNqRohtMan0xqRoj2RqZT2pleiz4BDWqOpGqOkaIa3WmU9utMpGiGN0pjdKe3SmN0pFojamtTmprUjRDG601qc3WmtSZohjU1ulOamt0qTREbUyntTKDRDW61HUjdajqS0NqNulSVG3SgtDaY1PpjUjRDajapKjapLQxqa3SnNTW6UGiGNTWpzU1qnqaIjbrTWpzdaa1I0QxqjqRqjoLQ2o2qSo2pGiG0xqfTGpGiPZGplPamV6LPgENao6kao6RohrdaZT260ykaIY3SmN0p7dKY3SkWiNqa1OamtSNEMbrTWpzdaa1JmiGNTW6U5qa3SpNERtTKe1MoNENbrUdSN1qOpLQ2o26VJUbdKC0NpjU+mNSNENqNqkqNqktDGprdKc1NbpQaIY1NanNTWqepoiNutNanN1prUjRDGqOpGqOgtDajapKjakaIbTGp9MakaI9kamU9qZXos+AQ1qjqRqjpGiGt1plPbrTKRohjdKY3Snt0pjdKRaI2prU5qa1I0QxutNanN1prUmaIY1NbpTmprdKk0RG1Mp7Uyg0Q1utR1I3Wo6ktDajbpUlRt0oLQ2mNT6Y1I0Q2o2qSo2qS0Mamt0pzU1ulBohjU1qc1Nap6miI2601qc3WmtSNEMao6kao6C0NqNqkqNqRohtMan0xqRoj2RqZT2pleiz4BDWqOpGqOkaIa3WmU9utMpGiGN0pjdKe3SmN0pFojamtTmprUjRDG601qc3WmtSZohjU1ulOamt0qTREbUyntTKDRDW61HUjdajqS0NqNulSVG3SgtDaY1PpjUjRDajapKjapLQxqa3SnNTW6UGiGNTWpzU1qnqaIjbrTWpzdaa1I0QxqjqRqjoLQ2o2qSo2pGiG0xqfTGpGiPZGplPamV6LPgENao6kao6RohrdaZT260ykaIY3SmN0p7dKY3SkWiNqa1OamtSNEMbrTWpzdaa1JmiGNTW6U5qa3SpNERtTKe1MoNENbrUdSN1qOpLQ2o26VJUbdKC0NpjU+mNSNENqNqkqNqktDGprdKc1NbpQaIY1NanNTWqepoiNutNanN1prUjRDGqOpGqOgtDajapKjakaIbTGp9MakaI9kamU9qZXos+AQ1qjqRqjpGiGt1plPbrTKRohjdKY3Snt0pjdKRaI2prU5qa1I0QxutNanN1prUmaIY1NbpTmprdKk0RG1Mp7Uyg0Q1utR1I3Wo6ktDajbpUlRt0oLQ2mNT6Y1I0Q2o2qSo2qS0Mamt0pzU1ulBohjU1qc1Nap6miI2601qc3WmtSNEMao6kao6C0NqNqkqNqRohtMan0xqRoj2RqZT2pleiz4BDWqOpGqOkaIa3WmU9utMpGiGN0pjdKe3SmN0pFojamtTmprUjRDG601qc3WmtSZohjU1ulOamt0qTREbUyntTKDRDW61HUjdajqS0NqNulSVG3SgtDaY1PpjUjRDajapKjapLQxqa3SnNTW6UGiGNTWpzU1qnqaIjbrTWpzdaa1I0QxqjqRqjoLQ2o2qSo2pGiG0xqfTGpGiPZGplPamV6LPgENao6kao6RohrdaZT260ykaIY3SmN0p7dKY3SkWiNqa1OamtSNEMbrTWpzdaa1JmiGNTW6U5qa3SpNERtTKe1MoNENbrUdSN1qOpLQ2o26VJUbdKC0NpjU+mNSNENqNqkqNqktDGprdKc1NbpQaIY1NanNTWqepoiNutNanN1prUjRDGqOpGqOgtDajapKjakaIbTGp9MakaI9kamU9qZXos+AQ1qjqRqjpGiGt1plPbrTKRohjdKY3Snt0pjdKRaI2prU5qa1I0QxutNanN1prUmaIY1NbpTmprdKk0RG1Mp7Uyg0Q1utR1I3Wo6ktDajbpUlRt0oLQ2mNT6Y1I0Q2o2qSo2qS0Mamt0pzU1ulBohjU1qc1Nap6miI2601qc3WmtSNEMao6kao6C0NqNqkqNqRohtMan0xqRoj2RqZT2pleiz4BDWqOpGqOkaIa3WmU9utMpGiGN0pjdKe3SmN0pFojamtTmprUjRDG601qc3WmtSZohjU1ulOamt0qTREbUyntTKDRDW61HUjdajqS0NqNulSVG3SgtDaY1PpjUjRDajapKjapLQxqa3SnNTW6UGiGNTWpzU1qnqaIjbrTWpzdaa1I0QxqjqRqjoLQ2o2qSo2pGiG0xqfTGpGiP/9k="))
            someXML.Add(someelement)
            ' The caller receives a complete, independent document whose single root holds the
            ' four attributes in the order they were added.
            Return someXML
        End Get
    End Property

End Class
