''' <summary>
''' The window's jobs, each through the controls a person would use.
''' </summary>
Public Class BrowserTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and disposes it afterwards, so
    ''' CloseAll runs once after every test, a failed one included.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Public Sub StartOpensTheSavedChapterAndScriptWithTheBookMarks()
        ' The saved chapter "43003" is book 43 with a three-digit chapter, 003, which the asserts
        ' below expect as John 3. The XML holds a single bookmark, Psalm 23:1.
        Dim b As Browser = Start("43003", 1, "<BookMarks><BookMark><BookNr>19</BookNr><Book>Psalm</Book>" & _
                                 "<Chapter>23</Chapter><Verse>1</Verse></BookMark></BookMarks>")
        Assert.True(b.Visible)
        Assert.Equal("John", b.lblBook.Text)
        Assert.Equal("3", b.ChapterNr.Text)
        ' The button shows "Trad" while simplified characters are shown, which matches
        ' cfontSimpFlag being 1 from the second argument.
        Assert.Equal("Trad", b.btnCFont.Text)
        Assert.Equal(1, DBTier.cfontSimpFlag)
        ' The blank cells are the extra rows of verses too wide for one row. Once they are
        ' dropped, each number from 1 to 17 must appear once, padded with three spaces.
        Assert.Equal(Enumerable.Range(1, 17).Select(Function(n) "   " & n), Column(b, 0).Where(Function(c) c <> "").ToArray())
        ' The items are typed as Object so that Enabled binds late, because ToolStripButton and
        ' TextBox get Enabled from different base types.
        For Each c As Object In New Object() {b.btnKJV, b.btnCUV, b.btnPY, b.tsbManageBM, b.txtPY, b.txtCW, b.tsbSeekVerses}
            Assert.True(c.Enabled)
        Next
        ' Each bookmark becomes one ToolStrip3 item, labelled "Book Chapter:Verse".
        Assert.Equal({"Psalm 23:1"}, b.ToolStrip3.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
    End Sub

    <Fact>
    Public Sub ExitSavesTheChapterAndScriptAndTheNextStartOpensThere()
        ' "1001" is book 1, chapter 001. After the switch to Psalm 23 the saved value is "19023",
        ' with the chapter again padded to three digits.
        Dim b As Browser = Start("1001")
        b.ChapterNr.Text = "23"
        b.TSButton19.PerformClick()
        b.btnCFont.PerformClick()
        b.Close()
        Dim saved As String = File.ReadAllText(Folder & "LastStudy.xml")
        Assert.Contains("<isSimplifiedC>1</isSimplifiedC>", saved)
        Assert.Contains("<LastStudy>19023</LastStudy>", saved)
        ' The flag is cleared before the restart so the check below proves it was read back from
        ' LastStudy.xml, not left over.
        DBTier.cfontSimpFlag = 0
        b = Start()
        Assert.Equal("Psalm", b.lblBook.Text)
        Assert.Equal("23", b.ChapterNr.Text)
        Assert.Equal(1, DBTier.cfontSimpFlag)
    End Sub

    <Fact>
    Public Sub BookButtonOpensTheTypedChapterOrChapterOnePastTheEnd()
        Dim b As Browser = Start("19023")
        b.ChapterNr.Text = "1"
        b.TSButton1.PerformClick()
        Assert.Equal("Genesis", b.lblBook.Text)
        ' Verse IDs are the book, then a three-digit chapter, then a three-digit verse, so
        ' "1001031" is Genesis 1:31. Ranges start at verse 000, as in "1002000".
        Assert.Equal("1001031", DBTier.inVerseIDmax)
        ' Verse 2 is wider than the KJV column, so its second row carries no verse number.
        Assert.Equal({"   1", "   2", "   3", "   4", "   5"}, Column(b, 0).Where(Function(c) c <> "").ToArray())
        ' Row 0 is verse 1 and row 1 starts verse 2. Row 2 is verse 2's continuation, so its
        ' number cell stays empty.
        Assert.Equal("", Column(b, 0)(2))
        Assert.StartsWith("And the earth was without form", Column(b, 1)(1))
        b.ChapterNr.Text = "2"
        b.TSButton1.PerformClick()
        Assert.Equal("1002000", DBTier.inVerseIDmin)
        Assert.StartsWith("Thus the heavens", Column(b, 1)(0))
        ' Chapter 99 lies past the end of Genesis, so the book opens at chapter 1 and the box is
        ' reset to "1".
        b.ChapterNr.Text = "99"
        b.TSButton1.PerformClick()
        Assert.Equal("1", b.ChapterNr.Text)
        Assert.Equal("1001000", DBTier.inVerseIDmin)
        ' Colossians 2 ends at verse 23.
        b.ChapterNr.Text = "2"
        ' The typed chapter carries over to any book button; Colossians 2 gives a range ending at
        ' "51002023".
        b.TSButton51.PerformClick()
        Assert.Equal("51002023", DBTier.inVerseIDmax)
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData("abc")>
    <InlineData("0")>
    Public Sub BookButtonChangesNothingWithoutAChapterOfOneOrMore(ByVal chapter As String)
        Dim b As Browser = Start("19023")
        b.ChapterNr.Text = chapter
        ' With no usable chapter the click leaves the Psalm 23 range, 19023000 to 19023006,
        ' untouched.
        b.TSButton1.PerformClick()
        Assert.Equal("Psalm", b.lblBook.Text)
        Assert.Equal("19023000", DBTier.inVerseIDmin)
        Assert.Equal("19023006", DBTier.inVerseIDmax)
    End Sub

    <Fact>
    Public Sub EnterInTheChapterBoxOpensThatChapter()
        Dim b As Browser = Start("1001")
        b.ChapterNr.Text = "2"
        PressEnter(b.ChapterNr)
        Assert.Equal("1002000", DBTier.inVerseIDmin)
        Assert.StartsWith("Thus the heavens", Column(b, 1)(0))
    End Sub

    <Fact>
    Public Sub FirstPrevNextLastStayInsideTheBook()
        Dim b As Browser = Start("1001")
        ' Previous on chapter 1 stays on chapter 1, and Next on the last chapter, 50, stays on 50.
        b.tsbPrevious.PerformClick()
        Assert.Equal("1001000", DBTier.inVerseIDmin)
        b.tsbNext.PerformClick()
        Assert.Equal("1002000", DBTier.inVerseIDmin)
        b.tsbLast.PerformClick()
        Assert.Equal("1050026", DBTier.inVerseIDmax)
        b.tsbNext.PerformClick()
        Assert.Equal("50", b.ChapterNr.Text)
        b.tsbFirst.PerformClick()
        Assert.Equal("1", b.ChapterNr.Text)
        Assert.Equal("1001000", DBTier.inVerseIDmin)
    End Sub

    <Fact>
    Public Sub CUVAndPinYinButtonsPairTheirColumnWithTheKJV()
        Dim b As Browser = Start("43003")
        ' The file's open handles are counted before the three list switches and compared with the
        ' count after them.
        Dim openBefore As Integer = OpenHandles(Folder & "KJVCUVpy.mdb")
        b.btnCUV.PerformClick()
        Assert.Equal({"Verse", "KJV", "CUV"}, Headers(b))
        ' The row is looked up by its "   16" cell, so the check does not depend on how many rows
        ' the earlier verses take.
        Dim row As Integer = Array.IndexOf(Column(b, 0), "   16")
        Assert.StartsWith("For God so loved", Column(b, 1)(row))
        ' The Chinese is cut into rows of 23 characters.
        Assert.Equal("神愛世人，甚至將他的獨生子賜給他們，叫一切信他", Column(b, 2)(row))
        b.btnPY.PerformClick()
        Assert.Equal({"Verse", "KJV", "PinYin"}, Headers(b))
        row = Array.IndexOf(Column(b, 0), "   16")
        Assert.StartsWith("shen2 ai4 shi4 ren2", Column(b, 2)(row))
        b.btnKJV.PerformClick()
        Assert.Equal({"Verse", "KJV"}, Headers(b))
        ' Each list closes its connection to the database.
        Assert.Equal(openBefore, OpenHandles(Folder & "KJVCUVpy.mdb"))
    End Sub

    <Fact>
    Public Sub WithKJVOffTheChineseAndPinYinButtonsWriteTheThreePages()
        Dim b As Browser = Start("1001")
        b.tsbOnOffKJV.PerformClick()
        Assert.False(b.lvwKJVCUVpy.Visible)
        ' Chinese with pinyin: 起 is U+8D77, under qi with tone image 3.
        Dim page As String = File.ReadAllText(Folder & "selrorex.net")
        ' U+8D77 is 0x8D77, which is 36215 in decimal, so the page writes the character as the
        ' reference &#36215;.
        Assert.Contains("&#36215;", page)
        ' Each LF is first widened to CRLF; a CRLF in the page thereby becomes CR CR LF, and the
        ' second Replace turns that back into CRLF. The match then holds whichever line ending the
        ' page uses.
        Assert.Contains("<img src='3.gif'><br>" & vbCrLf & "qi</font></td>", page.Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))
        ' With the Chinese off, the page keeps the pinyin and its tone images but drops the
        ' characters.
        b.tsbOnOffCW.PerformClick()
        page = File.ReadAllText(Folder & "selrorex.net")
        Assert.DoesNotContain("&#36215;", page)
        Assert.Contains("qi", page)
        Assert.Contains("3.gif", page)
        b.tsbOnOffCW.PerformClick()
        ' The Chinese was switched back on by the second click on tsbOnOffCW. With the pinyin now
        ' off, neargod.htm carries the characters but no tone images.
        b.tsbOnOffPY.PerformClick()
        page = File.ReadAllText(Folder & "neargod.htm")
        Assert.Contains("&#36215;&#21021;", page)
        Assert.DoesNotContain(".gif", page)
        ' PinYin alone: John 3:2 takes three rows, 3:11 two; each row's table and number cell close.
        b.tsbOnOffPY.PerformClick()
        b.tsbOnOffCW.PerformClick()
        b.ChapterNr.Text = "3"
        b.TSButton43.PerformClick()
        page = File.ReadAllText(Folder & "selrorex.net")
        ' Splitting on a marker gives one more piece than it has occurrences, so equal lengths
        ' mean as many "<table" openings as "</table>" closings. "</table" does not contain
        ' "<table".
        Assert.Equal(Split(page, "<table").Length, Split(page, "</table>").Length)
        ' In the same way, each sienna number cell opened must meet one "</div></td>" close.
        Assert.Equal(Split(page, "color='sienna'>").Length, Split(page, "</div></td>").Length)
    End Sub

    <Fact>
    Public Sub PagesPutACommaUnderEachPauseMarkThePinYinLeavesOut()
        Dim b As Browser = Start("1001")
        Dim database As String = CopyOfTheDatabase()
        ' Four syllables go with four characters and three pause marks. Finding "tie", the last
        ' syllable, on both pages shows the marks did not use up syllables.
        DBTier.strIDVerse = "金、銀、銅、鐵"
        DBTier.strIDVersePY = "jin1 yin2 tong2 tie3 "
        Call New DBTier().VerseIDUpdate("CUVPY", "1001001")
        b.tsbOnOffKJV.PerformClick()
        Assert.Contains("tie</font>", File.ReadAllText(Folder & "selrorex.net"))
        b.tsbOnOffCW.PerformClick()
        Assert.Contains("tie</font>", File.ReadAllText(Folder & "selrorex.net"))
        CloseAll()
        File.Delete(database)
    End Sub

    <Fact>
    Public Sub PagesEndWhenTheDatabaseCannotBeOpened()
        Dim b As Browser = Start("1001")
        b.tsbOnOffKJV.PerformClick()
        ' The path names a folder that does not exist, so every later open of the database fails.
        DBTier.connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Folder & "missing/KJVCUVpy.mdb"
        For Each button As ToolStripButton In {b.tsbOnOffCW, b.tsbOnOffCW, b.tsbOnOffPY}
            ' Each click runs on a background thread, so a hung click cannot keep the test process
            ' alive. Join fails the test, naming the button, if a click has not returned within
            ' 10000 ms.
            Dim click As New Threading.Thread(AddressOf button.PerformClick) With {.IsBackground = True}
            click.Start()
            Assert.True(click.Join(10000), button.Name)
        Next
        ' Even with the database unreachable, the page written last still ends with its closing
        ' tag.
        Assert.Contains("</html>", File.ReadAllText(Folder & "neargod.htm"))
    End Sub

    <Fact>
    Public Sub TradSimpSwitchesTheCharactersOfTheChapterShown()
        Dim b As Browser = Start("1001")
        b.btnCUV.PerformClick()
        Assert.StartsWith("起初，神創造天地", Column(b, 2)(0))
        b.btnCFont.PerformClick()
        Assert.Equal("Trad", b.btnCFont.Text)
        Assert.StartsWith("起初，神创造天地", Column(b, 2)(0))
        b.btnCFont.PerformClick()
        Assert.StartsWith("起初，神創造天地", Column(b, 2)(0))
    End Sub

    <Fact>
    Public Sub SearchListsTheVersesWithTheChineseAndOrThePinYin()
        Dim b As Browser = Start("1001")
        ' Both search boxes must be at least 125 and at most 1000 pixels wide.
        Assert.All({b.txtPY, b.txtCW}, Sub(t) Assert.InRange(t.Bounds.Width, 125, 1000))
        b.txtCW.Text = "光"
        PressEnter(b.txtCW)
        Assert.True(Forms.foundList.Visible)
        ' The list text is built by CInt on the ID parts, so "1001003" becomes "1", then 1 from
        ' "001" and 3 from "003", giving "1 1:3".
        Assert.Equal({"1 1:3", "1 1:4", "1 1:5"}, Forms.foundList.lvwFound.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        ' The result arrays are filled from index 1, so Skip(1) below drops the unused slot 0.
        Assert.Equal("1001003", DBTier.gstrVerseID(1))
        Assert.Equal(1, DBTier.seekMatchFlag)
        b.txtCW.Text = ""
        b.txtPY.Text = "qi1"
        PressEnter(b.txtPY)
        Assert.Equal({"1002002", "1002003"}, DBTier.gstrVerseID.Skip(1).ToArray())
        b.txtCW.Text = "給"
        b.tsbSeekVerses.PerformClick()
        ' With both boxes filled, only verses that hold both match, which narrows the two pinyin
        ' hits to one.
        Assert.Equal({"1002003"}, DBTier.gstrVerseID.Skip(1).ToArray())
        Assert.Equal(1, DBTier.countTable)
        b.txtCW.Text = ""
        b.txtPY.Text = ""
        ' With both boxes empty nothing matches, the flag is 0 and the found list has been closed.
        PressEnter(b.txtCW)
        Assert.Equal(0, DBTier.seekMatchFlag)
        Assert.True(Forms.m_foundList.IsDisposed)
    End Sub

    <Fact>
    Public Sub BookMarksAddAndDeleteAndEachOneIsAButtonThatOpensItsChapter()
        Dim b As Browser = Start("43003")
        ' The bookmarks go to a temporary file, which the test deletes at the end.
        DBTier.xmlBMPath = Path.GetTempFileName()
        File.WriteAllText(DBTier.xmlBMPath, "<BookMarks />")
        b.tsbManageBM.PerformClick()
        Dim bm As BookMarks = Forms.BookMarks
        bm.txtChapID.Text = ""
        ' An empty chapter box adds no bookmark.
        bm.btnAdd.PerformClick()
        Assert.DoesNotContain("<BookMark>", File.ReadAllText(DBTier.xmlBMPath))
        bm.txtChapID.Text = "3"
        bm.txtVerseID.Text = "16"
        bm.btnAdd.PerformClick()
        ' Spaces and line breaks are stripped so the check does not depend on how the XML is
        ' indented.
        Assert.Contains("<BookMark><BookNr>43</BookNr><Book>John</Book><Chapter>3</Chapter><Verse>16</Verse></BookMark>", _
                        File.ReadAllText(DBTier.xmlBMPath).Replace(" ", "").Replace(vbCr, "").Replace(vbLf, ""))
        Assert.Equal({"John 3:16"}, bm.lstBookMarks.Items.Cast(Of String)().ToArray())
        Assert.Equal(1, b.ToolStrip3.Items.Count)
        ' Moving to Genesis 1 first shows that the bookmark button is what brings John 3 back.
        b.ChapterNr.Text = "1"
        b.TSButton1.PerformClick()
        b.ToolStrip3.Items(0).PerformClick()
        Assert.Equal("John", b.lblBook.Text)
        Assert.Equal("43003000", DBTier.inVerseIDmin)
        ' Deleting the selected bookmark empties both the file and ToolStrip3.
        bm.lstBookMarks.SelectedIndex = 0
        bm.btnDelete.PerformClick()
        Assert.DoesNotContain("<BookMark>", File.ReadAllText(DBTier.xmlBMPath))
        Assert.Equal(0, b.ToolStrip3.Items.Count)
        File.Delete(DBTier.xmlBMPath)
    End Sub

    <Fact>
    Public Sub RightClickOnTheWindowOpensBookMarksForTheFirstFoundVerse()
        Dim b As Browser = Start("1001")
        b.txtCW.Text = "光"
        b.tsbSeekVerses.PerformClick()
        ' A right click at 10,10 is raised on the window itself, not through a control.
        Raise(b, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0))
        Assert.True(Forms.BookMarks.Visible)
        ' The first verse found for 光 is 1 1:3, so its chapter and verse fill the two boxes.
        Assert.Equal("1", Forms.BookMarks.txtChapID.Text)
        Assert.Equal("3", Forms.BookMarks.txtVerseID.Text)
        ' The found verse's chapter is saved at exit, padded as the next start reads it.
        b.Close()
        Assert.Contains("<LastStudy>1001</LastStudy>", File.ReadAllText(Folder & "LastStudy.xml"))
    End Sub

    <Fact>
    Public Sub HelpManualShowsTheHelpPageInTheBrowserPane()
        Dim b As Browser = Start("1001")
        b.tsbHelp.PerformClick()
        ' The browser pane has no engine here and keeps no Url: the page is the file at helpPath.
        Assert.False(b.lvwKJVCUVpy.Visible)
        ' The help text is checked in the file at helpPath.
        Assert.Contains("Help Manual", File.ReadAllText(DBTier.helpPath))
    End Sub

    <Theory>
    <InlineData("tsbUpgrade")>
    <InlineData("tsbSingAlong")>
    <InlineData("tsbSelroRex")>
    <InlineData("tsbManage")>
    <InlineData("tsbNearGod")>
    Public Sub SiteButtonsHideTheListForTheBrowserPane(ByVal button As String)
        Dim b As Browser = Start("1001")
        ' Items(button) finds the item by its Name.
        b.ToolStrip1.Items(button).PerformClick()
        Assert.False(b.lvwKJVCUVpy.Visible)
    End Sub

End Class
