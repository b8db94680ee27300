' Two read-only properties of GradientEffects each build a small XML document for one named
' gradient preset. The document has a single Gradientitem root element whose attributes hold a
' title, a CSS linear-gradient string, a type label and a long encoded payload. Both properties
' follow the same steps: create the XName objects, create the document with an XML declaration,
' add the attributes in a fixed order, attach the element as the root, then return. Nothing is
' cached or shared, so every Get builds a new XDocument that callers may change without affecting
' later reads.
Imports System.ComponentModel.Composition
Imports SHNC
Imports System.Drawing.Imaging
Imports System.Runtime
Imports System.Xml.Serialization
Imports System.Xml.Linq
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D

Partial Public Class GradientEffects
#Region "gradient"

    ''' <summary>
    ''' Returns the "landing2" preset as a fresh XDocument on each access, because the getter has no
    ''' backing field. Two reads give two separate trees that happen to be equal in content.
    ''' </summary>
    Public ReadOnly Property landing2 As XDocument
        Get
            ' Every XName below is built from this one namespace object, so the element and all
            ' its attributes share the same namespace. Callers that look up attributes must use
            ' names built the same way, or the lookups will not match.
            Dim ns As XNamespace = XNamespace.Get("")

            ' The element is named Gradientitem, with a lower-case i. XName comparisons are
            ' case-sensitive, so a reader searching for "GradientItem" would find nothing.
            Dim gradientItemXname As XName = ns.GetName("Gradientitem")
            ' The variable is spelled tilteXname, but the attribute it names is "Title".
            Dim tilteXname As XName = ns.GetName("Title")
            Dim cssXname As XName = ns.GetName("Css")
            Dim mimeXname As XName = ns.GetName("Mimetype")
            Dim imageXname As XName = ns.GetName("Image")


            ' Passing vbNullString as the standalone argument means the declaration is written
            ' without a standalone attribute, giving version 1.0 and encoding utf-8 only.
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", vbNullString))

            ' The root element starts with no attributes. The Add calls below fill it in Title,
            ' Css, Mimetype, Image order, and that order is the order they are serialized in.
            ' Adding a second attribute with the same name would throw, so each name is used once.
            Dim element As New XElement(gradientItemXname)
            element.Add(
                New XAttribute(tilteXname, "landing2"))
            ' The value is a full CSS declaration value, including the trailing semicolon. It has
            ' three colour stops along a -225deg line: teal at 0%, blue at 48% and cyan at 100%.
            ' Each alpha is 1 (opaque), so the first blend covers 48% of the line and the second
            ' covers the remaining 52%.
            element.Add(New XAttribute(cssXname, "linear-gradient(-225deg,rgba(119,255,210,1) 0%,rgba(98,151,219,1) 48%,rgba(30,236,255,1) 100%);"))
            ' Holds the bare label "jpg" rather than a full media type such as image/jpeg. Any
            ' consumer that maps this label to a format must accept this short form.
            element.Add(New XAttribute(mimeXname, "jpg"))
            ' The payload is stored as one attribute string, so it is loaded into memory whenever
            ' the document is built. Because it is an attribute, it will be attribute-escaped if
            ' it contains characters that XML requires to be escaped.
            element.Add(New XAttribute(imageXname, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCAEpASADASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD7UZvyqJmoZqhZs10RifywkDNmo2ahmqFmrZI2SBmqJmoZqiZu9bxiaJAzd6iZqGaomatkjVIGaomahmqJmreMTVIGaomahmqJmrZI1SBmqJmoZqiZq3jE1SBmqJmoZqiZq2SNUgZqiZqGaomb862jE1SBm/Oomb86Gb86hZq3SNUgZqiZqGao2atoxNEgZqiZu1DN2qFm7VskapAzdqiZu1DN2qNmrdI1SBmqJm/Khm/Komb8q2jE1SBm/KoWbNDNmomat0jVIGao2ahmqJmrZI1SBmqJmxQzYqL71bxiapB96lAoApwrQmUj6dZs1GzUM1Qs1fjSR+cJAzVEzUM1RM3et4xNEgZu9RM1DNUTNWyRqkDNUTNQzVEzVvGJqkDNUTNQzVEzVskapAzVEzUM1RM1bxiapAzVEzUM1RM1bJGqQM1RM1DNUTN+dbRiapAzfnUTN+dDN+dQs1bpGqQM1RM1DNUbNW0YmiQM1RM3ahm7VCzdq2SNUgZu1RM3ahm7VGzVukapAzVEzflQzflUTN+VbRiapAzflULNmhmzUTNW6RqkDNUbNQzVEzVskapAzVEzYoZsVF96t4xNUg+9SgUAU4VoTKQCnqtCrTwKDllI+jWaomahmqJm71+QxifDJAzd6iZqGaomatkjVIGaomahmqJmreMTVIGaomahmqJmrZI1SBmqJmoZqiZq3jE1SBmqJmoZqiZq2SNUgZqiZqGaomb862jE1SBm/Oomb86Gb86hZq3SNUgZqiZqGao2atoxNEgZqiZu1DN2qFm7VskapAzdqiZu1DN2qNmrdI1SBmqJm/Khm/Komb8q2jE1SBm/KoWbNDNmomat0jVIGao2ahmqJmrZI1SBmqJmxQzYqL71bxiapB96lAoApwrQmUgFPVaFWngUHLKQAUoGaAM09VoOSUj39m71EzUM1RM1fk6R8skDNUTNQzVEzVvGJqkDNUTNQzVEzVskapAzVEzUM1RM1bxiapAzVEzUM1RM1bJGqQM1RM1DNUTN+dbRiapAzfnUTN+dDN+dQs1bpGqQM1RM1DNUbNW0YmiQM1RM3ahm7VCzdq2SNUgZu1RM3ahm7VGzVukapAzVEzflQzflUTN+VbRiapAzflULNmhmzUTNW6RqkDNUbNQzVEzVskapAzVEzYoZsVF96t4xNUg+9SgUAU4VoTKQCnqtCrTwKDllIAKUDNAGaeq0HJKQKtOopwFByyke4s1RM1DNUTNX5dGJ4qQM1RM1DNUTNWyRqkDNUTNQzVEzVvGJqkDNUTNQzVEzVskapAzVEzUM1RM351tGJqkDN+dRM350M351CzVukapAzVEzUM1Rs1bRiaJAzVEzdqGbtULN2rZI1SBm7VEzdqGbtUbNW6RqkDNUTN+VDN+VRM35VtGJqkDN+VQs2aGbNRM1bpGqQM1Rs1DNUTNWyRqkDNUTNihmxUX3q3jE1SD71KBQBThWhMpAKeq0KtPAoOWUgApQM0AZp6rQckpAq06inAUHLKQAU9VoVacKDllI9iZqiZqGaomavzRI5EgZqiZqGaomat4xNUgZqiZqGaomatkjVIGaomahmqJm/OtoxNUgZvzqJm/Ohm/OoWat0jVIGaomahmqNmraMTRIGaombtQzdqhZu1bJGqQM3aombtQzdqjZq3SNUgZqiZvyoZvyqJm/KtoxNUgZvyqFmzQzZqJmrdI1SBmqNmoZqiZq2SNUgZqiZsUM2Ki+9W8YmqQfepQKAKcK0JlIBT1WhVp4FByykAFKBmgDNPVaDklIFWnUU4Cg5ZSACnqtCrThQcspAKcBQBTwKDmlI9TZqiZqGaomavzuMS0gZqiZqGaomatkjVIGaomahmqJm/OtoxNUgZvzqJm/Ohm/OoWat0jVIGaomahmqNmraMTRIGaombtQzdqhZu1bJGqQM3aombtQzdqjZq3SNUgZqiZvyoZvyqJm/KtoxNUgZvyqFmzQzZqJmrdI1SBmqNmoZqiZq2SNUgZqiZsUM2Ki+9W8YmqQfepQKAKcK0JlIBT1WhVp4FByykAFKBmgDNPVaDklIFWnUU4Cg5ZSACnqtCrThQcspAKcBQBTwKDmlIAKcBQBT1Wg5JSPRGaomahmqJmr4FI9NIGaomahmqJm/OtoxNUgZvzqJm/Ohm/OoWat0jVIGaomahmqNmraMTRIGaombtQzdqhZu1bJGqQM3aombtQzdqjZq3SNUgZqiZvyoZvyqJm/KtoxNUgZvyqFmzQzZqJmrdI1SBmqNmoZqiZq2SNUgZqiZsUM2Ki+9W8YmqQfepQKAKcK0JlIBT1WhVp4FByykAFKBmgDNPVaDklIFWnUU4Cg5ZSACnqtCrThQcspAKcBQBTwKDmlIAKcBQBT1Wg5JSBVpwoFOpnLKR2zNUTNQzVEzfnXw0Yn0SQM351EzfnQzfnULNW6RqkDNUTNQzVGzVtGJokDNUTN2oZu1Qs3atkjVIGbtUTN2oZu1Rs1bpGqQM1RM35UM35VEzflW0YmqQM35VCzZoZs1EzVukapAzVGzUM1RM1bJGqQM1RM2KGbFRfereMTVIPvUoFAFOFaEykAp6rQq08Cg5ZSAClAzQBmnqtBySkCrTqKcBQcspABT1WhVpwoOWUgFOAoAp4FBzSkAFOAoAp6rQckpAq04UCnUzllIKcBQBT1Wg5ZSOnZvzqJm/Ohm/OoWavjUj7FIGaomahmqNmraMTRIGaombtQzdqhZu1bJGqQM3aombtQzdqjZq3SNUgZqiZvyoZvyqJm/KtoxNUgZvyqFmzQzZqJmrdI1SBmqNmoZqiZq2SNUgZqiZsUM2Ki+9W8YmqQfepQKAKcK0JlIBT1WhVp4FByykAFKBmgDNPVaDklIFWnUU4Cg5ZSACnqtCrThQcspAKcBQBTwKDmlIAKcBQBT1Wg5JSBVpwoFOpnLKQU4CgCnqtByykCrThQKeBQcspGuzVEzUM1Rs1fJxiffpAzVEzdqGbtULN2rZI1SBm7VEzdqGbtUbNW6RqkDNUTN+VDN+VRM35VtGJqkDN+VQs2aGbNRM1bpGqQM1Rs1DNUTNWyRqkDNUTNihmxUX3q3jE1SD71KBQBThWhMpAKeq0KtPAoOWUgApQM0AZp6rQckpAq06inAUHLKQAU9VoVacKDllIBTgKAKeBQc0pABTgKAKeq0HJKQKtOFAp1M5ZSCnAUAU9VoOWUgVacKBTwKDllIAKcBQBTlWmcspFpmqJm7UM3aoWbtXzCR+nJAzdqiZu1DN2qNmrdI1SBmqJm/Khm/Komb8q2jE1SBm/KoWbNDNmomat0jVIGao2ahmqJmrZI1SBmqJmxQzYqL71bxiapB96lAoApwrQmUgFPVaFWngUHLKQAUoGaAM09VoOSUgVadRTgKDllIAKeq0KtOFByykApwFAFPAoOaUgApwFAFPVaDklIFWnCgU6mcspBTgKAKeq0HLKQKtOFAp4FByykAFOAoApyrTOWUgVafRTgKDklIhZu1RM3ahm7VGzV8+kfryQM1RM35UM35VEzflW0YmqQM35VCzZoZs1EzVukapAzVGzUM1RM1bJGqQM1RM2KGbFRfereMTVIPvUoFAFOFaEykAp6rQq08Cg5ZSAClAzQBmnqtBySkCrTqKcBQcspABT1WhVpwoOWUgFOAoAp4FBzSkAFOAoAp6rQckpAq04UCnUzllIKcBQBT1Wg5ZSBVpwoFPAoOWUgApwFAFOVaZyykCrT6KcBQckpABTwKAKcBQcspGWzVEzflQzflUTN+VeLGJ+2pAzflULNmhmzUTNW6RqkDNUbNQzVEzVskapAzVEzYoZsVF96t4xNUg+9SgUAU4VoTKQCnqtCrTwKDllIAKUDNAGaeq0HJKQKtOopwFByykAFPVaFWnCg5ZSAU4CgCngUHNKQAU4CgCnqtBySkCrThQKdTOWUgpwFAFPVaDllIFWnCgU8Cg5ZSACnAUAU5VpnLKQKtPopwFBySkAFPAoApwFByykAFOAoApwFByykc6zflULNmhmzUTNXmJH74kDNUbNQzVEzVskapAzVEzYoZsVF96t4xNUg+9SgUAU4VoTKQCnqtCrTwKDllIAKUDNAGaeq0HJKQKtOopwFByykAFPVaFWnCg5ZSAU4CgCngUHNKQAU4CgCnqtBySkCrThQKdTOWUgpwFAFPVaDllIFWnCgU8Cg5ZSACnAUAU5VpnLKQKtPopwFBySkAFPAoApwFByykAFOAoApwFByykAFPAoAp4FByykcYzVGzUM1RM1cSR/RaQM1RM2KGbFRfereMTVIPvUoFAFOFaEykAp6rQq08Cg5ZSAClAzQBmnqtBySkCrTqKcBQcspABT1WhVpwoOWUgFOAoAp4FBzSkAFOAoAp6rQckpAq04UCnUzllIKcBQBT1Wg5ZSBVpwoFPAoOWUgApwFAFOVaZyykCrT6KcBQckpABTwKAKcBQcspABTgKAKcBQcspABTwKAKeBQcspABTgKAKdQckpHn7NUTNihmxUX3qxjE/ptIPvUoFAFOFaEykAp6rQq08Cg5ZSAClAzQBmnqtBySkCrTqKcBQcspABT1WhVpwoOWUgFOAoAp4FBzSkAFOAoAp6rQckpAq04UCnUzllIKcBQBT1Wg5ZSBVpwoFPAoOWUgApwFAFOVaZyykCrT6KcBQckpABTwKAKcBQcspABTgKAKcBQcspABTwKAKeBQcspABTgKAKdQckpBTlWhVp4FByykeYfepQKAKcKk/qOUgFPVaFWngUHLKQAUoGaAM09VoOSUgVadRTgKDllIAKeq0KtOFByykApwFAFPAoOaUgApwFAFPVaDklIFWnCgU6mcspBTgKAKeq0HLKQKtOFAp4FByykAFOAoApyrTOWUgVafRTgKDklIAKeBQBTgKDllIAKcBQBTgKDllIAKeBQBTwKDllIAKcBQBTqDklIKcq0KtPAoOWUgApwFAFPAoOaUjy4U9Vpq9qkXrUn9RyYoFKBminL0oOSTFVadRS96DlkxQKeq01etPHeg5ZMUU4Ckp9BzSYoFOApKcvSg5JMcq04UlOWmcsmLTgKT0p69aZyyYqrThSdjTqRyyY4CnAUlOXpTOWTFVafSU7+Kg5JMUCngU1aeO1ByyYoFOApFp1ByyYoFPApKfQcsmKBTgKSnUHJKQtOVaQd6etByyYoFOApB2p60HNJigU4CkFPXrQckmf/2Q=="))
            ' Adding the element makes it the document's single root. A second root element added
            ' to the same XDocument would throw, so each document carries exactly one preset.
            doc.Add(element)
            ' The caller receives the new document itself. The property keeps no reference to it
            ' afterwards.
            Return doc
        End Get
    End Property

    ''' <summary>
    ''' Builds the "lollipop" preset in the same way as landing2, with only the title, gradient and
    ''' payload changed. Any change to the document layout must be made in both getters to keep them
    ''' consistent.
    ''' </summary>
    Public ReadOnly Property lollipop As XDocument
        Get
            ' Uses the same namespace as landing2, so both presets can be read with one set of
            ' XName values.
            Dim ns As XNamespace = XNamespace.Get("")

            ' Uses the same element name and casing as landing2, so code that reads one preset can
            ' read the other.
            Dim gradientItemXname As XName = ns.GetName("Gradientitem")
            Dim tilteXname As XName = ns.GetName("Title")
            Dim cssXname As XName = ns.GetName("Css")
            Dim mimeXname As XName = ns.GetName("Mimetype")
            Dim imageXname As XName = ns.GetName("Image")


            ' Uses the same declaration as landing2: version 1.0, utf-8 encoding and no standalone
            ' attribute.
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", vbNullString))

            ' Starts a new, empty root element for this preset. It is filled in the same Title,
            ' Css, Mimetype, Image order as landing2.
            Dim element As New XElement(gradientItemXname)
            element.Add(
                New XAttribute(tilteXname, "lollipop"))
            ' Uses the same -225deg direction as landing2 with three opaque stops: purple at 0%,
            ' magenta at 52% and pink at 100%. Here the first blend spans 52% of the line and the
            ' second 48%, the reverse of landing2's split.
            element.Add(New XAttribute(cssXname, "linear-gradient(-225deg,rgba(164,69,178,1) 0%,rgba(212,24,114,1) 52%,rgba(255,0,102,1) 100%);"))
            ' Uses the same short "jpg" label as landing2, so both presets declare their payload
            ' with an identical type string.
            element.Add(New XAttribute(mimeXname, "jpg"))
            ' This payload string is separate from landing2's. Each getter call embeds it again in
            ' a new attribute, so repeated reads repeat that work.
            element.Add(New XAttribute(imageXname, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCAEpASADASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDjaSikJr9jbP25ICabRTazbN4xCiim1DZskFJRSE1m2bxiBNNoptQdEYhSE0E02obNoxCkNBpKzbN0gpKKbUG0YhSE0E0lZtmyQU3r9KOv0pCazbN4xAmkoptQ2dEYhSE0E02s2zeMQpCc0E5pKhs2SCkJoJptZtm8YhSE0E02s2zZIKT3PSj3PSkJqGzeMQJpKKbWbZ0RiFNJoJpKhs2jE68mm0U2vuGz8TjEKKKbUNmyQUlFITWbZvGIE02im1B0RiFITQTTahs2jEKQ0GkrNs3SCkoptQbRiFITQTSVm2bJBTev0o6/SkJrNs3jECaSim1DZ0RiFITQTTazbN4xCkJzQTmkqGzZIKQmgmm1m2bxiFITQTTazbNkgpPc9KPc9KQmobN4xAmkoptZtnRGIU0mgmkqGzaMQpOtHWkqDdI62iim19w2fiSQUlFITWbZvGIE02im1B0RiFITQTTahs2jEKQ0GkrNs3SCkoptQbRiFITQTSVm2bJBTev0o6/SkJrNs3jECaSim1DZ0RiFITQTTazbN4xCkJzQTmkqGzZIKQmgmm1m2bxiFITQTTazbNkgpPc9KPc9KQmobN4xAmkoptZtnRGIU0mgmkqGzaMQpOtHWkqDdIKKKKRokdXSUUhNfatn4rGIE02im1B0RiFITQTTahs2jEKQ0GkrNs3SCkoptQbRiFITQTSVm2bJBTev0o6/SkJrNs3jECaSim1DZ0RiFITQTTazbN4xCkJzQTmkqGzZIKQmgmm1m2bxiFITQTTazbNkgpPc9KPc9KQmobN4xAmkoptZtnRGIU0mgmkqGzaMQpOtHWkqDdIKKKKRokFFFFI2SOpJptFNr7M/F4xCkJoJptQ2bRiFIaDSVm2bpBSUU2oNoxCkJoJpKzbNkgpvX6UdfpSE1m2bxiBNJRTahs6IxCkJoJptZtm8YhSE5oJzSVDZskFITQTTazbN4xCkJoJptZtmyQUnuelHuelITUNm8YgTSUU2s2zojEKaTQTSVDZtGIUnWjrSVBukFFFFI0SCiiikbJBRRRSNEjpaQmgmm19i2fjMYhSGg0lZtm6QUlFNqDaMQpCaCaSs2zZIKb1+lHX6UhNZtm8YgTSUU2obOiMQpCaCabWbZvGIUhOaCc0lQ2bJBSE0E02s2zeMQpCaCabWbZskFJ7npR7npSE1DZvGIE0lFNrNs6IxCmk0E0lQ2bRiFJ1o60lQbpBRRRSNEgooopGyQUUUUjRIKKKKRqkdFSGg0lfXNn42kFJRTag2jEKQmgmkrNs2SCm9fpR1+lITWbZvGIE0lFNqGzojEKQmgmm1m2bxiFITmgnNJUNmyQUhNBNNrNs3jEKQmgmm1m2bJBSe56Ue56UhNQ2bxiBNJRTazbOiMQppNBNJUNm0YhSdaOtJUG6QUUUUjRIKKKKRskFFFFI0SCiiikapBRRRSNUjoKSim19YfjkYhSE0E0lZtmyQU3r9KOv0pCazbN4xAmkoptQ2dEYhSE0E02s2zeMQpCc0E5pKhs2SCkJoJptZtm8YhSE0E02s2zZIKT3PSj3PSkJqGzeMQJpKKbWbZ0RiFNJoJpKhs2jEKTrR1pKg3SCiiikaJBRRRSNkgooopGiQUUUUjVIKKKKRqkFFFJQaKJvUhNBNJX1DZ+PJBTev0o6/SkJrNs3jECaSim1DZ0RiFITQTTazbN4xCkJzQTmkqGzZIKQmgmm1m2bxiFITQTTazbNkgpPc9KPc9KQmobN4xAmkoptZtnRGIU0mgmkqGzaMQpOtHWkqDdIKKKKRokFFFFI2SCiiikaJBRRRSNUgooopGqQUUUlBoohSE0E0lI2SN6m9fpR1+lITX0rZ+PxiBNJRTahs6IxCkJoJptZtm8YhSE5oJzSVDZskFITQTTazbN4xCkJoJptZtmyQUnuelHuelITUNm8YgTSUU2s2zojEKaTQTSVDZtGIUnWjrSVBukFFFFI0SCiiikbJBRRRSNEgooopGqQUUUUjVIKKKSg0UQpCaCaSkbJBRRRSNUjbJpKKbX0bZ+RRiFITQTTazbN4xCkJzQTmkqGzZIKQmgmm1m2bxiFITQTTazbNkgpPc9KPc9KQmobN4xAmkoptZtnRGIU0mgmkqGzaMQpOtHWkqDdIKKKKRokFFFFI2SCiiikaJBRRRSNUgooopGqQUUUlBoohSE0E0lI2SCiiikapBRRRQapGxSE0E02vfbPySMQpCc0E5pKhs2SCkJoJptZtm8YhSE0E02s2zZIKT3PSj3PSkJqGzeMQJpKKbWbZ0RiFNJoJpKhs2jEKTrR1pKg3SCiiikaJBRRRSNkgooopGiQUUUUjVIKKKKRqkFFFJQaKIUhNBNJSNkgooopGqQUUUUGqQUUUVJqkatITmgnNJXvNn5KkFITQTTazbN4xCkJoJptZtmyQUnuelHuelITUNm8YgTSUU2s2zojEKaTQTSVDZtGIUnWjrSVBukFFFFI0SCiiikbJBRRRSNEgooopGqQUUUUjVIKKKSg0UQpCaCaSkbJBRRRSNUgooooNUgoooqTVIKKKKDVI06Qmgmm17TZ+TxiFITQTTazbNkgpPc9KPc9KQmobN4xAmkoptZtnRGIU0mgmkqGzaMQpOtHWkqDdIKKKKRokFFFFI2SCiiikaJBRRRSNUgooopGqQUUUlBoohSE0E0lI2SCiiikapBRRRQapBRRRUmqQUUUUGqQUUUUjVI0KQmgmm167Z+UJBSe56Ue56UhNQ2bxiBNJRTazbOiMQppNBNJUNm0YhSdaOtJUG6QUUUUjRIKKKKRskFFFFI0SCiiikapBRRRSNUgoopKDRRCkJoJpKRskFFFFI1SCiiig1SCiiipNUgooooNUgooopGqQU371H3qOlI0SL9J7npR7npSE16rZ+VxiBNJRTazbOiMQppNBNJUNm0YhSdaOtJUG6QUUUUjRIKKKKRskFFFFI0SCiiikapBRRRSNUgoopKDRRCkJoJpKRskFFFFI1SCiiig1SCiiipNUgooooNUgooopGqQU371H3qOlI0SDpRRRSNUi6TSUU2vSbPy6MQppNBNJUNm0YhSdaOtJUG6QUUUUjRIKKKKRskFFFFI0SCiiikapBRRRSNUgoopKDRRCkJoJpKRskFFFFI1SCiiig1SCiiipNUgooooNUgooopGqQU371H3qOlI0SDpRRRSNUgoopKRqkW6aTQTSV6DZ+XxiFJ1o60lQbpBRRRSNEgooopGyQUUUUjRIKKKKRqkFFFFI1SCiikoNFEKQmgmkpGyQUUUUjVIKKKKDVIKKKKk1SCiiig1SCiiikapBTfvUfeo6UjRIOlFFFI1SCiikpGqQUUUUjVIsUnWhqT+Gu5n5gkFFFFI1QUUUUjVBRRRSNUFFFFI0QUUUUjVBRRSUGsUFITS+tNpGqCiiikaxQUUUUGqCiiipNUFFFFBqgooooNUFN+9StQtQaITpRSUp7UzVIKKKSkbIKKKKk0SCiiikbJH/2Q=="))
            ' Attaches the finished element as the only root of this preset's document.
            doc.Add(element)
            ' Hands back the new document, matching landing2's return behaviour.
            Return doc
        End Get
    End Property

#End Region
End Class
