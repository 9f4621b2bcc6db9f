' Turns a chapter number typed into ChapterNr into a range of verse IDs for one of sixteen books,
' numbered 49 through 64, one toolbar button per book. Every handler runs the same steps in the
' same order. It rejects chapter text that is not numeric or is below one, then records the button
' caption, the book number and the chapter count. If the typed chapter is above that count, it
' falls back to chapter 1, and it looks up the chapter's last-verse value in a local table. Each
' ID is two book digits, three chapter digits and three verse digits, and the lower ID's verse
' part is always "000". The results go into form-level fields, and showHtmSelect is called only
' after all of them are set.
Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For book 49 with chapter text "2", the range is "49002000" through "49002022". Chapter "9"
    ''' is above the six chapters, so the box resets to "1" and the range becomes "49001000" through
    ''' "49001023".
    ''' </summary>
    Sub TSButton49_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton49.Click
        Dim vs() As String

        ' Empty or non-numeric text ends the handler before any shared field changes, so the
        ' previous selection stays in effect.
        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton49.Text
        strBookNr = "49"
        totalChapNbr = 6
        ' The text box itself is rewritten, so the later read of ChapterNr.Text picks up the
        ' fallback chapter.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ' vs starts as Nothing, so this allocates indices 0 to totalChapNbr. Chapter n is stored
        ' at index n, and index 0 is never assigned.
        ReDim Preserve vs(totalChapNbr)
        ' Each entry is written as three digits because it is appended directly as the verse part
        ' of the upper ID.
        vs(1) = "023"
        vs(2) = "022"
        vs(3) = "021"
        vs(4) = "032"
        vs(5) = "033"
        vs(6) = "024"

        ' Read after any reset, so the padded value below is the chapter that is actually used.
        strChapterNr = ChapterNr.Text

        ' Left-pads to three digits, so "7" becomes "007" and "12" becomes "012". Text of three or
        ' more characters is kept as typed.
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If


        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' vs is indexed with the padded string, which converts back to its number, so "002" reads
        ' vs(2).
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        ' Called last, once the book label, book number, chapter and both IDs all describe the new
        ' selection.
        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 50 has four chapters, and chapter "4" gives "50004000" through "50004023".
    ''' </summary>
    Sub TSButton50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton50.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton50.Text
        strBookNr = "50"
        totalChapNbr = 4
        ' A typed "5" is above 4, so the chapter falls back to 1 and the upper ID becomes
        ' "50001030".
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "030"
        vs(2) = "030"
        vs(3) = "021"
        vs(4) = "023"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapters 1 and 2 share the value "030", so both give an upper ID ending in "030".
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Same steps with book "51". Chapter "3" gives "51003000" through "51003025".
    ''' </summary>
    Sub TSButton51_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton51.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton51.Text
        strBookNr = "51"
        totalChapNbr = 4
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ' Holds four chapter entries plus the unassigned index 0.
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "029"
        vs(2) = "023"
        vs(3) = "025"
        vs(4) = "018"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 52 has five chapters, and chapter "1" gives the upper ID "52001010".
    ''' </summary>
    Sub TSButton52_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton52.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton52.Text
        strBookNr = "52"
        totalChapNbr = 5
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "010"
        vs(2) = "020"
        vs(3) = "013"
        vs(4) = "018"
        vs(5) = "028"

        strChapterNr = ChapterNr.Text

        ' Chapter "5" pads to "005", which indexes vs(5) and ends the range at "52005028".
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 53 has three chapters, and chapter "2" gives "53002000" through "53002017".
    ''' </summary>
    Sub TSButton53_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton53.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton53.Text
        strBookNr = "53"
        totalChapNbr = 3
        ' A typed "4" resets to chapter 1, so the range ends at "53001012".
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "012"
        vs(2) = "017"
        vs(3) = "018"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 54 has six chapters, and chapter "5" gives the upper ID "54005025".
    ''' </summary>
    Sub TSButton54_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton54.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton54.Text
        strBookNr = "54"
        totalChapNbr = 6
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "020"
        vs(2) = "015"
        vs(3) = "016"
        vs(4) = "016"
        vs(5) = "025"
        vs(6) = "021"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapters 3 and 4 both end at verse "016", so their upper IDs differ only in the chapter
        ' digits: "54003016" and "54004016".
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 55 has four chapters, and chapter "2" ends at "55002026".
    ''' </summary>
    Sub TSButton55_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton55.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton55.Text
        strBookNr = "55"
        totalChapNbr = 4
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "018"
        vs(2) = "026"
        vs(3) = "017"
        vs(4) = "022"


        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 56 has three chapters, and chapter "3" ends at "56003015".
    ''' </summary>
    Sub TSButton56_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton56.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton56.Text
        strBookNr = "56"
        totalChapNbr = 3
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "016"
        vs(2) = "015"
        vs(3) = "015"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 57 has a single chapter, so a typed "3" resets to 1, giving "57001000" through
    ''' "57001025".
    ''' </summary>
    Sub TSButton57_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton57.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton57.Text
        strBookNr = "57"
        totalChapNbr = 1
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ' With one chapter, the table holds only index 1 beside the unassigned index 0.
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "025"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 58 has thirteen chapters, the largest table in this class. Two-digit chapters get a
    ''' single leading zero, so "10" gives "58010000" through "58010039".
    ''' </summary>
    Sub TSButton58_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton58.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton58.Text
        strBookNr = "58"
        totalChapNbr = 13
        ' Chapter "14" is above 13 and resets to 1, ending at "58001014".
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "014"
        vs(2) = "018"
        vs(3) = "019"
        vs(4) = "016"
        vs(5) = "014"
        vs(6) = "020"
        vs(7) = "028"
        vs(8) = "013"
        vs(9) = "028"
        vs(10) = "039"
        ' Chapter 11 carries the largest verse value here, "040", giving the upper ID "58011040".
        vs(11) = "040"
        vs(12) = "029"
        vs(13) = "025"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 59 has five chapters, and chapter "1" gives "59001000" through "59001027".
    ''' </summary>
    Sub TSButton59_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton59.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton59.Text
        strBookNr = "59"
        totalChapNbr = 5
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "027"
        vs(2) = "026"
        vs(3) = "018"
        vs(4) = "017"
        vs(5) = "020"


        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 60 has five chapters, and chapter "4" ends at "60004019".
    ''' </summary>
    Sub TSButton60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton60.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton60.Text
        strBookNr = "60"
        totalChapNbr = 5
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "025"
        vs(2) = "025"
        vs(3) = "022"
        vs(4) = "019"
        vs(5) = "014"


        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapters 1 and 2 both end at verse "025", and chapter 5 ends at "60005014".
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 61 has three chapters, and chapter "3" ends at "61003018".
    ''' </summary>
    Sub TSButton61_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton61.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton61.Text
        strBookNr = "61"
        totalChapNbr = 3
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "021"
        vs(2) = "022"
        vs(3) = "018"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 62 has five chapters, and chapter "2" ends at "62002029".
    ''' </summary>
    Sub TSButton62_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton62.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton62.Text
        strBookNr = "62"
        totalChapNbr = 5
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "010"
        vs(2) = "029"
        vs(3) = "024"
        vs(4) = "021"
        vs(5) = "021"


        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapters 4 and 5 share the value "021", while chapter 1 gives the shortest range, ending
        ' at "62001010".
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 63 has a single chapter, and its range is "63001000" through "63001013".
    ''' </summary>
    Sub TSButton63_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton63.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton63.Text
        strBookNr = "63"
        totalChapNbr = 1
        ' Any typed chapter above 1 is replaced by "1" in the text box before the IDs are built.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "013"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 64 has a single chapter, and its range is "64001000" through "64001015".
    ''' </summary>
    Sub TSButton64_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton64.Click
        Dim vs() As String

        If IsNumeric(ChapterNr.Text) = False Then
            Exit Sub
        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton64.Text
        strBookNr = "64"
        totalChapNbr = 1
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        ReDim Preserve vs(totalChapNbr)
        vs(1) = "015"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' The last three digits come straight from vs(1), "015", with no further padding.
        inVerseIDmax = strBookNr & strChapterNr & vs(strChapterNr)

        ' As in every handler here, this runs only when the chapter text passed both checks at the
        ' top.
        showHtmSelect()

    End Sub

End Class
