''' <summary>
''' The Power Card Creator: labels, card HTML from the built-in and a loaded template, and the
''' PDF and text exports.
''' </summary>
Public Class CardTests

    ''' <summary>
    ''' Window is the shared instance held by Core, so every test here acts on the same Power Card
    ''' Creator.
    ''' </summary>
    Private ReadOnly Window As PowerCardCreator = Core.PowerCardCreatorWindow

    <Fact>
    Sub LoadedPowersShowAsLabelsColouredByFrequency()
        ' Each frequency maps to one background colour: At-Will #669966, Encounter #993333, and
        ' the last branch, Daily, #404040. The label text joins the class and the power's name.
        For Each frequency In {"At-Will", "Encounter", "Daily"}
            Dim label As Label = Window.CreateFetchedPowerControl(SavePower("Fire Bolt", frequency))
            Assert.Equal("Wizard Fire Bolt", label.Text)
            Assert.Equal(ColorTranslator.FromHtml(If(frequency = "At-Will", "#669966", If(frequency = "Encounter", "#993333", "#404040"))), label.BackColor)
        Next
    End Sub

    <Fact>
    Sub CardHoldsTheAttackLineInTheBuiltInTemplate()
        Dim label As Label = Window.CreateFetchedPowerControl(SavePower("Fire Bolt"))
        Dim card As String = label.Tag(0)
        Assert.StartsWith("<head><style type=""text/css"">", card)
        ' The attack line goes into the CardDamage div, and no %% placeholder may remain in the
        ' card.
        Assert.Contains("CardDamage"">Intelligence + 2 vs. Reflex</div>", card)
        Assert.Contains("Fire Bolt", card)
        Assert.DoesNotContain("%%", card)
        Assert.Contains("<CustomPower_4epc", label.Tag(1))
    End Sub

    <Fact>
    Sub CardTemplateFromFileTakesItsStyleSheetBeside()
        Dim template As String = Path.Combine(Folder, "plain.v2.html")
        File.WriteAllText(template, "<p class=""%%PowerFrequencyCSS%%"">%%PowerName%%: %%PowerCardDamage%%</p>")
        File.WriteAllText(Path.Combine(Folder, "plain.css"), "p { color: red; }")
        ' The stylesheet name is the template name up to its first dot plus ".css", so
        ' "plain.v2.html" gives "plain.css" in the same folder. A name with no dot gives Nothing.
        Assert.Equal(Folder & "\plain.css", Core.GetCSSFileName(template))
        Assert.Null(Core.GetCSSFileName("nodot"))
        Dim power As String = SavePower("Fire Bolt", "Daily")
        Dim card As String = Core.PowerXMLToPowerCardHTML(power, template)
        ' The card is a style block holding the CSS file's text, then CRLF, then the filled
        ' template. %%PowerFrequencyCSS%% becomes "Daily" here.
        Assert.Equal("<head><style type=""text/css"">p { color: red; }</style></head>" & vbCrLf & "<p class=""Daily"">Fire Bolt: Intelligence + 2 vs. Reflex</p>", card)
        File.Delete(Path.Combine(Folder, "plain.css"))
        ' Once the stylesheet is deleted, the same call returns Nothing instead of a card.
        Assert.Null(Core.PowerXMLToPowerCardHTML(power, template))
    End Sub

    <Fact>
    Sub BrokenPowerFilesAreRefused()
        Dim broken As String = Path.Combine(Folder, "broken.4ep")
        ' The root element is left unclosed, so both readers must give Nothing rather than throw.
        File.WriteAllText(broken, "<CustomPower_4epc>")
        Assert.Null(Window.CreateFetchedPowerControl(broken))
        Assert.Null(Core.PowerXMLToPowerHTML(broken))
    End Sub

    <Fact>
    Sub TextExportHoldsEveryPowerAsPlainLines()
        Dim export As New TextHandler
        export.NewText()
        export.AddElement(Core.GetPowerXML(SavePower("Fire Bolt", "At-Will")))
        export.AddElement(Core.GetPowerXML(SavePower("Frost Ray", "Encounter", secondary:=False)))
        Dim saved As String = Path.Combine(Folder, "powers.txt")
        export.BuildText()
        export.SaveText(saved)
        Dim written As String = IO.File.ReadAllText(saved)
        ' Each field must be followed by CRLF, which means it ends its own line in the export.
        For Each field In {"Fire Bolt", "Frost Ray", "Wizard Attack 3", "A mote of flame.", "At-Will * Arcane, Fire, Implement",
                           "Encounter * Arcane, Fire, Implement", "Minor Action", "Ranged 10", "Requirement: Wield a staff",
                           "Prerequisite: Trained in Arcana", "Target: One creature", "Attack: Intelligence + 2 vs. Reflex",
                           "Hit: 2d6 + Intelligence modifier fire damage", "Miss: Half damage", "Effect: The target is dazed",
                           "Sustain Minor: The flame burns on", "Secondary Target: Each creature adjacent to the target",
                           "Special: Counts as a ranged basic attack"}
            Assert.Contains(field & vbCrLf, written)
        Next
        ' Frost Ray was saved with secondary:=False, so only Fire Bolt adds a Secondary Target
        ' line.
        Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(written, "Secondary Target").Count)
        Assert.DoesNotContain("%%", written)
        Assert.DoesNotContain("<", written)
        ' No line in the export may start with a space.
        Assert.DoesNotContain(vbCrLf & " ", written)

        ' NewText must drop the elements added earlier, so the second file holds only Frost Ray.
        export.NewText()
        export.AddElement(Core.GetPowerXML(SavePower("Frost Ray", "Encounter")))
        export.BuildText()
        export.SaveText(saved)
        Assert.DoesNotContain("Fire Bolt", IO.File.ReadAllText(saved))
    End Sub

    ''' <summary>
    ''' How many pictures each page of a PDF draws.
    ''' </summary>
    Private Shared Function PicturesPerPage(ByVal file As String) As IEnumerable(Of Integer)
        ' Counts the " Do " operators in each page's combined content stream. In PDF, Do draws an
        ' XObject such as an image, so the count is the number of pictures per page.
        Return PdfReader.Open(file, PdfDocumentOpenMode.Modify).Pages.Cast(Of PdfSharp.Pdf.PdfPage).Select(
            Function(page) System.Text.RegularExpressions.Regex.Matches(Text.Encoding.ASCII.GetString(page.Contents.CreateSingleContent().Stream.UnfilteredValue), "\sDo\s").Count).ToList
    End Function

    <Fact>
    Sub PDFExportDrawsACardPictureForEachPower()
        Dim pdf As New PDFHandler
        pdf.NewPDF()
        For Each name In {"Fire Bolt", "Frost Ray"}
            ' Each card's HTML is rendered to an image by Core.ImageFromHTML before it is added.
            pdf.AddElement(Core.ImageFromHTML(Window.CreateFetchedPowerControl(SavePower(name)).Tag(0)))
        Next
        Dim file As String = Path.Combine(Folder, "cards.pdf")
        pdf.BuildPDF()
        pdf.SavePDF(file)
        ' Two cards fit on one page, so the result is a single page holding two pictures.
        Assert.Equal({2}, PicturesPerPage(file))
    End Sub

    <Fact>
    Sub PDFLaysCardsInAGridAndStartsANewPageWhenOneIsFull()
        ' An A4 page less half-inch margins holds 2 cards of 200 by 150 points a row and 4 rows.
        Dim pdf As New PDFHandler
        pdf.NewPDF()
        For i = 1 To 9
            pdf.AddElement(New Bitmap(200, 150))
        Next
        Dim file As String = Path.Combine(Folder, "grid.pdf")
        pdf.BuildPDF()
        pdf.SavePDF(file)
        ' Nine pictures are one more than a page holds, so the ninth starts a second page: {8, 1}.
        Assert.Equal({8, 1}, PicturesPerPage(file))
    End Sub

End Class
