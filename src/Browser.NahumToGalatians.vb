' Handles fifteen toolbar buttons, each of which selects one book by a two-digit number and turns
' the chapter typed in ChapterNr into an eight-character verse ID range before calling
' showHtmSelect. Every handler runs the same sequence. It rejects chapter text that is non-numeric
' or below 1, sets lblBook, strBookNr and totalChapNbr, falls back to chapter 1 when the typed
' chapter is past the book's end, and then fills a per-chapter table of highest verse numbers. The
' chapter is zero-padded to three digits, so an ID reads book, chapter, verse, as in "40007000" to
' "40007029" for chapter 7 of book "40". The handlers share the form-level fields strBookNr,
' strChapterNr, totalChapNbr, inVerseIDmin and inVerseIDmax, and set all of them before
' showHtmSelect runs.
Imports System.IO.StringWriter
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports System.Net.Mail

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects book "34", which has three chapters; chapter 2 yields the range "34002000" to
    ''' "34002013".
    ''' </summary>
    Public Sub TSButton34_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton34.Click
        ' Indexed by chapter number from 1; element 0 is never assigned, and chapters below 1 are
        ' rejected before the lookup, so it is never read.
        Dim verseMax() As String

        ' Empty or non-numeric text such as "abc" ends the handler before lblBook or any range
        ' field changes, so the previous selection stays in place.
        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        ' The text is converted to a number for this comparison, so "0" or "-2" exit here, while a
        ' value like "2.5" passes both checks.
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        ' The label takes the caption of the clicked button, so the displayed name comes from the
        ' toolbar and not from strBookNr.
        lblBook.Text = TSButton34.Text
        strBookNr = "34"
        ' totalChapNbr both sizes the verse table below and caps the chapter that may be
        ' requested.
        totalChapNbr = 3

        ' A chapter past the end, such as "5" here, is not rejected. It is replaced by "1" in the
        ' text box itself, so the user sees which chapter is actually shown.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ' ReDim gives indices 0 to totalChapNbr, four slots here; the array was only just
        ' declared, so Preserve has nothing to keep and this simply allocates it.
        ReDim Preserve verseMax(totalChapNbr)
        ' Each entry is the highest verse of that chapter as a three-digit string, ready to be
        ' appended to the ID without further padding.
        verseMax(1) = "015"
        verseMax(2) = "013"
        verseMax(3) = "019"

        ' Read again from the text box so that the fallback to "1" above is picked up.
        strChapterNr = ChapterNr.Text
        ' Pads by character count: "2" becomes "002", "12" becomes "012", and three-character text
        ' such as "014" stays as it is.
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        ' The minimum ends in "000", below any verse number, so the range starts before verse 1 of
        ' the chapter.
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' The padded string is used as the index and converted back to a number, so "002" looks up
        ' verseMax(2) and the maximum becomes "34002013".
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        ' Runs only after lblBook, strBookNr and both range fields hold the new values.
        Call showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book "35", three chapters; chapter 3 gives "35003000" to "35003019".
    ''' </summary>
    Public Sub TSButton35_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton35.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton35.Text
        strBookNr = "35"
        totalChapNbr = 3

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "017"
        verseMax(2) = "020"
        verseMax(3) = "019"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "36", three chapters; entering 9 falls back to chapter 1 and gives "36001000" to
    ''' "36001018".
    ''' </summary>
    Public Sub TSButton36_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton36.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton36.Text
        strBookNr = "36"
        totalChapNbr = 3

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "018"
        verseMax(2) = "015"
        verseMax(3) = "020"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "37" has only two chapters, so its table has indices 0 to 2 and any chapter of 3 or
    ''' higher resets to 1.
    ''' </summary>
    Public Sub TSButton37_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton37.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton37.Text
        strBookNr = "37"
        totalChapNbr = 2

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "015"
        verseMax(2) = "023"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "38", fourteen chapters; chapter 13 pads to "013" and yields "38013000" to "38013009".
    ''' </summary>
    Public Sub TSButton38_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton38.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton38.Text
        strBookNr = "38"
        totalChapNbr = 14

        ' The comparison is numeric here too, so text "014" counts as 14 and stays within the
        ' fourteen chapters.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "021"
        verseMax(2) = "013"
        verseMax(3) = "010"
        verseMax(4) = "014"
        verseMax(5) = "011"
        verseMax(6) = "015"
        verseMax(7) = "014"
        verseMax(8) = "023"
        verseMax(9) = "017"
        verseMax(10) = "012"
        verseMax(11) = "017"
        verseMax(12) = "014"
        verseMax(13) = "009"
        verseMax(14) = "021"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "39", four chapters; the last one, chapter 4, ends at verse "006", giving "39004006" as
    ''' the maximum.
    ''' </summary>
    Public Sub TSButton39_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton39.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton39.Text
        strBookNr = "39"
        totalChapNbr = 4

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "014"
        verseMax(2) = "017"
        verseMax(3) = "018"
        verseMax(4) = "006"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "40" uses a 28-chapter table; chapter 26, a two-digit case, pads to "026" and ends at
    ''' "40026075".
    ''' </summary>
    Public Sub TSButton40_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton40.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton40.Text
        strBookNr = "40"
        totalChapNbr = 28

        ' With 28 chapters, "28" is accepted as is and "29" resets to 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "025"
        verseMax(2) = "023"
        verseMax(3) = "017"
        verseMax(4) = "025"
        verseMax(5) = "048"
        verseMax(6) = "034"
        verseMax(7) = "029"
        verseMax(8) = "034"
        verseMax(9) = "038"
        verseMax(10) = "042"
        verseMax(11) = "030"
        verseMax(12) = "050"
        verseMax(13) = "058"
        verseMax(14) = "036"
        verseMax(15) = "039"
        verseMax(16) = "028"
        verseMax(17) = "027"
        verseMax(18) = "035"
        verseMax(19) = "030"
        verseMax(20) = "034"
        verseMax(21) = "046"
        verseMax(22) = "046"
        verseMax(23) = "039"
        verseMax(24) = "051"
        verseMax(25) = "046"
        verseMax(26) = "075"
        verseMax(27) = "066"
        verseMax(28) = "020"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub
    ''' <summary>
    ''' Book "41", sixteen chapters; chapter 14 gives "41014000" to "41014072".
    ''' </summary>
    Public Sub TSButton41_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton41.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton41.Text
        strBookNr = "41"
        totalChapNbr = 16

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "045"
        verseMax(2) = "028"
        verseMax(3) = "035"
        verseMax(4) = "041"
        verseMax(5) = "043"
        verseMax(6) = "056"
        verseMax(7) = "037"
        verseMax(8) = "038"
        verseMax(9) = "050"
        verseMax(10) = "052"
        verseMax(11) = "033"
        verseMax(12) = "044"
        verseMax(13) = "037"
        verseMax(14) = "072"
        verseMax(15) = "047"
        verseMax(16) = "020"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "42", 24 chapters; chapter 1 ends at verse "080", so the range is "42001000" to
    ''' "42001080".
    ''' </summary>
    Public Sub TSButton42_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton42.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton42.Text
        strBookNr = "42"
        totalChapNbr = 24

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "080"
        verseMax(2) = "052"
        verseMax(3) = "038"
        verseMax(4) = "044"
        verseMax(5) = "039"
        verseMax(6) = "049"
        verseMax(7) = "050"
        verseMax(8) = "056"
        verseMax(9) = "062"
        verseMax(10) = "042"
        verseMax(11) = "054"
        verseMax(12) = "059"
        verseMax(13) = "035"
        verseMax(14) = "035"
        verseMax(15) = "032"
        verseMax(16) = "031"
        verseMax(17) = "037"
        verseMax(18) = "043"
        verseMax(19) = "048"
        verseMax(20) = "047"
        verseMax(21) = "038"
        verseMax(22) = "071"
        verseMax(23) = "056"
        verseMax(24) = "053"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub
    ''' <summary>
    ''' Book "43", 21 chapters; chapter 6 gives "43006000" to "43006071".
    ''' </summary>
    Public Sub TSButton43_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton43.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton43.Text
        strBookNr = "43"
        totalChapNbr = 21

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "051"
        verseMax(2) = "025"
        verseMax(3) = "036"
        verseMax(4) = "054"
        verseMax(5) = "047"
        verseMax(6) = "071"
        verseMax(7) = "053"
        verseMax(8) = "059"
        verseMax(9) = "041"
        verseMax(10) = "042"
        verseMax(11) = "057"
        verseMax(12) = "050"
        verseMax(13) = "038"
        verseMax(14) = "031"
        verseMax(15) = "027"
        verseMax(16) = "033"
        verseMax(17) = "026"
        verseMax(18) = "040"
        verseMax(19) = "042"
        verseMax(20) = "031"
        verseMax(21) = "025"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub
    ''' <summary>
    ''' Book "44" has 28 chapters like book "40" but its own verse table; chapter 7 gives "44007000"
    ''' to "44007060".
    ''' </summary>
    Public Sub TSButton44_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton44.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton44.Text
        strBookNr = "44"
        totalChapNbr = 28

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "026"
        verseMax(2) = "047"
        verseMax(3) = "026"
        verseMax(4) = "037"
        verseMax(5) = "042"
        verseMax(6) = "015"
        verseMax(7) = "060"
        verseMax(8) = "040"
        verseMax(9) = "043"
        verseMax(10) = "048"
        verseMax(11) = "030"
        verseMax(12) = "025"
        verseMax(13) = "052"
        verseMax(14) = "028"
        verseMax(15) = "041"
        verseMax(16) = "040"
        verseMax(17) = "034"
        verseMax(18) = "028"
        verseMax(19) = "041"
        verseMax(20) = "038"
        verseMax(21) = "040"
        verseMax(22) = "030"
        verseMax(23) = "035"
        verseMax(24) = "027"
        verseMax(25) = "027"
        verseMax(26) = "032"
        verseMax(27) = "044"
        verseMax(28) = "031"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub
    ''' <summary>
    ''' Book "45", sixteen chapters; chapter 8 gives "45008000" to "45008039".
    ''' </summary>
    Public Sub TSButton45_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton45.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton45.Text
        strBookNr = "45"
        totalChapNbr = 16

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "032"
        verseMax(2) = "029"
        verseMax(3) = "031"
        verseMax(4) = "025"
        verseMax(5) = "021"
        verseMax(6) = "023"
        verseMax(7) = "025"
        verseMax(8) = "039"
        verseMax(9) = "033"
        verseMax(10) = "021"
        verseMax(11) = "036"
        verseMax(12) = "021"
        verseMax(13) = "014"
        verseMax(14) = "023"
        verseMax(15) = "033"
        verseMax(16) = "027"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub
    ''' <summary>
    ''' Book "46", sixteen chapters; chapter 15 gives "46015000" to "46015058".
    ''' </summary>
    Public Sub TSButton46_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton46.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton46.Text
        strBookNr = "46"
        totalChapNbr = 16

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "031"
        verseMax(2) = "016"
        verseMax(3) = "023"
        verseMax(4) = "021"
        verseMax(5) = "013"
        verseMax(6) = "020"
        verseMax(7) = "040"
        verseMax(8) = "013"
        verseMax(9) = "027"
        verseMax(10) = "033"
        verseMax(11) = "034"
        verseMax(12) = "031"
        verseMax(13) = "013"
        verseMax(14) = "040"
        verseMax(15) = "058"
        verseMax(16) = "024"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub
    ''' <summary>
    ''' Book "47", thirteen chapters; chapter 11 gives "47011000" to "47011033".
    ''' </summary>
    Public Sub TSButton47_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton47.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton47.Text
        strBookNr = "47"
        totalChapNbr = 13

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ' The table needs an entry for every chapter up to totalChapNbr, because any chapter that
        ' passes the cap is used directly as an index below.
        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "024"
        verseMax(2) = "017"
        verseMax(3) = "018"
        verseMax(4) = "018"
        verseMax(5) = "021"
        verseMax(6) = "018"
        verseMax(7) = "016"
        verseMax(8) = "024"
        verseMax(9) = "015"
        verseMax(10) = "018"
        verseMax(11) = "033"
        verseMax(12) = "021"
        verseMax(13) = "014"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        Call showHtmSelect()
    End Sub
    ''' <summary>
    ''' Book "48", six chapters; entering 7 resets to chapter 1, giving "48001000" to "48001024".
    ''' </summary>
    Public Sub TSButton48_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) _
     Handles TSButton48.Click
        Dim verseMax() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton48.Text
        strBookNr = "48"
        totalChapNbr = 6

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve verseMax(totalChapNbr)
        verseMax(1) = "024"
        verseMax(2) = "021"
        verseMax(3) = "029"
        verseMax(4) = "031"
        verseMax(5) = "026"
        verseMax(6) = "018"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr Else If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & verseMax(strChapterNr)

        ' showHtmSelect also runs after a reset, so an out-of-range chapter still leads to chapter
        ' 1 being shown rather than nothing.
        Call showHtmSelect()
    End Sub

End Class
