' Builds an HTML page of Bible verses and shows it in the form's WebBrowser1 control. Each verse
' is read from the CUVPY table in a VerseID range, with traditional or simplified Chinese text
' chosen by DBTier.cfontSimpFlag. Its pinyin column is split into one token per Chinese character,
' and a table is written with a pinyin row over a character row. Rows hold at most 30 characters,
' and the first row of each verse gives up one cell to a running verse number. The page is written
' to a file under tempPathString, and the browser is then pointed at that file.
Imports System.Data.OleDb
Imports System.Text

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' minVerseID and maxVerseID are bound as Double parameters, so they must be numeric strings.
    ''' Both bounds are inclusive, and verses come out in VerseID order.
    ''' </summary>
    Private Sub showHtm(ByVal minVerseID As String, ByVal maxVerseID As String)

        Dim oParamMinVerseID As New OleDbParameter
        Dim oParamMaxVerseID As New OleDbParameter
        Dim unicodeEncoding As Encoding = Encoding.Unicode

        ' With On Error Resume Next, any runtime error goes on to the next statement. Examples are
        ' an index past the end of strRemark, Asc on an empty token, or a failed database call.
        ' The page is still written and shown, but some cells or rows may be missing.
        On Error Resume Next
        ' Separator used to split the pinyin column into tokens.
        Dim colsStr As String = " "
        ' Running verse counter, kept as a string. It is printed as the first cell of each verse's
        ' character row, so verses are numbered 1, 2, 3 in the order read, not by VerseID.
        Dim rowsValue As String = "0"

        Dim strSQL As String
        ' When cfontSimpFlag is 0, column 1 is Verse; otherwise it is VerseS. Column 0 and column
        ' 2 (VersePY) are the same in both queries.
        If DBTier.cfontSimpFlag = 0 Then
            strSQL = "SELECT VerseID, Verse, VersePY FROM CUVPY WHERE VerseID>=? AND VerseID <= ? ORDER BY VerseID"
        Else
            strSQL = "SELECT VerseID, VerseS, VersePY FROM CUVPY WHERE VerseID>=? AND VerseID <= ? ORDER BY VerseID"
        End If
        ' OleDb binds "?" placeholders by position, so the minimum must be added before the
        ' maximum.
        Dim oCommand As New OleDbCommand(strSQL)
        oParamMinVerseID.OleDbType = OleDbType.Double
        oParamMinVerseID.Value = minVerseID
        oParamMaxVerseID.OleDbType = OleDbType.Double
        oParamMaxVerseID.Value = maxVerseID
        oCommand.Parameters.Add(oParamMinVerseID)
        oCommand.Parameters.Add(oParamMaxVerseID)

        Dim oConnectionText As New OleDbConnection(DBTier.connectionString)

        Dim strHtmlBegin As String = "<html>"
        Dim strHeadBegin As String = "<head>"
        Dim strMetaUnicode As String = "<meta http-equiv=Content-Type content=text/html; charset=UTF-8>"

        ' Opens a verse table whose first row (class py) holds the pinyin cells.
        Dim strTableBegin As String = "<table border='0' cellspacing='3' cellpadding='0'><tr align=center class='py'>"
        ' A blank 30-pixel cell that starts a row, so later cells line up with the row below.
        Dim strTdBegin5 As String = "<td width='30'>&nbsp;</td>"
        ' A pinyin cell is strTdBegin0 plus the tone digit plus strTdBegin1, which shows the image
        ' "<digit>.gif" above the syllable text.
        Dim strTdBegin0 As String = "<td><font size=2 face=""Tahoma""><img src='"
        Dim strTdBegin1 As String = ".gif'><br>"
        Dim strTdEnd0 As String = "</font></td>"

        Dim strTdBegin2 As String = "<td><font size=2><br>"
        Dim strTrEnd2 As String = "</tr>"
        Dim strTrBegin2 As String = "<tr align=""center"" class='wd'>"
        ' Font wrapper for each Chinese character cell in the second row (class wd).
        Dim strZHFontStyle As String = "<font size=3 face=""MingLiU"">"
        Dim strFontEnd As String = "</font>"
        Dim strTableEnd As String = "</table>"
        Dim strTdBegin4 As String = "<td>"
        Dim strTdEnd4 As String = "</td>"
        Dim strHeadEnd As String = "</head>"
        Dim strHtmlEnd As String = "</html>"

        Dim colnum As Integer
        ' Maximum number of characters per table row. The first row of a verse shows only colnum -
        ' 1 characters, because its first cell holds the verse number.
        colnum = 30
        Dim stmp As String
        stmp = tempPathString & "selrorex.net"

        ' Releases file number 1 in case it is still open, so the FileOpen below can reuse that
        ' number for the output page.
        FileClose(1)
        FileOpen(1, stmp, OpenMode.Output)

        Dim oDataReaderText As OleDbDataReader

        oConnectionText.Open()
        oCommand.Connection = oConnectionText
        ' The reader gives each row as VerseID, Chinese text and pinyin, in that order.
        oDataReaderText = oCommand.ExecuteReader(CommandBehavior.SingleResult)

        ' Everything below, tables included, is written between the head tags.
        PrintLine(1, strHtmlBegin)
        PrintLine(1, strHeadBegin)
        PrintLine(1, strMetaUnicode)

        Dim jNum As Integer
        Dim iPos() As Integer
        Dim iArray As Integer

        Dim strRemark() As String

        Dim posVerse As Integer

        Dim kNum As Integer
        Dim lNum As Integer
        Dim mNum As Integer
        Dim nTemp As Integer

        Dim stext As String
        Dim strVersePY As String
        Dim sVerseArray As String

        Dim nRecordNum As Integer

        Dim iPos1() As Integer

        Dim strArray1() As String
        Dim iPosST As Integer
        Dim i As Integer
        Dim j As Integer
        Dim charIndex As Integer

        Dim iPosEnd() As Integer
        Dim iArrayEnd As Integer

        Dim sFindStr As String
        Dim sPauseMark As String

        Dim strArrayLeftSpliter() As String

        Dim pys As String
        Dim pysx As String

        Dim iUnicode As UInt32

        ' One pass per verse row. Each pass writes one or more tables, and each table is closed
        ' before the next verse starts.
        While oDataReaderText IsNot Nothing AndAlso oDataReaderText.Read()

            posVerse = 0
            iArray = 0

            ' The pinyin text is expected as space-separated tokens, one for each Chinese
            ' character or punctuation mark.
            strVersePY = oDataReaderText.GetString(2) ' Data Column No. 2

            ' ReDim Preserve to size 0 cuts each array back to one element, so tokens from the
            ' previous verse are dropped.
            ReDim Preserve iPos(0)
            iPos(0) = 0
            ReDim Preserve strRemark(0)
            strRemark(0) = ""
            posVerse = posVerse + 1
            ReDim Preserve iPos(posVerse)
            ' iPos holds the position of each space, and strRemark(k) is the text between space
            ' k-1 and space k. For "zai4 tai4 chu1 ", iPos becomes 0, 5, 10, 15, 0 and
            ' strRemark(1..3) becomes zai4, tai4, chu1. Text after the last space is not kept as a
            ' token.
            iPos(posVerse) = InStr(1, strVersePY, colsStr, CompareMethod.Text)
            If iPos(posVerse) > 0 Then
                ReDim Preserve strRemark(posVerse)
                strRemark(posVerse) = Mid(strVersePY, iPos(posVerse - 1) + 1, iPos(posVerse) - iPos(posVerse - 1) - 1)
            End If
            ' Goes on until InStr returns 0. iArray counts the non-empty tokens found after the
            ' first one.
            While iPos(posVerse) > 0
                posVerse = posVerse + 1
                ReDim Preserve iPos(posVerse)
                iPos(posVerse) = InStr(iPos(posVerse - 1) + 1, strVersePY, colsStr, CompareMethod.Text)
                If iPos(posVerse) > 0 Then
                    ReDim Preserve strRemark(posVerse)
                    strRemark(posVerse) = Mid(strVersePY, iPos(posVerse - 1) + 1, iPos(posVerse) - iPos(posVerse - 1) - 1)
                    If strRemark(posVerse) <> "" Then
                        iArray = iArray + 1
                    End If
                End If
            End While

            ' Chinese text for the verse, which is traditional or simplified depending on the
            ' query chosen above.
            sVerseArray = oDataReaderText.GetString(1) ' Data Column No. 1

            ReDim Preserve iPos1(0)
            iPos1(0) = 0
            ReDim Preserve strArray1(0)
            strArray1(0) = ""
            iPosST = Len(sVerseArray)
            ' Splits the text into one-based single-character strings, so strArray1(i) sits over
            ' strRemark(i).
            For i = 1 To iPosST
                ReDim Preserve strArray1(i)
                strArray1(i) = sVerseArray(i - 1)
            Next i

            sPauseMark = "、"
            ' Where the text has a pause mark "、" but the token in that place is neither "," nor
            ' ".", a "," token is inserted there and later tokens move right. For example, with
            ' 甲、乙 and tokens jia3, yi3, strRemark(2) becomes "," and yi3 moves to slot 3, so each
            ' character keeps its own syllable.
            For i = 1 To iPosST
                If strArray1(i) = sPauseMark Then

                    If strRemark(i) = "," Then
                    Else

                        If strRemark(i) = "." Then
                        Else
                            posVerse = UBound(strRemark) + 1
                            ReDim Preserve strRemark(posVerse)

                            iArray = posVerse
                            For j = posVerse To i + 1 Step -1
                                strRemark(j) = strRemark(j - 1)
                            Next j
                            posVerse = posVerse - 1
                            strRemark(i) = ","
                        End If
                    End If

                End If
            Next i

            ' Starts from the last token and steps back over up to three trailing tokens that are
            ' empty or a line feed. iArray ends as the count of tokens used for measuring below.
            iArray = UBound(strRemark)
            For j = iArray To iArray - 2 Step -1
                If strRemark(iArray) = "" Or strRemark(iArray) = vbLf Then
                    iArray = iArray - 1
                End If
            Next j

            ' Checks each bracket or punctuation character against its token. 〔 and 〕 need "(" and
            ' ")". The marks 、。‧ need "," or ".". The first mismatch records this verse's number
            ' (rowsValue + 1) in iPosEnd and stops the scan.
            For charIndex = 1 To iPosST
                If strArray1(charIndex) = "〔" Then
                    sFindStr = "("
                    lNum = InStr(1, strRemark(charIndex), sFindStr, CompareMethod.Text)
                    If lNum = 0 Then
                        iArrayEnd = iArrayEnd + 1
                        ReDim Preserve iPosEnd(iArrayEnd)
                        iPosEnd(iArrayEnd) = CInt(CDbl(rowsValue) + 1)

                        Exit For
                    End If

                ElseIf strArray1(charIndex) = "〕" Then
                    sFindStr = ")"
                    mNum = InStr(1, strRemark(charIndex), sFindStr, CompareMethod.Text)
                    If mNum = 0 Then
                        iArrayEnd = iArrayEnd + 1
                        ReDim Preserve iPosEnd(iArrayEnd)
                        iPosEnd(iArrayEnd) = CInt(CDbl(rowsValue) + 1)

                        Exit For
                    End If

                ElseIf strArray1(charIndex) = "、" Then

                    sFindStr = ","
                    kNum = InStr(1, strRemark(charIndex), sFindStr, CompareMethod.Text)

                    sFindStr = "."
                    nTemp = InStr(1, strRemark(charIndex), sFindStr, CompareMethod.Text)

                    If kNum = 0 And nTemp = 0 Then
                        iArrayEnd = iArrayEnd + 1
                        ReDim Preserve iPosEnd(iArrayEnd)
                        iPosEnd(iArrayEnd) = CInt(CDbl(rowsValue) + 1)

                        Exit For
                    End If

                ElseIf strArray1(charIndex) = "。" Then

                    sFindStr = ","
                    kNum = InStr(1, strRemark(charIndex), sFindStr, CompareMethod.Text)

                    sFindStr = "."
                    nTemp = InStr(1, strRemark(charIndex), sFindStr, CompareMethod.Text)

                    If kNum = 0 And nTemp = 0 Then
                        iArrayEnd = iArrayEnd + 1
                        ReDim Preserve iPosEnd(iArrayEnd)
                        iPosEnd(iArrayEnd) = CInt(CDbl(rowsValue) + 1)

                        Exit For
                    End If

                ElseIf strArray1(charIndex) = "‧" Then

                    sFindStr = ","
                    kNum = InStr(1, strRemark(charIndex), sFindStr, CompareMethod.Text)

                    sFindStr = "."
                    nTemp = InStr(1, strRemark(charIndex), sFindStr, CompareMethod.Text)

                    If kNum = 0 And nTemp = 0 Then
                        iArrayEnd = iArrayEnd + 1
                        ReDim Preserve iPosEnd(iArrayEnd)
                        iPosEnd(iArrayEnd) = CInt(CDbl(rowsValue) + 1)

                        Exit For
                    End If

                End If

            Next

            pys = ""

            ' Joins the tokens with spaces and measures the growing string in 9-point Tahoma,
            ' using a fresh Graphics and Font each time and disposing both. When the width passes
            ' 744 pixels, the loop stops with j set to the last token that fit.
            For j = 1 To iArray

                pys = pys & strRemark(j) & " "

                Dim g1 As Graphics
                Dim mySize As New SizeF
                Dim mf As Font

                g1 = CreateGraphics()
                mf = New Font("Tahoma", 9)
                mySize = g1.MeasureString(pys, mf)
                mf.Dispose()
                g1.Dispose()

                If mySize.Width > 744 Then
                    j = j - 1
                    Exit For
                End If
            Next j

            PrintLine(1, strTableBegin)
            PrintLine(1, strTdBegin5)

            ' Int rounds down, so 75 characters give nRecordNum = 2 and 45 characters give 1.
            nRecordNum = Int(iPosST / colnum)

            ' A verse shorter than colnum characters fits in one table: one pinyin row, then one
            ' character row led by the verse number.
            If iPosST < colnum Then

                For i = 1 To iPosST

                    ' stext holds the character code of the token's first character. Comparing it
                    ' with 97 converts it to a number, so a token counts as a syllable when that
                    ' code is at least 97. Lowercase pinyin passes, while ",", "." and "(" do not.
                    stext = CStr(Asc(Mid(strRemark(i), 1, 1)))

                    If stext >= 97 Or stext >= 122 Then
                        ReDim Preserve strArrayLeftSpliter(i)
                        ' The last character of the token is taken as the tone. For "shang4", the
                        ' cell shows 4.gif with the text "shang".
                        strArrayLeftSpliter(i) = Mid(strRemark(i), Len(strRemark(i)), 1)
                        If IsNumeric(strArrayLeftSpliter(i)) Then
                            pysx = strTdBegin0 & strArrayLeftSpliter(i) & strTdBegin1
                            PrintLine(1, pysx)
                        Else
                            ' A syllable with no trailing digit gets image 5.gif.
                            pysx = strTdBegin0 & "5" & strTdBegin1
                            PrintLine(1, pysx)
                        End If
                        If IsNumeric(strArrayLeftSpliter(i)) Then
                            ' Drops the tone digit so only the letters are printed under the
                            ' image.
                            strRemark(i) = Mid(strRemark(i), 1, Len(strRemark(i)) - 1)
                            pysx = strRemark(i) & strTdEnd0
                            PrintLine(1, pysx)
                        Else
                            pysx = strRemark(i) & strTdEnd0
                            PrintLine(1, pysx)
                        End If
                    Else
                        ' Punctuation and other non-letter tokens get a cell with a line break and
                        ' no image.
                        pysx = strTdBegin2 & strTdEnd0
                        PrintLine(1, pysx)
                    End If

                Next i

                pysx = strTrEnd2
                PrintLine(1, pysx)

                pysx = strTrBegin2
                PrintLine(1, pysx)

                ' Moves to the next verse number and prints it as the first cell of the character
                ' row. The number appears only on a verse's first row.
                rowsValue = CStr(CDbl(rowsValue) + 1)
                pysx = strTdBegin4 & rowsValue & strTdEnd4
                PrintLine(1, pysx)

                ' The whole verse is encoded once, and the loop reads only the byte pairs for the
                ' characters in this row.
                Dim bGTextHaveUnicode As Byte() = unicodeEncoding.GetBytes(sVerseArray)
                For i = 0 To iPosST * 2 - 1 Step 2
                    ' Encoding.Unicode gives two bytes per character, low byte first, so each pair
                    ' is joined as high * 256 + low and written as a numeric character reference.
                    ' For example, bytes 0x1B, 0x4E give 0x4E1B, written as &#19995;. The byte
                    ' index is twice the zero-based character index.
                    iUnicode = bGTextHaveUnicode(i + 1) * 256 + bGTextHaveUnicode(i)
                    pysx = strTdBegin4 & strZHFontStyle & "&#" & iUnicode & ";" & strFontEnd & strTdEnd4
                    PrintLine(1, pysx)
                Next i

            Else

                ' A verse of colnum or more characters starts with a table for characters 1 to 29.
                ' Those 29 cells plus the verse-number cell make a full row of 30.
                For i = 1 To colnum - 1

                    stext = CStr(Asc(Mid(strRemark(i), 1, 1)))

                    If stext >= 97 Or stext >= 122 Then
                        ReDim Preserve strArrayLeftSpliter(i)
                        strArrayLeftSpliter(i) = Mid(strRemark(i), Len(strRemark(i)), 1)
                        If IsNumeric(strArrayLeftSpliter(i)) Then
                            pysx = strTdBegin0 & strArrayLeftSpliter(i) & strTdBegin1
                            PrintLine(1, pysx)
                        Else
                            pysx = strTdBegin0 & "5" & strTdBegin1
                            PrintLine(1, pysx)
                        End If
                        If IsNumeric(strArrayLeftSpliter(i)) Then
                            strRemark(i) = Mid(strRemark(i), 1, Len(strRemark(i)) - 1)
                            pysx = strRemark(i) & strTdEnd0
                            PrintLine(1, pysx)
                        Else
                            pysx = strRemark(i) & strTdEnd0
                            PrintLine(1, pysx)
                        End If
                    Else
                        pysx = strTdBegin2 & strTdEnd0
                        PrintLine(1, pysx)
                    End If

                Next i

                pysx = strTrEnd2
                PrintLine(1, pysx)

                pysx = strTrBegin2
                PrintLine(1, pysx)

                rowsValue = CStr(CDbl(rowsValue) + 1)
                pysx = strTdBegin4 & rowsValue & strTdEnd4
                PrintLine(1, pysx)

                Dim bGTextHaveUnicode As Byte() = unicodeEncoding.GetBytes(sVerseArray)
                ' Byte pairs 0 to 57 are characters 1 to 29, matching the 29 pinyin cells above.
                For i = 0 To (colnum - 1) * 2 - 1 Step 2
                    iUnicode = bGTextHaveUnicode(i + 1) * 256 + bGTextHaveUnicode(i)
                    pysx = strTdBegin4 & strZHFontStyle & "&#" & iUnicode & ";" & strFontEnd & strTdEnd4
                    PrintLine(1, pysx)
                Next i

                PrintLine(1, strTrEnd2)
                PrintLine(1, strTableEnd)

                ' An empty cell written between the first table and the next one.
                pysx = strTdBegin4 & strTdEnd4
                PrintLine(1, pysx)

                ' When nRecordNum is above 1, each middle table holds a full row of 30 characters.
                ' With 75 characters, jNum = 1 covers characters 30 to 59, and the last table
                ' covers 60 to 75.
                If nRecordNum > 1 Then
                    For jNum = 1 To nRecordNum - 1
                        PrintLine(1, strTableBegin)
                        PrintLine(1, strTdBegin5)
                        ' Pinyin tokens colnum*jNum to colnum*(jNum+1)-1 are used, which for jNum
                        ' = 1 means 30 to 59.
                        For i = colnum * jNum To colnum * (jNum + 1) - 1

                            stext = CStr(Asc(Mid(strRemark(i), 1, 1)))

                            If stext >= 97 Or stext >= 122 Then
                                ReDim Preserve strArrayLeftSpliter(i)
                                strArrayLeftSpliter(i) = Mid(strRemark(i), Len(strRemark(i)), 1)
                                If IsNumeric(strArrayLeftSpliter(i)) Then
                                    pysx = strTdBegin0 & strArrayLeftSpliter(i) & strTdBegin1
                                    PrintLine(1, pysx)
                                Else
                                    pysx = strTdBegin0 & "5" & strTdBegin1
                                    PrintLine(1, pysx)
                                End If
                                If IsNumeric(strArrayLeftSpliter(i)) Then
                                    strRemark(i) = Mid(strRemark(i), 1, Len(strRemark(i)) - 1)
                                    pysx = strRemark(i) & strTdEnd0
                                    PrintLine(1, pysx)
                                Else
                                    pysx = strRemark(i) & strTdEnd0
                                    PrintLine(1, pysx)
                                End If
                            Else
                                pysx = strTdBegin2 & strTdEnd0
                                PrintLine(1, pysx)
                            End If
                        Next i

                        pysx = strTrEnd2
                        PrintLine(1, pysx)

                        pysx = strTrBegin2
                        PrintLine(1, pysx)

                        ' A blank 30-pixel cell takes the verse number's place in later rows, so
                        ' each character stays under its pinyin cell.
                        PrintLine(1, strTdBegin5)

                        Dim bGTextHaveUnicode2 As Byte() = unicodeEncoding.GetBytes(sVerseArray)
                        ' The start byte (colnum*jNum - 1)*2 is the zero-based character
                        ' colnum*jNum - 1. For jNum = 1 that is byte 58, which is character 30,
                        ' and the range covers 60 bytes, or 30 characters.
                        For i = (colnum * jNum - 1) * 2 To (colnum * jNum - 1) * 2 + colnum * 2 - 1 Step 2
                            iUnicode = bGTextHaveUnicode2(i + 1) * 256 + bGTextHaveUnicode2(i)
                            pysx = strTdBegin4 & strZHFontStyle & "&#" & iUnicode & ";" & strFontEnd & strTdEnd4
                            PrintLine(1, pysx)
                        Next i

                        PrintLine(1, strTrEnd2)
                        PrintLine(1, strTableEnd)

                    Next

                    ' Last table for the characters left after the full rows. It is closed after
                    ' the If block.
                    PrintLine(1, strTableBegin)

                    pysx = strTdBegin4 & strTdEnd4
                    PrintLine(1, pysx)

                    ' The range runs from colnum*nRecordNum to iPosST inclusive. With 75
                    ' characters that is 60 to 75, or 16 cells.
                    For i = colnum * nRecordNum To iPosST

                        stext = CStr(Asc(Mid(strRemark(i), 1, 1)))

                        If stext >= 97 Or stext >= 122 Then
                            ReDim Preserve strArrayLeftSpliter(i)
                            strArrayLeftSpliter(i) = Mid(strRemark(i), Len(strRemark(i)), 1)
                            If IsNumeric(strArrayLeftSpliter(i)) Then
                                pysx = strTdBegin0 & strArrayLeftSpliter(i) & strTdBegin1
                                PrintLine(1, pysx)
                            Else
                                pysx = strTdBegin0 & "5" & strTdBegin1
                                PrintLine(1, pysx)
                            End If
                            If IsNumeric(strArrayLeftSpliter(i)) Then
                                strRemark(i) = Mid(strRemark(i), 1, Len(strRemark(i)) - 1)
                                pysx = strRemark(i) & strTdEnd0
                                PrintLine(1, pysx)
                            Else
                                pysx = strRemark(i) & strTdEnd0
                                PrintLine(1, pysx)
                            End If
                        Else
                            pysx = strTdBegin2 & strTdEnd0
                            PrintLine(1, pysx)
                        End If

                    Next i

                    pysx = strTrEnd2
                    PrintLine(1, pysx)

                    pysx = strTrBegin2
                    PrintLine(1, pysx)

                    PrintLine(1, strTdBegin5)

                    Dim bGTextHaveUnicode3 As Byte() = unicodeEncoding.GetBytes(sVerseArray)
                    ' Starts at the byte pair for character colnum*nRecordNum, which matches the
                    ' first pinyin cell of this row.
                    For i = (colnum * nRecordNum - 1) * 2 To iPosST * 2 - 1 Step 2
                        iUnicode = bGTextHaveUnicode3(i + 1) * 256 + bGTextHaveUnicode3(i)
                        pysx = strTdBegin4 & strZHFontStyle & "&#" & iUnicode & ";" & strFontEnd & strTdEnd4
                        PrintLine(1, pysx)
                    Next i

                Else

                    ' With nRecordNum = 1, the verse has 30 to 59 characters. Everything after the
                    ' first 29 goes into one last table covering characters colnum to iPosST.
                    PrintLine(1, strTableBegin)
                    pysx = strTdBegin4 & strTdEnd4
                    PrintLine(1, pysx)
                    For i = colnum To iPosST

                        stext = CStr(Asc(Mid(strRemark(i), 1, 1)))

                        If stext >= 97 Or stext >= 122 Then
                            ReDim Preserve strArrayLeftSpliter(i)
                            strArrayLeftSpliter(i) = Mid(strRemark(i), Len(strRemark(i)), 1)
                            If IsNumeric(strArrayLeftSpliter(i)) Then
                                pysx = strTdBegin0 & strArrayLeftSpliter(i) & strTdBegin1
                                PrintLine(1, pysx)
                            Else
                                pysx = strTdBegin0 & "5" & strTdBegin1
                                PrintLine(1, pysx)
                            End If
                            If IsNumeric(strArrayLeftSpliter(i)) Then
                                strRemark(i) = Mid(strRemark(i), 1, Len(strRemark(i)) - 1)
                                pysx = strRemark(i) & strTdEnd0
                                PrintLine(1, pysx)
                            Else
                                pysx = strRemark(i) & strTdEnd0
                                PrintLine(1, pysx)
                            End If
                        Else
                            pysx = strTdBegin2 & strTdEnd0
                            PrintLine(1, pysx)
                        End If

                    Next i

                    pysx = strTrEnd2
                    PrintLine(1, pysx)

                    pysx = strTrBegin2
                    PrintLine(1, pysx)

                    PrintLine(1, strTdBegin5)

                    Dim bGTextHaveUnicode4 As Byte() = unicodeEncoding.GetBytes(sVerseArray)
                    ' Byte 58 is character 30, so the characters line up with the pinyin cells
                    ' written above.
                    For i = (colnum - 1) * 2 To iPosST * 2 - 1 Step 2
                        iUnicode = bGTextHaveUnicode4(i + 1) * 256 + bGTextHaveUnicode4(i)
                        pysx = strTdBegin4 & strZHFontStyle & "&#" & iUnicode & ";" & strFontEnd & strTdEnd4
                        PrintLine(1, pysx)
                    Next i

                End If

            End If

            ' Closes the verse's last open row and table. Every branch above leaves exactly one
            ' table open at this point.
            PrintLine(1, strTrEnd2)
            PrintLine(1, strTableEnd)
        End While

        ' The Chinese text was written as numeric character references and the pinyin as ASCII
        ' tokens, so the page text is ASCII apart from the marks kept as punctuation tokens.
        PrintLine(1, strHeadEnd)
        PrintLine(1, strHtmlEnd)

        FileClose(1)

        ' The reader is not closed separately; closing the connection ends the database work for
        ' this call.
        oConnectionText.Close()

        ' Loads the finished file into WebBrowser1. It must come after FileClose, so that
        ' everything printed is in the file the browser reads.
        WebBrowser1.Url = New System.Uri(stmp)

    End Sub

End Class
