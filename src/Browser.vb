Partial Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first. Every WithEvents control field below is Nothing until it
    ''' does, so any code added here must come after the call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when the finalizer runs. In that case other managed objects may
        ' already be finalized and must not be touched. components can also be Nothing, so both
        ' checks are needed before calling Dispose on it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This is always called, whatever the branch above did. The base Form disposes its child
        ' controls and releases the window handle, so skipping it would leak them.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The chapter's verses are listed here while the KJV is on. Code that fills it runs only
    ''' after InitializeComponent has created it.
    ''' </summary>
    Friend WithEvents lvwKJVCUVpy As System.Windows.Forms.ListView
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOnOffKJV As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPY As System.Windows.Forms.Button
    Friend WithEvents btnCUV As System.Windows.Forms.Button
    Friend WithEvents btnKJV As System.Windows.Forms.Button
    Friend WithEvents tsbWebSite1 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Field initializers run before the constructor body, so these strings already hold "" rather
    ''' than Nothing when InitializeComponent and any Load handler run. String methods called on
    ''' them therefore do not throw a NullReferenceException.
    ''' </summary>
    Dim tempPathString As String = ""
    Dim filename As String = ""
    ''' <summary>
    ''' Declared with Dim, so it is Private to this form, unlike the Friend controls above. One
    ''' XmlDocument is created per Browser instance when the form is constructed. It is shared by
    ''' every method of the form and holds no content until something loads into it.
    ''' </summary>
    Dim xmldoc As New System.Xml.XmlDocument
End Class
