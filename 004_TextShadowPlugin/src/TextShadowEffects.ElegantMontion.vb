' Builds, on each read, an XML preset for a layered text-shadow effect and returns it as an
' XDocument. The getter first creates every element and attribute name from one namespace object.
' It then builds a root element holding the preset's title, foreground and background colours, an
' image value and that image's type. Next it appends 29 child elements, each describing one shadow
' layer, and attaches the root to a declaration-only document last. Every value is stored as text,
' and nothing is cached, so each caller gets a separate document it may change without affecting
' later reads.
Partial Public Class TextShadowEffects
#Region "Share Presets"
        ''' <summary>
        ''' Read-only property with no backing field: the getter builds a new document on every
        ''' access, so two reads return equal but distinct object trees. Callers that read it inside
        ''' a loop pay for the full construction each time.
        ''' </summary>
        Public ReadOnly Property ElegantMontion() As XDocument
            Get
                ' Returned to the caller; assigned once and never replaced, so the returned object
                ' is the same one the root is added to.
                Dim xdoc As XDocument
                ' Single root element; the 29 layer elements hang directly beneath it with no
                ' nesting.
                Dim root As XElement
                ' Reused scratch variable: it is reassigned to a fresh element before each layer,
                ' so each root.Add(par) adds a distinct element rather than the same one twice.
                Dim par As XElement
                ' Every XName below is taken from this one namespace object, so changing it would
                ' move all element and attribute names together and keep them consistent with each
                ' other.
                Dim ns As XNamespace = XNamespace.Get("")
                ' Root element name, paired with the Shadowitem name for its children; a reader
                ' looking up elements by name must use these exact spellings, including the
                ' lower-case "items" and "item".
                Dim Shadowitems As XName = ns.GetName("Shadowitems")
                Dim Title As XName = ns.GetName("Title")
                Dim ForeColor As XName = ns.GetName("ForeColor")
                Dim BackColor As XName = ns.GetName("BackColor")
                Dim Mimetype As XName = ns.GetName("Mimetype")
                Dim Image As XName = ns.GetName("Image")
                Dim Shadowitem As XName = ns.GetName("Shadowitem")
                ' The next six names are the per-layer attributes; every layer element below gets
                ' all six, always in this same order.
                Dim Inset As XName = ns.GetName("Inset")
                Dim PositionX As XName = ns.GetName("PositionX")
                Dim PositionY As XName = ns.GetName("PositionY")
                Dim Blur As XName = ns.GetName("Blur")
                Dim Spread As XName = ns.GetName("Spread")
                ' Unlike ForeColor and BackColor, which are written as "#" plus hex digits, this
                ' attribute is written as a signed decimal integer, so the two colour kinds in one
                ' preset need different parsing.
                Dim ShadowColor As XName = ns.GetName("ShadowColor")
                ' The declaration fixes version 1.0 and utf-8 and leaves standalone unset; the
                ' second constructor argument adds no content, so the document starts empty until
                ' the root is added.
                xdoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
                ' Second reference to the same document object, not a copy; adding to parent at
                ' the end is what puts the root into xdoc.
                Dim parent As XDocument = xdoc

                ' The root is built detached and gets its attributes and children before it joins
                ' the document.
                root = New XElement(Shadowitems)
                ' The title string matches the property name exactly, spelling included, so
                ' renaming either one leaves them out of step.
                root.Add(New XAttribute(Title, "ElegantMontion"))
                ' Foreground and background are stored as hex strings, white over black here, in
                ' contrast to the signed integers used for layer colours below.
                root.Add(New XAttribute(ForeColor, "#FFFFFF"))
                root.Add(New XAttribute(BackColor, "#000000"))
                ' Labels the type of the Image value that follows; the two attributes only make
                ' sense together, so replacing the image means checking this value too.
                root.Add(New XAttribute(Mimetype, "jpg"))
                ' The image is one long text value stored verbatim as an attribute; it is not
                ' checked or transformed here, so whatever is placed in this literal is exactly
                ' what callers receive.
                root.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiuo+GsNu3jLTZ7zTbbVrK3lEs1nfQ3EtvKB/DKIHSTaf9lh9aa1dmKTaTaVzl6K/dr9nj9mP9nL46fDOx8Sj4PeHrO7LG3u4IfOaNJlAJ2FmBKkMp5GRnHbNfIP/AAUu/YLsPhWkPjz4d6NFYeGdojutOs0wtvgZyB1PdsnqM5+6MxVfsWlL+uxdOPtF7p+cdFfXX7B1n4J1DxlpPh/xv8OvD/i6z13UY7c3Wqw3i3cKuVRfJkWTyNoJLbfLDMSQXwBjtf2xNQ+G/gj43HwX4L+EfhHTtK0S/wA3jTadfXM175YI2SNFMhWEuQdsZDHYAX2lkNytFxV73/4F/wAyUnJSdtv6R8IUV+5f7Lf7L/wI+OvwZ0jxZq3we8LWmpztJDcLYR3CQM6HG5FkcuoIx8rEkep615d8eNJ/Zy+CPxOu/B8n7PvhnUmgSJ/tU2qXFuW3oG+4sEgGM45bt2ol7suVih+8i5R6f52/M/IWiv2x8EfB39lv4ufDvxPf6B8K9F0vxBpulz3f2SZWkKFYyRIh3YdQ2ByAemV5GfxcXTbnU9cFhYWst1d3Fx5Fva28Zd5HZtqoijkkkgADrmp15+S2pryfuva30vb8LlGiv2P/AGV/+CZ3gH4HfD1PH/xtsofEPieK2+3TaXdHzLHSwAGEewHE8o6EnK7jhQcbmr3n7V2iw+M/IsPgz4Wg8KRnaIrjw+PPdemRcKdqnpx5Rx6nrVySjLkvr+H3/wCRjG8o81tD8eKK/c/4sfsP/CL9rb4Zx+KvCOlQ+HtavIGkt57ZRHiQcGNwMhSGBHHy98Hg1+TOk/C67+Dfx4Oi+M/DtprKaPdETafq1tctaXIyVHmeQ6OoB5+9jcuGDDIOcX+89nPRmnLeHPHVHi1Ffvn8H/2Rf2b/AItfDrRvFNv8INCtBfRZkt/3riORSVdQ24bl3A4OBkY4HSvz7/4KT/sPx/AnxIvi/wAG6Z5Hg2+PzW9umEtGH8OB0A/UYPJDGipL2bSkEI+0TaPhCivuv/gnn4d+HnjHxVovgnx18MvDviRNUlf/AImd9b3sd+jkEr85kMLoMBdqInBySx6+W/tzeI/BcPxMvvCPgTwB4e8GaRpF1Ihm063lN5ckHaDLLIxG3gkLGoHzclsDDk+VxW9/0tf80KHvXvpb/g2++zPmaiiimIKKKKACiiigAr6f/Zh+GzeX/atzHtlk+cZ4ZV7d1YfqK+efB+iS+IfEVlZRW0t3ucFoYNu9lHXG4gH6V+jHw/0OPRvB9sqWlxZHaAYLmIxMvtt3EflxQNH0V8L/AIlah8JPgrpWuaePNRPF0kV1bMcCeE2ibkJ9eAQexA69K+wAfDfxs+HZyseqeHtatsFWHOD1B/uurD6gr7V8JXC7v2ZbYf8AU3Sf+ka1vfst/HQ/C/xJ/YmsT7fDGpyDe7ni0mOAJf8AdOAG/A9jnaolUlKnLtH/ANJjoRrC015/m9ThdL/Z/P7Pnx60XQ1hWOxbWLSWxeJSsckLTrggZx6gjHBGOeteOfGrwg+u/tbfEK6lO5V1WVUyR8qA5OOQeuehr9Z/iJ8NdN+I0OjTzhUv9JvYb+zugMlSjqzJn+6wXB/A9q/PX4maakPxY+IF5skWSbWrlcsCAQHPI5wfrgdDXErpxi+l/wBDrTThOS62/U+xf2LYxH8EYEXot/cAc57rXiPxX+GupfEr9ru8sbSzmuLFZ7M3kqqxiiiEMZcuQ2BlQQMjk4Fe4fsY/wDJFYv+whcfzWua8VftG654F/aRm8MX0kN14Vlntrfy2iVZLbzI0+dXGCQGbJDZ4zjFdsv40O9l+SOCl/Aqdtb/APgR8V/tEfFm9/Z/1j4gap4dW3tLiSfUtJghMOYkjlaSIAICBhcqVHQFVyCBivJP+CSPwhg+Jn7Un/CR6pbi5sfCdlJqib1BQ3bMI4cj1Xe7j0ZFNcP/AMFBvGs2rfH3xR4ZtyzRWOrXLSIvO6R5WKj8m6e4r7i/4JdeA2+DuvXnhzVLV7HX77TZJr2KdSkiXAkjJiKnnKrxj/ZNThvsz8n+Tf5u5rXvyuHS6/NL8j6e/ba1qbTfg/FZw7v+JhqMUMiqCSVVXkxgAn7yL2NfBdnpflhpGQK7ck7QD/6Cp/MV9zfty2slx8NtDdLdrpU1dA0a7MnMUn97jtXx7NahLcEIyDH3WGCPbFc0fil6/ojZ3tH+urPrT9hLVZJvBfiTTWLFLW/WZMngeZGAQPxTP415P+3T8LrC3+Lmg+K4YVjuNQsnSZlBBZ4yoJJBH8LJ69PevSv2D7Fo9M8Y3eG2yT20QPbKrIfz+cfpWT+3NqUNx4g8M2Ctme1tJpnX0WR1C/8Aopq1xCXtIfL/ANJMqDfLO3n+ZkeB/i/d/Bz4a/CrUVDz6Tcz6nDqFqp+/F9oX5lH99eSPxHGa+pfGXhLw18dPhrcaXeiLU9B1m1DRzKAwwwyrrnuM9D7g9xXwx45Xd8BfhgP+m+q/wDo9a7v9kf47f8ACH6tH4M1y4I0W+l/0GaQ8Ws7H7h9Fcn8G/3iarlVVOEv68v8gbdPlqR8/wA3qec/Bf4N3HwO/aM0Dw1cw+S1vqi+UV3BJIiDsdcnBBHoBjBB5Br8z/2priS4/aG8fGRi23VZkXJ6AHAFf0R+NPhnp3i7xF4b19lEOr6HdrPDOBy8efnjb1HOR6Ee5z/Ox+09/wAnCfED/sMT/wDoVcTk/a04Pop/nA25dKk1s+X/ANvPMKKKK6zEKKKKACiitTwxoVz4k16z061i86WaQDa24LjvkgEge+KAPp39jf4Rvq0ja7dQM0cpwjFSV2D32svPoQDX13r1ulrCIkUKijAAAApvwG8HzeHPAcBu9Ki0+fYFVormO5Vlx2cKrfg1WvEGp3Oj3kd1Z3M1neRPvint3KSIw6FWByD7il1K6aHeXXgXXLb9l2yupNLuvKbxDJqDDym3Jbm38sSkdQu5evTkHpXh1xCDyDkV2em/FTx5NIc+NvEhOeP+JpMR+W+sfWWudQu5rm8nlurqZi8s8zl3kY8lmY8kn1NVJuUnLvb8El+gLSNj6q/ZA+PH9tWUXgXXbjOoWqf8Sy4kbmeID/VHPVlHT1Uf7PPz/wDGDjx74q7f8Ta8/wDRzVwWmyXen6xZ3NhPJa3sMyyQzREho3BBDD6V13ibxJqlvrbaxHqE1trMkrTte2jeTJ5jElmBTG0kk9MdaJvmkpPfr+Ao+7FxXl+p9jfse6ddad8FbP7VbyW5nu55oxIpUshIwwz2ODj1r5//AGrPhn42vvizrmsaF4X1bV454YZbSbTrV5VZliVcblGFO5T1I9a8o/4W34+/6HfxJ/4Nrj/4usnxD8WviXcfZ7ex8b+IFBbdK8mr3qkAdNpjcfqaJPmkpdhU4+zi473/AFdzL/ZO/wCCavxK8UfHKz+J/wAZ7ePSdNt9ROtS6bd3AuL3ULouZFWTkhVD4ZixJOMY53DuZ/iDeeGfjJdeMdMbdPHq092iseJEaRtyH2ZGK/jVDS/if8QpBFDL448RSP8AxkatckfrIT+tYl9ASxPU0+Z80WtEv1t/kNRXLJS1b/4P+Z9/+IrrR/2l/gteHw3dxyXMirNDFIQHt7pCGEUg/hJwVz0w2RkV8Yat4f1RdWOjSaVeQ6znb/ZzQN55PsuMsPQjIIrk/DfiTWPB+qC+0XVLzSbroZbOUoWGc4bH3hkDg8GvS5v2qPilDCqJ4sZjjqdNtg35mOp5Y83Muo9bWZ9R/CjSdO/Zt+Cxu/FVzHp9zNI17eKWDN5rABYUH8TBVUYHcHtzXyF8UPGl78RvEl7r96hikvHzFb5z5MQGI0H0UDPqST3rJl1nxD8UPEEd14h1a81ZosyFrmQssa8ZCL0QE44UAVLq2sXvh/UI7vTL2406+jJ8u4tJTFImQQcMpBHBI49aTvOfNIa92PKj0P4geB9b039n34dXF3pd1DDayX7XJaMgwCWUNGXHVQwHU+3qK8MuIe45HqK7fTPin47mJz428SE5/wCgpMw/9Drn9UjluJpZZneaaRi7ySElmYnJJJ6kmj7Ta2D7KT6H2d+yh8eP+E+0IeGNbuN3iLTYv3U0jZN5AOA2TyXXo3qMH1x+Fn7T3/JwnxA/7DE//oVfc1/41vfhjDJ4o067ewv9LVriGeNgCGAPHPBzyMHg5wQQa/NzxN4gvPFfiLUtZ1G4kur6/uJLmaaU5ZmZiST+fbis6kXOtGr2TT+bX+Q4vkpyp92mvlf/ADM2iiitTMKKKKACvrP9hv4MSeKvEi63dQ/Ju2wbwAdo6sASpP1Vq+WdD0ubXNYs7C3iaea4lWNY42VWbJ6AsQM/Wv2V/ZF8Aw+E/hvFnRdS0SZUVPJ1C38ksMfeBSRo3B9QBQNHXa7Zpp9msC52xrt5JP6kk14v4hU31+wH3QcCva/HEohhfOSTwADivONN0sT3RZoS4J4wxH64pFGRpWh+TD5jD6VBf2ec8V6DdaWLeEIq4AFc5eae0kgRFyzHAHrQBmeE/D/mSTahKuI4eEz3b1rJ1xTd3jf3QeK9W1bTo9D0OG0RSCF+bsSx61wb6eWYnZ1oA5T+z8Akjgc1nWOkmaaS4kjwzHjcmDjt1RT/ADrovE9jPcW0djaXKWVxIwLuY45Ts7jY7Ac+uDWnofhuWNYrdnNw7Hliip+igCi4ippej/Z7UzsvzPwv0qpeWZ3HivQNQ08RoI1XCqMDisCax+f7u4elAzkk03dk7Tge3/1jTF04yScL+ldhNp9v5I2RyeYeuSpH59a0vCfhNta1WGHaVjzukb0UdaLgT+HPD40bw75zrtmufnOeyjp/U1w+rwnUNQbH3c4HNexeNtlrbmNFwuNiqvGAK4rR9JWaYl4C2TwQxX+mKAMfT9F8iDeV57ZqnqFnnPFeg3mmiGMIq4ArjvFE0Oi6Xd31w6xQW8bSO7dAAM5oA+Ov2xviCNPsrbwrZyYmuP3t1tPRAeFP1P8AIV8k10fxE8XXPjjxpqus3L72uJm2YOQqA4UD2xXOUyAooooAKKKKAPrX9gP4G3HxB8bjW5Ld5LW3fyo2VWIH94kqGx6fMuK/XSTR4NB0iGyt40ijiQLtRVUfkoA/QV+DX7P/AI61zwB8X/Cmo6FqE1hctqVvC5jYhXR5FVlYdwQT1r98PElwDZtIB1HANIpHjHi2M6hfGNRlVOKl0Pw6IYzKy42+3f8ASta3tUmvtzIhz/Cy5H866mSwSG3VQqrxnC5x+tAzgNQs854p3hHwyLvUHvJFzDb8jPdu1bWpWo5NdRHYx6T4ZhVFG513MfUmkB5h4ojN9eMoGVXisT+yQoLMMKvJJrsprVZZGbAHNZniHQ5tU0iWytppLV5eDPbzeTKg/wBl9rYP4UwOL07TTf3UlwGJjJ+ULJkY/wCAyMv6Cux0PQRBC90y8n5U/qad4d8KjSYVgN1dXUjEAyXly0x/M4/QV3N3p6W9ukK4wi4oA8+1Cx3E8Vl/2TubJGP8/hXaXVqN1Oe1ijts+QoY/wASuw/SgDhjpJmk6E16Z4L8OLpOiyXTpiW44B/2R/if5Vk2OnRNNFv+60iodvX5mC/1r0bxJ5dnp+yJNsaqEVfTjFIDx7xJA2pakyqCVU4FX9I8Pi3i8wrg1q6bZpLeElI2z/Cykj+ddLcWKxwhAAox0HSgDz7UbPdnivjL9vL4pL4W8LweE7GXbqGqfNPtPKQg8/mePwNfc2tRrbwSykZCKWwPYV+MP7RXjS78dfGDxHf3MjOkdy0ECsMbI1OFGMkZpoTPNqKKKZIUUUUAFFFFAH//2Q=="))

                ' First layer, the only one with a different pattern: offset (1, -1) and Blur 0,
                ' where every later layer has a negative X, a positive Y and Blur 1.
                par = New XElement(Shadowitem)
                ' Inset is the text "False" on every layer in this preset, so all 29 layers are
                ' outer shadows as far as this document states.
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "1"))
                par.Add(New XAttribute(PositionY, "-1"))
                par.Add(New XAttribute(Blur, "0"))
                par.Add(New XAttribute(Spread, "0"))
                ' Colour as a signed decimal string; the 28 layers that follow use other values of
                ' the same form.
                par.Add(New XAttribute(ShadowColor, "-9013642"))
                ' Layers are appended in the order written, so document order runs from this first
                ' layer to the last; reordering these blocks changes the order a reader sees them
                ' in.
                root.Add(par)

                ' Start of a run of 28 layers following one rule: for the k-th layer of the run,
                ' PositionX is -k and PositionY is 2k, so here k = 1 gives (-1, 2).
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-1"))
                ' Y is always twice the size of X with the opposite sign, so each step moves the
                ' shadow one unit left and two units down from the previous one.
                par.Add(New XAttribute(PositionY, "2"))
                ' From here on Blur is 1 and Spread stays 0 on every layer, so only the offset and
                ' colour change along the run.
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                ' The layer colours are not monotonic at the start: this value is lower than the
                ' first layer's -9013642, and the next one, -9014156, is higher again.
                par.Add(New XAttribute(ShadowColor, "-9211278"))
                root.Add(par)
                ' k = 2 in the run, giving offset (-2, 4) by the X = -k, Y = 2k rule.
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-2"))
                par.Add(New XAttribute(PositionY, "4"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-9014156"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-3"))
                par.Add(New XAttribute(PositionY, "6"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                ' From this layer on, each colour value is higher than the one before it, so the
                ' run climbs toward the final -1776670.
                par.Add(New XAttribute(ShadowColor, "-8882313"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-4"))
                par.Add(New XAttribute(PositionY, "8"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                ' Fifth layer of the run: k = 5 gives (-5, 10), matching the values two lines
                ' below.
                par.Add(New XAttribute(ShadowColor, "-8684934"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-5"))
                par.Add(New XAttribute(PositionY, "10"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-8422019"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-6"))
                par.Add(New XAttribute(PositionY, "12"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-8224383"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-7"))
                par.Add(New XAttribute(PositionY, "14"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-7961211"))
                root.Add(par)
                par = New XElement(Shadowitem)
                ' k = 8 in the run: PositionX -8, PositionY 16; the offset grows linearly, so the
                ' last layer sits 28 units left and 56 units down.
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-8"))
                par.Add(New XAttribute(PositionY, "16"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-7632247"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-9"))
                par.Add(New XAttribute(PositionY, "18"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-7369075"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                ' Tenth layer of the run: X = -10 and Y = 2 × 10 = 20, the midpoint check for
                ' anyone editing the sequence by hand.
                par.Add(New XAttribute(PositionX, "-10"))
                par.Add(New XAttribute(PositionY, "20"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-7040110"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-11"))
                par.Add(New XAttribute(PositionY, "22"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-6711145"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-12"))
                par.Add(New XAttribute(PositionY, "24"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                ' Colour steps between neighbouring layers vary, for example -6711145 to -6382436
                ' is a rise of 328709, while the next step to -6053471 is 328965.
                par.Add(New XAttribute(ShadowColor, "-6382436"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-13"))
                par.Add(New XAttribute(PositionY, "26"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-6053471"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-14"))
                par.Add(New XAttribute(PositionY, "28"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-5724506"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-15"))
                ' k = 15 gives (-15, 30); every adjacent pair of layers still differs by exactly
                ' (-1, +2).
                par.Add(New XAttribute(PositionY, "30"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-5395541"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-16"))
                par.Add(New XAttribute(PositionY, "32"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-5066320"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-17"))
                par.Add(New XAttribute(PositionY, "34"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-4737355"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-18"))
                par.Add(New XAttribute(PositionY, "36"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                ' Colours here keep rising at roughly the same step as before; editing one value
                ' out of order breaks the smooth progression of the stack.
                par.Add(New XAttribute(ShadowColor, "-4408390"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-19"))
                par.Add(New XAttribute(PositionY, "38"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-4079681"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-20"))
                par.Add(New XAttribute(PositionY, "40"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                ' k = 20 gives offset (-20, 40), with Blur still 1 and Spread still 0 as on every
                ' layer of the run.
                par.Add(New XAttribute(ShadowColor, "-3750716"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-21"))
                par.Add(New XAttribute(PositionY, "42"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-3421752"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-22"))
                par.Add(New XAttribute(PositionY, "44"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                ' Step sizes shrink near the end of the run: -3421752 to -3158579 is a rise of
                ' 263173, smaller than the earlier steps of about 328000.
                par.Add(New XAttribute(ShadowColor, "-3158579"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-23"))
                par.Add(New XAttribute(PositionY, "46"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-2829615"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-24"))
                par.Add(New XAttribute(PositionY, "48"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-2566443"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-25"))
                par.Add(New XAttribute(PositionY, "50"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                ' k = 25 gives (-25, 50); three more layers follow to reach 28.
                par.Add(New XAttribute(ShadowColor, "-2368807"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-26"))
                par.Add(New XAttribute(PositionY, "52"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-2105892"))
                root.Add(par)
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-27"))
                par.Add(New XAttribute(PositionY, "54"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-1908513"))
                root.Add(par)
                ' Last layer of the run, k = 28: offset (-28, 56), colour -1776670. With the first
                ' layer this makes 29 Shadowitem elements in total, so adding or removing a block
                ' changes that count.
                par = New XElement(Shadowitem)
                par.Add(New XAttribute(Inset, "False"))
                par.Add(New XAttribute(PositionX, "-28"))
                par.Add(New XAttribute(PositionY, "56"))
                par.Add(New XAttribute(Blur, "1"))
                par.Add(New XAttribute(Spread, "0"))
                par.Add(New XAttribute(ShadowColor, "-1776670"))
                ' The final layer is appended before the root joins the document, so the root
                ' already has all its children when it is attached.
                root.Add(par)

                ' Attaching the root here, once it is complete, is what gives the document its
                ' single root element; before this line xdoc holds only the declaration.
                parent.Add(root)
                ' Returns the newly built document; since nothing refers to it afterwards, the
                ' caller is its only owner.
                Return xdoc
            End Get
        End Property
#End Region
    End Class
