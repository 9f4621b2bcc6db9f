Partial Public Class Browser
    Inherits System.Windows.Forms.Form

#Region "Bibile Book Buttons and Commads click events"
    ''' <summary>
    ''' Selects book "20" (31 chapters) at the chapter typed in ChapterNr, sets the verse ID range
    ''' in DBTier and then shows it. Chapter 5 gives "20005000" to "20005023".
    ''' </summary>
    Public Sub TSButton20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton20.Click
        ' The chapter table is a local array, so each click builds it again from the literals
        ' below and nothing of it outlives the handler. Only the DBTier fields, lblBook and the
        ' ChapterNr box carry the result out to the rest of the form.
        Dim myChapterListInstance() As String

        ' Empty or non-numeric text exits here, leaving the current book, label and range
        ' untouched. This check must come first because the comparisons below convert the text to
        ' a number.
        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        ' Zero and negative chapters also exit before any label or DBTier field changes.
        If ChapterNr.Text < 1 Then Exit Sub

        ' The label copies this button's caption, so the caption is the book name the user sees.
        ' It is written before the range check, so a fallback to chapter 1 still shows the newly
        ' chosen book.
        lblBook.Text = TSButton20.Text
        ' The book code is a two-character string and becomes the first two characters of both
        ' verse ID bounds. Together with the three-digit chapter part and the three-digit verse
        ' part, this makes eight characters in all.
        DBTier.strBookNr = "20"
        ' The count must be set before the comparison below reads it. It must also match the
        ' highest index filled in the table, because it sets both the fallback limit and the
        ' array's upper bound.
        DBTier.totalChapNbr = 31
        ' The text is compared as a number against the chapter count, so "10" counts as greater
        ' than 9. A chapter past the end falls back to 1 instead of reading past the table.
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ' The box itself is reset, not only the field, because the chapter string is read back
            ' from the box further down. This reset has to happen before that read.
            ChapterNr.Text = "1"
            ' A number goes into the field here, but the read from the box further down replaces
            ' it with the string "1". Example: typing 40 gives 40 > 31, so the box shows "1" and
            ' the range becomes "20001000" to "20001033".
            DBTier.strChapterNr = 1
        End If

        ' Allocates indexes 0 to totalChapNbr, so the index equals the chapter number and index 0
        ' stays Nothing. The entries below must cover every chapter up to totalChapNbr.
        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        ' These are verse counts per chapter, kept as three-digit strings so they append directly
        ' as the verse part of an ID.
        myChapterListInstance(1) = "033"
        myChapterListInstance(2) = "022"
        myChapterListInstance(3) = "035"
        myChapterListInstance(4) = "027"
        myChapterListInstance(5) = "023"
        myChapterListInstance(6) = "035"
        myChapterListInstance(7) = "027"
        myChapterListInstance(8) = "036"
        myChapterListInstance(9) = "018"
        myChapterListInstance(10) = "032"
        myChapterListInstance(11) = "031"
        myChapterListInstance(12) = "028"
        myChapterListInstance(13) = "025"
        myChapterListInstance(14) = "035"
        myChapterListInstance(15) = "033"
        myChapterListInstance(16) = "033"
        myChapterListInstance(17) = "028"
        myChapterListInstance(18) = "024"
        myChapterListInstance(19) = "029"
        myChapterListInstance(20) = "030"
        myChapterListInstance(21) = "031"
        myChapterListInstance(22) = "029"
        myChapterListInstance(23) = "035"
        myChapterListInstance(24) = "034"
        myChapterListInstance(25) = "028"
        myChapterListInstance(26) = "028"
        myChapterListInstance(27) = "027"
        myChapterListInstance(28) = "028"
        myChapterListInstance(29) = "027"
        myChapterListInstance(30) = "033"
        ' Entry 31 is the last and matches totalChapNbr. Typing 31 keeps that chapter, pads it to
        ' "031" and gives "20031000" to "20031031".
        myChapterListInstance(31) = "031"

        ' This is read after any reset, so here it is numerically between 1 and totalChapNbr.
        DBTier.strChapterNr = ChapterNr.Text
        ' Pads the chapter to three digits so every ID has the same layout. "5" becomes "005" and
        ' "12" becomes "012"; text already three characters long is kept as typed.
        If Len(DBTier.strChapterNr) = 1 Then
            ' One character means chapters 1 to 9 typed without a leading zero. Example: "7"
            ' becomes "007", and entry 7 holds "027", so the bounds are "20007000" to "20007027".
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            ' Two characters cover chapters 10 to 31 and single digits typed with a leading zero.
            ' "18" becomes "018" and reads entry 18, giving "20018024". "09" becomes "009" and
            ' reads entry 9, giving "20009018".
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        ' The verse part "000" puts the lower bound below verse 1 of the chapter. Book "20",
        ' chapter "005" gives "20005000".
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' The padded chapter string is converted to a number to index the array, so "005" reads
        ' entry 5. Chapter 5 of this book gives "20005023", the same length as the lower bound.
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        ' This runs only after the book and both bounds are set.
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "21", 12 chapters, with the same steps as the book "20" handler. Chapter 3 gives
    ''' "21003000" to "21003022".
    ''' </summary>
    Public Sub TSButton21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton21.Click
        ' This handler repeats every step of the book "20" handler. Only the button, book code,
        ' chapter count and table entries differ, so a change to the shared steps has to be made
        ' in each handler of this region separately.
        Dim myChapterListInstance() As String

        ' An empty box or text such as "abc" exits before anything is written, and showHtmSelect
        ' is not called. lblBook and the DBTier fields then still describe whatever book the
        ' previous click chose.
        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        ' Numeric text below 1, such as "0" or "-2", also exits here, before the label or any
        ' DBTier field changes.
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton21.Text
        DBTier.strBookNr = "21"
        ' With twelve chapters, "12" is accepted and "13" falls back to chapter 1.
        DBTier.totalChapNbr = 12
        ' Example: typing 13 exceeds 12, so the box is rewritten to "1" and the handler ends with
        ' "21001000" to "21001018".
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ' There must be 12 entries below, one per chapter.
        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "018"
        myChapterListInstance(2) = "026"
        myChapterListInstance(3) = "022"
        myChapterListInstance(4) = "016"
        myChapterListInstance(5) = "020"
        myChapterListInstance(6) = "012"
        myChapterListInstance(7) = "029"
        myChapterListInstance(8) = "017"
        myChapterListInstance(9) = "018"
        myChapterListInstance(10) = "020"
        myChapterListInstance(11) = "010"
        ' This is the last entry, index 12. Chapter 12 pads to "012" and gives "21012000" to
        ' "21012014".
        myChapterListInstance(12) = "014"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' A chapter typed as "03" pads to "003" and converts to index 3. It yields "21003022", the
        ' same upper bound as typing "3".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "22", 8 chapters, with the same steps as the book "20" handler. Chapter 8 gives
    ''' "22008000" to "22008014"; chapter 9 or more falls back to 1.
    ''' </summary>
    Public Sub TSButton22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton22.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton22.Text
        DBTier.strBookNr = "22"
        ' With eight chapters, the table below needs entries 1 to 8.
        DBTier.totalChapNbr = 8
        ' Example: typing 9 makes this check true, so the box is set to "1" and the range becomes
        ' "22001000" to "22001017".
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ' ReDim Preserve on the still-unallocated array only creates it with indexes 0 to 8; it
        ' has no earlier elements to keep.
        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "017"
        myChapterListInstance(2) = "017"
        myChapterListInstance(3) = "011"
        myChapterListInstance(4) = "016"
        myChapterListInstance(5) = "016"
        myChapterListInstance(6) = "013"
        myChapterListInstance(7) = "013"
        myChapterListInstance(8) = "014"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Chapter 4 reads entry "016", so the bounds are "22004000" to "22004016".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "23", 66 chapters, the longest table here. Chapter 37 gives "23037000" to "23037038".
    ''' </summary>
    Public Sub TSButton23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton23.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        ' Every handler writes the label before testing the chapter range, so the label and the
        ' DBTier book code change together on each accepted click.
        lblBook.Text = TSButton23.Text
        DBTier.strBookNr = "23"
        ' With 66 chapters, accepted chapter text has one or two digits unless it is typed with
        ' leading zeros, so both padding branches below can run.
        DBTier.totalChapNbr = 66
        ' Typing 67 resets the box to "1", giving "23001000" to "23001031". Typing 66 is kept and
        ' gives "23066000" to "23066024".
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ' There must be 66 entries below, one per chapter; a gap leaves Nothing at that index and
        ' the upper bound loses its verse part.
        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "031"
        myChapterListInstance(2) = "022"
        myChapterListInstance(3) = "026"
        myChapterListInstance(4) = "006"
        myChapterListInstance(5) = "030"
        myChapterListInstance(6) = "013"
        myChapterListInstance(7) = "025"
        myChapterListInstance(8) = "022"
        myChapterListInstance(9) = "021"
        myChapterListInstance(10) = "034"
        myChapterListInstance(11) = "016"
        myChapterListInstance(12) = "006"
        myChapterListInstance(13) = "022"
        myChapterListInstance(14) = "032"
        myChapterListInstance(15) = "009"
        myChapterListInstance(16) = "014"
        myChapterListInstance(17) = "014"
        myChapterListInstance(18) = "007"
        myChapterListInstance(19) = "025"
        myChapterListInstance(20) = "006"
        myChapterListInstance(21) = "017"
        myChapterListInstance(22) = "025"
        myChapterListInstance(23) = "018"
        myChapterListInstance(24) = "023"
        myChapterListInstance(25) = "012"
        myChapterListInstance(26) = "021"
        myChapterListInstance(27) = "013"
        myChapterListInstance(28) = "029"
        myChapterListInstance(29) = "024"
        myChapterListInstance(30) = "033"
        myChapterListInstance(31) = "009"
        myChapterListInstance(32) = "020"
        myChapterListInstance(33) = "024"
        myChapterListInstance(34) = "017"
        myChapterListInstance(35) = "010"
        myChapterListInstance(36) = "022"
        myChapterListInstance(37) = "038"
        myChapterListInstance(38) = "022"
        myChapterListInstance(39) = "008"
        myChapterListInstance(40) = "031"
        myChapterListInstance(41) = "029"
        myChapterListInstance(42) = "025"
        myChapterListInstance(43) = "028"
        myChapterListInstance(44) = "028"
        myChapterListInstance(45) = "025"
        myChapterListInstance(46) = "013"
        myChapterListInstance(47) = "015"
        myChapterListInstance(48) = "022"
        myChapterListInstance(49) = "026"
        myChapterListInstance(50) = "011"
        myChapterListInstance(51) = "023"
        myChapterListInstance(52) = "015"
        myChapterListInstance(53) = "012"
        myChapterListInstance(54) = "017"
        myChapterListInstance(55) = "013"
        myChapterListInstance(56) = "012"
        myChapterListInstance(57) = "021"
        myChapterListInstance(58) = "014"
        myChapterListInstance(59) = "021"
        myChapterListInstance(60) = "022"
        myChapterListInstance(61) = "011"
        myChapterListInstance(62) = "012"
        myChapterListInstance(63) = "019"
        myChapterListInstance(64) = "012"
        myChapterListInstance(65) = "025"
        myChapterListInstance(66) = "024"

        ' Text typed three characters long, such as "007", passes the checks as 7 and the padding
        ' keeps it as typed. It gives "23007000" to "23007025", the same range as typing "7".
        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Short chapters keep the leading zeros of their count. Chapter 4 reads "006" and gives
        ' "23004006", still eight characters.
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "24", 52 chapters, with the same steps as the book "20" handler. Chapter 51 gives
    ''' "24051000" to "24051064".
    ''' </summary>
    Public Sub TSButton24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton24.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton24.Text
        DBTier.strBookNr = "24"
        ' With fifty-two chapters, the table below must fill indexes 1 to 52.
        DBTier.totalChapNbr = 52
        ' The comparison is numeric and only rejects values strictly greater than the count. "52"
        ' is kept and gives "24052000" to "24052034", while "53" falls back to chapter 1.
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "019"
        myChapterListInstance(2) = "037"
        myChapterListInstance(3) = "025"
        myChapterListInstance(4) = "031"
        myChapterListInstance(5) = "031"
        myChapterListInstance(6) = "030"
        myChapterListInstance(7) = "034"
        myChapterListInstance(8) = "022"
        myChapterListInstance(9) = "026"
        myChapterListInstance(10) = "025"
        myChapterListInstance(11) = "023"
        myChapterListInstance(12) = "017"
        myChapterListInstance(13) = "027"
        myChapterListInstance(14) = "022"
        myChapterListInstance(15) = "021"
        myChapterListInstance(16) = "021"
        myChapterListInstance(17) = "027"
        myChapterListInstance(18) = "023"
        myChapterListInstance(19) = "015"
        myChapterListInstance(20) = "018"
        myChapterListInstance(21) = "014"
        myChapterListInstance(22) = "030"
        myChapterListInstance(23) = "040"
        myChapterListInstance(24) = "010"
        myChapterListInstance(25) = "038"
        myChapterListInstance(26) = "024"
        myChapterListInstance(27) = "022"
        myChapterListInstance(28) = "017"
        myChapterListInstance(29) = "032"
        myChapterListInstance(30) = "024"
        myChapterListInstance(31) = "040"
        myChapterListInstance(32) = "044"
        myChapterListInstance(33) = "026"
        myChapterListInstance(34) = "022"
        myChapterListInstance(35) = "019"
        myChapterListInstance(36) = "032"
        myChapterListInstance(37) = "021"
        myChapterListInstance(38) = "028"
        myChapterListInstance(39) = "018"
        myChapterListInstance(40) = "016"
        myChapterListInstance(41) = "018"
        myChapterListInstance(42) = "022"
        myChapterListInstance(43) = "013"
        myChapterListInstance(44) = "030"
        ' Chapter 45 has the smallest count in this table, so its upper bound is "24045005".
        myChapterListInstance(45) = "005"
        myChapterListInstance(46) = "028"
        myChapterListInstance(47) = "007"
        myChapterListInstance(48) = "047"
        myChapterListInstance(49) = "039"
        myChapterListInstance(50) = "046"
        myChapterListInstance(51) = "064"
        myChapterListInstance(52) = "034"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Chapter 23 reads entry 23, "040", so the bounds are "24023000" to "24023040".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "25", 5 chapters. Chapter 3 gives "25003000" to "25003066"; chapter 6 or more falls
    ''' back to 1.
    ''' </summary>
    Public Sub TSButton25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton25.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton25.Text
        DBTier.strBookNr = "25"
        ' Five chapters: chapter 5 gives "25005000" to "25005022".
        DBTier.totalChapNbr = 5
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "022"
        myChapterListInstance(2) = "022"
        myChapterListInstance(3) = "066"
        myChapterListInstance(4) = "022"
        myChapterListInstance(5) = "022"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Chapter "2" becomes "002" and reads entry 2, giving "25002022" as the upper bound.
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "26", 48 chapters, with the same steps as the book "20" handler. Chapter 16 gives
    ''' "26016000" to "26016063".
    ''' </summary>
    Public Sub TSButton26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton26.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton26.Text
        DBTier.strBookNr = "26"
        ' Forty-eight chapters: "48" is kept, and "49" falls back to chapter 1, giving "26001000"
        ' to "26001028".
        DBTier.totalChapNbr = 48
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        ' Index 1 is the first filled entry. Index 0, allocated by the ReDim, is never read,
        ' because chapter text below 1 exits before this point.
        myChapterListInstance(1) = "028"
        myChapterListInstance(2) = "010"
        myChapterListInstance(3) = "027"
        myChapterListInstance(4) = "017"
        myChapterListInstance(5) = "017"
        myChapterListInstance(6) = "014"
        myChapterListInstance(7) = "027"
        myChapterListInstance(8) = "018"
        myChapterListInstance(9) = "011"
        myChapterListInstance(10) = "022"
        myChapterListInstance(11) = "025"
        myChapterListInstance(12) = "028"
        myChapterListInstance(13) = "023"
        myChapterListInstance(14) = "023"
        myChapterListInstance(15) = "008"
        myChapterListInstance(16) = "063"
        myChapterListInstance(17) = "024"
        myChapterListInstance(18) = "032"
        myChapterListInstance(19) = "014"
        ' Chapter 20 gives "26020000" to "26020049".
        myChapterListInstance(20) = "049"
        myChapterListInstance(21) = "032"
        myChapterListInstance(22) = "031"
        myChapterListInstance(23) = "049"
        myChapterListInstance(24) = "027"
        myChapterListInstance(25) = "017"
        myChapterListInstance(26) = "021"
        myChapterListInstance(27) = "036"
        myChapterListInstance(28) = "026"
        myChapterListInstance(29) = "021"
        myChapterListInstance(30) = "026"
        myChapterListInstance(31) = "018"
        myChapterListInstance(32) = "032"
        myChapterListInstance(33) = "033"
        myChapterListInstance(34) = "031"
        myChapterListInstance(35) = "015"
        myChapterListInstance(36) = "038"
        myChapterListInstance(37) = "028"
        myChapterListInstance(38) = "023"
        myChapterListInstance(39) = "029"
        myChapterListInstance(40) = "049"
        myChapterListInstance(41) = "026"
        myChapterListInstance(42) = "020"
        myChapterListInstance(43) = "027"
        myChapterListInstance(44) = "031"
        myChapterListInstance(45) = "025"
        myChapterListInstance(46) = "024"
        myChapterListInstance(47) = "023"
        myChapterListInstance(48) = "035"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Chapter "15" becomes "015" and reads "008", yielding "26015008".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "27", 12 chapters. Chapter 2 gives "27002000" to "27002049".
    ''' </summary>
    Public Sub TSButton27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton27.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton27.Text
        DBTier.strBookNr = "27"
        DBTier.totalChapNbr = 12
        ' Example: "11" is kept, pads to "011" and gives "27011000" to "27011045". "13" resets the
        ' box to "1" and gives "27001000" to "27001021".
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "021"
        myChapterListInstance(2) = "049"
        myChapterListInstance(3) = "030"
        myChapterListInstance(4) = "037"
        myChapterListInstance(5) = "031"
        myChapterListInstance(6) = "028"
        myChapterListInstance(7) = "028"
        myChapterListInstance(8) = "027"
        myChapterListInstance(9) = "027"
        myChapterListInstance(10) = "021"
        myChapterListInstance(11) = "045"
        myChapterListInstance(12) = "013"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "28", 14 chapters. Chapter 14 gives "28014000" to "28014009".
    ''' </summary>
    Public Sub TSButton28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton28.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton28.Text
        DBTier.strBookNr = "28"
        DBTier.totalChapNbr = 14
        ' Fourteen chapters, so "15" or more falls back to chapter 1, giving "28001000" to
        ' "28001011".
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "011"
        myChapterListInstance(2) = "023"
        myChapterListInstance(3) = "005"
        myChapterListInstance(4) = "019"
        myChapterListInstance(5) = "015"
        myChapterListInstance(6) = "011"
        myChapterListInstance(7) = "016"
        myChapterListInstance(8) = "014"
        myChapterListInstance(9) = "017"
        myChapterListInstance(10) = "015"
        myChapterListInstance(11) = "012"
        myChapterListInstance(12) = "014"
        myChapterListInstance(13) = "016"
        myChapterListInstance(14) = "009"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        ' Chapter 3 gives "28003000", and its upper bound from entry "005" is "28003005".
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "29", 3 chapters. Chapter 2 gives "29002000" to "29002032"; chapter 4 or more falls
    ''' back to 1.
    ''' </summary>
    Public Sub TSButton29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton29.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton29.Text
        DBTier.strBookNr = "29"
        ' Only three chapters, so the table below has three entries and the array holds indexes 0
        ' to 3.
        DBTier.totalChapNbr = 3
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "020"
        myChapterListInstance(2) = "032"
        myChapterListInstance(3) = "021"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Chapter 3 gives "29003000" to "29003021".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "30", 9 chapters. Chapter 5 gives "30005000" to "30005027".
    ''' </summary>
    Public Sub TSButton30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton30.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton30.Text
        DBTier.strBookNr = "30"
        DBTier.totalChapNbr = 9
        ' Nine chapters: "9" gives "30009000" to "30009015". "10" resets the box to "1", giving
        ' "30001000" to "30001015".
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "015"
        myChapterListInstance(2) = "016"
        myChapterListInstance(3) = "015"
        myChapterListInstance(4) = "013"
        myChapterListInstance(5) = "027"
        myChapterListInstance(6) = "014"
        myChapterListInstance(7) = "017"
        myChapterListInstance(8) = "014"
        myChapterListInstance(9) = "015"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "31" has a single chapter. Any chapter above 1 falls back to 1, giving "31001000" to
    ''' "31001021".
    ''' </summary>
    Public Sub TSButton31_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton31.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton31.Text
        DBTier.strBookNr = "31"
        DBTier.totalChapNbr = 1
        ' Any value above 1, such as "2" or "50", resets the box, so only chapter 1 reaches the
        ' padding. It may be typed as "1", "01" or "001"; "01" pads to "001", and all three give
        ' the same bounds.
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ' With one chapter the array holds indexes 0 and 1, and only index 1 is filled.
        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "021"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Every path that reaches this line reads entry 1, "021", so the upper bound is always
        ' "31001021".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "32", 4 chapters. Chapter 1 gives "32001000" to "32001017".
    ''' </summary>
    Public Sub TSButton32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton32.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton32.Text
        DBTier.strBookNr = "32"
        DBTier.totalChapNbr = 4
        ' Example: "4" gives "32004000" to "32004011", while "5" resets the box to "1" and gives
        ' "32001000" to "32001017".
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "017"
        myChapterListInstance(2) = "010"
        myChapterListInstance(3) = "010"
        myChapterListInstance(4) = "011"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Book "33", 7 chapters. Chapter 7 gives "33007000" to "33007020"; chapter 8 or more falls
    ''' back to 1.
    ''' </summary>
    Public Sub TSButton33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton33.Click
        Dim myChapterListInstance() As String

        If Not IsNumeric(ChapterNr.Text) Then Exit Sub
        If ChapterNr.Text < 1 Then Exit Sub

        lblBook.Text = TSButton33.Text
        DBTier.strBookNr = "33"
        DBTier.totalChapNbr = 7
        ' Chapter 6 is kept and gives "33006000" to "33006016".
        If ChapterNr.Text > DBTier.totalChapNbr Then
            ChapterNr.Text = "1"
            DBTier.strChapterNr = 1
        End If

        ReDim Preserve myChapterListInstance(DBTier.totalChapNbr)

        myChapterListInstance(1) = "016"
        myChapterListInstance(2) = "013"
        myChapterListInstance(3) = "012"
        myChapterListInstance(4) = "013"
        myChapterListInstance(5) = "015"
        myChapterListInstance(6) = "016"
        myChapterListInstance(7) = "020"

        DBTier.strChapterNr = ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & myChapterListInstance(DBTier.strChapterNr)
        ' As in every handler of this region, this is the last step. By now lblBook and the DBTier
        ' book code, chapter count, chapter and both bounds are all set for book "33".
        showHtmSelect()
    End Sub

#End Region
End Class
