Namespace My
    ''' <summary>
    ''' The application framework's Main starts here: the Browser window is the main form.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.KJVCUVpyFREE.Browser
        End Sub
    End Class
End Namespace
