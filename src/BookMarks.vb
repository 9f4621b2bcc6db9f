''' <summary>
''' Keeps the bookmarks in the XML file at xmlBMPath: BookMarks holds one BookMark per entry, with
''' BookNr (as strBookNr holds it), Book (the caption of lblBook), Chapter and Verse.
''' </summary>
Public Class BookMarks

    Dim xmldoc As New System.Xml.XmlDocument

    ''' <summary>
    ''' The caption of a bookmark, shown in this list and on its button in the Browser's left pane.
    ''' </summary>
    Friend Shared Function bookMarkCaption(ByVal bm As System.Xml.XmlNode) As String
        Return bm("Book").InnerText & " " & bm("Chapter").InnerText & ":" & bm("Verse").InnerText
    End Function

    Private Sub BookMarks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        showBookMarks()
    End Sub

    Private Sub showBookMarks()
        xmldoc.Load(xmlBMPath)
        lstBookMarks.Items.Clear()
        For Each bm As System.Xml.XmlNode In xmldoc.SelectNodes("/BookMarks/BookMark")
            lstBookMarks.Items.Add(bookMarkCaption(bm))
        Next
    End Sub

    ''' <summary>
    ''' Adds the book shown in the Browser with the typed chapter and verse.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If txtChapID.Text = "" Then
            Exit Sub
        End If
        Dim names() As String = {"BookNr", "Book", "Chapter", "Verse"}
        Dim values() As String = {strBookNr, Browser.lblBook.Text, txtChapID.Text, txtVerseID.Text}
        Dim bm As System.Xml.XmlNode = xmldoc.DocumentElement.AppendChild(xmldoc.CreateElement("BookMark"))
        For i As Integer = 0 To names.Length - 1
            bm.AppendChild(xmldoc.CreateElement(names(i))).InnerText = values(i)
        Next
        saveBookMarks()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lstBookMarks.SelectedIndex < 0 Then
            Exit Sub
        End If
        xmldoc.DocumentElement.RemoveChild(xmldoc.SelectNodes("/BookMarks/BookMark")(lstBookMarks.SelectedIndex))
        saveBookMarks()
    End Sub

    Private Sub saveBookMarks()
        xmldoc.Save(xmlBMPath)
        showBookMarks()
        Browser.AddToolStripButtons()
    End Sub

End Class
