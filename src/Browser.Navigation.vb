' Handles the reading window's navigation: picking a chapter by typing or by first, previous, next
' and last buttons, opening saved bookmarks, showing help and web pages, and toggling pinyin.
' Every chapter change sets strBookNr and strChapterNr and then calls selectButton, which replays
' the click handler of the matching book button to draw the text. At load, the last study position
' and script flag are read from an XML file beside the assembly. When the form is disposed, both
' are written back to that file in the same book-plus-padded-chapter form.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Deployment.Application
Imports System.Xml

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    Private Sub ChapterNr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ChapterNr.KeyPress
        ' ChrW(13) is Enter, so only Enter triggers navigation. An empty box is ignored so that no
        ' book is redrawn with a blank chapter.
        If e.KeyChar = ChrW(13) Then
            If ChapterNr.Text = "" Then
                Exit Sub
            End If
            strChapterNr = ChapterNr.Text
            selectButton(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Maps the book number string "1" to "66" onto the click handler of the book button with that
    ''' number. That handler draws strChapterNr of that book. Any other value, such as "" or "67",
    ''' falls through every branch and nothing is drawn. The original sender is passed on, not the
    ''' book button itself.
    ''' </summary>
    Private Sub selectButton(sender As Object, e As Object)
        If strBookNr = "1" Then
            TSButton1_Click(sender, e)
        ElseIf strBookNr = "2" Then
            TSButton2_Click(sender, e)
        ElseIf strBookNr = "3" Then
            TSButton3_Click(sender, e)
        ElseIf strBookNr = "4" Then
            TSButton4_Click(sender, e)
        ElseIf strBookNr = "5" Then
            TSButton5_Click(sender, e)
        ElseIf strBookNr = "6" Then
            TSButton6_Click(sender, e)
        ElseIf strBookNr = "7" Then
            TSButton7_Click(sender, e)
        ElseIf strBookNr = "8" Then
            TSButton8_Click(sender, e)
        ElseIf strBookNr = "9" Then
            TSButton9_Click(sender, e)
        ElseIf strBookNr = "10" Then
            TSButton10_Click(sender, e)
        ElseIf strBookNr = "11" Then
            TSButton11_Click(sender, e)
        ElseIf strBookNr = "12" Then
            TSButton12_Click(sender, e)
        ElseIf strBookNr = "13" Then
            TSButton13_Click(sender, e)
        ElseIf strBookNr = "14" Then
            TSButton14_Click(sender, e)
        ElseIf strBookNr = "15" Then
            TSButton15_Click(sender, e)
        ElseIf strBookNr = "16" Then
            TSButton16_Click(sender, e)
        ElseIf strBookNr = "17" Then
            TSButton17_Click(sender, e)
        ElseIf strBookNr = "18" Then
            TSButton18_Click(sender, e)
        ElseIf strBookNr = "19" Then
            TSButton19_Click(sender, e)
        ElseIf strBookNr = "20" Then
            TSButton20_Click(sender, e)
        ElseIf strBookNr = "21" Then
            TSButton21_Click(sender, e)
        ElseIf strBookNr = "22" Then
            TSButton22_Click(sender, e)
        ElseIf strBookNr = "23" Then
            TSButton23_Click(sender, e)
        ElseIf strBookNr = "24" Then
            TSButton24_Click(sender, e)
        ElseIf strBookNr = "25" Then
            TSButton25_Click(sender, e)
        ElseIf strBookNr = "26" Then
            TSButton26_Click(sender, e)
        ElseIf strBookNr = "27" Then
            TSButton27_Click(sender, e)
        ElseIf strBookNr = "28" Then
            TSButton28_Click(sender, e)
        ElseIf strBookNr = "29" Then
            TSButton29_Click(sender, e)
        ElseIf strBookNr = "30" Then
            TSButton30_Click(sender, e)
        ElseIf strBookNr = "31" Then
            TSButton31_Click(sender, e)
        ElseIf strBookNr = "32" Then
            TSButton32_Click(sender, e)
        ElseIf strBookNr = "33" Then
            TSButton33_Click(sender, e)
        ElseIf strBookNr = "34" Then
            TSButton34_Click(sender, e)
        ElseIf strBookNr = "35" Then
            TSButton35_Click(sender, e)
        ElseIf strBookNr = "36" Then
            TSButton36_Click(sender, e)
        ElseIf strBookNr = "37" Then
            TSButton37_Click(sender, e)
        ElseIf strBookNr = "38" Then
            TSButton38_Click(sender, e)
        ElseIf strBookNr = "39" Then
            TSButton39_Click(sender, e)
        ElseIf strBookNr = "40" Then
            TSButton40_Click(sender, e)
        ElseIf strBookNr = "41" Then
            TSButton41_Click(sender, e)
        ElseIf strBookNr = "42" Then
            TSButton42_Click(sender, e)
        ElseIf strBookNr = "43" Then
            TSButton43_Click(sender, e)
        ElseIf strBookNr = "44" Then
            TSButton44_Click(sender, e)
        ElseIf strBookNr = "45" Then
            TSButton45_Click(sender, e)
        ElseIf strBookNr = "46" Then
            TSButton46_Click(sender, e)
        ElseIf strBookNr = "47" Then
            TSButton47_Click(sender, e)
        ElseIf strBookNr = "48" Then
            TSButton48_Click(sender, e)
        ElseIf strBookNr = "49" Then
            TSButton49_Click(sender, e)
        ElseIf strBookNr = "50" Then
            TSButton50_Click(sender, e)
        ElseIf strBookNr = "51" Then
            TSButton51_Click(sender, e)
        ElseIf strBookNr = "52" Then
            TSButton52_Click(sender, e)
        ElseIf strBookNr = "53" Then
            TSButton53_Click(sender, e)
        ElseIf strBookNr = "54" Then
            TSButton54_Click(sender, e)
        ElseIf strBookNr = "55" Then
            TSButton55_Click(sender, e)
        ElseIf strBookNr = "56" Then
            TSButton56_Click(sender, e)
        ElseIf strBookNr = "57" Then
            TSButton57_Click(sender, e)
        ElseIf strBookNr = "58" Then
            TSButton58_Click(sender, e)
        ElseIf strBookNr = "59" Then
            TSButton59_Click(sender, e)
        ElseIf strBookNr = "60" Then
            TSButton60_Click(sender, e)
        ElseIf strBookNr = "61" Then
            TSButton61_Click(sender, e)
        ElseIf strBookNr = "62" Then
            TSButton62_Click(sender, e)
        ElseIf strBookNr = "63" Then
            TSButton63_Click(sender, e)
        ElseIf strBookNr = "64" Then
            TSButton64_Click(sender, e)
        ElseIf strBookNr = "65" Then
            TSButton65_Click(sender, e)
        ElseIf strBookNr = "66" Then
            TSButton66_Click(sender, e)
        End If
    End Sub
    Private Sub tsbFirst_Click(sender As Object, e As EventArgs) Handles tsbFirst.Click
        strChapterNr = "1"
        ChapterNr.Text = "1"
        selectButton(sender, e)
    End Sub
    Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles tsbPrevious.Click
        ' Relies on implicit string-to-number conversion, so "5" becomes 4. Text that is not
        ' numeric throws InvalidCastException.
        ChapterNr.Text = ChapterNr.Text - 1
        strChapterNr = ChapterNr.Text
        ' The comparison with 0 is numeric. Going back from chapter "1" gives 0, which is clamped
        ' to "1", so the first chapter stays put.
        If strChapterNr <= 0 Then
            strChapterNr = "1"
            ChapterNr.Text = "1"
        End If
        selectButton(sender, e)
    End Sub
    Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles tsbNext.Click
        ' Same implicit conversion as tsbPrevious, so "5" becomes 6.
        ChapterNr.Text = ChapterNr.Text + 1
        strChapterNr = ChapterNr.Text
        ' Numeric comparison against totalChapNbr. With 21 chapters, Next from "21" gives 22,
        ' which is clamped back to "21".
        If ChapterNr.Text > totalChapNbr Then
            strChapterNr = CStr(totalChapNbr)
            ChapterNr.Text = CStr(totalChapNbr)
        End If
        selectButton(sender, e)
    End Sub

    Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles tsbLast.Click
        strChapterNr = CStr(totalChapNbr)
        ChapterNr.Text = CStr(totalChapNbr)
        selectButton(sender, e)
    End Sub

    Private Sub tsbManageBM_Click(sender As Object, e As EventArgs) Handles tsbManageBM.Click
        ' Show does not wait for the bookmark window to close. The toolbar is therefore rebuilt
        ' from the bookmarks file as it stands at this moment.
        BookMarks.Show()
        AddToolStripButtons()
    End Sub

    ''' <summary>
    ''' Loads the bookmarks file into xmldoc and puts one button per bookmark in ToolStrip3, the
    ''' left pane. Each button opens its book and chapter the way the navigation buttons do.
    ''' </summary>
    Public Sub AddToolStripButtons()
        ' Reloads from disk and clears ToolStrip3 first, so repeated calls replace the buttons
        ' instead of adding duplicates.
        xmldoc.Load(xmlBMPath)
        ToolStrip3.Items.Clear()
        For Each bm As XmlNode In xmldoc.SelectNodes("/BookMarks/BookMark")
            Dim tsb As New ToolStripButton(BookMarks.bookMarkCaption(bm))
            tsb.Tag = bm
            AddHandler tsb.Click, AddressOf tsbBookMark_Click
            ToolStrip3.Items.Add(tsb)
        Next
    End Sub

    Private Sub tsbBookMark_Click(sender As Object, e As EventArgs)
        ' Tag holds the XmlNode attached in AddToolStripButtons. A bookmark without a BookNr or
        ' Chapter child yields Nothing and throws here.
        Dim bm As XmlNode = sender.Tag
        strBookNr = bm("BookNr").InnerText
        ChapterNr.Text = bm("Chapter").InnerText
        strChapterNr = ChapterNr.Text
        selectButton(sender, e)
    End Sub
    ''' <summary>
    ''' Overwrites the whole last-study file with a single Param element, then closes the form.
    ''' </summary>
    Private Sub saveParams(inSimpFlag As Integer, inBCVid As String)
        Dim xmlWriter As New XmlTextWriter(xmlLSPath, System.Text.Encoding.UTF8)
        With xmlWriter
            .Formatting = System.Xml.Formatting.Indented
            .WriteStartDocument()
            .WriteStartElement("InitParams")
            .WriteStartElement("Param")
            .WriteElementString("isSimplifiedC", CStr(inSimpFlag))
            .WriteElementString("LastStudy", inBCVid)
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndDocument()
            .Flush()
            .Close()
        End With
        Me.Close()

    End Sub
    ''' <summary>
    ''' Walks the file as a stream and remembers the most recent element name, so each text node is
    ''' assigned to the element that encloses it. As a side effect it sets cfontSimpFlag. If an
    ''' element repeats, the last value wins. Setting XmlResolver to Nothing keeps the reader from
    ''' resolving any external reference the file might name.
    ''' </summary>
    Private Function getLastStudyID()
        Dim LastStudyElement = ""
        Dim xmlReader As New XmlTextReader(xmlLSPath)
        xmlReader.XmlResolver = Nothing
        xmlReader.MoveToContent()
        Dim elementName As String = ""
        While (xmlReader.Read())
            Select Case xmlReader.NodeType
                Case XmlNodeType.Element
                    elementName = xmlReader.Name
                Case XmlNodeType.Text
                    ' CInt throws if the stored flag is not numeric.
                    If elementName = "isSimplifiedC" Then cfontSimpFlag = CInt(xmlReader.Value)
                    If elementName = "LastStudy" Then
                        LastStudyElement = xmlReader.Value
                    End If
            End Select
        End While
        xmlReader.Close()
        Return LastStudyElement
    End Function

    ''' <summary>
    ''' The files the program reads and writes stand beside its own assembly. The window opens on
    ''' the book, chapter and script saved at the last exit: "43003" is book 43, chapter 3.
    ''' </summary>
    Private Sub Browser_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Every path below is built from this folder, so these assignments must run before
        ' getLastStudyID and AddToolStripButtons read the files.
        tempPathString = System.IO.Path.GetDirectoryName(GetType(Browser).Assembly.Location) & System.IO.Path.DirectorySeparatorChar
        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & tempPathString & "KJVCUVpy.mdb"
        xmlLSPath = tempPathString & "LastStudy.xml"
        xmlBMPath = tempPathString & "BookMarks.xml"
        helpPath = tempPathString & "Help.htm"
        ' Read before setBtnLang and the drawing calls, so cfontSimpFlag already holds the saved
        ' value when they run.
        Dim lastStudy As String = getLastStudyID()
        setBtnLang()
        btnKJV.Enabled = True
        btnCUV.Enabled = True
        btnPY.Enabled = True
        tsbManageBM.Enabled = True
        txtPY.Enabled = True
        txtCW.Enabled = True
        ' Mono sizes a ToolStripTextBox to its text, not its Size; this keeps the designer's width.
        txtPY.TextBox.MinimumSize = New Size(125, 0)
        txtCW.TextBox.MinimumSize = New Size(125, 0)
        tsbSeekVerses.Enabled = True
        AddToolStripButtons()
        ' Everything but the last three characters is the book. "43003" gives "43", and "1001"
        ' gives "1". A saved value shorter than three characters gives Mid a negative length,
        ' which throws.
        strBookNr = Mid(lastStudy, 1, Len(lastStudy) - 3)
        ' The last three characters pass through CInt, so "003" is shown as "3" and the zero
        ' padding does not reach the chapter box.
        ChapterNr.Text = CInt(Mid(lastStudy, Len(lastStudy) - 2))
        strChapterNr = ChapterNr.Text
        selectButton(sender, e)
    End Sub

    Private Sub tsbHelp_Click(sender As Object, e As EventArgs) Handles tsbHelp.Click
        ' The list view is hidden so that WebBrowser1, which gets the page, is what the user sees.
        ' Each link button below does the same.
        lvwKJVCUVpy.Hide()
        WebBrowser1.Url = New Uri(helpPath)
    End Sub


    Private Sub tsbUpgrade_Click(sender As Object, e As EventArgs) Handles tsbUpgrade.Click
        lvwKJVCUVpy.Hide()
        WebBrowser1.Url = New Uri("http://www.bibleapp.example/KJVpyBible/index.htm")
    End Sub

    Private Sub tsbContactUs_Click(sender As Object, e As EventArgs) Handles tsbContactUs.Click
        Const OUTLOOK = "Outlook.exe"
        Dim message = "mailto:contact@bibleapp.example"

        ' Prepare the start info for outlook and set file name (complete path not needed).
        Dim info As New ProcessStartInfo(OUTLOOK)

        ' Set file name: The email address for the 'mailto'-format.
        info.FileName = message

        ' Start the program.
        System.Diagnostics.Process.Start(info)

    End Sub


    Private Sub tsbSingAlong_Click(sender As Object, e As EventArgs) Handles tsbSingAlong.Click
        lvwKJVCUVpy.Hide()
        WebBrowser1.Url = New Uri("http://www.bibleapp.example/SingAlongWeb/index.htm")
    End Sub

    Private Sub tsbSelroRex_Click(sender As Object, e As EventArgs) Handles tsbSelroRex.Click
        lvwKJVCUVpy.Hide()
        WebBrowser1.Url = New Uri("http://www.bibleapp.example")
    End Sub

    Private Sub tsbManage_Click(sender As Object, e As EventArgs) Handles tsbManage.Click
        lvwKJVCUVpy.Hide()
        WebBrowser1.Url = New Uri("http://www.bibleapp.example/WebSites/index.htm")
    End Sub

    Private Sub tsbNearGod_Click(sender As Object, e As EventArgs) Handles tsbNearGod.Click
        lvwKJVCUVpy.Hide()
        WebBrowser1.Url = New Uri("http://www.bibleapp.example/NearGod/index.htm")
    End Sub
    Private Sub Browser_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Book and chapter are joined with no separator, the chapter padded to three digits, so
        ' book "43" and chapter "3" or "003" give "43003", as Browser_Load reads it.
        Dim strBCVid = strBookNr & strChapterNr.PadLeft(3, "0"c)
        saveParams(cfontSimpFlag, strBCVid)
    End Sub

    Private Sub tsbOnOffPY_Click(sender As Object, e As EventArgs) Handles tsbOnOffPY.Click
        lvwKJVCUVpy.Hide()
        ' Pinyin can only be toggled while cwOnOffFlag is 1. Otherwise the click just hides the
        ' list view.
        If cwOnOffFlag <> 1 Then Exit Sub
        ' Flips pyOnOffFlag and the button's colour and tooltip together, then redraws the current
        ' verse range inVerseIDmin to inVerseIDmax. The range is drawn without pinyin by
        ' showHtmNOpy or with it by showHtm.
        If pyOnOffFlag = 1 Then
            pyOnOffFlag = 0
            tsbOnOffPY.BackColor = Color.DarkGray
            tsbOnOffPY.ToolTipText = "Show PinYin"
            showHtmNOpy(inVerseIDmin, inVerseIDmax)
        Else
            pyOnOffFlag = 1
            tsbOnOffPY.BackColor = Color.Aquamarine
            tsbOnOffPY.ToolTipText = "Hide PinYin"
            showHtm(inVerseIDmin, inVerseIDmax)
        End If
    End Sub

End Class
