''' <summary>
''' DBTier's public calls, each against a copy of the built database in a temporary folder.
''' </summary>
Public Class DBTierTests
    Implements IDisposable

    Private ReadOnly browser As Browser = Start("1001")
    Private ReadOnly database As String = CopyOfTheDatabase()
    Private ReadOnly db As New DBTier()

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        File.Delete(database)
    End Sub

    <Fact>
    Public Sub VersesListLoadsEveryVerse()
        Assert.Equal(31, db.VersesList().Tables("CUVPY").Rows.Count)
    End Sub

    <Fact>
    Public Sub VerseGetItemAndVerseIDGetItemReadTheVerseAndItsPinYin()
        db.VerseIDGetItem("43003016")
        Assert.StartsWith("神愛世人", DBTier.strVerse)
        Assert.StartsWith("shen2 ai4", DBTier.strVersePY)
        ' VerseGetItem takes the book and chapter shown: Genesis 1 at start.
        db.VerseGetItem(3)
        Assert.Equal("神說：「要有光」，就有了光。", DBTier.strVerse)
    End Sub

    ''' <summary>
    ''' The query follows the Browser's search boxes: Chinese only, PinYin only, or both.
    ''' </summary>
    <Fact>
    Public Sub VerseSearchFindsTheChineseThePinYinOrBoth()
        browser.txtCW.Text = "給"
        Assert.Equal({43003016L, 1002003L}, IDs(db.VerseSearch("給", "")).OrderByDescending(Function(i) i))
        Assert.Equal(2, DBTier.countTable)
        browser.txtCW.Text = ""
        browser.txtPY.Text = "qi1"
        Assert.Equal({1002002L, 1002003L}, IDs(db.VerseSearch("", "qi1")))
        browser.txtCW.Text = "給"
        Assert.Equal({1002003L}, IDs(db.VerseSearch("給", "qi1")))
        Assert.Empty(IDs(db.VerseSearch("地", "qi1")))
    End Sub

    <Fact>
    Public Sub AddUpdateAndDeleteAVerse()
        db.VersesAddItem(1001006, "神說：諸水之間要有空氣", "shen2 shuo1 : ")
        db.VerseIDGetItem("1001006")
        Assert.Equal("神說：諸水之間要有空氣", DBTier.strVerse)
        ' Book 1 and chapter 1 are shown, so verse 6 is 1001006; both texts are written.
        db.VerseUpdateItem("CUVPY", 6, "將水分為上下", "jiang1 shui3 ")
        db.VerseIDGetItem("1001006")
        Assert.Equal("將水分為上下", DBTier.strVerse)
        Assert.Equal("jiang1 shui3 ", DBTier.strVersePY)
        ' An empty Verse leaves the Verse as it is and writes only the PinYin.
        DBTier.strIDVerse = ""
        DBTier.strIDVersePY = "fen1 "
        db.VerseIDUpdate("CUVPY", "1001006")
        db.VerseIDGetItem("1001006")
        Assert.Equal("將水分為上下", DBTier.strVerse)
        Assert.Equal("fen1 ", DBTier.strVersePY)
        db.VersesDeleteItem(1001006)
        Assert.DoesNotContain(1001006L, IDs(db.VersesList()))
    End Sub

    Private Shared Function IDs(ByVal ds As DataSet) As Long()
        Return ds.Tables("CUVPY").Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("VerseID"))).ToArray()
    End Function

End Class
