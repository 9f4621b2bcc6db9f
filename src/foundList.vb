''' <summary>
''' Lists the verses that hold seekVerse and/or seekVersePY. The matches also go to gstrVerseID,
''' gstrVerse and gstrVersePY from index 1, and seekMatchFlag is set to 1 when there is one.
''' </summary>
Public Class foundList

    Private Sub foundList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dsFound As DataSet = New DBTier().VerseSearch(seekVerse, seekVersePY)
        Dim i As Integer = 0
        Me.Text = "Found " & countTable & " verses"
        ReDim gstrVerseID(countTable)
        ReDim gstrVerse(countTable)
        ReDim gstrVersePY(countTable)
        For Each row As DataRow In dsFound.Tables("CUVPY").Rows
            i = i + 1
            gstrVerseID(i) = CStr(row("VerseID"))
            gstrVerse(i) = row("Verse")
            gstrVersePY(i) = row("VersePY")
            ' The VerseID is book, three-digit chapter and three-digit verse: "43003016" is 43 3:16.
            Dim n As Integer = Len(gstrVerseID(i))
            Dim lvi As ListViewItem = lvwFound.Items.Add(Mid(gstrVerseID(i), 1, n - 6) & " " & _
                CInt(Mid(gstrVerseID(i), n - 5, 3)) & ":" & CInt(Mid(gstrVerseID(i), n - 2, 3)))
            lvi.SubItems.Add(gstrVerse(i))
            lvi.SubItems.Add(gstrVersePY(i))
        Next
        If countTable > 0 Then
            seekMatchFlag = 1
        End If
    End Sub

End Class
