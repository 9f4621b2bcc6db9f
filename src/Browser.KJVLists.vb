' Part of the Browser form that puts Simplified Chinese captions on the toolbar and on all 66 book
' buttons, and fills the lvwKJVCUVpy list view with the verses from inVerseIDmin to inVerseIDmax.
' The list shows the English KJV text alone or beside the Chinese CUV text. The button handlers
' set class-level display flags, switch the toolbar state and then call showKJV or showKJV_CUV.
' Those two methods read table CUVPY, wrap the text into rows by measured width or character
' count, and add the rows through ListViewMakeColumnHeaders and ListViewMakeRow. showKJV resets
' CUVOnOffFlag and PaPYOnOffFlag to 0, so any handler that chains through the KJV view must set
' its own flag after that call.
Imports System.Drawing.Drawing2D
Imports System.ApplicationException
Imports System.Drawing
Imports System.Data
Imports System.Data.Common
Imports System.Data.DbType
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Deployment.Application

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets every visible caption to Simplified Chinese. Each book button TSButtonN gets the book
    ''' name and a tooltip of "N. " plus the name, so the control number, the tooltip number and the
    ''' canon position all agree. The blocks are not in numeric order, but each button is set
    ''' exactly once.
    ''' </summary>
    Private Sub showSimpMenu()

        tsbOnOffCW.Text = " 中 文 显 示"
        tsbOnOffPY.Text = "拼 音 显 示"
        tsbHelp.Text = "使 用 说 明"
        tsbManageBM.Text = "书 签 管 理"
        tsbUpgrade.Text = "软 件 更 新"

        tsbContactUs.Text = "联 络 我 们"
        tsbSingAlong.Text = "圣 诗 软 件"
        tsbManage.Text = "网 站 管 理"

        ' setBtnLang also writes btnCFont.Text, so whichever of the two methods runs last decides
        ' this caption.
        btnCFont.Text = "繁 體"

        Label2.Text = "第"
        ' Starts the book label on the name that TSButton1 also carries.
        lblBook.Text = "创 世 纪"

        TSButton58.Text = "希 伯 来 书"
        TSButton58.ToolTipText = "58. " & "希 伯 来 书"
        TSButton59.Text = "雅 各 书"
        TSButton59.ToolTipText = "59. " & "雅 各 书"
        TSButton60.Text = "彼 得 前 书"
        TSButton60.ToolTipText = "60. " & "彼 得 前 书"
        TSButton61.Text = "彼 得 後 书"
        TSButton61.ToolTipText = "61. " & "彼 得 後 书"
        TSButton62.Text = "约 翰 一 书"
        TSButton62.ToolTipText = "62. " & "约 翰 一 书"
        TSButton63.Text = "约 翰 二 书"
        TSButton63.ToolTipText = "63. " & "约 翰 二 书"
        TSButton64.Text = "约 翰 三 书"
        TSButton64.ToolTipText = "64. " & "约 翰 三 书"
        TSButton65.Text = "犹 大 书"
        TSButton65.ToolTipText = "65. " & "犹 大 书"
        TSButton66.Text = "启 示 录"
        TSButton66.ToolTipText = "66. " & "启 示 录"

        TSButton49.Text = "以 弗 所 书"
        TSButton49.ToolTipText = "49. " & "以 弗 所 书"
        TSButton50.Text = "腓 立 比 书"
        TSButton50.ToolTipText = "50. " & "腓 立 比 书"
        TSButton51.Text = "歌 罗 西 书"
        TSButton51.ToolTipText = "51. " & "歌 罗 西 书"
        TSButton52.Text = "帖 撒 罗 尼 迦 前 书"
        TSButton52.ToolTipText = "52. " & "帖 撒 罗 尼 迦 前 书"
        TSButton53.Text = "帖 撒 罗 尼 迦 後 书"
        TSButton53.ToolTipText = "53. " & "帖 撒 罗 尼 迦 後 书"
        TSButton54.Text = "提 摩 太 前 书"
        TSButton54.ToolTipText = "54. " & "提 摩 太 前 书"
        TSButton55.Text = "提 摩 太 後 书"
        TSButton55.ToolTipText = "55. " & "提 摩 太 後 书"
        TSButton56.Text = "提 多 书"
        TSButton56.ToolTipText = "56. " & "提 多 书"
        TSButton57.Text = "腓 利 门 书"
        TSButton57.ToolTipText = "57. " & "腓 利 门 书"


        TSButton40.Text = "马 太 福 音"
        TSButton40.ToolTipText = "40. " & "马 太 福 音"
        TSButton41.Text = "马 可 福 音"
        TSButton41.ToolTipText = "41. " & "马 可 福 音"
        TSButton42.Text = "路 加 福 音"
        TSButton42.ToolTipText = "42. " & "路 加 福 音"
        TSButton43.Text = "约 翰 福 音"
        TSButton43.ToolTipText = "43. " & "约 翰 福 音"
        TSButton44.Text = "使 徒 行 传"
        TSButton44.ToolTipText = "44. " & "使 徒 行 传"
        TSButton45.Text = "罗 马 书"
        TSButton45.ToolTipText = "45. " & "罗 马 书"
        TSButton46.Text = "哥 林 多 前 书"
        TSButton46.ToolTipText = "46. " & "哥 林 多 前 书"
        TSButton47.Text = "哥 林 多 後 书"
        TSButton47.ToolTipText = "47. " & "哥 林 多 後 书"
        TSButton48.Text = "加 拉 太 书"
        TSButton48.ToolTipText = "48. " & "加 拉 太 书"

        TSButton27.Text = "但 以 理 书"
        TSButton27.ToolTipText = "27. " & "但 以 理 书"
        TSButton28.Text = "何 西 阿 书"
        TSButton28.ToolTipText = "28. " & "何 西 阿 书"
        TSButton29.Text = "约 珥 书"
        TSButton29.ToolTipText = "29. " & "约 珥 书"
        TSButton30.Text = "阿 摩 司 书"
        TSButton30.ToolTipText = "30. " & "阿 摩 司 书"
        TSButton31.Text = "俄 巴 底 亚 书"
        TSButton31.ToolTipText = "31. " & "俄 巴 底 亚 书"
        TSButton32.Text = "约 拿 书"
        TSButton32.ToolTipText = "32. " & "约 拿 书"
        TSButton33.Text = "弥 迦 书"
        TSButton33.ToolTipText = "33. " & "弥 迦 书"
        TSButton34.Text = "那 鸿 书"
        TSButton34.ToolTipText = "34. " & "那 鸿 书"
        TSButton35.Text = "哈 巴 谷 书"
        TSButton35.ToolTipText = "35. " & "哈 巴 谷 书"
        TSButton36.Text = "西 番 雅 书"
        TSButton36.ToolTipText = "36. " & "西 番 雅 书"
        TSButton37.Text = "哈 该 书"
        TSButton37.ToolTipText = "37. " & "哈 该 书"
        TSButton38.Text = "撒 迦 利 亚 书"
        TSButton38.ToolTipText = "38. " & "撒 迦 利 亚 书"
        TSButton39.Text = "玛 拉 基 书"
        TSButton39.ToolTipText = "39. " & "玛 拉 基 书"

        TSButton14.Text = "历 代 志 下"
        TSButton14.ToolTipText = "14. " & "历 代 志 下"
        TSButton15.Text = "以 斯 拉 记"
        TSButton15.ToolTipText = "15. " & "以 斯 拉 记"
        TSButton16.Text = "尼 希 米 记"
        TSButton16.ToolTipText = "16. " & "尼 希 米 记"
        TSButton17.Text = "以 斯 帖 记"
        TSButton17.ToolTipText = "17. " & "以 斯 帖 记"
        TSButton18.Text = "约 伯 记"
        TSButton18.ToolTipText = "18. " & "约 伯 记"
        TSButton19.Text = "诗 篇"
        TSButton19.ToolTipText = "19. " & "诗 篇"
        TSButton20.Text = "箴 言"
        TSButton20.ToolTipText = "20. " & "箴 言"
        TSButton21.Text = "传 道 书"
        TSButton21.ToolTipText = "21. " & "传 道 书"
        TSButton22.Text = "雅 歌"
        TSButton22.ToolTipText = "22. " & "雅 歌"
        TSButton23.Text = "以 赛 亚 书"
        TSButton23.ToolTipText = "23. " & "以 赛 亚 书"
        TSButton24.Text = "耶 利 米 书"
        TSButton24.ToolTipText = "24. " & "耶 利 米 书"
        TSButton25.Text = "耶 利 米 哀 歌"
        TSButton25.ToolTipText = "25. " & "耶 利 米 哀 歌"
        TSButton26.Text = "以 西 结 书"
        TSButton26.ToolTipText = "26. " & "以 西 结 书"

        TSButton1.Text = "创 世 纪"
        TSButton1.ToolTipText = "1. " & "创 世 纪"
        TSButton2.Text = "出 埃 及 记"
        TSButton2.ToolTipText = "2. " & "出 埃 及 记"
        TSButton3.Text = "利 未 记"
        TSButton3.ToolTipText = "3. " & "利 未 记"
        TSButton4.Text = "民 数 记"
        TSButton4.ToolTipText = "4. " & "民 数 记"
        TSButton5.Text = "申 命 记"
        TSButton5.ToolTipText = "5. " & "申 命 记"
        TSButton6.Text = "约 书 亚 记"
        TSButton6.ToolTipText = "6. " & "约 书 亚 记"
        TSButton7.Text = "士 师 记"
        TSButton7.ToolTipText = "7. " & "士 师 记"
        TSButton8.Text = "路 得 记"
        TSButton8.ToolTipText = "8. " & "路 得 记"
        TSButton9.Text = "撒 母 耳 记 上"
        TSButton9.ToolTipText = "9. " & "撒 母 耳 记 上"
        TSButton10.Text = "撒 母 耳 记 下"
        TSButton10.ToolTipText = "10. " & "撒 母 耳 记 下"
        TSButton11.Text = "列 王 记 上"
        TSButton11.ToolTipText = "11. " & "列 王 记 上"
        TSButton12.Text = "列 王 记 下"
        TSButton12.ToolTipText = "12. " & "列 王 记 下"
        TSButton13.Text = "历 代 志 上"
        TSButton13.ToolTipText = "13. " & "历 代 志 上"


        ' The chapter navigation buttons use the same string for caption and tooltip.
        tsbFirst.Text = "首 章"
        tsbFirst.ToolTipText = "首 章"
        tsbPrevious.Text = "上一章"
        tsbPrevious.ToolTipText = "上一章"
        tsbNext.Text = "下一章"
        tsbNext.ToolTipText = "下一章"
        tsbLast.Text = "末 章"
        tsbLast.ToolTipText = "末 章"

        ' The two search boxes are told apart only by the "1. " and "2. " prefixes on otherwise
        ' identical tooltips.
        txtPY.ToolTipText = "1. " & "输入中文或拼音"
        txtCW.ToolTipText = "2. " & "输入中文或拼音"
        tsbSeekVerses.Text = "寻 找"

        Me.Text = "汉 语 拼 音 新 旧 约 圣 经 ( 和 合 本 )  -  专 用 版"

    End Sub

    ''' <summary>
    ''' Labels btnCFont from cfontSimpFlag. The value 1 shows "Trad" in crimson, and any other value
    ''' shows "Simp" in dark goldenrod.
    ''' </summary>
    Private Sub setBtnLang()

        If cfontSimpFlag = 1 Then
            btnCFont.Text = "Trad"
            btnCFont.ForeColor = Color.Crimson
        Else
            btnCFont.Text = "Simp"
            btnCFont.ForeColor = Color.DarkGoldenrod
        End If

    End Sub

    ''' <summary>
    ''' Lists the KJV text of every verse whose VerseID lies between the two bounds, inclusive, with
    ''' one or more list rows per verse. Only the first row of a verse carries its number.
    ''' </summary>
    Private Sub showKJV(ByVal minVerseID As String, ByVal maxVerseID As String)

        Dim sqlReader As OleDbDataReader
        Dim myConnection As OleDb.OleDbConnection
        Dim command As OleDb.OleDbCommand
        Dim param1 As New OleDb.OleDbParameter()
        Dim param2 As New OleDb.OleDbParameter()

        Dim j As Integer
        Dim chpos As Integer
        Dim strSpace As String
        Dim sqlstr As String
        Dim strCUV As String
        Dim verseID_display As String
        Dim strRow As String
        Dim strKJV As String
        Dim strPY As String

        strSpace = " "

        Dim line As Integer = 0
        Dim cutFlag As Integer = 0

        ' Clears the pinyin and CUV flags, so callers such as btnCUV_Click and btnPY_Click must
        ' set their flag after this method returns.
        PaPYOnOffFlag = 0
        CUVOnOffFlag = 0

        Const KJVFontSize As Single = 9.75F
        ' This is the width limit for the text of one row. It sits below the 750-wide KJV column
        ' set further down.
        Const KJVSize As Single = 680

        ' OleDb binds the "?" placeholders by position, so param1 must be added before param2 to
        ' act as the lower bound.
        sqlstr = "SELECT VerseID, Verse, VersePY, KJV FROM CUVPY WHERE VerseID>=?" & _
        " AND VerseID <= ?" & " ORDER BY VerseID"

        command = New OleDb.OleDbCommand(sqlstr)
        param1.Value = minVerseID
        param2.Value = maxVerseID
        command.Parameters.Add(param1)
        command.Parameters.Add(param2)

        myConnection = New OleDb.OleDbConnection(connectionString)
        myConnection.Open()
        command.Connection = myConnection
        sqlReader = command.ExecuteReader(CommandBehavior.SingleResult)

        ' Items and columns are both rebuilt, so this method can safely follow showKJV_CUV on the
        ' same list.
        lvwKJVCUVpy.Items.Clear()
        lvwKJVCUVpy.LabelWrap = True
        lvwKJVCUVpy.FullRowSelect = True
        ListViewMakeColumnHeaders(lvwKJVCUVpy, "Verse", 50, _
            HorizontalAlignment.Center, "KJV", 750, HorizontalAlignment.Left)

        Do While (sqlReader.Read())

            cutFlag = 0
            j = 0
            ' The verse number shown is this 1-based position within the queried range, not the
            ' VerseID.
            line = line + 1

            ' Indexes follow the SELECT list: 1 Verse, 2 VersePY, 3 KJV. Only the KJV text in strKJV
            ' drives the rows. GetString throws if a column holds DBNull.
            strCUV = sqlReader.GetString(1)
            strPY = sqlReader.GetString(2)
            strKJV = sqlReader.GetString(3)

            strSpace = " "
            ' Wrapping walks the text from space to space. For "In the beginning", the first space
            ' is at position 3, giving strRow "In". The next search from 4 finds position 7,
            ' giving "In the". No space follows, so the loop ends and "beginning" stays in strKJV
            ' as the tail.
            chpos = InStr(1, strKJV, strSpace, CompareMethod.Text)
            strRow = ""

            Do Until chpos <= 0

                If chpos > 0 Then
                    strRow = Mid(strKJV, 1, chpos - 1)
                End If

                ' A new Graphics and Font are made for each space found and disposed before the
                ' next search. The width is measured in Arial at the KJV font size.
                Dim grfx As System.Drawing.Graphics
                Dim sizef As New SizeF
                Dim font1 As New Font("Arial", KJVFontSize)
                grfx = Me.CreateGraphics()
                sizef = grfx.MeasureString(strRow, font1)

                ' A cut happens at the first space where the measured prefix is wider than
                ' KJVSize, and that whole prefix becomes the row.
                If sizef.Width > KJVSize Then

                    j = j + 1
                    cutFlag = 1
                    ' Every cut row computes the number, but only the first cut row (j = 1) shows
                    ' it. Later cut rows get an empty Verse cell.
                    verseID_display = "   " & CStr(line)
                    If j = 1 Then
                        ListViewMakeRow(lvwKJVCUVpy, verseID_display, strRow)
                    Else
                        ListViewMakeRow(lvwKJVCUVpy, "", strRow)
                    End If

                    Dim newstring As String
                    ' The remaining text starts after the cut space. Setting chpos to 0 makes the
                    ' next InStr search from position 1 of the shortened text.
                    newstring = Mid(strKJV, chpos + 1, Len(strKJV) - chpos)
                    strKJV = newstring
                    chpos = 0
                End If
                grfx.Dispose()
                font1.Dispose()
                chpos = InStr(chpos + 1, strKJV, strSpace, CompareMethod.Text)
            Loop

            ' cutFlag records whether a wrapped row already carried the verse number, so the tail
            ' after the last cut goes on an unnumbered row. Text with no space, or empty text, is
            ' never split and becomes one numbered row.
            If cutFlag = 1 Then
                ListViewMakeRow(lvwKJVCUVpy, "", strKJV)
            Else
                verseID_display = "   " & CStr(line)
                ListViewMakeRow(lvwKJVCUVpy, verseID_display, strKJV)
            End If

        Loop
        ' The reader and connection are closed only after every row has been read and added.
        sqlReader.Close()
        myConnection.Close()

    End Sub

    ''' <summary>
    ''' Adds one item whose text fills the first column, then adds each extra argument in order as a
    ''' sub-item. With no extra arguments the row has only its first cell.
    ''' </summary>
    Private Sub ListViewMakeRow(ByVal lvw As ListView, _
   ByVal item_title As String, ByVal ParamArray subitem_titles() As String)
        Dim new_item As ListViewItem = lvw.Items.Add(item_title)
        Dim i As Integer

        For i = subitem_titles.GetLowerBound(0) To subitem_titles.GetUpperBound(0)
            new_item.SubItems.Add(subitem_titles(i))
        Next i
    End Sub

    ''' <summary>
    ''' Reads the arguments as triples of caption, width and alignment, one column per triple, after
    ''' removing any existing columns. The count must be a multiple of three, or header_info(i + 1)
    ''' or header_info(i + 2) reads past the end and throws.
    ''' </summary>
    Private Sub ListViewMakeColumnHeaders(ByVal lvw As ListView, _
 ByVal ParamArray header_info() As Object)
        Dim i As Integer

        lvw.Columns.Clear()
        For i = header_info.GetLowerBound(0) To header_info.GetUpperBound(0) Step 3
            lvw.Columns.Add(CStr(header_info(i)), CInt(header_info(i + 1)), CType(header_info(i + 2), HorizontalAlignment))
        Next i
    End Sub

    ''' <summary>
    ''' Switches to the KJV list. It disables and blackens the Chinese and pinyin toggles, then
    ''' fills the list for the current verse range.
    ''' </summary>
    Private Sub btnKJV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKJV.Click
        KJVOnOffFlag = 1
        CUVOnOffFlag = 0
        tsbOnOffKJV.BackColor = Color.MistyRose
        tsbOnOffKJV.ToolTipText = "Show CUV & PinYin"
        lvwKJVCUVpy.Show()
        tsbOnOffCW.BackColor = Color.Black
        tsbOnOffCW.Enabled = False
        tsbOnOffPY.BackColor = Color.Black
        tsbOnOffPY.Enabled = False
        showKJV(inVerseIDmin, inVerseIDmax)
    End Sub

    ''' <summary>
    ''' Runs the KJV handler first so the toolbar reaches the KJV state. Because showKJV resets
    ''' CUVOnOffFlag, the flag is set to 1 only afterwards, and then the list is rebuilt in
    ''' two-column form.
    ''' </summary>
    Private Sub btnCUV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCUV.Click
        btnKJV_Click(sender, e)
        CUVOnOffFlag = 1
        showKJV_CUV(inVerseIDmin, inVerseIDmax)
    End Sub

    ''' <summary>
    ''' Shows the KJV and CUV texts side by side. It builds a list of row texts for each language
    ''' per verse, then pairs them row by row and pads the shorter side with empty cells.
    ''' </summary>
    Private Sub showKJV_CUV(ByVal minVerseID As String, ByVal maxVerseID As String)

        Dim sqlReader As OleDbDataReader
        Dim myConnection As OleDb.OleDbConnection
        Dim command As OleDb.OleDbCommand
        Dim param1 As New OleDb.OleDbParameter()
        Dim param2 As New OleDb.OleDbParameter()

        Dim i, m, j As Integer
        Dim chpos As Integer
        Dim strSpace As String
        Dim sqlstr As String
        Dim cuvChunk As String
        Dim verseID_display As String
        Dim strRow As String

        strSpace = " "

        Dim line As Integer = 0
        Dim cutFlag As Integer = 0

        ' Both arrays live across verses. For each verse, ReDim Preserve resizes them from index 0
        ' upward, so each verse's entries overwrite the previous verse's entries.
        Dim cuvRows() As String = New String(0) {""}
        Dim kjvRows() As String = New String(0) {""}

        Const KJVFontSize As Single = 9.75F
        ' In this method the limit applies to the KJV text, which is measured against half the
        ' width used by showKJV.
        Const CUVSize As Single = 320

        sqlstr = "SELECT VerseID, Verse, VerseS, VersePY, KJV FROM CUVPY WHERE VerseID>=?" & _
        " AND VerseID <= ?" & " ORDER BY VerseID"

        command = New OleDb.OleDbCommand(sqlstr)
        param1.Value = minVerseID
        param2.Value = maxVerseID
        command.Parameters.Add(param1)
        command.Parameters.Add(param2)

        myConnection = New OleDb.OleDbConnection(connectionString)
        myConnection.Open()
        command.Connection = myConnection
        sqlReader = command.ExecuteReader(CommandBehavior.SingleResult)

        lvwKJVCUVpy.Items.Clear()
        lvwKJVCUVpy.LabelWrap = True
        lvwKJVCUVpy.FullRowSelect = True
        ListViewMakeColumnHeaders(lvwKJVCUVpy, "Verse", 50, _
            HorizontalAlignment.Center, "KJV", 375, HorizontalAlignment.Left, _
            "CUV", 375, HorizontalAlignment.Left)

        Do While (sqlReader.Read())

            cutFlag = 0
            j = 0
            m = 0
            ' k2 counts the KJV rows and m counts the CUV chunks of the current verse.
            Dim k2 As Integer = 0

            line = line + 1

            Dim strCUV As String
            ' A cfontSimpFlag of 0 selects column Verse and any other value selects VerseS.
            ' Indexes follow this SELECT list, which has one more column than the query in
            ' showKJV.
            If cfontSimpFlag = 0 Then
                strCUV = sqlReader.GetString(1) ' Traditional Chinese word
            Else
                strCUV = sqlReader.GetString(2) ' Simplified Chinese word
            End If
            Dim strPY As String = sqlReader.GetString(3) ' PinYin
            Dim strKJV As String = sqlReader.GetString(4) ' KJV
            cuvChunk = ""

            ' Cuts the Chinese text into fixed runs of 23 characters. A 50-character verse gives
            ' chunks 1-23, 24-46 and 47-50, and the fourth Mid$ returns "" and ends the loop with
            ' m = 3.
            Do

                cuvChunk = Mid$(strCUV, m * 23 + 1, 23)
                If cuvChunk = "" Then
                    Exit Do
                End If
                ReDim Preserve cuvRows(m)
                cuvRows(m) = cuvChunk
                m += 1

            Loop While True

            strSpace = " "
            chpos = InStr(1, strKJV, strSpace, CompareMethod.Text)
            strRow = ""

            Do Until chpos <= 0

                If chpos > 0 Then
                    strRow = Mid(strKJV, 1, chpos - 1)
                End If

                Dim grfx As System.Drawing.Graphics
                Dim sizef As New SizeF
                Dim font1 As New Font("Arial", KJVFontSize)
                grfx = Me.CreateGraphics()
                sizef = grfx.MeasureString(strRow, font1)

                ' Same wrapping as showKJV, but each cut row is stored in kjvRows instead of being
                ' added to the list at once.
                If sizef.Width > CUVSize Then
                    j = j + 1
                    cutFlag = 1
                    verseID_display = "   " & CStr(line)
                    ' Both branches store the row the same way, because the verse number is
                    ' attached later during pairing.
                    If j = 1 Then
                        ReDim Preserve kjvRows(k2)
                        kjvRows(k2) = strRow
                        k2 += 1
                    Else
                        ReDim Preserve kjvRows(k2)
                        kjvRows(k2) = strRow
                        k2 += 1
                    End If

                    Dim newstring As String
                    newstring = Mid(strKJV, chpos + 1, Len(strKJV) - chpos)
                    strKJV = newstring
                    chpos = 0
                End If
                grfx.Dispose()
                font1.Dispose()
                chpos = InStr(chpos + 1, strKJV, strSpace, CompareMethod.Text)
            Loop

            ' The tail after the last cut, or the whole verse when nothing was cut, always becomes
            ' the final KJV entry.
            If cutFlag = 1 Then
                ReDim Preserve kjvRows(k2)
                kjvRows(k2) = strKJV
                k2 += 1
            Else

                verseID_display = "   " & CStr(line)

                ReDim Preserve kjvRows(k2)
                kjvRows(k2) = strKJV
                k2 += 1
            End If

            ' Turns both counts into last indexes for the pairing loops.
            k2 -= 1
            m -= 1
            ' Rows 0 to the smaller last index carry both languages. For 3 KJV rows (k2 = 2) and 2
            ' CUV chunks (m = 1), rows 0 and 1 are paired and row 2 has only KJV. Row 0 alone
            ' shows the verse number.
            If k2 >= m Then
                For I = 0 To m
                    If I = 0 Then
                        verseID_display = "   " & CStr(line)
                        ListViewMakeRow(lvwKJVCUVpy, verseID_display, kjvRows(I), cuvRows(I))
                    Else
                        ListViewMakeRow(lvwKJVCUVpy, "", kjvRows(I), cuvRows(I))
                    End If
                Next I
                For I = m + 1 To k2
                    ListViewMakeRow(lvwKJVCUVpy, "", kjvRows(I), "")
                Next I
            ElseIf k2 < m Then
                For I = 0 To k2
                    If I = 0 Then
                        verseID_display = "   " & CStr(line)
                        ListViewMakeRow(lvwKJVCUVpy, verseID_display, kjvRows(I), cuvRows(I))
                    Else
                        ListViewMakeRow(lvwKJVCUVpy, "", kjvRows(I), cuvRows(I))
                    End If
                Next I
                For I = k2 + 1 To m
                    ListViewMakeRow(lvwKJVCUVpy, "", "", cuvRows(I))
                Next I
            End If

        Loop
        sqlReader.Close()
        myConnection.Close()

    End Sub

    ''' <summary>
    ''' Toggles the KJV list. Turning it off hides the list and turns the Chinese and pinyin toggles
    ''' back on with their colours.
    ''' </summary>
    Private Sub tsbOnOffKJV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOnOffKJV.Click

        If KJVOnOffFlag = 0 Then
            KJVOnOffFlag = 1
            tsbOnOffKJV.BackColor = Color.MistyRose
            tsbOnOffKJV.ToolTipText = "Show CUV & PinYin"
            lvwKJVCUVpy.Show()
            tsbOnOffCW.BackColor = Color.Black
            tsbOnOffCW.Enabled = False
            tsbOnOffPY.BackColor = Color.Black
            tsbOnOffPY.Enabled = False
        Else
            KJVOnOffFlag = 0
            tsbOnOffKJV.BackColor = Color.DarkGray
            tsbOnOffKJV.ToolTipText = "Show KJV"
            lvwKJVCUVpy.Hide()
            tsbOnOffCW.Enabled = True
            tsbOnOffCW.BackColor = Color.Pink
            tsbOnOffPY.Enabled = True
            tsbOnOffPY.BackColor = Color.Aquamarine

            ' These flags are preset before the Chinese-text toggle handler is invoked, so its own
            ' switching starts from a known state.
            cwOnOffFlag = 0
            pyOnOffFlag = 1
            tsbOnOffCW_Click(sender, e)

        End If
        ' Runs in both branches, so the list is refilled even when it has just been hidden.
        showKJV(inVerseIDmin, inVerseIDmax)
    End Sub

    ''' <summary>
    ''' Same order as btnCUV_Click. showKJV inside btnKJV_Click clears PaPYOnOffFlag, so it is set
    ''' to 1 only after that call and before the pinyin view is drawn.
    ''' </summary>
    Private Sub btnPY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPY.Click
        btnKJV_Click(sender, e)
        PaPYOnOffFlag = 1
        showKJV_PY(inVerseIDmin, inVerseIDmax)
    End Sub

End Class
