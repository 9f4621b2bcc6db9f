' Verse text is read from the CUVPY table over an ID range and turned into a Chinese-only HTML
' page, which is written to a temp file and shown in WebBrowser1. Shared flags in DBTier decide
' which renderer runs: the KJV list-view renderers, this page, the pinyin-only page or the
' combined page. The verse range always comes from DBTier.inVerseIDmin and DBTier.inVerseIDmax.
' Pressing Enter in either search box, or clicking the search button, copies both boxes into
' DBTier.seekVerse and DBTier.seekVersePY and reopens foundList. The remaining handlers switch
' between the two script columns and set the toolbar captions.
Imports System.Data.OleDb
Imports System.Text

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each selected row's verse becomes decimal numeric character references in its own table row.
    ''' The number shown beside a verse is a running count starting at 1, not its VerseID.
    ''' </summary>
    Private Sub showHtmNOpy(ByVal minVerseID As String, ByVal maxVerseID As String)

        Dim mySQLstr As String
        Dim Connection As OleDbConnection
        Dim charCount As Integer
        Dim Command As OleDbCommand
        Dim DataReader As OleDbDataReader

        Dim strVerse As String
        Dim path As String

        Dim byteIndex As Integer

        Dim strHeadBegin As String
        Dim strMetaUnicode As String
        Dim strHtmlBegin As String
        Dim strBodyBegin As String
        Dim strTableBegin As String
        Dim strTrBegin As String
        Dim strNumberTdBegin As String
        Dim strVerseTdBegin As String
        Dim strBlank As String
        Dim strZHFontStyle As String
        Dim strFontEnd As String
        Dim strHeadEnd As String
        Dim strTrEnd As String
        Dim strTableEnd As String

        Dim strBodyEnd As String
        Dim strHtmlEnd As String
        Dim encodingType As System.Text.Encoding


        encodingType = Encoding.Unicode


        ' Errors do not stop the method; execution goes on with the next statement. If the reader
        ' is never created, the guard on the While loop skips the rows, and the page still gets
        ' its opening and closing tags and is displayed.
        On Error Resume Next
        Dim strEncoded As String = ""

        Dim k As UInteger
        Dim verseNbr As Integer = 0

        ' cfontSimpFlag = 0 reads the Verse column and any other value reads VerseS. Either way
        ' that column is ordinal 1, which is the only field the loop reads; VersePY is selected
        ' but never used here.
        If (DBTier.cfontSimpFlag = 0) Then

            ' Define SQL statement
            mySQLstr = "SELECT VerseID, Verse, VersePY FROM CUVPY WHERE VerseID>=? AND VerseID <= ? ORDER BY VerseID"
        Else
            mySQLstr = "SELECT VerseID, VerseS, VersePY FROM CUVPY WHERE VerseID>=? AND VerseID <= ? ORDER BY VerseID"
        End If

        ' Create Command
        Command = New OleDbCommand(mySQLstr)
        ' OleDb matches ? placeholders by position, not by name, so the minimum must be added
        ' before the maximum. Val turns the ID strings into numbers, and a string with no leading
        ' digits becomes 0.
        Command.Parameters.AddWithValue("@minVerseID", Val(minVerseID))
        Command.Parameters.AddWithValue("@maxVerseID", Val(maxVerseID))

        ' Create Connection
        Connection = New OleDbConnection(DBTier.connectionString)


        strHtmlBegin = "<html>"
        strHeadBegin = "<head>"
        ' Verse text is written only as ASCII numeric references, so the Chinese characters reach
        ' the browser through the references, not through the file's byte encoding.
        strMetaUnicode = "<meta http-equiv=Content-Type content=text/html; charset=UTF-8>"
        strHeadEnd = "</head>"
        strBodyBegin = "<body>"
        strTableBegin = "<table width='100%' border='0'>"
        strTrBegin = "<tr>"
        strNumberTdBegin = "<td width='6%' valign='top'><div align='center'><font color='maroon'>"

        strBlank = ""

        strVerseTdBegin = "<td width='94%'>"

        strZHFontStyle = "<font size=4 face='MingLiU'>"
        strFontEnd = "</font>"

        strTrEnd = "</tr>"

        strTableEnd = "</table>"
        strBodyEnd = "</body>"
        strHtmlEnd = "</html>"
        ' Every call writes to the same file name and replaces the previous page.
        path = tempPathString & "neargod.htm"

        ' File number 1 is released first in case an earlier render left it open; Output mode then
        ' truncates the file.
        FileClose(1)

        FileOpen(1, path, OpenMode.Output)

        Connection.Open()
        Command.Connection = Connection

        DataReader = Command.ExecuteReader(CommandBehavior.SingleResult)


        PrintLine(1, strHtmlBegin)
        PrintLine(1, strHeadBegin)
        PrintLine(1, strMetaUnicode)

        PrintLine(1, strHeadEnd)



        ' Rows come back in VerseID order, so the page lists the verses in that order.
        While DataReader IsNot Nothing AndAlso DataReader.Read() = True

            strEncoded = ""
            ' With a range of 1001001 to 1001031 the rows are numbered 1 to 31, whatever their IDs
            ' are.
            verseNbr = verseNbr + 1
            strVerse = DataReader.GetString(1)

            Dim bytes() As Byte

            ' Encoding.Unicode is UTF-16 little-endian, so the low byte of each code unit comes
            ' first. The rebuild in the loop depends on that order.
            bytes = encodingType.GetBytes(strVerse)

            ' Len counts UTF-16 code units, so the byte array holds exactly charCount * 2 bytes. An
            ' empty verse skips the loop and writes an empty cell.
            charCount = Len(strVerse)

            For byteIndex = 0 To (charCount * 2) - 1 Step 2

                ' Rebuilds the 16-bit code unit from its byte pair. Example: 中 is stored as bytes
                ' 0x2D, 0x4E, so k = 0x4E * 256 + 0x2D = 20013, written as "&#20013;". k never
                ' exceeds 65535.
                k = (bytes(byteIndex + 1) * 256) + bytes(byteIndex)

                ' Each code unit becomes its own reference, so the encoded string grows by one
                ' "&#n;" entry per character.
                strEncoded = strEncoded & "&#" & k & ";"

            Next

            strVerse = strEncoded

            ' Each verse opens its own body, table and row and closes only its row. The table,
            ' body and html closing tags are written once, after the loop.
            PrintLine(1, strBodyBegin)
            PrintLine(1, strTableBegin)
            PrintLine(1, strTrBegin)
            PrintLine(1, strNumberTdBegin)
            PrintLine(1, verseNbr)
            ' strBlank is empty, so this writes a blank line after the verse number.
            PrintLine(1, strBlank)

            PrintLine(1, strVerseTdBegin)
            PrintLine(1, strZHFontStyle)
            PrintLine(1, strVerse)
            PrintLine(1, strFontEnd)
            PrintLine(1, strTrEnd)


        End While

        ' These closing tags are written even when the query returned no rows, which gives a page
        ' with a head and no body content.
        PrintLine(1, strTableEnd)
        PrintLine(1, strBodyEnd)
        PrintLine(1, strHtmlEnd)

        FileClose(1)

        ' Cleanup
        Connection.Close()

        ' The file is closed before navigation, so the browser loads the finished contents.
        WebBrowser1.Url = New Uri(path)

    End Sub

    ''' <summary>
    ''' The button only acts while pinyin is on (pyOnOffFlag = 1). It switches cwOnOffFlag and shows
    ''' the pinyin-only page or the combined page to match. With pinyin off, a click just hides the
    ''' list view.
    ''' </summary>
    Private Sub tsbOnOffCW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOnOffCW.Click

        lvwKJVCUVpy.Hide()

        If (DBTier.pyOnOffFlag = 1) Then

            tsbOnOffPY.ToolTipText = "Hide PinYin"

            If (DBTier.cwOnOffFlag = 1) Then
                DBTier.cwOnOffFlag = 0
                tsbOnOffCW.BackColor = Color.DarkGray
                tsbOnOffCW.ToolTipText = "Show CUV & PinYin"

                showHtmOnlyPY(DBTier.inVerseIDmin, DBTier.inVerseIDmax)

            Else
                DBTier.cwOnOffFlag = 1
                tsbOnOffCW.BackColor = Color.Pink
                tsbOnOffCW.ToolTipText = "Hide CUV"

                showHtm(DBTier.inVerseIDmin, DBTier.inVerseIDmax)

            End If
        End If

    End Sub

    ''' <summary>
    ''' The flags are checked in a fixed order. If KJV is on, CUV decides first: CUV on gives
    ''' showKJV_CUV whatever PaPYOnOffFlag is. If KJV is off and pinyin is off, showHtmNOpy runs
    ''' whatever cwOnOffFlag is.
    ''' </summary>
    Private Sub showHtmSelect()

        If (DBTier.KJVOnOffFlag = 1) Then

            lvwKJVCUVpy.Show()
            If (DBTier.CUVOnOffFlag = 0) Then
                If (DBTier.PaPYOnOffFlag = 0) Then
                    showKJV(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
                Else
                    showKJV_PY(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
                End If
            Else
                showKJV_CUV(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
            End If

        Else

            lvwKJVCUVpy.Hide()

            If (DBTier.pyOnOffFlag = 0) Then
                showHtmNOpy(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
            Else
                If (DBTier.cwOnOffFlag = 1) Then
                    showHtm(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
                Else
                    showHtmOnlyPY(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' A right click opens BookMarks with the chapter and verse of the first verse shown. The ID is
    ''' split from the right: the last six digits are chapter and verse, three digits each, and
    ''' everything before them is the book.
    ''' </summary>
    Private Sub Browser_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        Dim chapter As Integer

        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' chapter still holds its default 0 here. The fields are filled again below, after the
            ' ID has been parsed.
            BookMarks.txtChapID.Text = chapter
            BookMarks.txtVerseID.Text = CInt(DBTier.strVerseNr)
            BookMarks.Show()
            Dim firstVerseID As String

            firstVerseID = DBTier.gstrVerseID(1)

            ' Example "43003016": length 8 gives book "43"; Mid from 3 for 3 gives chapter "003";
            ' Mid from 6 for 3 gives verse "016".
            DBTier.strBookNr = Mid(firstVerseID, 1, Len(firstVerseID) - 6)
            DBTier.strChapterNr = Mid(firstVerseID, Len(DBTier.strBookNr) + 1, 3)
            ' Assigning to the Integer turns "003" into 3, and writing it back stores "3" without
            ' leading zeros.
            chapter = DBTier.strChapterNr
            DBTier.strChapterNr = chapter
            DBTier.strVerseNr = Mid(firstVerseID, Len(DBTier.strBookNr) + 4, 3)
            BookMarks.txtChapID.Text = chapter
            ' CInt drops the leading zeros the same way, so "016" is shown as 16.
            BookMarks.txtVerseID.Text = CInt(DBTier.strVerseNr)
            BookMarks.Show()

        End If

    End Sub

    ''' <summary>
    ''' Every key press, not only Enter, closes and disposes foundList and clears seekMatchFlag.
    ''' Enter then starts a search unless both boxes are empty.
    ''' </summary>
    Private Sub txtCW_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCW.KeyPress

        foundList.Close()
        foundList.Dispose()
        DBTier.seekMatchFlag = 0

        If e.KeyChar = ChrW(Keys.Enter) Then
            If txtCW.Text = "" And txtPY.Text = "" Then
                Exit Sub
            End If

            DBTier.seekVerse = txtCW.Text
            DBTier.seekVersePY = txtPY.Text
            foundList.Show()

        End If

    End Sub

    ''' <summary>
    ''' Same sequence as the Chinese box, and it also stores both boxes. Pressing Enter in either
    ''' box searches on the Chinese and the pinyin text together.
    ''' </summary>
    Private Sub txtPY_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPY.KeyPress

        foundList.Close()
        foundList.Dispose()
        DBTier.seekMatchFlag = 0

        If e.KeyChar = ChrW(Keys.Enter) Then
            If txtCW.Text = "" And txtPY.Text = "" Then
                Exit Sub
            End If
            DBTier.seekVerse = txtCW.Text
            DBTier.seekVersePY = txtPY.Text
            foundList.Show()

        End If

    End Sub

    ''' <summary>
    ''' Same close, reset and show sequence as the key handlers, with no key check. The toolbar
    ''' search button calls it.
    ''' </summary>
    Private Sub searchCW_PY()

        foundList.Close()
        foundList.Dispose()
        DBTier.seekMatchFlag = 0

        If txtCW.Text = "" And txtPY.Text = "" Then
            Exit Sub
        End If
        DBTier.seekVerse = txtCW.Text
        DBTier.seekVersePY = txtPY.Text
        foundList.Show()

    End Sub

    Private Sub tsbSeekVerses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSeekVerses.Click
        searchCW_PY()

    End Sub

    ''' <summary>
    ''' The caption reads "Simp" while cfontSimpFlag is 0 and "Trad" while it is 1. The flag picks
    ''' which verse column showHtmNOpy reads.
    ''' </summary>
    Private Sub btnCFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFont.Click

        If (DBTier.cfontSimpFlag = 1) Then

            btnCFont.Text = "Simp"
            btnCFont.ForeColor = Color.DarkGoldenrod
            DBTier.cfontSimpFlag = 0

        Else

            btnCFont.Text = "Trad"
            btnCFont.ForeColor = Color.Crimson
            DBTier.cfontSimpFlag = 1
        End If
        ' An empty chapter box means nothing has been loaded yet, so only the flag and caption
        ' change.
        If (ChapterNr.Text = "") Then
            Exit Sub
        End If
        DBTier.strChapterNr = ChapterNr.Text

        ' The current chapter is re-rendered through selectButton, so the new script column shows
        ' at once.
        selectButton(sender, e)

    End Sub

    ''' <summary>
    ''' Sets traditional Chinese text on the toolbar, book buttons and labels. Each book tooltip
    ''' starts with the same number that ends its button's name, from 1 to 66.
    ''' </summary>
    Private Sub showTradMenu()
        tsbOnOffCW.Text = " 中 文 顯 示"
        tsbOnOffPY.Text = "拼 音 顯 示"
        tsbHelp.Text = "使 用 說 明"
        tsbManageBM.Text = "書 簽 管 理"
        tsbUpgrade.Text = "軟 件 更 新"
        tsbContactUs.Text = "聯 絡 我 們"
        tsbSingAlong.Text = "聖 詩 軟 件"
        tsbManage.Text = "網 站 管 理"
        ' This caption differs from both captions set in btnCFont_Click and is replaced on the
        ' next click.
        btnCFont.Text = "简 体"
        Label2.Text = "第"
        ' The book label starts on the same name as TSButton1.
        lblBook.Text = "創 世 紀"

        TSButton58.Text = "希 伯 來 書"
        TSButton58.ToolTipText = "58. 希 伯 來 書"
        TSButton59.Text = "雅 各 書"
        TSButton59.ToolTipText = "59. 雅 各 書"
        TSButton60.Text = "彼 得 前 書"
        TSButton60.ToolTipText = "60. 彼 得 前 書"
        TSButton61.Text = "彼 得 後 書"
        TSButton61.ToolTipText = "61. 彼 得 後 書"
        TSButton62.Text = "約 翰 一 書"
        TSButton62.ToolTipText = "62. 約 翰 一 書"
        TSButton63.Text = "約 翰 二 書"
        TSButton63.ToolTipText = "63. 約 翰 二 書"
        TSButton64.Text = "約 翰 三 書"
        TSButton64.ToolTipText = "64. 約 翰 三 書"
        TSButton65.Text = "猶 大 書"
        TSButton65.ToolTipText = "65. 猶 大 書"
        TSButton66.Text = "啟 示 錄"
        TSButton66.ToolTipText = "66. 啟 示 錄"

        TSButton49.Text = "以 弗 所 書"
        TSButton49.ToolTipText = "49. 以 弗 所 書"
        TSButton50.Text = "腓 立 比 書"
        TSButton50.ToolTipText = "50. 腓 立 比 書"
        TSButton51.Text = "歌 羅 西 書"
        TSButton51.ToolTipText = "51. 歌 羅 西 書"
        TSButton52.Text = "帖 撒 羅 尼 迦 前 書"
        TSButton52.ToolTipText = "52. 帖 撒 羅 尼 迦 前 書"
        TSButton53.Text = "帖 撒 羅 尼 迦 後 書"
        TSButton53.ToolTipText = "53. 帖 撒 羅 尼 迦 後 書"
        TSButton54.Text = "提 摩 太 前 書"
        TSButton54.ToolTipText = "54. 提 摩 太 前 書"
        TSButton55.Text = "提 摩 太 後 書"
        TSButton55.ToolTipText = "55. 提 摩 太 後 書"
        TSButton56.Text = "提 多 書"
        TSButton56.ToolTipText = "56. 提 多 書"
        TSButton57.Text = "腓 利 門 書"
        TSButton57.ToolTipText = "57. 腓 利 門 書"

        TSButton40.Text = "馬 太 福 音"
        TSButton40.ToolTipText = "40. 馬 太 福 音"
        TSButton41.Text = "馬 可 福 音"
        TSButton41.ToolTipText = "41. 馬 可 福 音"
        TSButton42.Text = "路 加 福 音"
        TSButton42.ToolTipText = "42. 路 加 福 音"
        TSButton43.Text = "約 翰 福 音"
        TSButton43.ToolTipText = "43. 約 翰 福 音"
        TSButton44.Text = "使 徒 行 傳"
        TSButton44.ToolTipText = "44. 使 徒 行 傳"
        TSButton45.Text = "羅 馬 書"
        TSButton45.ToolTipText = "45. 羅 馬 書"
        TSButton46.Text = "哥 林 多 前 書"
        TSButton46.ToolTipText = "46. 哥 林 多 前 書"
        TSButton47.Text = "哥 林 多 後 書"
        TSButton47.ToolTipText = "47. 哥 林 多 後 書"
        TSButton48.Text = "加 拉 太 書"
        TSButton48.ToolTipText = "48. 加 拉 太 書"

        TSButton27.Text = "但 以 理 書"
        TSButton27.ToolTipText = "27. 但 以 理 書"
        TSButton28.Text = "何 西 阿 書"
        TSButton28.ToolTipText = "28. 何 西 阿 書"
        TSButton29.Text = "約 珥 書"
        TSButton29.ToolTipText = "29. 約 珥 書"
        TSButton30.Text = "阿 摩 司 書"
        TSButton30.ToolTipText = "30. 阿 摩 司 書"
        TSButton31.Text = "俄 巴 底 亞 書"
        TSButton31.ToolTipText = "31. 俄 巴 底 亞 書"
        TSButton32.Text = "約 拿 書"
        TSButton32.ToolTipText = "32. 約 拿 書"
        TSButton33.Text = "彌 迦 書"
        TSButton33.ToolTipText = "33. 彌 迦 書"
        TSButton34.Text = "那 鴻 書"
        TSButton34.ToolTipText = "34. 那 鴻 書"
        TSButton35.Text = "哈 巴 谷 書"
        TSButton35.ToolTipText = "35. 哈 巴 谷 書"
        TSButton36.Text = "西 番 雅 書"
        TSButton36.ToolTipText = "36. 西 番 雅 書"
        TSButton37.Text = "哈 該 書"
        TSButton37.ToolTipText = "37. 哈 該 書"
        TSButton38.Text = "撒 迦 利 亞 書"
        TSButton38.ToolTipText = "38. 撒 迦 利 亞 書"
        TSButton39.Text = "瑪 拉 基 書"
        TSButton39.ToolTipText = "39. 瑪 拉 基 書"

        TSButton14.Text = "歷 代 志 下"
        TSButton14.ToolTipText = "14. 歷 代 志 下"
        TSButton15.Text = "以 斯 拉 記"
        TSButton15.ToolTipText = "15. 以 斯 拉 記"
        TSButton16.Text = "尼 希 米 記"
        TSButton16.ToolTipText = "16. 尼 希 米 記"
        TSButton17.Text = "以 斯 帖 記"
        TSButton17.ToolTipText = "17. 以 斯 帖 記"
        TSButton18.Text = "約 伯 記"
        TSButton18.ToolTipText = "18. 約 伯 記"
        TSButton19.Text = "詩 篇"
        TSButton19.ToolTipText = "19. 詩 篇"
        TSButton20.Text = "箴 言"
        TSButton20.ToolTipText = "20. 箴 言"
        TSButton21.Text = "傳 道 書"
        TSButton21.ToolTipText = "21. 傳 道 書"
        TSButton22.Text = "雅 歌"
        TSButton22.ToolTipText = "22. 雅 歌"
        TSButton23.Text = "以 賽 亞 書"
        TSButton23.ToolTipText = "23. 以 賽 亞 書"
        TSButton24.Text = "耶 利 米 書"
        TSButton24.ToolTipText = "24. 耶 利 米 書"
        TSButton25.Text = "耶 利 米 哀 歌"
        TSButton25.ToolTipText = "25. 耶 利 米 哀 歌"
        TSButton26.Text = "以 西 結 書"
        TSButton26.ToolTipText = "26. 以 西 結 書"

        TSButton1.Text = "創 世 紀"
        TSButton1.ToolTipText = "1. 創 世 紀"
        TSButton2.Text = "出 埃 及 記"
        TSButton2.ToolTipText = "2. 出 埃 及 記"
        TSButton3.Text = "利 未 記"
        TSButton3.ToolTipText = "3. 利 未 記"
        TSButton4.Text = "民 數 記"
        TSButton4.ToolTipText = "4. 民 數 記"
        TSButton5.Text = "申 命 記"
        TSButton5.ToolTipText = "5. 申 命 記"
        TSButton6.Text = "約 書 亞 記"
        TSButton6.ToolTipText = "6. 約 書 亞 記"
        TSButton7.Text = "士 師 記"
        TSButton7.ToolTipText = "7. 士 師 記"
        TSButton8.Text = "路 得 記"
        TSButton8.ToolTipText = "8. 路 得 記"
        TSButton9.Text = "撒 母 耳 記 上"
        TSButton9.ToolTipText = "9. 撒 母 耳 記 上"
        TSButton10.Text = "撒 母 耳 記 下"
        TSButton10.ToolTipText = "10. 撒 母 耳 記 下"
        TSButton11.Text = "列 王 記 上"
        TSButton11.ToolTipText = "11. 列 王 記 上"
        TSButton12.Text = "列 王 記 下"
        TSButton12.ToolTipText = "12. 列 王 記 下"
        TSButton13.Text = "歷 代 志 上"
        TSButton13.ToolTipText = "13. 歷 代 志 上"

        tsbFirst.Text = "首 章"
        tsbFirst.ToolTipText = "首 章"
        tsbPrevious.Text = "上一章"
        tsbPrevious.ToolTipText = "上一章"
        tsbNext.Text = "下一章"
        tsbNext.ToolTipText = "下一章"
        tsbLast.Text = "末 章"
        tsbLast.ToolTipText = "末 章"
        ' The tooltips number the pinyin box 1 and the Chinese box 2.
        txtPY.ToolTipText = "1. 輸入中文或拼音"
        txtCW.ToolTipText = "2. 輸入中文或拼音"
        tsbSeekVerses.Text = "尋 找"
        ' The window title is set last, after all the toolbar captions.
        Me.Text = "漢 語 拼 音 新 舊 約 聖 經 ( 和 合 本 )  -  專 用 版"

    End Sub

End Class
