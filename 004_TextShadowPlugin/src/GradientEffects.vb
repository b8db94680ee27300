' Builds small XML documents that each describe one named gradient preset, exposed as read-only
' properties of a partial class. Every property getter follows the same steps: it creates
' unqualified names, starts an empty document with an XML declaration, fills one "Gradientitem"
' element with Title, Css, Mimetype and Image attributes, and adds that element as the document
' root. No state is shared between the properties. Each access returns a freshly built document,
' so callers need no particular call order and may change a result without affecting later calls.
Imports System.Xml.Linq
Imports System.Drawing
Imports SHNC.ImageFromBase64
Imports System.Security.Cryptography


Partial Public Class GradientEffects


    ''' <summary>
    ''' Returns the "deepblue" preset as a new one-element document on every read, so repeated
    ''' access repeats all the construction work below.
    ''' </summary>
    Public ReadOnly Property deepblue() As XDocument
        Get
            ' The empty namespace name gives unqualified names, so the serialized element and
            ' attributes carry no prefix or xmlns declaration, and lookups must use plain names
            ' such as "Title".
            Dim ns As XNamespace = XNamespace.Get("")
            'Create the items that we want in our XElement tree
            Dim name As XName = ns.GetName("Gradientitem")
            ' These XNames become attribute names on the root element. Adding a second attribute
            ' with one of these names to the same element would throw, so each is used exactly
            ' once.
            Dim itemtitle As XName = ns.GetName("Title")
            Dim itemcss As XName = ns.GetName("Css")
            Dim itemmimetype As XName = ns.GetName("Mimetype")
            Dim itemimage As XName = ns.GetName("Image")
            Dim item As XElement
            Dim X As XDocument
            ' The declaration gives version 1.0 and utf-8 and leaves standalone unset, so no
            ' standalone value is written. The declaration appears in output from Save, but
            ' XDocument.ToString leaves it out.
            X = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            ' Inside this block, ".Add" targets the document X itself, not the item element.
            With X
                ' A new element is created on each read, so no element is ever shared between two
                ' returned documents.
                item = New XElement(name)
                ' The Title value repeats the property's own name, which lets a consumer identify
                ' the preset from the document alone.
                item.Add(New XAttribute(itemtitle, "deepblue"))
                ' The CSS value is a complete linear-gradient at a 120deg angle with two fully
                ' opaque rgba stops at 0% and 100%. It already ends with a semicolon, so code that
                ' pastes it into a style rule should not add another.
                item.Add(New XAttribute(itemcss, "linear-gradient(120deg,rgba(224,195,252,1) 0%,rgba(142,197,252,1) 100%);"))
                ' "jpg" is a short format label rather than a full MIME type such as image/jpeg,
                ' so a consumer building a data URI has to map it first.
                item.Add(New XAttribute(itemmimetype, "jpg"))
                ' The image is stored as Base64 text in an attribute. Base64 uses only letters,
                ' digits, '+', '/' and '=', so nothing needs escaping when the document is
                ' serialized.
                item.Add(New XAttribute(itemimage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCAEpASADASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD7bprUtNr9APXYUjUtNpozYlI1LTaozYUUUlBDEakooqjNiNTaKKZmxGpKKKozYUUUUGTENNpTSU0ZsKbQ1JVGbCm0rUlNEMKSlprUzNiUUU1qpGbEooopmbA02g0U0ZsSm0rUlUQwplK1JQZsKDRTTVGbOmakopDXlH6AxGpKKKozYjUlFFMzYU1qU02qM2FNalNNoIYUjUtNqjNhRRRTMmwpGpaZQZsKQ0tNNUZsSiikamZsSiiiqM2IabSmkpkMQ02lNJVGbCkalptBmwpDS001ZmxKQ0tNNBmxKKKKohiNSUUUGbOlpppWpteWj9AYUjUpptUZsKKKRqaM2IaSikamZsQ0lFBpozYjUlFFUZsKKKSgyYjUlFFNEMRqbS0lUZsDTaDRVGbCkalplBmwpGpabVIzYlFFFMhiNSUUVSM2I1NoopmbEam0tJTRmwpGpTTaZmwpGpaZTRDOmpKKRq8w+/YhooooIYUylakqjNhTaVqbQZsKaaVqSrM2FFFFBkwprUpptBmwpGpaZVmbCkalptNEMKKKSmZsRqSiimZsRqbRRVGbCmtTjTaDNhTWpTTashhSNS0ygzYUUUGqM2NNFFIaDNiNSUUVZmzpabStSV5R+gMKSlprU0ZsSiimtTIYlFFI1UjNiUUUUzNhRRSNQZMQ0lFIapGbEakoopmbEakooqiGFNalNNoM2FNalNNqzNhRRSNQZsQ0UUhqjNiGkopDTM2I1JRRTRDCm0rUlMzYU00rU2qRm2FNanGmUzNnTUUUV5R+gMQ02g0VRmxDTaU0lMzYU2lakqiGFFFFBkwplK1JTM2FNNK1NqjNhSNSmm00ZsKKKRqZmxpoopGpozYhpKKKohhTaVqSmjNhTDStSVRmwpppWptBmwoopGqjNiUUU1qZDEoopGqjNiGkoooM2dNSNRTa8w/QGFI1LTaDNiUGimmqRmwooopmbYUlLTWoMmJRRSNVEMSkopGpmbENFFFUZsKZStSUzNhTaVqbVGbCg0U00GbCkpaa1UQxKKKa1MzYUlFFUZsDTaDRQZsSm0rUlUjNhTaVqbTIYUUUUzNnSNSUUGvLP0BiNTaKKZmxGpKKKozbCiiigyYhptBopozYUylakqjNhTaVqSmjNhSGlpppkMSiimmqRmxKKKKZmxGpKKKaM2IabSmkqjNgaZSmkpohhSNS02mZsKQ0tNNMzYlFFNaqM2JRRRQZsKKKRqohnSU00ppteUffsKRqU02qIYUUUUzJsKRqWmUGbCkNLTTVGbEoopppmbCiiiqM2I1NoopmbENNpTSVRDCkalptBmwpGpaZVmbCkalptBmxKKKKohiNSUUUGbEam0UVZmxDTaU0lBmwooopmbCm0rUlUZs6OkooavKR+gMaaKKKozYUUUhoMmI1JRRTRDEam0tJVGbA02g0VRmwprUtNoM2FI1LTaozYlFFBpkMRqSikqkZsRqSiimZsRqbS0lNGbCkalNNpmbCmtS02mjNhSNS02qIYlFFFMzYUGimmmZsKSlprUzNnSU2lakrzD9AYUUUUGTYU00pptBmwprU40yrM2FI1LTaaM2FFFIaZDEakooNMzY1qSiiqM2FNNK1JTM2FNalNNqiGFNalNNoM2FFFI1UZsQ0UUhpmbEakooqjNiNTaKKDNhRRRTIYjUlFFUZsQ02lNJQZs6OiiivMPv2wooprUGbEoopGqkZsQ0lFBpmbEakooqjNhTTStTaDNhTTStTashhRRSNQZsSiikaqM2IaSikamZsQ0lFFNGbCm0rUlMhhTTStTapGbCmtSmm0zNhRRRTM2FI1LTaZmwpGpaZTIYUjUtNpozZ0tFFFeWfftiU2lakpmbCm0rU2qM2FNNK1JTRmwooprUzNiUUUjU0ZsSkooqjNhTaVqSmiGFMpWpKozYU2lam0GbCiikaqM2JRRTWpmbEoopGqiGIaSiigzYUUUGqM2I1JRSUzNiNSUUUGbEam0UVRDOmpDS0015R98xKKKa1UZsKSikamZsSiiiqIYlNpWpKZmwplK1JVGbCg0U00GbCkpaa1UQxKKKa1MzYlFFFUZsDTaDRQZsSm0rUlUZsKbStTaZDCiiimZsKaaVqSmZsKa1KabTM2FNalNNqjNhRRSNQZs6ZqbRRXlo+/YhptKaSqM2FNpWpKaM2FIaWmmmZsSkNLTTVIhiUUUUzNiNSUUU0ZsQ02g0VRmxDTaU0lNGbCkalptMhhSGlphpmbCg0U01RmxKKKKZmwoopGpkMSiikamZsaaKKRqaM2IaSiimZsKbStSUzNnS0jUtNrzD79iUGimmgzYUUUVRmxGptFFMzYjU2lpKozYUjUtNoIYUjUtMqzNhSNS02gzYlFFBqjNiNSUUlBmwam0UVZDENNpaSgzYUUUUzNhTaGoqjNhTKVqSgzYU2lam1RDCg0U00GbCiimtVmbOmam0UV5R98xGpKKKohhTWpabQZsKRqWmVRmwoooNMzY00UUhqkQxGpKKKZmxGptFFNGbCmmnNTaZmwprUpptNGbCkalptUZsSiiimQwoNFNNMzYUhpaaaZmxKKKa1NGbEooopmbBqbRRVIhiGm0ppKZmzpaRqWm15aPvmFFFIaZmxDSUUhpohiNSUUVRmwpppWpKZmwpppWptUZsKa1KabQZsKKKRqohiUUUjUzNiGkooNUZsa1JRRQZsKKKKZDEakooqjNiGm0UUGbENNpTSVRmwpGpabTM2FI1LTKohhSGlppoMmdM1JRRXmH37CmGnU2gzYU006mVZDCiikagzYlFFI3SqM2NooopkMaaSiimjJhTaVqSmQwplObpTapGbCmmnUymZsKKKKZmwpGpabTM2FNanU1utMhiUjUtNbrTRmxKKKKZmxGpKKKpGbGtSUrdaSmZsRqbSt1pKaIZ//9k="))
                ' The item becomes the document's single root element. A document accepts only one
                ' root, so adding a second element here would throw an InvalidOperationException.
                .Add(item)
            End With

            ' The caller gets a document that no other caller holds. Editing it, for example
            ' changing Css, does not change what the next read of this property returns.
            Return X
        End Get
    End Property

    ''' <summary>
    ''' Returns the "dustygrass" preset by the same steps as deepblue. Only the Title, Css and Image
    ''' values differ, so any change to the element or attribute layout must be made in both getters
    ''' to keep the documents alike.
    ''' </summary>
    Public ReadOnly Property dustygrass() As XDocument
        Get
            ' Same unqualified-name setup as above. Consumers that read both presets can rely on
            ' identical element and attribute names.
            Dim ns As XNamespace = XNamespace.Get("")
            'Create the items that we want in our XElement tree
            Dim name As XName = ns.GetName("Gradientitem")
            Dim itemtitle As XName = ns.GetName("Title")
            Dim itemcss As XName = ns.GetName("Css")
            Dim itemmimetype As XName = ns.GetName("Mimetype")
            Dim itemimage As XName = ns.GetName("Image")
            Dim item As XElement
            Dim X As XDocument
            ' A new declaration and document are created here as well, so this getter never shares
            ' or returns the same object twice.
            X = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            With X
                item = New XElement(name)
                item.Add(New XAttribute(itemtitle, "dustygrass"))
                ' The two rgba stops at 0% and 100% follow the same 120deg pattern and trailing
                ' semicolon as the other preset, so consumers can treat both Css values the same
                ' way.
                item.Add(New XAttribute(itemcss, "linear-gradient(120deg,rgba(212,252,121,1) 0%,rgba(150,230,161,1) 100%);"))
                item.Add(New XAttribute(itemmimetype, "jpg"))
                ' This Base64 text is the same length as the deepblue image string and shares its
                ' long opening header, but its pixel data differs.
                item.Add(New XAttribute(itemimage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCAEpASADASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD9A6ZStSV/MqPECkalptWiRKRqWm1oiQpGpaZWiJYU0+lL702rRAUjUpptaIkKKKa1WQxKKKTr9K0RIdB702lNJVkgaY1KTTK0SJCiimtVkCUUUVaJYjUlFFaEMKZStSVaEFMpWpK0RAGm0GitEQI1Nooq0SFNoakrREHV0UUV8Kj6diNSUUVoQxGptLSVaJCmtS02rREBSNS0ytESFFFNatESxKSiitEQxGpKKKskKZStSVaJCmGlamnmtCDrKaaWm18Kj6cKRqU02tESFFFNarIYlFFJ/KtESHQU2lpKskRqa1KTTK0RAUhpaaaskSiig1aJYjUlFFaEMKZStSVaJENNpTSVoiWBptBpK0RAjUlFFWiQplK1JWiICkalptaIkKSlprVZLEpDS001oiBDTaXqaSqEzq6Sikavh0fTCGiiirJYlNpWpKtIzENIfSl96bWiJCkalphNWhMRqSiitCGI1NpaSqRIU00rUlaogKQ0tNNWiRKRqWm1oiRKRqWm1aICmtSmm1oiQpDS001oiWJRRQatEMRqSiitCRDTaU0lWkQxGpjUtN96tEhRRSGrRJ1dNpWpK+HR9OFIaWmGqRmwpD6UtJ2961JYjUlFBqxCNTDStTatEBSNS0yrRAUUUjVohMSiiirIEam0UVoiWI1NooNaIhiNSUUjVaJYhpKKK0RIjU2lpK0RAU00rUlaIkKRqWmVSJCkalNMNaECNSUe9FWSwphpzU2tESdXRRRXwx9M2I1NooNWiBOppDS9OKbWiJCmk0rUxqpEsSiikNaEMRqSiirQgptK1JWiIYU1qWm1aJCmtSmm1oiApppWpK0RIUylakq0QFNanGmVoiQoopGrRECUUUlWJiNSUUhrREMQ008mlNNq0SFFFNarRIlFFFaEs6umtSmm18Kj6UKT3oPpSH0rQlhSUUjVZIhNMpWpK0RAU00rU2rRIUGimmtESFFFIatECNSUUjVaExDSUUjVoiGJSUtNatEQJRRSNWiJYhpKKKtEMDTaDRWiEFNalNNq0QFNNK1MarJE60Ue1FWSxDTaU0laokKa1KabVIg6w0lFIfSvh0fTB702lNJVkhTCaVqaatIliUUUjVZAlJRRWiJYjUlFFaEMKaaVqbVoQU2lam1oiAptK1JVogQ02g0VoiQptK1NrREhQ1FNrREBRRSNVEsQ0lFNatEQxKb70rUlWhBSNS0ytEiQoopGqyBDSUUGrRB1dJ0FHekr4dH04lBoppNUiRGptFFakMKZStSVSJCkalptaIkKKKa1WiBKKKaa0RLEoNFNNaIgKRqWmVaJCiimtWiJYlFFFaIhiNSUUVZIUylakq0SBphpTTeprQgSiikq0SI1JRRWgmFNpWptWjMKaaVqSrQjqz6UlLSV8MfTCNTGpxNMrREBSGlppqyRKKKDVoliNSUUVoQxKbStSVoiRDTaU0lWiGI1JRSGtESI1JRRWiJENNpTSVaICkalNNrREhSGlppqyWJSNS001oQNakpetJVksKa1KabWiJCg0U01SJEoopGrRECUUUVoiTqqRqU0w18Kj6diNSUUVoQxGptLSVaJCmmlakrREBSGlppq0SJSNS02tESJSNS02rRAU00rU2tESFI1LTa0RDEoopGq0SxDRRRWhIhptFFWkQxGpjUtN96tEhRRSNWiJENJRRVksRqbS0lWiANNoNFaIkKRqWmE1oiWdWTTDTmptfDI+mCmtTjTKpEBRRSNWiRLEooorQkRqbRQatEsa1JRQa0RDEakoprVoiBKKKKtCEam0UVoiAptK1JWiJCmtS02qRAU1qU001oSIfSkooqyWFMpWpK0RIUjUtNq0QJQ1FNq0SFFFJWiJEamNTjTK0RB1dFFI1fCn0zENJRRVoQGm0GitEQwprUtNq0SFNNK1NrREBTTStSVoiBKbStSVoiQprUpptWiQoopGrRECUUUhqxMRqSikatEQxDTepoakq0SFJS01qtEiUUUGtCWNakooq0QI1JRRVokKa1KaY1aIhiGkopGrREs6ym0rdKbXwiPpgoaikatESJRRRWiIGmkopG6VaExKSikatEQxKQ0tNatEQJRRRWiJY00lFFWiWBptK1JWiJCmmlptWiAplObpTW6VZA33oo/hoqxMQ02lakrUkKaadTKpEMKRqWm1oiQoopK0RI0mm0rdKbVogKb70rUn8NaIg//9k="))
                ' Adding the item as the root completes the document. Anything added to X after
                ' this point must be a non-element node, such as a comment, or the call throws.
                .Add(item)
            End With

            ' The completed document is returned to the caller, who owns it from here on.
            Return X
        End Get
    End Property

End Class
