<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class foundList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvwFound = New System.Windows.Forms.ListView
        Me.colRef = New System.Windows.Forms.ColumnHeader
        Me.colVerse = New System.Windows.Forms.ColumnHeader
        Me.colVersePY = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'lvwFound
        '
        Me.lvwFound.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colRef, Me.colVerse, Me.colVersePY})
        Me.lvwFound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwFound.FullRowSelect = True
        Me.lvwFound.Name = "lvwFound"
        Me.lvwFound.TabIndex = 0
        Me.lvwFound.View = System.Windows.Forms.View.Details
        '
        'colRef
        '
        Me.colRef.Text = "Verse"
        Me.colRef.Width = 70
        '
        'colVerse
        '
        Me.colVerse.Text = "CUV"
        Me.colVerse.Width = 300
        '
        'colVersePY
        '
        Me.colVersePY.Text = "PinYin"
        Me.colVersePY.Width = 400
        '
        'foundList
        '
        Me.ClientSize = New System.Drawing.Size(784, 361)
        Me.Controls.Add(Me.lvwFound)
        Me.Name = "foundList"
        Me.Text = "Found"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvwFound As System.Windows.Forms.ListView
    Friend WithEvents colRef As System.Windows.Forms.ColumnHeader
    Friend WithEvents colVerse As System.Windows.Forms.ColumnHeader
    Friend WithEvents colVersePY As System.Windows.Forms.ColumnHeader
End Class
