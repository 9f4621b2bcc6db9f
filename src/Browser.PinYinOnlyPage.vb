' Turns a range of verses into a pinyin-only HTML page and shows it in WebBrowser1. Each row of
' CUVPY is read in VerseID order, and its space-separated pinyin is split into tokens. Those
' tokens are lined up one per character of the Chinese text, and each verse is written as a series
' of tables of at most 26 cells, each cell a tone image above a syllable. The page is written to a
' temp file through file number 1. That file is closed before the browser is pointed at it. The
' verse counter and the label list are carried from row to row.
Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ' 讀取拼音並顯示
    Private Sub showHtmOnlyPY(ByVal minVerseID As String, ByVal maxVerseID As String)
        Dim varLetterHeader As String
        Dim varCheck As String
        Dim varVerse As String

        Dim LCount As Integer

        Dim varStart As Integer
        Dim varLength As Integer

        Dim varSearch As String

        Dim iCount As Integer
        Dim jCount As Integer
        Dim varArray() As Integer
        Dim varPOS As Integer
        Dim varLabelNum As Integer



        Dim varChar1, varChar2 As String
        Dim varBoxCount As Integer
        Dim varCountArray() As Integer
        Dim varLabelArray() As Integer
        Dim varPYArray() As String
        Dim PYBindingString() As String
        Dim data() As String
        Dim jCount2 As Integer
        Dim varPYOrgChar As Integer
        Dim varPYCount As Integer

        Dim varTotalPYLine As String
        Dim pi As Integer
        Dim kk As Integer

        Dim varCharLine As String
        Dim varPYAjust As String
        ' With Resume Next, a statement that raises an error is skipped and execution goes on with
        ' the next one. This covers Asc on an empty token and reading an index past the end of
        ' PYBindingString; in both cases the target variable keeps its previous value.
        On Error Resume Next

        ' Pinyin syllables in VersePY are split on this single space.
        varSearch = " "

        ' varVerse is a String, but late-bound arithmetic turns "0" + 1 into 1. The number cell of
        ' each verse therefore shows a running count starting at 1 for each call, not the VerseID.
        varVerse = 0

        Dim varSQLString As String
        ' OleDb placeholders are positional, so the minimum must be added before the maximum.
        varSQLString = "SELECT VerseID, Verse, VersePY FROM CUVPY WHERE VerseID>=? AND VerseID <= ? ORDER BY VerseID"

        Dim dbCmd1 As New System.Data.OleDb.OleDbCommand(varSQLString)
        dbCmd1.Parameters.AddWithValue("?", Val(minVerseID))
        dbCmd1.Parameters.AddWithValue("?", Val(maxVerseID))
        Dim dbConnect As New System.Data.OleDb.OleDbConnection(DBTier.connectionString)

        varLetterHeader = "<html>"
        Dim varLetterHead As String = "<head>"
        Dim varLetterMeta As String = "<meta http-equiv=Content-Type content=text/html; charset=UTF-8>"
        Dim varLetterTable As String = "<table border='0' cellspacing='3' cellpadding='0'><tr align=center class='py'>"
        Dim varLetterNumStart As String = "<td width='30' halign='center' valign='center'><div align='center'><font size=2 font color='sienna'>"
        Dim varLetterNumEnd As String = "<br></font></div></td>"
        Dim varLetterCharactorStart As String = "<td><font size=3 face=""Tahoma""><img src='"
        Dim varLetterCharactorEnd As String = ".gif'><br>"
        Dim varLetterCharactorEndEnd As String = "</font></td>"
        Dim varLetterBreakEnd As String = "</tr>"
        Dim varLetterTableEnd As String = "</table>"
        Dim varLetterEnd As String = "</head>"
        Dim varLetterEndEnd As String = "</html>"

        ' Cells per table row; the first row of a verse uses one of the 26 for the verse number.
        varLabelNum = 26

        ' FileClose(1) first releases file number 1 in case an earlier call left it open.
        ' OpenMode.Output then creates the file or empties it.
        Dim tmpFile As String = tempPathString + "selrorex.net"
        FileClose(1) '關閉第1號檔案
        FileOpen(1, tmpFile, OpenMode.Output)

        dbConnect.Open()
        dbCmd1.Connection = dbConnect
        Dim oDataTable As System.Data.OleDb.OleDbDataReader
        oDataTable = dbCmd1.ExecuteReader(CommandBehavior.SingleResult)

        PrintLine(1, varLetterHeader) 'Tag 1
        PrintLine(1, varLetterHead) 'Tag 1
        PrintLine(1, varLetterMeta) 'Tag 1

        ' Each pass handles one verse and writes its own tables between the page header and
        ' footer.
        Do While oDataTable IsNot Nothing AndAlso oDataTable.Read
            LCount = 0
            varPOS = 0
            ' The per-row arrays are cut back to their single index-0 slot. This drops the
            ' previous verse's tokens, because ReDim Preserve to size 0 keeps only element 0.
            varPYAjust = oDataTable.GetString(2)
            ReDim Preserve varArray(0)
            varArray(0) = 0  '為第一個字分析
            ReDim Preserve PYBindingString(0)
            PYBindingString(0) = ""
            LCount = LCount + 1

            ReDim Preserve varArray(LCount)
            ' varArray holds the 1-based positions of successive spaces, with varArray(0)=0 acting
            ' as a virtual space before the text. For "ni3 hao3 " the positions are 4 and 9, then
            ' 0 when no more spaces are found.
            varArray(LCount) = InStr(1, varPYAjust, varSearch, CompareMethod.Text)

            If varArray(LCount) > 0 Then
                ReDim Preserve PYBindingString(LCount)
                ' A token runs from one past the previous space up to the character before this
                ' space. With spaces at 4 and 9, Mid(s,1,3) gives "ni3" and Mid(s,5,4) gives
                ' "hao3". Text after the last space is never stored, so token n lines up with the
                ' nth space.
                PYBindingString(LCount) = Mid(varPYAjust, varArray(LCount - 1) + 1, varArray(LCount) - varArray(LCount - 1) - 1)
            End If

            Do While varArray(LCount) > 0
                LCount = LCount + 1
                ReDim Preserve varArray(LCount)
                varArray(LCount) = InStr(varArray(LCount - 1) + 1, varPYAjust, varSearch, CompareMethod.Text)

                If varArray(LCount) > 0 Then
                    ReDim Preserve PYBindingString(LCount)
                    PYBindingString(LCount) = Mid(varPYAjust, varArray(LCount - 1) + 1, varArray(LCount) - varArray(LCount - 1) - 1)
                    ' varPOS counts non-empty tokens after the first; it is overwritten by UBound
                    ' at the trimming step below.
                    If PYBindingString(LCount) <> "" Then varPOS = varPOS + 1
                End If
            Loop

            varChar1 = oDataTable.GetString(1)
            ReDim Preserve varCountArray(0)
            varCountArray(0) = 0
            ReDim Preserve varPYArray(0)
            varPYArray(0) = ""
            ' Verse is split into one-character strings at indexes 1..varPYCount, so character i
            ' and token i share an index.
            varPYCount = Len(varChar1)
            For iCount = 1 To varPYCount
                ReDim Preserve varPYArray(iCount)
                varPYArray(iCount) = varChar1(iCount - 1)
            Next

            ' Wherever the text has "、" and the token at the same index is not "," or ".", a ","
            ' token is inserted there. This keeps later tokens aligned with their characters.
            varChar2 = "、"
            For iCount = 1 To varPYCount
                If varPYArray(iCount) = varChar2 Then
                    If PYBindingString(iCount) = "," Then

                    ElseIf PYBindingString(iCount) = "." Then

                    Else
                        ' The array grows by one and the tokens from iCount up are shifted right.
                        ' For tokens [a, b, c] with "、" at index 2, the result is [a, ",", b, c].
                        LCount = UBound(PYBindingString) + 1
                        ReDim Preserve PYBindingString(LCount)
                        varPOS = LCount

                        For jCount = LCount To iCount + 1 Step -1
                            PYBindingString(jCount) = PYBindingString(jCount - 1)
                        Next
                        LCount = LCount - 1
                        PYBindingString(iCount) = ","
                    End If
                End If
            Next
            ' The For bounds are fixed when the loop starts, so it runs exactly three times. Each
            ' time the last counted token is empty or a line feed, varPOS steps back one. At most
            ' three trailing blanks are dropped from varPOS.
            varPOS = UBound(PYBindingString)
            For jCount2 = varPOS To varPOS - 2 Step -1
                If PYBindingString(varPOS) = "" Or PYBindingString(varPOS) = Chr(10) Then
                    varPOS = varPOS - 1
                End If
            Next

            ' The first bracket or punctuation mark whose token lacks the matching ASCII sign is
            ' looked for; the scan stops there. At most one entry per verse is added.
            For varNumCount = 1 To varPYCount
                If varPYArray(varNumCount) = "〔" Then
                    varChar1 = "("
                    varLength = InStr(1, PYBindingString(varNumCount), varChar1, CompareMethod.Text)
                    If varLength = 0 Then
                        varPYOrgChar = varPYOrgChar + 1                            '拼音的數目
                        ReDim Preserve varLabelArray(varPYOrgChar)
                        ' varPYOrgChar is never reset, so varLabelArray gathers, over all verses
                        ' of this call, the running verse number of each verse with such a
                        ' mismatch.
                        varLabelArray(varPYOrgChar) = varVerse + 1

                        Exit For
                    End If
                ElseIf varPYArray(varNumCount) = "〕" Then
                    varChar1 = ")"
                    varLength = InStr(1, PYBindingString(varNumCount), varChar1, CompareMethod.Text)
                    If varLength = 0 Then
                        varPYOrgChar = varPYOrgChar + 1                            '拼音的數目
                        ReDim Preserve varLabelArray(varPYOrgChar)
                        varLabelArray(varPYOrgChar) = varVerse + 1

                        Exit For
                    End If
                ElseIf varPYArray(varNumCount) = "、" Then
                    varChar1 = ","
                    varStart = InStr(1, PYBindingString(varNumCount), varChar1, CompareMethod.Text)
                    varChar1 = "."
                    varLength = InStr(1, PYBindingString(varNumCount), varChar1, CompareMethod.Text)
                    If varStart = 0 And varLength = 0 Then
                        varPYOrgChar = varPYOrgChar + 1                            '拼音的數目
                        ReDim Preserve varLabelArray(varPYOrgChar)
                        varLabelArray(varPYOrgChar) = varVerse + 1
                        Exit For
                    End If
                ElseIf varPYArray(varNumCount) = "。" Then
                    varChar1 = ","
                    varStart = InStr(1, PYBindingString(varNumCount), varChar1, CompareMethod.Text)
                    varChar1 = "."
                    varLength = InStr(1, PYBindingString(varNumCount), varChar1, CompareMethod.Text)
                    If varStart = 0 And varLength = 0 Then
                        varPYOrgChar = varPYOrgChar + 1                            '拼音的數目
                        ReDim Preserve varLabelArray(varPYOrgChar)
                        varLabelArray(varPYOrgChar) = varVerse + 1
                        Exit For
                    End If
                ElseIf varPYArray(varNumCount) = "‧" Then
                    varChar1 = ","
                    varStart = InStr(1, PYBindingString(varNumCount), varChar1, CompareMethod.Text)
                    varChar1 = "."
                    varLength = InStr(1, PYBindingString(varNumCount), varChar1, CompareMethod.Text)
                    If varStart = 0 And varLength = 0 Then
                        varPYOrgChar = varPYOrgChar + 1                            '拼音的數目
                        ReDim Preserve varLabelArray(varPYOrgChar)
                        varLabelArray(varPYOrgChar) = varVerse + 1
                        Exit For
                    End If
                End If
            Next

            ' Tokens are appended one by one and the line is measured in Tahoma 9 on the form's
            ' Graphics. Once it is wider than 744 pixels, pi is stepped back to the last token
            ' that fit. The Graphics and Font are made and disposed on every pass.
            varTotalPYLine = ""
            For pi = 1 To varPOS
                varTotalPYLine = varTotalPYLine & PYBindingString(pi) & " "
                Dim g As System.Drawing.Graphics = Me.CreateGraphics()
                Dim textSize As New SizeF
                Dim f As New System.Drawing.Font("Tahoma", 9)
                textSize = g.MeasureString(varTotalPYLine, f)
                f.Dispose()
                g.Dispose()
                If textSize.Width > 744 Then
                    pi = pi - 1
                    Exit For
                End If
            Next

            PrintLine(1, varLetterTable) 'Tag 2
            varVerse = varVerse + 1

            ' The first cell of a verse's first row holds its running number in sienna.
            varCharLine = varLetterNumStart & varVerse & varLetterNumEnd 'TAG A

            PrintLine(1, varCharLine) 'Tag A

            ' Int truncates, so 60 characters give Int(2.31)=2 and 25 characters give 0.
            varBoxCount = Int(varPYCount / varLabelNum)  '仍要多少圖框
            ' A verse of fewer than 26 characters fits in one row beside the number cell.
            If varPYCount < varLabelNum Then
                ' Tokens are read by character index up to varPYCount rather than up to varPOS, so
                ' the pinyin list is expected to hold one token per character.
                For pi = 1 To varPYCount

                    ' Because of Or, the test is true whenever the first character's code is 97 or
                    ' more; lower-case syllables pass and ASCII punctuation does not.
                    varCheck = Asc(Mid(PYBindingString(pi), 1, 1))
                    If varCheck >= 97 Or varCheck >= 122 Then
                        ReDim Preserve data(pi)
                        ' The last character picks the tone image. "hao3" gives "3.gif", and any
                        ' syllable without a trailing digit uses "5.gif". The image paths are
                        ' relative to the temp file's folder.
                        data(pi) = Mid(PYBindingString(pi), Len(PYBindingString(pi)), 1)
                        If IsNumeric(data(pi)) = True Then
                            varCharLine = varLetterCharactorStart + data(pi) + varLetterCharactorEnd
                            PrintLine(1, varCharLine) 'Tag A-2
                        Else
                            varCharLine = varLetterCharactorStart & "5" & varLetterCharactorEnd
                            PrintLine(1, varCharLine) 'Tag A-2
                        End If
                        If IsNumeric(data(pi)) = True Then
                            ' The tone digit is removed from the token itself, so the cell shows
                            ' "hao" under the 3 image.
                            PYBindingString(pi) = Mid(PYBindingString(pi), 1, Len(PYBindingString(pi)) - 1)
                            varCharLine = PYBindingString(pi) & varLetterCharactorEndEnd
                            PrintLine(1, varCharLine) 'Tag A-3
                        Else
                            varCharLine = PYBindingString(pi) & varLetterCharactorEndEnd
                            PrintLine(1, varCharLine) 'Tag A-4
                        End If
                    Else
                        ' Tokens that fail the letter test, such as "," or "(", get the "5.gif"
                        ' image and are shown as they are.
                        varCharLine = varLetterCharactorStart & "5" & varLetterCharactorEnd
                        PrintLine(1, varCharLine) 'Tag A-2
                        varCharLine = PYBindingString(pi) & varLetterCharactorEndEnd
                        PrintLine(1, varCharLine) 'Tag A-5
                    End If

                Next

                varCharLine = varLetterBreakEnd
                PrintLine(1, varCharLine) 'Tag B
            Else
                ' The first row takes tokens 1 to 25, so that with the number cell it is 26 cells
                ' wide.
                For pi = 1 To varLabelNum - 1

                    varCheck = Asc(Mid(PYBindingString(pi), 1, 1))
                    If varCheck >= 97 Or varCheck >= 122 Then
                        ReDim Preserve data(pi)
                        data(pi) = Mid(PYBindingString(pi), Len(PYBindingString(pi)), 1)
                        If IsNumeric(data(pi)) = True Then
                            varCharLine = varLetterCharactorStart + data(pi) + varLetterCharactorEnd
                            PrintLine(1, varCharLine) 'Tag A-2
                        Else
                            varCharLine = varLetterCharactorStart & "5" & varLetterCharactorEnd
                            PrintLine(1, varCharLine) 'Tag A-2
                        End If
                        If IsNumeric(data(pi)) = True Then
                            PYBindingString(pi) = Mid(PYBindingString(pi), 1, Len(PYBindingString(pi)) - 1)
                            varCharLine = PYBindingString(pi) & varLetterCharactorEndEnd
                            PrintLine(1, varCharLine) 'Tag A-3
                        Else
                            varCharLine = PYBindingString(pi) & varLetterCharactorEndEnd
                            PrintLine(1, varCharLine) 'Tag A-4
                        End If
                    Else
                        varCharLine = varLetterCharactorStart & "5" & varLetterCharactorEnd
                        PrintLine(1, varCharLine) 'Tag A-2
                        varCharLine = PYBindingString(pi) & varLetterCharactorEndEnd
                        PrintLine(1, varCharLine) 'Tag A-5
                    End If

                Next

                varCharLine = varLetterBreakEnd
                PrintLine(1, varCharLine) 'Tag B
                PrintLine(1, varLetterTableEnd) 'Tag C
                '判斷還要做多少此次數的迴圈
                If varBoxCount > 1 Then
                    ' Each middle table has an empty number cell and tokens 26*pi to 26*pi+25.
                    ' With 60 characters, pi=1 gives 26..51 and the last table takes 52..60.
                    For pi = 1 To varBoxCount - 1
                        PrintLine(1, varLetterTable) 'Tag 4
                        PrintLine(1, varLetterNumStart & varLetterNumEnd) 'Tag 4
                        For kk = varLabelNum * pi To varLabelNum * (pi + 1) - 1
                            varCheck = Asc(Mid(PYBindingString(kk), 1, 1))
                            If varCheck >= 97 Or varCheck >= 122 Then
                                ReDim Preserve data(kk)
                                data(kk) = Mid(PYBindingString(kk), Len(PYBindingString(kk)), 1)
                                If IsNumeric(data(kk)) = True Then
                                    varCharLine = varLetterCharactorStart + data(kk) + varLetterCharactorEnd
                                    PrintLine(1, varCharLine) 'Tag A-2
                                Else
                                    varCharLine = varLetterCharactorStart & "5" & varLetterCharactorEnd
                                    PrintLine(1, varCharLine) 'Tag A-2
                                End If
                                If IsNumeric(data(kk)) = True Then
                                    PYBindingString(kk) = Mid(PYBindingString(kk), 1, Len(PYBindingString(kk)) - 1)
                                    varCharLine = PYBindingString(kk) & varLetterCharactorEndEnd
                                    PrintLine(1, varCharLine) 'Tag A-3
                                Else
                                    varCharLine = PYBindingString(kk) & varLetterCharactorEndEnd
                                    PrintLine(1, varCharLine) 'Tag A-4
                                End If
                            Else
                                varCharLine = varLetterCharactorStart & "5" & varLetterCharactorEnd
                                PrintLine(1, varCharLine) 'Tag A-2
                                varCharLine = PYBindingString(kk) & varLetterCharactorEndEnd
                                PrintLine(1, varCharLine) 'Tag A-5
                            End If


                        Next
                        varCharLine = varLetterBreakEnd
                        PrintLine(1, varCharLine) 'Tag B
                        PrintLine(1, varLetterTableEnd) 'Tag B
                    Next
                    PrintLine(1, varLetterTable) 'Tag D
                    varCharLine = varLetterNumStart & varLetterNumEnd
                    PrintLine(1, varCharLine) 'Tag D-1
                    ' The last table picks up from 26*varBoxCount to the final character.
                    For kk = varLabelNum * varBoxCount To varPYCount
                        varCheck = Asc(Mid(PYBindingString(kk), 1, 1))
                        If varCheck >= 97 Or varCheck >= 122 Then
                            ReDim Preserve data(kk)
                            data(kk) = Mid(PYBindingString(kk), Len(PYBindingString(kk)), 1)
                            If IsNumeric(data(kk)) = True Then
                                varCharLine = varLetterCharactorStart + data(kk) + varLetterCharactorEnd
                                PrintLine(1, varCharLine) 'Tag A-2
                            Else
                                varCharLine = varLetterCharactorStart & "5" & varLetterCharactorEnd
                                PrintLine(1, varCharLine) 'Tag A-2
                            End If
                            If IsNumeric(data(kk)) = True Then
                                PYBindingString(kk) = Mid(PYBindingString(kk), 1, Len(PYBindingString(kk)) - 1)
                                varCharLine = PYBindingString(kk) & varLetterCharactorEndEnd
                                PrintLine(1, varCharLine) 'Tag A-3
                            Else
                                varCharLine = PYBindingString(kk) & varLetterCharactorEndEnd
                                PrintLine(1, varCharLine) 'Tag A-4
                            End If
                        Else
                            varCharLine = varLetterCharactorStart & "5" & varLetterCharactorEnd
                            PrintLine(1, varCharLine) 'Tag A-2
                            varCharLine = PYBindingString(kk) & varLetterCharactorEndEnd
                            PrintLine(1, varCharLine) 'Tag A-5
                        End If
                    Next
                    varCharLine = varLetterBreakEnd
                    PrintLine(1, varCharLine) 'Tag B
                Else
                    ' Here varBoxCount is 1, so 26 to 51 characters remain. With 30 characters the
                    ' first row has 1..25 and this table has 26..30.
                    PrintLine(1, varLetterTable) 'Tag D
                    varCharLine = varLetterNumStart & varLetterNumEnd
                    PrintLine(1, varCharLine) 'Tag D-1
                    For kk = varLabelNum To varPYCount
                        varCheck = Asc(Mid(PYBindingString(kk), 1, 1))
                        If varCheck >= 97 Or varCheck >= 122 Then
                            ReDim Preserve data(kk)
                            data(kk) = Mid(PYBindingString(kk), Len(PYBindingString(kk)), 1)
                            If IsNumeric(data(kk)) = True Then
                                varCharLine = varLetterCharactorStart + data(kk) + varLetterCharactorEnd
                                PrintLine(1, varCharLine) 'Tag A-2
                            Else
                                varCharLine = varLetterCharactorStart & "5" & varLetterCharactorEnd
                                PrintLine(1, varCharLine) 'Tag A-2
                            End If
                            If IsNumeric(data(kk)) = True Then
                                PYBindingString(kk) = Mid(PYBindingString(kk), 1, Len(PYBindingString(kk)) - 1)
                                varCharLine = PYBindingString(kk) & varLetterCharactorEndEnd
                                PrintLine(1, varCharLine) 'Tag A-3
                            Else
                                varCharLine = PYBindingString(kk) & varLetterCharactorEndEnd
                                PrintLine(1, varCharLine) 'Tag A-4
                            End If
                        Else
                            varCharLine = varLetterCharactorStart & "5" & varLetterCharactorEnd
                            PrintLine(1, varCharLine) 'Tag A-2
                            varCharLine = PYBindingString(kk) & varLetterCharactorEndEnd
                            PrintLine(1, varCharLine) 'Tag A-5
                        End If
                    Next
                    varCharLine = varLetterBreakEnd
                    PrintLine(1, varCharLine) 'Tag B
                End If
            End If
            ' Every verse ends with this pair of tags, which close the table holding its last row.
            PrintLine(1, varLetterBreakEnd) 'Tag B
            PrintLine(1, varLetterTableEnd) 'Tag B

        Loop

        PrintLine(1, varLetterEnd) 'Tag 1
        PrintLine(1, varLetterEndEnd) 'Tag 1
        ' The file must be closed, so that its content is flushed, before WebBrowser1 loads it.
        FileClose(1) '關閉第1號檔案

        dbConnect.Close()
        ' The page is loaded from the temp file's local path.
        WebBrowser1.Url = New Uri(tmpFile)

    End Sub

End Class
