Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the first book button. It checks the chapter typed in ChapterNr, then sets the
    ''' shared fields strBookNr, totalChapNbr and strChapterNr. It builds inVerseIDmin and
    ''' inVerseIDmax from three parts: the book, a three-digit chapter and a three-digit verse.
    ''' Finally it calls showHtmSelect. Every handler in this file repeats these steps and differs
    ''' only in the book number, the chapter count and the verse table. The verse table is a local
    ''' array, rebuilt on each click and dropped when the handler returns, so only the ID built from
    ''' it outlives the click.
    ''' </summary>
    Public Sub TSButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton1.Click
        If Not IsNumeric(ChapterNr.Text) Then
            ' Non-numeric text such as "abc" exits before anything is written. The label, book
            ' number and range fields keep the values from the previous click.
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            ' The text is converted to a number for the comparison with the literal 1. Both "0"
            ' and "-4" exit here, while 1 and above go on to the book-specific steps.
            Exit Sub
        End If
        ' The label takes the caption of the button that was clicked. It changes only after both
        ' lower checks have passed.
        lblBook.Text = TSButton1.Text
        ' The book number is text because it is joined, not added, as the leading field of each
        ' ID. A one-character book number gives seven-character IDs, such as 1001000.
        strBookNr = "1"
        ' This count does two jobs. It is the upper limit checked next, and it is the highest
        ' index of the verse table below. Both must agree with the 50 entries assigned after the
        ' ReDim.
        totalChapNbr = 50
        ' The ChapterNr box is shared by all book buttons, so a chapter typed for one book is
        ' checked again when another book is clicked. For example, 45 stays as it is for this
        ' book. It becomes 1 for the second book, whose count is 40.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ' The array starts as Nothing, so this creates it with indexes 0 to 50: one slot per
        ' chapter plus slot 0, which stays unassigned.
        ReDim Preserve totalVerseNbr(totalChapNbr)
        ' Each entry maps a chapter to its last verse as three-digit text. Every chapter from 1 to
        ' totalChapNbr needs an entry. Otherwise the upper ID for that chapter would come out
        ' without its verse digits.
        totalVerseNbr(1) = "031"
        totalVerseNbr(2) = "025"
        totalVerseNbr(3) = "024"
        totalVerseNbr(4) = "026"
        totalVerseNbr(5) = "032"
        totalVerseNbr(6) = "022"
        totalVerseNbr(7) = "024"
        totalVerseNbr(8) = "022"
        totalVerseNbr(9) = "029"
        totalVerseNbr(10) = "032"
        totalVerseNbr(11) = "032"
        totalVerseNbr(12) = "020"
        totalVerseNbr(13) = "018"
        totalVerseNbr(14) = "024"
        totalVerseNbr(15) = "021"
        totalVerseNbr(16) = "016"
        totalVerseNbr(17) = "027"
        totalVerseNbr(18) = "033"
        totalVerseNbr(19) = "038"
        totalVerseNbr(20) = "018"
        totalVerseNbr(21) = "034"
        totalVerseNbr(22) = "024"
        totalVerseNbr(23) = "020"
        ' Chapter 24 has the largest entry in this table, 067, so its range is 1024000 to 1024067.
        totalVerseNbr(24) = "067"
        totalVerseNbr(25) = "034"
        totalVerseNbr(26) = "035"
        totalVerseNbr(27) = "046"
        totalVerseNbr(28) = "022"
        totalVerseNbr(29) = "035"
        totalVerseNbr(30) = "043"
        totalVerseNbr(31) = "055"
        totalVerseNbr(32) = "032"
        totalVerseNbr(33) = "020"
        totalVerseNbr(34) = "031"
        totalVerseNbr(35) = "029"
        totalVerseNbr(36) = "043"
        totalVerseNbr(37) = "036"
        totalVerseNbr(38) = "030"
        totalVerseNbr(39) = "023"
        totalVerseNbr(40) = "023"
        totalVerseNbr(41) = "057"
        totalVerseNbr(42) = "038"
        totalVerseNbr(43) = "034"
        totalVerseNbr(44) = "034"
        totalVerseNbr(45) = "028"
        totalVerseNbr(46) = "034"
        totalVerseNbr(47) = "031"
        totalVerseNbr(48) = "022"
        totalVerseNbr(49) = "033"
        totalVerseNbr(50) = "026"

        ' The chapter is read back from the box after any reset. Input such as "60" therefore
        ' arrives here as "1" and is padded to "001".
        strChapterNr = ChapterNr.Text
        ' Padding goes by character count: "7" becomes "007" and "24" becomes "024". A
        ' three-character value is kept exactly as typed.
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        ' Verse 000 makes the lower bound, so for chapter 1 the lower ID is 1001000.
        inVerseIDmin = strBookNr + strChapterNr + "000"
        ' The padded chapter text also serves as the table index. "001" converts to 1 and picks
        ' "031", so the upper ID is 1001031.
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' This runs only after the label, book number and both range fields are set, so it sees
        ' this book and chapter.
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Works like the first book button, but with book number 2 and a table of 40 chapters.
    ''' </summary>
    Public Sub TSButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton2.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        lblBook.Text = TSButton2.Text
        ' IDs for this book start with the single character 2, for example 2001000 for chapter 1.
        strBookNr = "2"
        totalChapNbr = 40
        ' Any chapter from 41 up is replaced by 1. The box keeps that 1, so a following click on
        ' any book also starts at chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ' Sized to 40, so the valid indexes run from 0 to 40. The reset above keeps the lookup
        ' inside them.
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "022"
        totalVerseNbr(2) = "025"
        totalVerseNbr(3) = "022"
        totalVerseNbr(4) = "031"
        totalVerseNbr(5) = "023"
        totalVerseNbr(6) = "030"
        totalVerseNbr(7) = "025"
        totalVerseNbr(8) = "032"
        totalVerseNbr(9) = "035"
        totalVerseNbr(10) = "029"
        ' Chapter 11 ends at verse 010, so its range is 2011000 to 2011010.
        totalVerseNbr(11) = "010"
        ' Chapter 12 is the longest in this book, giving 2012000 to 2012051.
        totalVerseNbr(12) = "051"
        totalVerseNbr(13) = "022"
        totalVerseNbr(14) = "031"
        totalVerseNbr(15) = "027"
        totalVerseNbr(16) = "036"
        totalVerseNbr(17) = "016"
        totalVerseNbr(18) = "027"
        totalVerseNbr(19) = "025"
        totalVerseNbr(20) = "026"
        totalVerseNbr(21) = "036"
        totalVerseNbr(22) = "031"
        totalVerseNbr(23) = "033"
        totalVerseNbr(24) = "018"
        totalVerseNbr(25) = "040"
        totalVerseNbr(26) = "037"
        totalVerseNbr(27) = "021"
        totalVerseNbr(28) = "043"
        totalVerseNbr(29) = "046"
        totalVerseNbr(30) = "038"
        totalVerseNbr(31) = "018"
        totalVerseNbr(32) = "035"
        totalVerseNbr(33) = "023"
        totalVerseNbr(34) = "035"
        totalVerseNbr(35) = "035"
        totalVerseNbr(36) = "038"
        totalVerseNbr(37) = "029"
        totalVerseNbr(38) = "031"
        totalVerseNbr(39) = "043"
        totalVerseNbr(40) = "038"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        ' For chapter 40, "040" picks entry 40, which is "038", so the upper ID is 2040038.
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Works like the first book button, with book number 3 and 27 table entries.
    ''' </summary>
    Public Sub TSButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton3.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        lblBook.Text = TSButton3.Text
        strBookNr = "3"
        totalChapNbr = 27
        ' Typing 28 or more resets the box to 1. Chapter 1 is then shown, with the range 3001000
        ' to 3001017.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "017"
        totalVerseNbr(2) = "016"
        totalVerseNbr(3) = "017"
        totalVerseNbr(4) = "035"
        totalVerseNbr(5) = "019"
        totalVerseNbr(6) = "030"
        totalVerseNbr(7) = "038"
        totalVerseNbr(8) = "036"
        totalVerseNbr(9) = "024"
        totalVerseNbr(10) = "020"
        totalVerseNbr(11) = "047"
        ' Chapter 12 is the shortest here, ending at 008, so its range is 3012000 to 3012008.
        totalVerseNbr(12) = "008"
        ' Chapter 13 ends at 059, giving 3013000 to 3013059.
        totalVerseNbr(13) = "059"
        totalVerseNbr(14) = "057"
        totalVerseNbr(15) = "033"
        totalVerseNbr(16) = "034"
        totalVerseNbr(17) = "016"
        totalVerseNbr(18) = "030"
        totalVerseNbr(19) = "037"
        totalVerseNbr(20) = "027"
        totalVerseNbr(21) = "024"
        totalVerseNbr(22) = "033"
        totalVerseNbr(23) = "044"
        totalVerseNbr(24) = "023"
        totalVerseNbr(25) = "055"
        totalVerseNbr(26) = "046"
        totalVerseNbr(27) = "034"

        strChapterNr = ChapterNr.Text
        ' For "9", two zeros are added to make "009", so chapter 9 runs from 3009000 to 3009024.
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' The range for this click is in place before this call, as in every handler here.
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Works like the first book button, with book number 4 and 36 chapters.
    ''' </summary>
    Public Sub TSButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton4.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        lblBook.Text = TSButton4.Text
        strBookNr = "4"
        ' With 36 chapters, any input from 37 up falls back to chapter 1.
        totalChapNbr = 36
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "054"
        totalVerseNbr(2) = "034"
        totalVerseNbr(3) = "051"
        totalVerseNbr(4) = "049"
        totalVerseNbr(5) = "031"
        totalVerseNbr(6) = "027"
        ' Chapter 7 has the largest count in this book, so its range is 4007000 to 4007089.
        totalVerseNbr(7) = "089"
        totalVerseNbr(8) = "026"
        totalVerseNbr(9) = "023"
        totalVerseNbr(10) = "036"
        totalVerseNbr(11) = "035"
        totalVerseNbr(12) = "016"
        totalVerseNbr(13) = "033"
        totalVerseNbr(14) = "045"
        totalVerseNbr(15) = "041"
        totalVerseNbr(16) = "050"
        totalVerseNbr(17) = "013"
        totalVerseNbr(18) = "032"
        totalVerseNbr(19) = "022"
        totalVerseNbr(20) = "029"
        totalVerseNbr(21) = "035"
        totalVerseNbr(22) = "041"
        totalVerseNbr(23) = "030"
        totalVerseNbr(24) = "025"
        totalVerseNbr(25) = "018"
        totalVerseNbr(26) = "065"
        totalVerseNbr(27) = "023"
        totalVerseNbr(28) = "031"
        totalVerseNbr(29) = "040"
        totalVerseNbr(30) = "016"
        totalVerseNbr(31) = "054"
        totalVerseNbr(32) = "042"
        totalVerseNbr(33) = "056"
        totalVerseNbr(34) = "029"
        totalVerseNbr(35) = "034"
        ' The last chapter ends at verse 013, giving 4036000 to 4036013.
        totalVerseNbr(36) = "013"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        ' "036" converts to index 36, the highest slot the ReDim created for this book.
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Works like the first book button, with book number 5 and 34 chapters.
    ''' </summary>
    Public Sub TSButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton5.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        lblBook.Text = TSButton5.Text
        strBookNr = "5"
        ' Input from 35 up resets the box and shows chapter 1, with the range 5001000 to 5001046.
        totalChapNbr = 34
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "046"
        totalVerseNbr(2) = "037"
        totalVerseNbr(3) = "029"
        totalVerseNbr(4) = "049"
        totalVerseNbr(5) = "033"
        totalVerseNbr(6) = "025"
        totalVerseNbr(7) = "026"
        totalVerseNbr(8) = "020"
        totalVerseNbr(9) = "029"
        totalVerseNbr(10) = "022"
        totalVerseNbr(11) = "032"
        totalVerseNbr(12) = "032"
        totalVerseNbr(13) = "018"
        totalVerseNbr(14) = "029"
        totalVerseNbr(15) = "023"
        totalVerseNbr(16) = "022"
        totalVerseNbr(17) = "020"
        totalVerseNbr(18) = "022"
        totalVerseNbr(19) = "021"
        totalVerseNbr(20) = "020"
        totalVerseNbr(21) = "023"
        totalVerseNbr(22) = "030"
        totalVerseNbr(23) = "025"
        totalVerseNbr(24) = "022"
        totalVerseNbr(25) = "019"
        totalVerseNbr(26) = "019"
        totalVerseNbr(27) = "026"
        ' Chapter 28 ends at 068, so its range is 5028000 to 5028068.
        totalVerseNbr(28) = "068"
        totalVerseNbr(29) = "029"
        totalVerseNbr(30) = "020"
        totalVerseNbr(31) = "030"
        totalVerseNbr(32) = "052"
        totalVerseNbr(33) = "029"
        ' Chapter 34 is the last one, ending at 012: 5034000 to 5034012.
        totalVerseNbr(34) = "012"

        strChapterNr = ChapterNr.Text
        ' Two-digit input such as "28" gets one zero and becomes "028". That keeps the verse field
        ' in the last three characters of the ID.
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Works like the first book button, with book number 6 and 24 chapters.
    ''' </summary>
    Public Sub TSButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton6.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        lblBook.Text = TSButton6.Text
        strBookNr = "6"
        ' Any input from 25 up becomes chapter 1, with the range 6001000 to 6001018.
        totalChapNbr = 24
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "018"
        totalVerseNbr(2) = "024"
        totalVerseNbr(3) = "017"
        totalVerseNbr(4) = "024"
        totalVerseNbr(5) = "015"
        totalVerseNbr(6) = "027"
        totalVerseNbr(7) = "026"
        totalVerseNbr(8) = "035"
        totalVerseNbr(9) = "027"
        totalVerseNbr(10) = "043"
        totalVerseNbr(11) = "023"
        totalVerseNbr(12) = "024"
        totalVerseNbr(13) = "033"
        totalVerseNbr(14) = "015"
        ' Chapter 15 ends at 063, so its range is 6015000 to 6015063.
        totalVerseNbr(15) = "063"
        totalVerseNbr(16) = "010"
        totalVerseNbr(17) = "018"
        totalVerseNbr(18) = "028"
        totalVerseNbr(19) = "051"
        ' Chapter 20 ends at 009, so its range is 6020000 to 6020009.
        totalVerseNbr(20) = "009"
        totalVerseNbr(21) = "045"
        totalVerseNbr(22) = "034"
        totalVerseNbr(23) = "016"
        totalVerseNbr(24) = "033"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' Both IDs for this book are seven characters, because the book field is one digit.
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Works like the first book button, with book number 7 and 21 chapters.
    ''' </summary>
    Public Sub TSButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton7.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        lblBook.Text = TSButton7.Text
        strBookNr = "7"
        ' Input from 22 up is reset to chapter 1, with the range 7001000 to 7001036.
        totalChapNbr = 21
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "036"
        totalVerseNbr(2) = "023"
        totalVerseNbr(3) = "031"
        totalVerseNbr(4) = "024"
        totalVerseNbr(5) = "031"
        totalVerseNbr(6) = "040"
        totalVerseNbr(7) = "025"
        totalVerseNbr(8) = "035"
        ' Chapter 9 ends at 057, so its range is 7009000 to 7009057.
        totalVerseNbr(9) = "057"
        totalVerseNbr(10) = "018"
        totalVerseNbr(11) = "040"
        totalVerseNbr(12) = "015"
        totalVerseNbr(13) = "025"
        totalVerseNbr(14) = "020"
        totalVerseNbr(15) = "020"
        totalVerseNbr(16) = "031"
        totalVerseNbr(17) = "013"
        totalVerseNbr(18) = "031"
        totalVerseNbr(19) = "030"
        totalVerseNbr(20) = "048"
        ' The last chapter ends at 025, giving 7021000 to 7021025.
        totalVerseNbr(21) = "025"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' The upper ID's last three characters always come from the table, because the chapter
        ' field is fixed at three.
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Checks run in this order because the numeric test must pass before the text box is compared
    ''' with 1. Comparing non-numeric text with a number throws InvalidCastException. Empty text
    ''' fails IsNumeric, so the handler exits and nothing changes.
    ''' </summary>
    Public Sub TSButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton8.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        lblBook.Text = TSButton8.Text
        ' A one-digit book number, so the IDs here are seven characters, as for books 1 to 7.
        strBookNr = "8"
        ' This count sets the upper bound check below and the size of the verse table. It must
        ' equal the number of entries assigned after the ReDim.
        totalChapNbr = 4
        ' A chapter past the end of this book is not rejected. It is reset to 1 in the text box,
        ' because the chapter is read back from the box further down. For example, typing 7 here
        ' shows chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ' The new array has indexes 0 to totalChapNbr. Chapters are 1-based, so index 0 is never
        ' assigned. A chapter above the count would go out of range, but the check above prevents
        ' that.
        ReDim Preserve totalVerseNbr(totalChapNbr)
        ' Each entry is the last verse number of that chapter. It is written as exactly three
        ' digits because it is appended to the ID as text, not added to it.
        totalVerseNbr(1) = "022"
        ' Chapter 2 ends at verse 023, so its range is 8002000 to 8002023.
        totalVerseNbr(2) = "023"
        totalVerseNbr(3) = "018"
        totalVerseNbr(4) = "022"

        ' Padding the chapter to three digits keeps the chapter field the same width in every ID.
        ' Three-digit input is left as it is.
        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        ' The ID is book, then three-digit chapter, then three-digit verse. Verse 000 is below
        ' every verse count in the table. For chapter 3, the ID is 8003000.
        inVerseIDmin = strBookNr + strChapterNr + "000"
        ' The string index is converted to an Integer, so "003" selects entry 3. For chapter 3,
        ' the result is 8003018.
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' The label and range now match book 8 and the chosen chapter.
        showHtmSelect()
    End Sub

    Public Sub TSButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton9.Click
        ' A numeric check comes first here too, because the lower-bound comparison below converts
        ' the text to a number.
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        lblBook.Text = TSButton9.Text
        ' This is the last one-character book number in this file. Its IDs, such as 9001000, have
        ' seven characters.
        strBookNr = "9"
        ' Book 9 has 31 chapters. For chapter 17, the IDs are 9017000 to 9017058.
        totalChapNbr = 31
        ' Entering 32 or more shows chapter 1 of this book.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ' Creates 32 slots, 0 to 31, each time this button is clicked.
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "028"
        totalVerseNbr(2) = "036"
        totalVerseNbr(3) = "021"
        totalVerseNbr(4) = "022"
        totalVerseNbr(5) = "012"
        totalVerseNbr(6) = "021"
        totalVerseNbr(7) = "017"
        totalVerseNbr(8) = "022"
        totalVerseNbr(9) = "027"
        totalVerseNbr(10) = "027"
        totalVerseNbr(11) = "015"
        totalVerseNbr(12) = "025"
        totalVerseNbr(13) = "023"
        totalVerseNbr(14) = "052"
        totalVerseNbr(15) = "035"
        totalVerseNbr(16) = "023"
        totalVerseNbr(17) = "058"
        totalVerseNbr(18) = "030"
        totalVerseNbr(19) = "024"
        totalVerseNbr(20) = "042"
        totalVerseNbr(21) = "015"
        totalVerseNbr(22) = "023"
        totalVerseNbr(23) = "029"
        totalVerseNbr(24) = "022"
        totalVerseNbr(25) = "044"
        totalVerseNbr(26) = "025"
        totalVerseNbr(27) = "012"
        totalVerseNbr(28) = "025"
        totalVerseNbr(29) = "011"
        totalVerseNbr(30) = "031"
        ' The last chapter ends at 013, giving 9031000 to 9031013.
        totalVerseNbr(31) = "013"

        ' The padded text also indexes the table, so "017" selects entry 17.
        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' Both range fields are set before this call, as in the handlers above.
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Works like the first book button, with book number 10 and 24 chapters.
    ''' </summary>
    Public Sub TSButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton10.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        lblBook.Text = TSButton10.Text
        ' From this book on, the book number has two digits, so the IDs are eight characters long
        ' instead of seven.
        strBookNr = "10"
        ' Book 10 has 24 chapters. For chapter 22, the IDs are 10022000 to 10022051.
        totalChapNbr = 24
        If ChapterNr.Text > totalChapNbr Then
            ' Input from 25 up is replaced by 1, so the range becomes 10001000 to 10001027.
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "027"
        totalVerseNbr(2) = "032"
        totalVerseNbr(3) = "039"
        totalVerseNbr(4) = "012"
        totalVerseNbr(5) = "025"
        totalVerseNbr(6) = "023"
        totalVerseNbr(7) = "029"
        totalVerseNbr(8) = "018"
        ' Chapter 9 ends at 013, so its range is 10009000 to 10009013.
        totalVerseNbr(9) = "013"
        totalVerseNbr(10) = "019"
        totalVerseNbr(11) = "027"
        totalVerseNbr(12) = "031"
        totalVerseNbr(13) = "039"
        totalVerseNbr(14) = "033"
        totalVerseNbr(15) = "037"
        totalVerseNbr(16) = "023"
        totalVerseNbr(17) = "029"
        totalVerseNbr(18) = "033"
        totalVerseNbr(19) = "043"
        totalVerseNbr(20) = "026"
        totalVerseNbr(21) = "022"
        totalVerseNbr(22) = "051"
        totalVerseNbr(23) = "039"
        totalVerseNbr(24) = "025"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            ' A single digit such as "9" becomes "009". The chapter field therefore sits between
            ' the two-digit book and the verse field.
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        ' The string index "022" converts to 22 to pick this chapter's last verse.
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        showHtmSelect()
    End Sub

    Public Sub TSButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton11.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        ' Works like the first book button, with book number 11 and 22 chapters.
        lblBook.Text = TSButton11.Text
        strBookNr = "11"
        ' Book 11 has 22 chapters. For chapter 8, the IDs are 11008000 to 11008066.
        totalChapNbr = 22
        ' Entering 23 or more falls back to chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ' Creates indexes 0 to 22. Only 1 to 22 are assigned below.
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "053"
        totalVerseNbr(2) = "046"
        totalVerseNbr(3) = "028"
        totalVerseNbr(4) = "034"
        totalVerseNbr(5) = "018"
        totalVerseNbr(6) = "038"
        totalVerseNbr(7) = "051"
        totalVerseNbr(8) = "066"
        totalVerseNbr(9) = "028"
        totalVerseNbr(10) = "029"
        totalVerseNbr(11) = "043"
        totalVerseNbr(12) = "033"
        totalVerseNbr(13) = "034"
        totalVerseNbr(14) = "031"
        totalVerseNbr(15) = "034"
        totalVerseNbr(16) = "034"
        totalVerseNbr(17) = "024"
        totalVerseNbr(18) = "046"
        totalVerseNbr(19) = "021"
        totalVerseNbr(20) = "043"
        totalVerseNbr(21) = "029"
        ' The last chapter ends at 053, giving 11022000 to 11022053.
        totalVerseNbr(22) = "053"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' The range passed on covers verse 000 up to the chapter's last verse.
        showHtmSelect()
    End Sub

    Public Sub TSButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton12.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        ' Works like the first book button, with book number 12 and 25 chapters.
        lblBook.Text = TSButton12.Text
        strBookNr = "12"
        ' Book 12 has 25 chapters. For chapter 17, the IDs are 12017000 to 12017041.
        totalChapNbr = 25
        ' Entering 26 or more falls back to chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        ' Chapter 1 ends at 018, so its range is 12001000 to 12001018.
        totalVerseNbr(1) = "018"
        totalVerseNbr(2) = "025"
        totalVerseNbr(3) = "027"
        totalVerseNbr(4) = "044"
        totalVerseNbr(5) = "027"
        totalVerseNbr(6) = "033"
        totalVerseNbr(7) = "020"
        totalVerseNbr(8) = "029"
        totalVerseNbr(9) = "037"
        totalVerseNbr(10) = "036"
        totalVerseNbr(11) = "021"
        totalVerseNbr(12) = "021"
        totalVerseNbr(13) = "025"
        totalVerseNbr(14) = "029"
        totalVerseNbr(15) = "038"
        totalVerseNbr(16) = "020"
        totalVerseNbr(17) = "041"
        totalVerseNbr(18) = "037"
        totalVerseNbr(19) = "037"
        totalVerseNbr(20) = "021"
        totalVerseNbr(21) = "026"
        totalVerseNbr(22) = "020"
        totalVerseNbr(23) = "037"
        totalVerseNbr(24) = "020"
        ' The last chapter ends at 030, giving 12025000 to 12025030.
        totalVerseNbr(25) = "030"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' The book label, book number and range fields were all written by this handler before
        ' this call.
        showHtmSelect()
    End Sub

    Public Sub TSButton13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton13.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        ' Works like the first book button, with book number 13 and 29 chapters.
        lblBook.Text = TSButton13.Text
        strBookNr = "13"
        ' Book 13 has 29 chapters. For chapter 6, the IDs are 13006000 to 13006081.
        totalChapNbr = 29
        ' Entering 30 or more falls back to chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "054"
        totalVerseNbr(2) = "055"
        totalVerseNbr(3) = "024"
        totalVerseNbr(4) = "043"
        totalVerseNbr(5) = "026"
        totalVerseNbr(6) = "081"
        totalVerseNbr(7) = "040"
        totalVerseNbr(8) = "040"
        totalVerseNbr(9) = "044"
        ' Chapter 10 ends at 014, so its range is 13010000 to 13010014.
        totalVerseNbr(10) = "014"
        totalVerseNbr(11) = "047"
        totalVerseNbr(12) = "040"
        totalVerseNbr(13) = "014"
        totalVerseNbr(14) = "017"
        totalVerseNbr(15) = "029"
        totalVerseNbr(16) = "043"
        totalVerseNbr(17) = "027"
        totalVerseNbr(18) = "017"
        totalVerseNbr(19) = "019"
        ' The leading zeros are required. Without them, chapter 20 would produce 130208 instead of
        ' 13020008.
        totalVerseNbr(20) = "008"
        totalVerseNbr(21) = "031"
        totalVerseNbr(22) = "019"
        totalVerseNbr(23) = "032"
        totalVerseNbr(24) = "031"
        totalVerseNbr(25) = "031"
        totalVerseNbr(26) = "032"
        totalVerseNbr(27) = "034"
        totalVerseNbr(28) = "021"
        totalVerseNbr(29) = "030"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' Called only when the input passed the numeric and lower-bound checks.
        showHtmSelect()
    End Sub

    Public Sub TSButton14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton14.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        ' Works like the first book button, with book number 14 and 36 chapters.
        lblBook.Text = TSButton14.Text
        strBookNr = "14"
        ' Book 14 has 36 chapters. For chapter 27, the IDs are 14027000 to 14027009.
        totalChapNbr = 36
        ' Entering 37 or more falls back to chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        ' Chapter 1 ends at 017, so its range is 14001000 to 14001017.
        totalVerseNbr(1) = "017"
        totalVerseNbr(2) = "018"
        totalVerseNbr(3) = "017"
        totalVerseNbr(4) = "022"
        totalVerseNbr(5) = "014"
        totalVerseNbr(6) = "042"
        totalVerseNbr(7) = "022"
        totalVerseNbr(8) = "018"
        totalVerseNbr(9) = "031"
        totalVerseNbr(10) = "019"
        totalVerseNbr(11) = "023"
        totalVerseNbr(12) = "016"
        totalVerseNbr(13) = "022"
        totalVerseNbr(14) = "015"
        totalVerseNbr(15) = "019"
        totalVerseNbr(16) = "014"
        totalVerseNbr(17) = "019"
        totalVerseNbr(18) = "034"
        totalVerseNbr(19) = "011"
        totalVerseNbr(20) = "037"
        totalVerseNbr(21) = "020"
        totalVerseNbr(22) = "012"
        totalVerseNbr(23) = "021"
        totalVerseNbr(24) = "027"
        totalVerseNbr(25) = "028"
        totalVerseNbr(26) = "023"
        totalVerseNbr(27) = "009"
        totalVerseNbr(28) = "027"
        totalVerseNbr(29) = "036"
        totalVerseNbr(30) = "027"
        totalVerseNbr(31) = "021"
        totalVerseNbr(32) = "033"
        totalVerseNbr(33) = "025"
        totalVerseNbr(34) = "033"
        totalVerseNbr(35) = "027"
        ' The last chapter ends at 023, giving 14036000 to 14036023.
        totalVerseNbr(36) = "023"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' The range is complete at this point, as in every handler in this file.
        showHtmSelect()
    End Sub
    Public Sub TSButton15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton15.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        ' Works like the first book button, with book number 15 and 10 chapters.
        lblBook.Text = TSButton15.Text
        strBookNr = "15"
        ' Book 15 has 10 chapters. For chapter 10, the two-digit input gets one zero, giving
        ' 15010000 to 15010044.
        totalChapNbr = 10
        ' Entering 11 or more falls back to chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "011"
        ' Chapter 2 ends at 070, so its range is 15002000 to 15002070.
        totalVerseNbr(2) = "070"
        totalVerseNbr(3) = "013"
        totalVerseNbr(4) = "024"
        totalVerseNbr(5) = "017"
        totalVerseNbr(6) = "022"
        totalVerseNbr(7) = "028"
        totalVerseNbr(8) = "036"
        totalVerseNbr(9) = "015"
        totalVerseNbr(10) = "044"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            ' For "3", two zeros are added, giving 15003000 to 15003013.
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        showHtmSelect()
    End Sub
    Public Sub TSButton16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton16.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        ' Works like the first book button, with book number 16 and 13 chapters.
        lblBook.Text = TSButton16.Text
        strBookNr = "16"
        ' Book 16 has 13 chapters. For chapter 7, the IDs are 16007000 to 16007073.
        totalChapNbr = 13
        ' Entering 14 or more falls back to chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        ' Chapter 1 ends at 011, so its range is 16001000 to 16001011.
        totalVerseNbr(1) = "011"
        totalVerseNbr(2) = "020"
        totalVerseNbr(3) = "032"
        totalVerseNbr(4) = "023"
        totalVerseNbr(5) = "019"
        totalVerseNbr(6) = "019"
        totalVerseNbr(7) = "073"
        totalVerseNbr(8) = "018"
        totalVerseNbr(9) = "038"
        totalVerseNbr(10) = "039"
        totalVerseNbr(11) = "036"
        totalVerseNbr(12) = "047"
        ' The last chapter ends at 031, giving 16013000 to 16013031.
        totalVerseNbr(13) = "031"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' Called only after validation and after both IDs are built.
        showHtmSelect()
    End Sub
    Public Sub TSButton17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton17.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        ' Works like the first book button, with book number 17 and 10 chapters.
        lblBook.Text = TSButton17.Text
        strBookNr = "17"
        ' Book 17 has 10 chapters. For chapter 10, the IDs are 17010000 to 17010003.
        totalChapNbr = 10
        ' Entering 11 or more falls back to chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        ' Chapter 1 ends at 022, so its range is 17001000 to 17001022.
        totalVerseNbr(1) = "022"
        totalVerseNbr(2) = "023"
        totalVerseNbr(3) = "015"
        totalVerseNbr(4) = "017"
        totalVerseNbr(5) = "014"
        totalVerseNbr(6) = "014"
        totalVerseNbr(7) = "010"
        totalVerseNbr(8) = "017"
        ' Chapter 9 ends at 032, giving 17009000 to 17009032.
        totalVerseNbr(9) = "032"
        totalVerseNbr(10) = "003"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        showHtmSelect()
    End Sub
    Public Sub TSButton18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton18.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        ' Works like the first book button, with book number 18 and 42 chapters.
        lblBook.Text = TSButton18.Text
        strBookNr = "18"
        ' Book 18 has 42 chapters. For chapter 31, the IDs are 18031000 to 18031040.
        totalChapNbr = 42
        ' Entering 43 or more falls back to chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "022"
        totalVerseNbr(2) = "013"
        totalVerseNbr(3) = "026"
        totalVerseNbr(4) = "021"
        totalVerseNbr(5) = "027"
        totalVerseNbr(6) = "030"
        totalVerseNbr(7) = "021"
        totalVerseNbr(8) = "022"
        totalVerseNbr(9) = "035"
        totalVerseNbr(10) = "022"
        totalVerseNbr(11) = "020"
        totalVerseNbr(12) = "025"
        totalVerseNbr(13) = "028"
        totalVerseNbr(14) = "022"
        totalVerseNbr(15) = "035"
        totalVerseNbr(16) = "022"
        totalVerseNbr(17) = "016"
        totalVerseNbr(18) = "021"
        totalVerseNbr(19) = "029"
        totalVerseNbr(20) = "029"
        totalVerseNbr(21) = "034"
        totalVerseNbr(22) = "030"
        totalVerseNbr(23) = "017"
        totalVerseNbr(24) = "025"
        ' Chapter 25 ends at 006, so its range is 18025000 to 18025006.
        totalVerseNbr(25) = "006"
        totalVerseNbr(26) = "014"
        totalVerseNbr(27) = "023"
        totalVerseNbr(28) = "028"
        totalVerseNbr(29) = "025"
        totalVerseNbr(30) = "031"
        totalVerseNbr(31) = "040"
        totalVerseNbr(32) = "022"
        totalVerseNbr(33) = "033"
        totalVerseNbr(34) = "037"
        totalVerseNbr(35) = "016"
        totalVerseNbr(36) = "033"
        totalVerseNbr(37) = "024"
        totalVerseNbr(38) = "041"
        totalVerseNbr(39) = "030"
        totalVerseNbr(40) = "024"
        totalVerseNbr(41) = "034"
        ' The last chapter ends at 017, giving 18042000 to 18042017.
        totalVerseNbr(42) = "017"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        inVerseIDmin = strBookNr + strChapterNr + "000"
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' The range for this book and chapter is set before this call.
        showHtmSelect()
    End Sub
    ''' <summary>
    ''' Works like the first book button, with book number 19 and a table of 150 chapters.
    ''' </summary>
    Public Sub TSButton19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton19.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub

        ElseIf ChapterNr.Text < 1 Then
            Exit Sub
        End If
        lblBook.Text = TSButton19.Text
        strBookNr = "19"
        ' Book 19 has 150 chapters, the only count here that needs three-digit chapter input.
        totalChapNbr = 150
        ' Entering 151 or more falls back to chapter 1.
        If ChapterNr.Text > totalChapNbr Then
            ' Typing 151 or more resets the box to 1, so the range becomes 19001000 to 19001006.
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If
        Dim totalVerseNbr() As String
        ' The table has 151 slots. Index 0 stays unused.
        ReDim Preserve totalVerseNbr(totalChapNbr)
        totalVerseNbr(1) = "006"
        totalVerseNbr(2) = "012"
        totalVerseNbr(3) = "008"
        totalVerseNbr(4) = "008"
        totalVerseNbr(5) = "012"
        totalVerseNbr(6) = "010"
        totalVerseNbr(7) = "017"
        totalVerseNbr(8) = "009"
        totalVerseNbr(9) = "020"
        totalVerseNbr(10) = "018"
        totalVerseNbr(11) = "007"
        totalVerseNbr(12) = "008"
        totalVerseNbr(13) = "006"
        totalVerseNbr(14) = "007"
        totalVerseNbr(15) = "005"
        totalVerseNbr(16) = "011"
        totalVerseNbr(17) = "015"
        totalVerseNbr(18) = "050"
        totalVerseNbr(19) = "014"
        totalVerseNbr(20) = "009"
        totalVerseNbr(21) = "013"
        totalVerseNbr(22) = "031"
        totalVerseNbr(23) = "006"
        totalVerseNbr(24) = "010"
        totalVerseNbr(25) = "022"
        totalVerseNbr(26) = "012"
        totalVerseNbr(27) = "014"
        totalVerseNbr(28) = "009"
        totalVerseNbr(29) = "011"
        totalVerseNbr(30) = "012"
        totalVerseNbr(31) = "024"
        totalVerseNbr(32) = "011"
        totalVerseNbr(33) = "022"
        totalVerseNbr(34) = "022"
        totalVerseNbr(35) = "028"
        totalVerseNbr(36) = "012"
        totalVerseNbr(37) = "040"
        totalVerseNbr(38) = "022"
        totalVerseNbr(39) = "013"
        totalVerseNbr(40) = "017"
        totalVerseNbr(41) = "013"
        totalVerseNbr(42) = "011"
        totalVerseNbr(43) = "005"
        totalVerseNbr(44) = "026"
        totalVerseNbr(45) = "017"
        totalVerseNbr(46) = "011"
        totalVerseNbr(47) = "009"
        totalVerseNbr(48) = "014"
        totalVerseNbr(49) = "020"
        totalVerseNbr(50) = "023"
        totalVerseNbr(51) = "019"
        totalVerseNbr(52) = "009"
        totalVerseNbr(53) = "006"
        totalVerseNbr(54) = "007"
        totalVerseNbr(55) = "023"
        totalVerseNbr(56) = "013"
        totalVerseNbr(57) = "011"
        totalVerseNbr(58) = "011"
        totalVerseNbr(59) = "017"
        totalVerseNbr(60) = "012"
        totalVerseNbr(61) = "008"
        totalVerseNbr(62) = "012"
        totalVerseNbr(63) = "011"
        totalVerseNbr(64) = "010"
        totalVerseNbr(65) = "013"
        totalVerseNbr(66) = "020"
        totalVerseNbr(67) = "007"
        totalVerseNbr(68) = "035"
        totalVerseNbr(69) = "036"
        totalVerseNbr(70) = "005"
        totalVerseNbr(71) = "024"
        totalVerseNbr(72) = "020"
        totalVerseNbr(73) = "028"
        totalVerseNbr(74) = "023"
        totalVerseNbr(75) = "010"
        totalVerseNbr(76) = "012"
        totalVerseNbr(77) = "020"
        totalVerseNbr(78) = "072"
        totalVerseNbr(79) = "013"
        totalVerseNbr(80) = "019"
        totalVerseNbr(81) = "016"
        totalVerseNbr(82) = "008"
        totalVerseNbr(83) = "018"
        totalVerseNbr(84) = "012"
        totalVerseNbr(85) = "013"
        totalVerseNbr(86) = "017"
        totalVerseNbr(87) = "007"
        totalVerseNbr(88) = "018"
        totalVerseNbr(89) = "052"
        totalVerseNbr(90) = "017"
        totalVerseNbr(91) = "016"
        totalVerseNbr(92) = "015"
        totalVerseNbr(93) = "005"
        totalVerseNbr(94) = "023"
        totalVerseNbr(95) = "011"
        totalVerseNbr(96) = "013"
        totalVerseNbr(97) = "012"
        totalVerseNbr(98) = "009"
        totalVerseNbr(99) = "009"
        totalVerseNbr(100) = "005"
        totalVerseNbr(101) = "008"
        totalVerseNbr(102) = "028"
        totalVerseNbr(103) = "022"
        totalVerseNbr(104) = "035"
        totalVerseNbr(105) = "045"
        totalVerseNbr(106) = "048"
        totalVerseNbr(107) = "043"
        totalVerseNbr(108) = "013"
        totalVerseNbr(109) = "031"
        totalVerseNbr(110) = "007"
        totalVerseNbr(111) = "010"
        totalVerseNbr(112) = "010"
        totalVerseNbr(113) = "009"
        totalVerseNbr(114) = "008"
        totalVerseNbr(115) = "018"
        totalVerseNbr(116) = "019"
        totalVerseNbr(117) = "002"
        totalVerseNbr(118) = "029"
        ' This is the one verse count that uses all three digits.
        totalVerseNbr(119) = "176"
        totalVerseNbr(120) = "007"
        totalVerseNbr(121) = "008"
        totalVerseNbr(122) = "009"
        totalVerseNbr(123) = "004"
        totalVerseNbr(124) = "008"
        totalVerseNbr(125) = "005"
        totalVerseNbr(126) = "006"
        totalVerseNbr(127) = "005"
        totalVerseNbr(128) = "006"
        totalVerseNbr(129) = "008"
        totalVerseNbr(130) = "008"
        totalVerseNbr(131) = "003"
        totalVerseNbr(132) = "018"
        totalVerseNbr(133) = "003"
        totalVerseNbr(134) = "003"
        totalVerseNbr(135) = "021"
        totalVerseNbr(136) = "026"
        totalVerseNbr(137) = "009"
        totalVerseNbr(138) = "008"
        totalVerseNbr(139) = "024"
        totalVerseNbr(140) = "013"
        totalVerseNbr(141) = "010"
        totalVerseNbr(142) = "007"
        totalVerseNbr(143) = "012"
        totalVerseNbr(144) = "015"
        totalVerseNbr(145) = "021"
        totalVerseNbr(146) = "010"
        totalVerseNbr(147) = "020"
        totalVerseNbr(148) = "014"
        totalVerseNbr(149) = "009"
        ' The last chapter ends at 006, giving 19150000 to 19150006.
        totalVerseNbr(150) = "006"

        ' Chapters 100 to 150 are already three characters and pass through unpadded.
        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            ' Two-digit input such as "23" becomes "023", so chapter 23 runs from 19023000 to
            ' 19023006.
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If
        ' For chapter 119, the IDs are 19119000 to 19119176. For chapter 5, the chapter field is
        ' padded to 005, giving 19005000 to 19005012.
        inVerseIDmin = strBookNr + strChapterNr + "000"
        ' For chapter 117, the last verse is 002, so the range is 19117000 to 19117002.
        inVerseIDmax = strBookNr + strChapterNr + totalVerseNbr(strChapterNr)
        ' Chapter input up to three digits long reaches this call with IDs of eight characters.
        showHtmSelect()
    End Sub

End Class
