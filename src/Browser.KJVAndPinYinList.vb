' Fills the lvwKJVCUVpy list view with a side-by-side KJV and pinyin listing of the CUVPY rows
' whose VerseID lies between two bounds. For each row, the pinyin text and then the KJV text are
' cut into pieces by measuring space-delimited prefixes with GDI+. The pieces are collected in
' pyRows and kjvRows and then paired into list rows, with the verse number shown only on the first
' row of each verse. DBTier.connectionString and DBTier.cfontSimpFlag are read as shared state, so
' the connection string must be set before this runs.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb


Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both bounds are inclusive, and a Nothing bound is sent as an empty string; rows come back
    ''' ordered by VerseID, which fixes the running verse number shown in the first column.
    ''' </summary>
    Private Sub showKJV_PY(ByVal minVerseID As String, ByVal maxVerseID As String)

        Dim kjvRowCount, pyRowCount As Integer
        Dim strQuery, strToDo As String
        Dim i As Integer
        Dim cutFlag As Integer
        Dim kjvRows() As String
        Dim verseLabel As String
        Dim pyRows() As String
        Dim strRest As String
        Dim strSpace As String
        Dim rowCount As Integer

        strSpace = " "
        Dim verseNbr As Integer = 0
        cutFlag = 0
        ReDim kjvRows(0)

        kjvRows(0) = ""
        ReDim pyRows(0)
        pyRows(0) = ""

        ' The GetString indexes used below follow this column order (1 Verse, 2 VerseS, 3 VersePY,
        ' 4 KJV), so changing the SELECT list means changing those indexes too.
        strQuery = "SELECT VerseID, Verse, VerseS, VersePY, KJV FROM CUVPY WHERE VerseID>= ? AND VerseID <= ? ORDER BY VerseID"
        ' - - - - - - - - - - - - - - - - - - - - - - 

        Dim objComm As New OleDbCommand(strQuery)
        ' OleDb binds "?" placeholders by position, not by name, so these two Add calls must stay
        ' in the same order as the placeholders in the query.
        objComm.Parameters.AddWithValue("minVerseID", If(minVerseID, ""))
        objComm.Parameters.AddWithValue("maxVerseID", If(maxVerseID, ""))
        Dim objConn As New OleDbConnection(DBTier.connectionString)
        Dim objReader As OleDbDataReader

        objConn.Open()
        objComm.Connection = objConn
        objReader = objComm.ExecuteReader( _
            CommandBehavior.SingleResult)

        'load data - source title        
        'Listview
        'always clear the listview prior to filling it
        Me.lvwKJVCUVpy.Items.Clear()
        Me.lvwKJVCUVpy.LabelWrap = True
        Me.lvwKJVCUVpy.FullRowSelect = True

        ' The two text columns are 375 pixels wide, which leaves room beyond the 320-pixel cut
        ' width used when pieces are measured below.
        ListViewMakeColumnHeaders( _
                        lvwKJVCUVpy, _
                        "Verse", 50, HorizontalAlignment.Center, _
                        "KJV", 375, HorizontalAlignment.Left, _
                        "PinYin", 375, HorizontalAlignment.Left)


        Do While objReader.Read

            ' The counters restart at zero for every verse, so the same arrays are reused from
            ' index 0; entries left over from a longer earlier verse stay in the arrays but are
            ' never read, because only indexes up to the counts are used.
            rowCount = 0
            kjvRowCount = 0
            pyRowCount = 0

            cutFlag = 0
            ' verseNbr counts rows read and starts at 1 on each call, so the label is the verse's
            ' position in this range, not a number from the database.
            verseNbr += 1

            Dim strVerse As String
            Dim strVersePY As String
            Dim strKJV As String

            ' A zero flag selects the Verse column; any other value selects VerseS.
            If DBTier.cfontSimpFlag = 0 Then
                strVerse = objReader.GetString(1)
            Else
                strVerse = objReader.GetString(2)
            End If
            strVersePY = objReader.GetString(3)
            strKJV = objReader.GetString(4)

            strSpace = " "
            ' pyRows receives the pinyin rows and pyRowCount counts them; the KJV pass below
            ' uses kjvRows and kjvRowCount instead. Text with no space skips the loop and
            ' becomes a single row.
            i = InStr(1, strVersePY, strSpace, Microsoft.VisualBasic.CompareMethod.Text) ' initializing the starting value is equal to 1
            strToDo = ""
            ' strToDo is always the whole text before the i-th space, so the measured prefix grows
            ' one word per pass. For example, if the prefix first measures over 320 at the third
            ' space, those three words (including the one that crossed the limit) become a row.
            While i > 0      ' test if there are spaces, while the condition is still true
                If i > 0 Then
                    strToDo = Mid(strVersePY, 1, i - 1)  ' count the word
                End If

                'first control the length of the word -----------------------------------------------
                Dim grfx As Graphics
                Dim szText As SizeF
                Dim sgfxFont As New Font("Arial", 9.75)

                ' A new Graphics and Font are created and disposed on every pass, and
                ' MeasureString returns the width in pixels of this form's surface.
                grfx = Me.CreateGraphics()
                szText = Nothing
                szText = grfx.MeasureString(strToDo, sgfxFont)

                If szText.Width > 320 Then

                    rowCount += 1
                    cutFlag = 1

                    verseLabel = "   " + CStr(verseNbr)
                    If rowCount = 1 Then
                        ReDim Preserve pyRows(pyRowCount)
                        pyRows(pyRowCount) = strToDo
                        pyRowCount = pyRowCount + 1
                    Else

                        ReDim Preserve pyRows(pyRowCount)
                        pyRows(pyRowCount) = strToDo
                        pyRowCount = pyRowCount + 1
                    End If

                    ' Dropping the emitted prefix and setting i to 0 makes the InStr call below
                    ' search the shortened text again from position 1.
                    strRest = Mid(strVersePY, i + 1, Len(strVersePY) - i)
                    strVersePY = strRest
                    i = 0
                End If
                grfx.Dispose()
                sgfxFont.Dispose()

                ' When no space remains, InStr returns 0 and the loop ends, leaving the unmeasured
                ' tail in strVersePY.
                i = InStr(i + 1, strVersePY, strSpace, Microsoft.VisualBasic.CompareMethod.Text)

            End While

            ' - - - - - - - - - - - - - - - - - - -  

            If cutFlag = 1 Then
                ReDim Preserve pyRows(pyRowCount)
                pyRows(pyRowCount) = strVersePY
                pyRowCount = pyRowCount + 1
            Else
                verseLabel = "   " + CStr(verseNbr)
                ReDim Preserve pyRows(pyRowCount)
                pyRows(pyRowCount) = strVersePY
                pyRowCount = pyRowCount + 1
            End If

            '************************************************************************************
            ' Begin KJV String processing

            strSpace = " "
            ' Same wrapping as the pinyin pass, filling kjvRows with the KJV rows.
            i = InStr(1, strKJV, strSpace, Microsoft.VisualBasic.CompareMethod.Text) ' initializing the starting value is equal to 1
            strToDo = ""
            While i > 0      ' test if there are spaces, while the condition is still true
                If i > 0 Then
                    strToDo = Mid(strKJV, 1, i - 1)  ' count the word
                End If

                'first control the length of the word -----------------------------------------------
                Dim grfx As Graphics
                Dim szText As SizeF
                Dim sgfxFont As New Font("Arial", 9.75)

                grfx = Me.CreateGraphics()
                szText = Nothing
                szText = grfx.MeasureString(strToDo, sgfxFont)

                If szText.Width > 320 Then

                    rowCount += 1
                    cutFlag = 1

                    verseLabel = "   " + CStr(verseNbr)
                    If rowCount = 1 Then
                        ReDim Preserve kjvRows(kjvRowCount)
                        kjvRows(kjvRowCount) = strToDo
                        kjvRowCount = kjvRowCount + 1
                    Else

                        ReDim Preserve kjvRows(kjvRowCount)
                        kjvRows(kjvRowCount) = strToDo
                        kjvRowCount = kjvRowCount + 1
                    End If

                    strRest = Mid(strKJV, i + 1, Len(strKJV) - i)
                    strKJV = strRest
                    i = 0
                End If
                grfx.Dispose()
                sgfxFont.Dispose()

                i = InStr(i + 1, strKJV, strSpace, Microsoft.VisualBasic.CompareMethod.Text)

            End While

            ' - - - - - - - - - - - - - - - - - - -  

            If cutFlag = 1 Then
                ReDim Preserve kjvRows(kjvRowCount)
                kjvRows(kjvRowCount) = strKJV
                kjvRowCount = kjvRowCount + 1
            Else
                verseLabel = "   " + CStr(verseNbr)
                ReDim Preserve kjvRows(kjvRowCount)
                kjvRows(kjvRowCount) = strKJV
                kjvRowCount = kjvRowCount + 1
            End If

            ' Turning the counts into last-index values lets the For loops below run from 0 to the
            ' count inclusive.
            kjvRowCount = kjvRowCount - 1
            pyRowCount = pyRowCount - 1

            ' The longer side sets how many list rows the verse takes; the shorter side stops at
            ' its own last index and the extra rows get an empty cell on that side.
            If kjvRowCount >= pyRowCount Then

                For i = 0 To pyRowCount
                    If i = 0 Then
                        ' The verse label appears only on the first list row of each verse;
                        ' continuation rows get an empty first cell.
                        verseLabel = "   " + CStr(verseNbr)
                        ListViewMakeRow( _
                                  lvwKJVCUVpy, _
                                  verseLabel, kjvRows(i), pyRows(i))

                    Else
                        ListViewMakeRow( _
                        lvwKJVCUVpy, _
                        "", kjvRows(i), pyRows(i))

                    End If
                Next i

                ' These are the KJV rows beyond the last pinyin row, shown with an empty PinYin
                ' cell.
                For i = pyRowCount + 1 To kjvRowCount
                    ListViewMakeRow( _
                               lvwKJVCUVpy, _
                               "", kjvRows(i), "")
                Next

            Else
                For i = 0 To kjvRowCount

                    If i = 0 Then
                        verseLabel = "   " + CStr(verseNbr)
                        ListViewMakeRow( _
                                  lvwKJVCUVpy, _
                                  verseLabel, kjvRows(i), pyRows(i))
                    Else
                        ListViewMakeRow( _
                            lvwKJVCUVpy, _
                            "", kjvRows(i), pyRows(i))
                    End If
                Next i

                ' These are the pinyin rows beyond the last KJV row, shown with an empty KJV cell.
                For i = kjvRowCount + 1 To pyRowCount
                    ListViewMakeRow( _
                               lvwKJVCUVpy, _
                               "", "", pyRows(i))
                Next

            End If

        Loop
        ' The reader and connection are closed only after every verse has been added to the list
        ' view.
        objReader.Close()
        objConn.Close()

    End Sub
End Class
