' Supplies a preset text-shadow definition as an XML document that is built from scratch on each
' read of the Deep property. The getter creates a root Shadowitems element that carries the
' preset's title, foreground and background colors, and an image string tagged with its mimetype.
' It then appends seventeen Shadowitem children, each describing one shadow layer through its
' Inset, PositionX, PositionY, Blur, Spread and ShadowColor attributes. The children are added in
' a fixed order, so any reader that walks them in sequence sees the layers in that order. Every
' value is written as a string, and the layer colors are signed 32-bit ARGB integers.
Partial Public Class TextShadowEffects

    ''' <summary>
    ''' The property is read-only and uncached: every access rebuilds the whole tree and returns a
    ''' separate document, so a caller may modify what it receives without affecting later reads, at
    ''' the cost of re-creating all elements each time.
    ''' </summary>
    Public ReadOnly Property Deep As XDocument
        Get
            'Neue Ebene.
            Dim xmlns As XNamespace = XNamespace.Get("")
            ' Each XName is resolved once so the repeated attribute constructions below stay
            ' short; these strings are the exact names a reader of this XML must match, so
            ' renaming one changes the format.
            Dim nodeshadowitems = xmlns.GetName("Shadowitems")
            Dim nodetitle = xmlns.GetName("Title")
            Dim nodeforecolor = xmlns.GetName("ForeColor")
            Dim nodebackcolor = xmlns.GetName("BackColor")
            Dim nodemimetype = xmlns.GetName("Mimetype")
            Dim nodeimage = xmlns.GetName("Image")
            Dim nodeshadowitem = xmlns.GetName("Shadowitem")
            Dim nodeinset = xmlns.GetName("Inset")
            Dim nodepositionx = xmlns.GetName("PositionX")
            Dim nodepositiony = xmlns.GetName("PositionY")
            Dim nodeblur = xmlns.GetName("Blur")
            Dim nodespread = xmlns.GetName("Spread")
            Dim nodeshadowcolor = xmlns.GetName("ShadowColor")
            ' The declaration requests version 1.0 and utf-8 encoding with no standalone
            ' attribute, and it matters when the document is written out through XDocument.Save.
            ' The document starts without a root element, which is attached only at the end.
            Dim create As New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)

            ' Both variables are typed as XElement but start empty; nodes becomes the root, and
            ' node is reused for each layer in turn.
            Dim nodes = CType(Nothing, XElement)
            Dim node = CType(Nothing, XElement)

            nodes = New XElement(nodeshadowitems)
            ' Preset-level metadata is stored as attributes on the root rather than as child
            ' elements, so the only children of the root are the layer elements.
            nodes.Add(New XAttribute(nodetitle, "Deep"))
            ' Root colors are written as #RRGGBB hex text, unlike the layer colors further down,
            ' which are signed integers; code reading this document has to parse the two formats
            ' differently.
            nodes.Add(New XAttribute(nodeforecolor, "#FFFFFF"))
            nodes.Add(New XAttribute(nodebackcolor, "#C0C0C0"))
            ' Mimetype names the format of the Image attribute's content, which is stored as the
            ' literal string below with no processing here.
            nodes.Add(New XAttribute(nodemimetype, "jpg"))
            nodes.Add(New XAttribute(nodeimage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD6rooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAoopM4oAWimeYKwvHXi+bwP4P1bX7V9PjuNPt2uEbVYpJbUEf89EjBZl9lBNJtRV2OMXJqK3Z0FFO/Z8+NOn/Hb4eR+IoNI061nhuZLK7ijsozGJkCkmMtGCUKurDIBGcHkV0ni7R1WM6jbRKijAnijUKq9gwAGAD0Pvj14ucXB2kv6exMXzHM0V5t4k/aJuPhz8X/CXhA2/h2/07XZraB7e7tZW1BXmn8kSJJ5bReWvB2sQThvUVkeK/wBrG9PjP4haXp8HhDSofCKSmP8AtHT55JHljmSJpJxDFtMPzNhVLNkoexxnzJ6rz/Df+v8AgmnJK1/T8dj2Cipv2fvikfjB8MrDxHdWGhfapJZoJZNNsALaRo3K74xLGHCnjhhke9eOfHb9uq2+CfxP1Lwg3w8sNYFkkLm9E8MG7zIlk+59mbGN2Pvc47VcvdaT6/8ADmdN+1i5Q1Svf5Oz/HQ9dorn/gh+1P4P/aA0vVYNL02HSdbsrZpp9NurOAPsxjzI3VfmUEgZ4IJHAyK3LV2vLiOCFC8sjBVUdyabi07MLpq5JRXVaxquh/CvwpqOv6pJEkGnW7XF1fSLvKhRnEYPfOAP4iSOmcV8Sah/wVM8Yf8ACUF7Lw7Zjw6HwLWe6m+1uuevmBtikjtsOPU9ai65uUqz5eY+saK3PAfjbQPjp4C0zxRp67YNQjLJNsCzQyAlXSTH3irAg59Mg4Ned/Fzx1e/B7wrq2uRjSkvNNaPjWYZJrVg0iqcrGrMdyt8pAIyVJ4zRL927T0FH3leJ1FFbPwb+Jlh8YPhroni600iys49RjctbvZQt5ciSNG4B2DI3I2DgZGDgdKn8WaOtq32+2jC28hxIiDAjf2HZT29DkelOXuuzBao5+ivPtP/AGiLjQfj/pXw5nt/Dd9p+obURDZynUoHaJpN7u8ZidCVwAGBAPtil8A/Hib4veNPGWmC20SysdAuzbQQafbyJdcSSIXnYxrGd3lggITjnJ6UrptJdb/ha/5olyUW0+lv/Jr2++zPQKKbupQ2aZQtFFFABTJOlPpkv3aAKksm015n+0ddbfgX43OemmS/yr0W5auU8d+F7Tx34R1bw7fyzQWepW7W0slsQJFVupUkEZ+oNZ1IuUJRXVGtKSjUjJ7Jo+XvgT8aNU+Cv7KuieKNM/fKnxCe3u7Vjhbm3bTwXjJ7HgEHsyqecYr9D/AvjbSPiL4T07xDolwl9pOow70JHY8MjjsQcqR2INfm/wDHL4VzfA/9kWHQXvRqFq/xD+02lxja7QtpzABx2YFGBx1xnviqn7En7Tv/AAqPxQPD2u3O3wfq8o8x5D8tlOcATf7pwFb2wf4efRqSjWqOK7Qt/wCARuv66nLK9N833/fuemftVeGbvw1+2b8F7oRSHSL7UNOjtblh8pZb8F48/wB5Q6Z9mU968d8dX2z4vftLrn7sF9/6XxV+nfjHwLofxEs9Jj1e3Fyum6la6xYzpjfDcQSCSN0PocFT6qzDvmvjTxF+zdolx8QPijqOoatqDzeKrq8guI7YoiwwtciQBNyt83yLyeOvFeXCEo80X2l+J6KqQ5L9bw/C93+R6z/wTzm879mPRn/6fbz/ANGmvLfij+zZ4z+K37bzayNAu4PA9tPp11d61dRGO2ljihjLxxM2PNYlDHhN20n5sAGvoj9lb4dWnwr+Edt4esLua9s4Ly4kiluMeZtd92GwACQSRkAfSvIfHX7V3iL4b/tfnwTfSwXfg26msbXyHhVZLUzRR/vFkABIDvuIbPGQMcV3t3rQcd9LevKeVhouGFrRnt71/R1Lnyrb/EjVPh/+2b4vvdKeMTXPinUtOmSYEo8U13JG4IBHIyGH+0oPPSv0h+G+LjWJpjyYYSV9iSB/It+dfmz8cPhF4i8A/tPSa/ciK70fXvGMk1tcWxJ2PJeFxE4IGGwT0yDg4Pav0I+H+snQ/iQvh6+8uG6ubW5AUuCTJE8RKKQcH5Wc8dlrODUqcfK6/C/6/iOMZPETj0tF/wDpX+X4Hn//AAUa8ST6D+zyttC21NU1e3tJvdAkk2P++oVr8rW1L951r9TP+CjHhHVvGvwZ8Oabo1s1zey+JrVAo6KGguE3MeygsMnsK+bbX9gfQF8PhbvxVqR10p/x8Qxxi2Vv+uZG4gf74z7Vzxjbnl5/ojsk37sX2/C7/W57p/wTH8QPqPwo8T6azbls9XEyZOSBJCgxjsMxk/ia6r/goJttvgNrVwOHkSBD77bqHB/8e/QVzX/BOj4Y6n8NdJ+JFnq0Y+0pq8NmJ0J8uZY4fMVlz2Kzg/jg9K9A/ak0XSPilp114Avrq4tt1nFdzyWpUSIrzExkbgR962bIx09OtXjOWTgoO9+X8k3+pjhU0m30bv8A+Bf1buj56+G/x+vfgR8AvgBrCB7nRr2fWrfU7NT/AK2H7b95f9tOSPxHAJr730LW9M8XaBaalYTx6jpGowLLFIhyssbDIPsf1BHqK/MP9p7wbP8ACv8AZz+Cnhu4ukvHsr3XFW4QbRIjXQdDjsdrrkdjnk11v7Bv7Ty+C9Xi8A+I7rb4f1Kb/iX3ErfLZ3DH7h9EkJ+gbn+ImtKf71OPXp9y0/r0Nay9lGnLpZ3/APApa/1+h0/jvw5feF/+CjvgkXEUn2G+WKWzuWHyzIIJFOD6hgQR2I9CCan7IN1u+MXxsXP3dVx/5MXNfcXijwDonjHVPD2palah9R8P3n27TrteJIZCpR1z3R1OCvQkKeqivmj4SfBnTvhb4k8W65bajdX194kvGu7lZQqxRfvJHVUAGePNIJJOcDgVzwTjKN+in/5M4Nfk/u8zCpCU5TqLZ+zX/gLnf8Gj2dWDU9fvVRgm3Ac1bibLCtTQnooooAKin+5UtQ3P+roAzblutZ3kTXlwkFvFJPPIdqRxqWZj6ADqauXLH1rhPiprEmg/D/xDqUc15byWtlJMsun3P2e4UgZzHLg7G9GwcVMpKKcn0KjFyaiup1Pxl/Z1uPi58E7nwre2rrqDXX2+BVw01tIEKo4Xu3PKjkqzDg1+TPiPwzrPw38Xal4a8QWcmn6vp0zQTwSqVII7jPYjBHsa9LX9ovx1/anmN478anTd+fs48STibb6eZ0z77Pwr2P40fCV/jN8JfD3i3TRdXHiq202KZXvJ/PuL2IpuaOSTA3yZJYNgZJIx83E8rg3VWz3+7f8AAFJStTe/T/I9f/YJ/acHibTYPhx4ku86nZx/8Se6mbm4hUcwEnq6DlfVRj+HnuPEEN1qXjrWLOyt5ru6kv51jggQu7nexwFHJr8tPC3iK80PVLW+srmWyv7SVZYZo2KvFIpyCD2IIr7WvPiBq8vwcfxZealf/wBrzWa3k19p9wLS5MjsCzJIqnYSSei+2K6KklJc7+f+f+Zzw92apLrt+H+Z9z/DbRb/AEHwpb2+o272l0ztIYZBh0BPAYdj7Hmviz9rb9kX4sfEj483/i3wdottq2k3kFsUmXVrW1khkjiWMqyzSo2cpuBXIwRznIHy/eftEfEN7mRrX4g+MIbcn5I5tfuJHA92DKD+QqH/AIaG+Jf/AEUbxX/4O7n/AOOVm/eal2OiL5Iyitpafjf9D9NPhz+z3KugeF5viBJDqer6WtnefZlnM7C+hCsJZJejEOCeC249TjIPyx8fPjFeeFPEngTx7or5mj1e6vYlYnEsb/ejJ9GRip9jXzi37QnxKZSrfEXxUQeCDrdz/wDHK7b4zWs13+zr4C1NQzi0Nv5h67VkhI3E/wC8FH41nK8LTj0a09WtfwCnKPtLSV24y+63/BP0p8C/EDwt+0P8O/t+iXqSQXCBZYnx51jOBkLIvUEH/vodCQa4m4+GPi1L77Kui3EvOBcxjNuR6+b90fiQa/LDwX8Qtd8D6kuo+HtZvdFvgMGaynaIsMg7WwfmGR0OQa9hX9uP40JCIh41YrjGTp1mW/76MOa1ko3vEhXtZn6U6t4g8OfAD4dSaj4h1GC1trcGSeZfvXM5H3Ix1dsAKPZQTjnHxx8B/iTrXx6+LHxH137JNNd3z2S2thbqZGihUXASMAdcKMkjqdx718i+PPih4k+Ieofb/E2u3ut3S52NdzF1jz1CL0QcdFAFeg/AbVb/AMJ/Cr4heKLe61CxBmtYIrjS7w2lwrIx3bJQpK8TAHjkEjvWfK23Un0/4b+vI05klyR6n29+0h+zDq3xg+C+i6PHZM/iDSWnuIFh/eSxSSEEDauSykAKwXJGQcfLX5bTWeoeF9avdI1W2lsdSsZmt7i2mG145FOCpH1Fep2f7RXjxL7fdePfGk1lk/uYfEc8cmO3zncP/Ha9I/aE+DkvjjwjZ+ONGilm1y2s45L2Nm8yW7h2A7y3G6RRznGWGfQCm043qdOvl/VtQT5kqfXp/XzPqT9h39pofFLwyng/xBd7vFOkwgQTSt819bKMBsnkyJ0b1GG5+bHVxy/ORnvX5S+A/G2qeD9dsNa0W+k07VLKQS29zCfmRh9eCCMgg5BBIIINfpp8OdRuNW8C+HL67lM91dabbzSyt1d2iVmY/Uk11SjzwdXtZP531/DUzpvli4fd/XzO6tZulatq25hWHa9q2bH7wrnGX6KKKACobr/V1NUVwMx0AY11XmHx+by/g34zb00q4P8A44a9WuId3asPWNHtdWsp7O9tYbyznQxy29xGHjkU9VZSMEH0NRUjzQce5cJcslLsfj1/aXvX6W/CVvM+D/g5vXSLU/8AkJa2JPgj8P8AeceBfDYH/YIt/wD4iuhTRrbTdNhtLO2itLWBBHFBAgRI1AwFVRwAB2Fa83utGLj76l6/ofEX7U/wdOg6pL4z0SDFjcPnUYI14ikJ/wBaAP4WPX/aOe/Hd6pIV/ZREn/UFhb89pr33WdCttUt7i0u7dLi2nQxyxSLlXUjBBHpis218F6TD4fi0P8As6CXSIoVt1s5082Py1AAUhs7hwOuay5fclBdS/8Al7Gq+l/zX+R+aH9pe9H9pe9fpBD8GvAx6+DPD5+ulwf/ABFJL8GvA+4Y8GeH/wDwVwf/ABFWB+cH9pe9foLp/gK18Q/B+z8J6muIZNKhtZGUco6xrhx7qwDfUVrf8Kb8Eq2R4O0AEdMaZB/8TXZWenqqYC8U3ZwcWtxaqSkuh+aPjjwZrXwy8QTaRrVu0UikmGcA+XOmeHQ9x+o6HmsX+0vev048ReDdI8VWpstY0y11O1Jz5V1Esig9MjI4PuOa8+l/ZR+GLSb/APhFwGJzgX1yB+XmYqVfqU7dD4Z8L+HdX8fa5BpGi2zXV3MecfdjXu7n+FR6/wBa+ufiN4Ltfhp+zDqeiWjeYLaGIyzYwZZWnQu5+pPHoMDtXsXhv4f6J4PtfsmiaVa6ZbnG5beIKXI6Fj1Y+5ya19S8N2OtabJZajZW9/ZygCS3uolkjfBBGVYEHkA/hTnrDliTHSSk+h+W/wDaXvX6b+Afm8L6N/15w/8AoArFPwZ8Ebj/AMUZ4f8A/BXB/wDE13OkadHbRxxRRrHFGAqoi4VQBgADsKvm9xx9P1Fb3kz4n/am+B7fDvXj4p0S32+HdSl/fRRr8tnOeSMdkbqPQ5HHFfa/wpUx/DfwmrcFdJtQf+/KVe17wtp3inRbvSdVs477TruMxzW8nRlP05B7gjkEAjmtjS9Oh0+zt7aCMRQQxrHGg6KoGAPyFFOXJSlS7tNfJP8AzKl70lL7zVte1bFj94VlWy9OK2LNcMKgC7RRRQAUyX7tPpr/AHaAKrR5qlcW9ae0VFLGCKAOektfmNQXFrmM8VuNANxqKW3G00AcbcWPznioRp/HSuoks1LU37GuKAOZjsyp6UrWeSOK6E2ag0fZVoA5xrH2qe3syq9K2mtVp0duAKAMVrP950pWs+nFbf2Vd1O+yjigDCWx+bpVg2PydK1ltQDU/wBlBWgDmP7P+Y8Vcs7Haelaws13VZgtFFAFJbXpxVmO3+UcVe+zipUhG0UAVIY9prUtR0qDyhVq3XFAE9FFFAH/2Q=="))
            ' createitem is a second reference to the same root element, not a separate element,
            ' so each createitem.Add below appends directly to the root.
            Dim createitem = nodes
            ' The first layer is the only one with a negative offset: it sits one unit up on Y
            ' with no blur or spread. Its color, -1, is 0xFFFFFFFF in two's complement, with every
            ' channel at 255, which is opaque white and matches the ForeColor on the root.
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "-1"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-1")) 'bgra(255, 255, 255, 255)
            createitem.Add(node)
            ' From here on, fifteen layers step PositionY from 1 to 15 one unit at a time. All of
            ' them are unblurred and unspread, and X stays at 0, so each shift is purely vertical.
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "1"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            ' The integer is the ARGB value read as signed: 4294967296 − 13750738 = 4281216558 =
            ' 0xFF2E2E2E, which gives alpha FF and red, green and blue of 2E each, that is 46, as
            ' the trailing comment says.
            node.Add(New XAttribute(nodeshadowcolor, "-13750738")) 'bgra(46, 46, 46, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "2"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            ' Each later layer subtracts 131586 (0x020202) from the previous color, which lowers
            ' red, green and blue by 2 while alpha stays at FF: −13750738 − 131586 = −13882324, so
            ' 46 becomes 44.
            node.Add(New XAttribute(nodeshadowcolor, "-13882324")) 'bgra(44, 44, 44, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "3"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-14013910")) 'bgra(42, 42, 42, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "4"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-14145496")) 'bgra(40, 40, 40, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "5"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-14277082")) 'bgra(38, 38, 38, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "6"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-14408668")) 'bgra(36, 36, 36, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "7"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-14540254")) 'bgra(34, 34, 34, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "8"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-14671840")) 'bgra(32, 32, 32, 255)
            createitem.Add(node)
            ' The layers are written out one by one rather than in a loop, so changing the step or
            ' the range means editing PositionY and ShadowColor together in every block to keep
            ' the one-unit offset and two-level darkening in step.
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "9"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-14803426")) 'bgra(30, 30, 30, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "10"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-14935012")) 'bgra(28, 28, 28, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "11"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-15066598")) 'bgra(26, 26, 26, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "12"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-15198184")) 'bgra(24, 24, 24, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "13"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-15329770")) 'bgra(22, 22, 22, 255)
            createitem.Add(node)
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "14"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-15461356")) 'bgra(20, 20, 20, 255)
            createitem.Add(node)
            ' This is the last layer of the stepped run, with offset 15 and channels at 18, the
            ' darkest of the fully opaque layers.
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "15"))
            node.Add(New XAttribute(nodeblur, "0"))
            node.Add(New XAttribute(nodespread, "0"))
            node.Add(New XAttribute(nodeshadowcolor, "-15592942")) 'bgra(18, 18, 18, 255)
            createitem.Add(node)
            ' The final layer breaks the pattern: it jumps to offset 22 instead of 16 and is the
            ' only layer with a nonzero blur, 30.
            node = New XElement(nodeshadowitem)
            node.Add(New XAttribute(nodeinset, "False"))
            node.Add(New XAttribute(nodepositionx, "0"))
            node.Add(New XAttribute(nodepositiony, "22"))
            node.Add(New XAttribute(nodeblur, "30"))
            node.Add(New XAttribute(nodespread, "0"))
            ' Read as unsigned, -436207616 is 3858759680 = 230 × 16777216 = 0xE6000000, which is
            ' black with alpha 230; this is the only layer here that is not fully opaque.
            node.Add(New XAttribute(nodeshadowcolor, "-436207616")) 'bgra(0, 0, 0, 230)
            createitem.Add(node)

            ' The root, now holding all seventeen layers, becomes the document's single root
            ' element. Because elements are held by reference, the layers added earlier through
            ' createitem are already inside it.
            create.Add(nodes)
            ' The freshly built document is returned without being stored in any field, so the
            ' caller is its only holder.
            Return (create)
        End Get
    End Property

End Class
