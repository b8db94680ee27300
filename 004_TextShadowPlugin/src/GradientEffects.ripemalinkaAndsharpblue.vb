' Builds small XML descriptors for named gradient presets, each exposed as a read-only property
' that returns a newly constructed XDocument. Both properties follow the same steps: create the
' names, create a document with a UTF-8 declaration, fill one Gradientitem element with Title,
' Css, Mimetype and Image attributes, and attach that element as the root. No state is shared
' between the properties or between calls, so the order in which they are read does not matter.
' The two properties differ only in the Title, Css and Image values.
Imports System.Drawing
Imports System.Drawing.Imaging


Imports System.Xml.Linq
Imports System.Xml.XPath
Imports System.ComponentModel.Composition
Imports System.ComponentModel.Composition.Hosting


Partial Public Class GradientEffects


#Region "Gradient generaror"


    ''' <summary>
    ''' Returns a document whose root is a single Gradientitem element describing the "ripemalinka"
    ''' preset. The document is rebuilt on every read, so a caller may edit the result without
    ''' affecting later reads, at the cost of allocating a new document each time.
    ''' </summary>
    Public ReadOnly Property ripemalinka() As XDocument
        Get
            Dim SourceDoc As XDocument
            Dim gradientitem As XElement
            Dim name As XName
            ' Every element and attribute name below is created from this one namespace object, so
            ' the root and its attributes share it; changing ns here changes every name in the
            ' document at once.
            Dim ns As XNamespace = ""
            name = ns.GetName("Gradientitem")
            Dim title As XName = ns.GetName("Title")
            Dim css As XName = ns.GetName("Css")
            Dim mi As XName = ns.GetName("Mimetype")
            ' Title, Css, Mimetype and Image are the only attribute names used. XML names are
            ' case-sensitive, so a consumer looking these up by name must match this exact
            ' spelling and casing.
            Dim img As XName = ns.GetName("Image")

            ' The declaration fixes version 1.0 and UTF-8 and leaves standalone unset. XDocument
            ' writes the declaration when the document is saved with Save, but ToString omits it,
            ' so text produced the two ways will differ.
            SourceDoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With SourceDoc
                ' The element is created empty and then filled one attribute at a time. Attribute
                ' names must be unique within an element, so adding a second Title would throw
                ' rather than overwrite the first.
                gradientitem = New XElement(name)
                gradientitem.Add(New XAttribute(title, "ripemalinka"))
                ' The CSS is a linear-gradient at 120deg, which points down and to the right (0deg
                ' is up and 90deg is right). It runs from rgba(240,147,251,1) at 0% to
                ' rgba(245,87,108,1) at 100%, and alpha 1 makes both stops fully opaque. The value
                ' carries its own trailing semicolon, which anything splicing it into a style rule
                ' must account for.
                gradientitem.Add(New XAttribute(css, "linear-gradient(120deg,rgba(240,147,251,1) 0%,rgba(245,87,108,1) 100%);"))
                ' Mimetype holds the short token "jpg" rather than a full media type such as
                ' image/jpeg. Any code that reads this attribute must expect that form.
                gradientitem.Add(New XAttribute(mi, "jpg"))
                ' Image holds a long Base64-style text payload stored verbatim as the attribute
                ' value, and the Mimetype above labels its format. The text uses only letters,
                ' digits, plus, slash and equals signs, none of which XML must escape, so it
                ' serializes unchanged.
                gradientitem.Add(New XAttribute(img, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCAEpASADASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD6bNMNOamNX662ftAlMJpWpjVk2aISiimtWTZohDTDTmphrJmiENMpTSGsmWI1NalplZM0QjUxqUmm1mWhGpjUtNrJstCUjUtMNZNmqQjUxqUmmmsmWhGpjU6mVkzRBTTStTGrJliE0ylamtWTZohpNNpWpKzZaEpppWpjVkzVCE0w0ppprJliU00rU2smzRIRqa1LTCaybLR6gTTKVqa1fqDPg0NJptKaSsmzRCGmmlNMJrJmgjUxqU02s2zRCU00rU2smWhGprUtMJrJmiEamNSmmmsmyxGptFIaybNEhDTTStTGrJmghphpzUw1kzRCNSUU1qzbLQlMJpzUxqyZaENMJpWphrJmgUhpaYaybNEIaY1OJplZNmiEam0UjVk2WhKa1LTDWTNBGpjU4mmGsmWj1A0xqUmmV+oM+DQUjUtMrJs0SEamNTiaZWbNEI1NopGrFmglNalNMNZstCNTDStTWrJmiENMNK1NrJstBTTStTGrJs1QhNMpWprVky0JTTStTazZogNMNKaYTWTLEJphpTTTWTNENakopKyZaBqY1LTCayZohGpjUpptZM0Cm0NSGsmaIRqY1KaY1ZstCGmE0rU1qyZaPT2pKKDX6ez4NCNTGpTTCayZqI1MalNNrNmiCm0rU1qyZSENMJpWpjVkzRCGmGlamtWTZYlJRSGsmzRISmE0rUw1k2aiU2lamNWTLQlI1LTTWbZYjUxqUmmVkzRIRqY1KTTayZaCmtSmmmsmzRDWprUpphrJmqEammlpprJstCU00rU1qzZY002lamNWTNEITTKVqSsmy0eoU00pppr9PbPhENammlamNWbNEIaQ0U01kywphpWprVkzRDSabStTGrNloQ02hqSsWWhKaaU00msmaoa1NNLTDWTLQlNpWpKzbNEI1MalphNZMtCNTWpTTCayZoI1JRSNWTLQhphNK1MasmzVCGmmlam1myxGptLTWrFmiEphNK1Mas2y0JTCac1MNZM0QlIaWmmsmzRHqBphNK1Mav1BnwYlNpWptZNmiEam0tNasmy0IaYTStTDWTNEIaaaU0w1m2WJSGlptYs0ihGpjUpNMrJmiEammlpprNloSmtSmmmsmzQRqYaVqYaybNEIaYaVqSsmWgphpWprVk2aIQmmUrUxqyZohKRqWmVk2WgNMNKaaxrNmg0mmmlNMJrJloRqbRRWTZohGpjUtNJrJmiPTyaaaVqY1fqDPg0JSNS02smaCGmGlNNJrJloa1NalplZtmgjU2lpKyZaQjelMalNNJrJmo1qa1LTayZaEam0UjVkzRCGmE0rUxqyZaENNJpWpjVkzQSkpaa1ZstCUwmlamGsWzVCGm0rU01m2WI1I1FNNZM0ENMalJphrJloRqY1OJplZNmiCkalNMNZNloRqY1KTTDWTNUeoGm0ppDX6g2fBCNTWoptZNmiEamNSk0w1my0I1NalplZMtBTTSmmmsmaoRqYaVqaaybLQjUxqWm1kzRBTaVqY1ZMsQmmUrUxqybNEITTaGorNstCGmGnGmE1k2aoQ0w0pphrJlhTTStTayZohGpjU6mE1ky0I1MalNMJrNmiEakopDWLZohDTGpxpjVkzRCGmGlam1mzQ9QpppWppr9PZ8EhGpjU40w1kzRCNTGpTTDWbZYjUlFIayZokIaYTTmpjVkzQSmGlammsmaIRqSimtWTLQhphNOamGs2y0IaYTSmmGsmaIKRqWmVk2aJCNTGpSabWTZohGptFI1ZNloSmtSmmGsmaCNTGpWNNNZMtCNTDStTazZogpppWpjVi2aIQmmUrU1qzZohKa1LTayZaPUKaaVqY1fp7Z8GhCaYaVqa1Zs0QhphpWptZMtBTaVqY1ZM1QhNMpWprVk2WhKYac1NrNmiENNNKaYaxZYjUxqU00ms2aDWpKKSsmy0I1NalphrJs1QjUxqU02smWFMpWprVkzRCGmmlamNWTLQhphNK1Mas2WhKKKa1YtmiEphNOamNWbNUhDTKVqSsmWI1NNLTDWTZZ6gaaTStTGr9QZ8GhKYaVqa1ZNliUnvRTTWTNUhDTCacxphrJs0EptDU1qyZaEpGpaZWTLEamNTiaZWbZohGpjUpNNrJloKa1KaYayZqkI1MNK1NasmaIQ000tNNZNloSm0rUxqyZoITTKVqa1ZstCE0ylakrJs0QGmGlNMNYs0QhNMNKaaazZoJSNSmmVkywamNS0wmsmWj1AmmGlNNav1BnwYhplK1JWTLQhprUpphNZM1EammlphrJmiENNpTSGs2WhrU1qU0wmsmWhGpjUpprVkzQaaKKRqybNEIaYTStTGrJs0QhplK1JWTZYjU2lprVkzRDaaTStTDWbLQhphpSaaayZohKRqWmmsmaIa1NalJplZM0QjU2lprVk2WhDTWpTTTWTZaGtTWpTTDWbND1A0w0pppr9PbPg0JSNS001k2aRQ1qa1KTTKyZohGprUtMrNmiCmmlammsmWNNNNK1MasmzRCE0ylakrJloKZStTWrJmqGk02lamNWTLQlNanGmVk2aJAaYaU0wms2yxGprUpphNZMtCNTaKKybNEI1MalphNZM0QjU1qU0ysmaBTaVqa1ZtliGmE0rUxqxZohDTDTmpjVmy0eoNTaWm1+ntnwaQNTGpTTGNZM1ENNalNMrJloRqSikas2zRCGmE0rUxqybLQlMJpzUxqyZoJSUtNNZMtCGmE0rUw1k2aoQ02lNNas2yxDTWpabWTNBGpjUpNMrJloRqY1KTTaybNEFNalNNNZMtCNTDStTDWTNUIaQ0U01ky0FMNK1Nasmy0ITTKVqY1Zs0EJplK1JWTLR6hTTSmmtX6e2fCIQmmGlamtWTZohpprUpptZstBTKVqa1ZMsaTTTStTGrJs0QhNNoNFZs0QhphpTTSaxbNENamtS0ys2aBTaVqbWTLQjUxqU00msmWhrU1qU0w1kzRCGkopGrJs0QhphNK1MasmaIQ02lam1kzQDTKWmtWbKEphNK1MNZM0QhphNONMNZMtCUhpaaaybNUeoUwmlamNX6g2fBiU2lamtWTNEIaQ0U01k2WhDTCaU0w1k2aJCGmNTiaZWbLQU1qWm1kzRCNTGpSaYaxbNEI1JRTWrNloSmtTjTDWTNBGphpWpjVky0ITTKVqSsmzRBTKc1MasmzRCE0w0rUxqyZogprUtNrNliGmGnGmE1k2aIRqYaU0wmsmWI1NpaSsmaIRqY1ONMJrJmiPUCaZSmmtX6gz4NCUylakrJs0QjUxqcaYTWTLQjUxqWmE1kzQRqSikNZstCNTGpxphNZNmqEamNSmm1kyxDTaU01qyZohDTCac1MasmWhKYTStTGrNs0QlFFNasWWhDTCac1MNZM1QhplKaQ1m2WI1NalplZNloRqY1KTTayZoI1MalJplZMtBSNRTTWTZqhGphpWNNNZNlnqBplKaa1fqDPg0JSNS0ysmaCNTGpSaaaybLQ1qa1KTTazZogpppWpjVk2aIQmmGlamtWTNEIaa1LTaybLQlNpWpjVkzQQmmGlamtWTLQ002lNJWbZohDTTSmmGsWaIRqY1LTazZoJTTStTayZYjU1qU0w1ky0I1MalNMJrJloRqSikNZs1QhppNK1MasWzRCGmGlam1ky0eoGm0rUlfqLPg0NamtS02smWhppjGnUysmaDTRRSN0rJmiGmmk0rdKY1ZM0QlMpzdKbWTLEammlprVkzRDTTDTmpjVmy0IaY1OamNWTNEJSNS01utZM0Q1qY1ObrTKyZohGptLSN0rJlobTWp1MrJloa1MNOplZs0ENMNOplZM0QU2l7U1ulZM0Q0mmU5qY1ZMsSmtTqZWTNEf//Z"))
                ' Inside the With block this Add attaches the element as the document root. An
                ' XDocument accepts only one root element, so adding a second element here would
                ' throw.
                .Add(gradientitem)
            End With
            ' The caller receives the only reference to the new document, because nothing in the
            ' class keeps it.
            Return SourceDoc
        End Get
    End Property

    ''' <summary>
    ''' Builds the "sharpblue" preset with the same construction as ripemalinka. Each read likewise
    ''' yields a new, independent document with one Gradientitem root.
    ''' </summary>
    Public ReadOnly Property sharpblue() As XDocument
        Get
            Dim SourceDoc As XDocument
            Dim gradientitem As XElement
            Dim name As XName
            Dim ns As XNamespace = ""
            name = ns.GetName("Gradientitem")
            Dim title As XName = ns.GetName("Title")
            Dim css As XName = ns.GetName("Css")
            Dim mi As XName = ns.GetName("Mimetype")
            Dim img As XName = ns.GetName("Image")

            ' Uses the same declaration as the other preset: version 1.0, UTF-8, and standalone
            ' left unset.
            SourceDoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With SourceDoc
                gradientitem = New XElement(name)
                gradientitem.Add(New XAttribute(title, "sharpblue"))
                ' "to top" is equivalent to 0deg, so the 0% stop rgba(0,198,251,1) sits at the
                ' bottom edge and the 100% stop rgba(0,91,234,1) at the top. Both stops are fully
                ' opaque, and the value keeps its trailing semicolon as in the other preset.
                gradientitem.Add(New XAttribute(css, "linear-gradient(to top,rgba(0,198,251,1) 0%,rgba(0,91,234,1) 100%);"))
                gradientitem.Add(New XAttribute(mi, "jpg"))
                ' The Image payload differs from ripemalinka's while Mimetype stays "jpg". It is
                ' again stored verbatim, and its characters need no escaping in an attribute.
                gradientitem.Add(New XAttribute(img, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCAEpASADASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDwLb7UbfapdvtRt9q/ua5/MdyLb7UbfapdvtRt9qLhci2+1G32qXb7Ubfai4XItvtRt9ql2+1G32ouFyLb7UbfapdvtRt9qLhci2+1G32qXb7Ubfai4XItvtRt9ql2+1G32ouFyLb7UbfapdvtRt9qLhci2+1G32qXb7Ubfai4XItvtRt9ql2+1G32ouFyLb7UbfapdvtRt9qLhci2+1G32qXb7Ubfai4XItvtRt9ql2+1G32ouFyLb7UbfapdvtRt9qLhci2+1G32qXb7Ubfai4XItvtRt9ql2+1G32ouFyLb7UbfapdvtRt9qLhci2+1G32qXb7Ubfai4XJNtG2pNlGyszG5Hto21Jso2UBcj20bak2UbKAuR7aNtSbKNlAXI9tG2pNlGygLke2jbUmyjZQFyPbRtqTZRsoC5Hto21Jso2UBcj20bak2UbKAuR7aNtSbKNlAXI9tG2pNlGygLke2jbUmyjZQFyPbRtqTZRsoC5Hto21Jso2UBcj20bak2UbKAuR7aNtSbKNlAXI9tG2pNlGygLke2jbUmyjZQFyXy6PLqXbRtrO5hzEXl0eXUu2jbRcOYi8ujy6l20baLhzEXl0eXUu2jbRcOYi8ujy6l20baLhzEXl0eXUu2jbRcOYi8ujy6l20baLhzEXl0eXUu2jbRcOYi8ujy6l20baLhzEXl0eXUu2jbRcOYi8ujy6l20baLhzEXl0eXUu2jbRcOYi8ujy6l20baLhzEXl0eXUu2jbRcOYi8ujy6l20baLhzEXl0eXUu2jbRcOYi8ujy6l20baLhzEXl0eXUu2jbRcOYl20bak2+1G32rO5hzEe2jbUm32o2+1Fw5iPbRtqTb7Ubfai4cxHto21Jt9qNvtRcOYj20bak2+1G32ouHMR7aNtSbfajb7UXDmI9tG2pNvtRt9qLhzEe2jbUm32o2+1Fw5iPbRtqTb7Ubfai4cxHto21Jt9qNvtRcOYj20bak2+1G32ouHMR7aNtSbfajb7UXDmI9tG2pNvtRt9qLhzEe2jbUm32o2+1Fw5iPbRtqTb7Ubfai4cxHto21Jt9qNvtRcOYj20bak2+1G32ouHMR7aNtSbfajb7UXDmJdvtRt9qk20bai5jzEe32o2+1SbaNtFw5iPb7UbfapNtG2i4cxHt9qNvtUm2jbRcOYj2+1G32qTbRtouHMR7fajb7VJto20XDmI9vtRt9qk20baLhzEe32o2+1SbaNtFw5iPb7UbfapNtG2i4cxHt9qNvtUm2jbRcOYj2+1G32qTbRtouHMR7fajb7VJto20XDmI9vtRt9qk20baLhzEe32o2+1SbaNtFw5iPb7UbfapNtG2i4cxHt9qNvtUm2jbRcOYj2+1G32qTbRtouHMR7fajb7VJto20XDmJdtG2pdlGysrmFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyLbRtqXZRsouFyTaKNoqXbRtqLmFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyLaKNoqXbRtouFyXbRtqTb7UbfasrmPMR7aNtSbfajb7UXDmI9tG2pNvtRt9qLhzEe2jbUm32o2+1Fw5iPbRtqTb7Ubfai4cxHto21Jt9qNvtRcOYj20bak2+1G32ouHMR7aNtSbfajb7UXDmI9tG2pNvtRt9qLhzEe2jbUm32o2+1Fw5iPbRtqTb7Ubfai4cxHto21Jt9qNvtRcOYj20bak2+1G32ouHMR7aNtSbfajb7UXDmI9tG2pNvtRt9qLhzEe2jbUm32o2+1Fw5iPbRtqTb7Ubfai4cxHto21Jt9qNvtRcOYl20bal20bai5hzEW2jbUu2jbRcOYi20bal20baLhzEW2jbUu2jbRcOYi20bal20baLhzEW2jbUu2jbRcOYi20bal20baLhzEW2jbUu2jbRcOYi20bal20baLhzEW2jbUu2jbRcOYi20bal20baLhzEW2jbUu2jbRcOYi20bal20baLhzEW2jbUu2jbRcOYi20bal20baLhzEW2jbUu2jbRcOYi20bal20baLhzEW2jbUu2jbRcOYl20bak2UbKzuY3I9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XI9tG2pNlGyi4XJNoo2ipdtG2szC5FtFG0VLto20Bci2ijaKl20baAuRbRRtFS7aNtAXItoo2ipdtG2gLkW0UbRUu2jbQFyLaKNoqXbRtoC5FtFG0VLto20Bci2ijaKl20baAuRbRRtFS7aNtAXItoo2ipdtG2gLkW0UbRUu2jbQFyLaKNoqXbRtoC5FtFG0VLto20Bci2ijaKl20baAuRbRRtFS7aNtAXItoo2ipdtG2gLkW0UbRUu2jbQFyXaaNpqXb7Ubfas7mFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhci2mjaal2+1G32ouFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhci2mjaal2+1G32ouFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhci2mjaal2+1G32ouFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhci2mjaal2+1G32ouFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhci2mjaal2+1G32ouFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhck20bal20bazMeYi20bal20baA5iLbRtqXbRtoDmIttG2pdtG2gOYi20bal20baA5iLbRtqXbRtoDmIttG2pdtG2gOYi20bal20baA5iLbRtqXbRtoDmIttG2pdtG2gOYi20bal20baA5iLbRtqXbRtoDmIttG2pdtG2gOYi20bal20baA5iLbRtqXbRtoDmIttG2pdtG2gOYi20bal20baA5iLbRtqXbRtoDmJNlGypdlGyouYXItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XItlGypdlGyi4XJdoo2ipNtG2s7mNyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyPaKNoqTbRtouFyXaaNpqXb7Ubfas7mFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhci2mjaal2+1G32ouFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhci2mjaal2+1G32ouFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhci2mjaal2+1G32ouFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhci2mjaal2+1G32ouFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhci2mjaal2+1G32ouFyLaaNpqXb7Ubfai4XItpo2mpdvtRt9qLhck2GjYal20bazuYcxFsNGw1Lto20XDmItho2GpdtG2i4cxFsNGw1Lto20XDmItho2GpdtG2i4cxFsNGw1Lto20XDmItho2GpdtG2i4cxFsNGw1Lto20XDmItho2GpdtG2i4cxFsNGw1Lto20XDmItho2GpdtG2i4cxFsNGw1Lto20XDmItho2GpdtG2i4cxFsNGw1Lto20XDmItho2GpdtG2i4cxFsNGw1Lto20XDmItho2GpdtG2i4cxFsNGw1Lto20XDmJdtG2pNvtRt9qzuY8xHto21Jt9qNvtRcOYj20bak2+1G32ouHMR7aNtSbfajb7UXDmI9tG2pNvtRt9qLhzEe2jbUm32o2+1Fw5iPbRtqTb7Ubfai4cxHto21Jt9qNvtRcOYj20bak2+1G32ouHMR7aNtSbfajb7UXDmI9tG2pNvtRt9qLhzEe2jbUm32o2+1Fw5iPbRtqTb7Ubfai4cxHto21Jt9qNvtRcOYj20bak2+1G32ouHMR7aNtSbfajb7UXDmI9tG2pNvtRt9qLhzEe2jbUm32o2+1Fw5iXaKNop9FRcxuM2ijaKfRRcLjNoo2in0UXC4zaKNop9FFwuM2ijaKfRRcLjNoo2in0UXC4zaKNop9FFwuM2ijaKfRRcLjNoo2in0UXC4zaKNop9FFwuM2ijaKfRRcLjNoo2in0UXC4zaKNop9FFwuM2ijaKfRRcLjNoo2in0UXC4zaKNop9FFwuM2ijaKfRRcLjNoo2in0UXC5/9k="))
                ' Attaches the filled element as the sole root, as in ripemalinka; a second root
                ' element would be rejected in the same way.
                .Add(gradientitem)
            End With
            ' Returns the new document. Reading sharpblue twice gives two distinct objects, so
            ' comparing them by reference yields False even though their content matches.
            Return SourceDoc
        End Get
    End Property

#End Region


End Class
