Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as the application framework does: its default Browser form is shown, and
''' Browser_Load reads the files beside the program, which here is the tests' output folder.
''' </summary>
Friend Module Program

    Friend ReadOnly Folder As String = Path.GetDirectoryName(GetType(Browser).Assembly.Location) & Path.DirectorySeparatorChar

    Friend ReadOnly Property Forms As Global.KJVCUVpyFREE.My.MyProject.MyForms
        Get
            Return Global.KJVCUVpyFREE.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Closes the windows a test left open, as an exit does, and starts the program anew with the
    ''' given bookmarks; lastStudy, where given, is written to LastStudy.xml first.
    ''' </summary>
    Friend Function Start(Optional ByVal lastStudy As String = Nothing, Optional ByVal simplified As Integer = 0, _
                          Optional ByVal bookMarks As String = "<BookMarks />") As Browser
        CloseAll()
        If lastStudy IsNot Nothing Then
            File.WriteAllText(Folder & "LastStudy.xml", "<InitParams><Param><isSimplifiedC>" & simplified & _
                "</isSimplifiedC><LastStudy>" & lastStudy & "</LastStudy></Param></InitParams>")
        End If
        File.WriteAllText(Folder & "BookMarks.xml", bookMarks)
        ' A new process starts with the view flags DBTier declares.
        DBTier.KJVOnOffFlag = 1
        DBTier.CUVOnOffFlag = 0
        DBTier.PaPYOnOffFlag = 0
        DBTier.pyOnOffFlag = 0
        DBTier.cwOnOffFlag = 0
        Forms.Browser.Show()
        Return Forms.Browser
    End Function

    ''' <summary>
    ''' Exits as a person would, by closing the windows; the Browser saves LastStudy.xml as it goes.
    ''' </summary>
    Friend Sub CloseAll()
        Forms.foundList = Nothing
        Forms.BookMarks = Nothing
        If Forms.m_Browser IsNot Nothing AndAlso Not Forms.m_Browser.IsDisposed Then
            Forms.m_Browser.Close()
        End If
    End Sub

    ''' <summary>
    ''' Raises a control's own event, as a key or mouse button would: OnKeyPress, OnMouseDown.
    ''' </summary>
    Friend Sub Raise(ByVal target As Object, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
    End Sub

    Friend Sub PressEnter(ByVal target As Object)
        Raise(target, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>
    ''' The cells of one column of the chapter list, row by row.
    ''' </summary>
    Friend Function Column(ByVal b As Browser, ByVal index As Integer) As String()
        Return b.lvwKJVCUVpy.Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(index).Text).ToArray()
    End Function

    Friend Function Headers(ByVal b As Browser) As String()
        Return b.lvwKJVCUVpy.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text).ToArray()
    End Function

    ''' <summary>
    ''' Points the program at a copy of the built database in a temporary folder, and gives its path.
    ''' </summary>
    Friend Function CopyOfTheDatabase() As String
        Dim database As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".mdb")
        File.Copy(Folder & "KJVCUVpy.mdb", database)
        DBTier.connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & database
        Return database
    End Function

    Private Declare Function readlink Lib "libc" (ByVal path As String, ByVal buffer As Byte(), ByVal size As IntPtr) As IntPtr

    ''' <summary>
    ''' How many of this process's open files are the given file, as Linux lists them in /proc/self/fd.
    ''' </summary>
    Friend Function OpenHandles(ByVal file As String) As Integer
        Dim buffer(4095) As Byte
        Return Directory.GetFiles("/proc/self/fd").Count(Function(fd) Text.Encoding.UTF8.GetString(buffer, 0, _
            Math.Max(0, CInt(readlink(fd, buffer, New IntPtr(buffer.Length))))) = file)
    End Function

End Module
