' Two toolbar handlers each select a book, check the chapter typed into ChapterNr, and turn it
' into a verse ID range. Each handler sets shared form fields (lblBook, strBookNr, totalChapNbr,
' strChapterNr, inVerseIDmin, inVerseIDmax), and only then calls showHtmSelect, which reads them,
' so that call must stay last. A private helper deletes the file named in filename and then clears
' that field.
Partial Public Class Browser
    Inherits System.Windows.Forms.Form


    Public Sub TSButton65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton65.Click

        ' Text that is not numeric, or a number below 1, exits before any shared field is changed.
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub
        End If

        If CDbl(ChapterNr.Text) < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton65.Text
        strBookNr = "65"
        totalChapNbr = 1

        ' Book 65 has one chapter, so any larger number is replaced by "1".
        If CDbl(ChapterNr.Text) > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        Dim MaxValueStr() As String
        ' The array is sized so that its index equals the chapter number; slot 0 is never filled.
        ReDim Preserve MaxValueStr(totalChapNbr)
        MaxValueStr(1) = "025"

        strChapterNr = ChapterNr.Text
        ' The chapter is padded to three digits so IDs have a fixed width, e.g. "7" becomes "007".
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' The padded text "001" is converted to the subscript 1.
        inVerseIDmax = strBookNr & strChapterNr & MaxValueStr(strChapterNr)
        showHtmSelect()

    End Sub

    Public Sub TSButton66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton66.Click
        If Not IsNumeric(ChapterNr.Text) Then
            Exit Sub
        End If

        If CDbl(ChapterNr.Text) < 1 Then
            Exit Sub
        End If


        lblBook.Text = TSButton66.Text
        strBookNr = "66"
        totalChapNbr = 22

        ' A chapter above 22, e.g. 30, becomes "1", and strChapterNr is rebuilt from that text
        ' below.
        If CDbl(ChapterNr.Text) > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        Dim MaxValueStr() As String
        ReDim Preserve MaxValueStr(totalChapNbr)

        MaxValueStr(1) = "020"
        MaxValueStr(2) = "029"
        MaxValueStr(3) = "022"
        MaxValueStr(4) = "011"
        MaxValueStr(5) = "014"
        MaxValueStr(6) = "017"
        MaxValueStr(7) = "017"
        MaxValueStr(8) = "013"
        MaxValueStr(9) = "021"
        MaxValueStr(10) = "011"
        MaxValueStr(11) = "019"
        MaxValueStr(12) = "017"
        MaxValueStr(13) = "018"
        MaxValueStr(14) = "020"
        MaxValueStr(15) = "008"
        MaxValueStr(16) = "021"
        MaxValueStr(17) = "018"
        MaxValueStr(18) = "024"
        MaxValueStr(19) = "021"
        MaxValueStr(20) = "015"
        MaxValueStr(21) = "027"
        MaxValueStr(22) = "021"

        strChapterNr = ChapterNr.Text
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If
        ' With chapter 7, the minimum is "66007000" and the maximum is "66007017".
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & MaxValueStr(strChapterNr)
        showHtmSelect()

    End Sub


    ''' <summary>
    ''' An empty filename does nothing, and a failed delete is swallowed and leaves filename set, so
    ''' a later call tries again.
    ''' </summary>
    Private Sub btnDeleteTempFile()


        If filename = "" Then
            Exit Sub
        End If
        Try
            System.IO.File.Delete(filename)
            filename = ""
        Catch ex As System.Exception

        End Try

    End Sub


End Class
