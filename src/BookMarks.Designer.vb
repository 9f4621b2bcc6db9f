<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BookMarks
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
        Me.lstBookMarks = New System.Windows.Forms.ListBox
        Me.lblChapID = New System.Windows.Forms.Label
        Me.txtChapID = New System.Windows.Forms.TextBox
        Me.lblVerseID = New System.Windows.Forms.Label
        Me.txtVerseID = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstBookMarks
        '
        Me.lstBookMarks.Location = New System.Drawing.Point(12, 12)
        Me.lstBookMarks.Name = "lstBookMarks"
        Me.lstBookMarks.Size = New System.Drawing.Size(260, 160)
        Me.lstBookMarks.TabIndex = 0
        '
        'lblChapID
        '
        Me.lblChapID.Location = New System.Drawing.Point(12, 184)
        Me.lblChapID.Name = "lblChapID"
        Me.lblChapID.Size = New System.Drawing.Size(50, 20)
        Me.lblChapID.TabIndex = 1
        Me.lblChapID.Text = "Chapter"
        '
        'txtChapID
        '
        Me.txtChapID.Location = New System.Drawing.Point(64, 182)
        Me.txtChapID.Name = "txtChapID"
        Me.txtChapID.Size = New System.Drawing.Size(40, 20)
        Me.txtChapID.TabIndex = 2
        '
        'lblVerseID
        '
        Me.lblVerseID.Location = New System.Drawing.Point(116, 184)
        Me.lblVerseID.Name = "lblVerseID"
        Me.lblVerseID.Size = New System.Drawing.Size(40, 20)
        Me.lblVerseID.TabIndex = 3
        Me.lblVerseID.Text = "Verse"
        '
        'txtVerseID
        '
        Me.txtVerseID.Location = New System.Drawing.Point(158, 182)
        Me.txtVerseID.Name = "txtVerseID"
        Me.txtVerseID.Size = New System.Drawing.Size(40, 20)
        Me.txtVerseID.TabIndex = 4
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(12, 214)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(97, 214)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Delete"
        '
        'BookMarks
        '
        Me.ClientSize = New System.Drawing.Size(284, 249)
        Me.Controls.Add(Me.lstBookMarks)
        Me.Controls.Add(Me.lblChapID)
        Me.Controls.Add(Me.txtChapID)
        Me.Controls.Add(Me.lblVerseID)
        Me.Controls.Add(Me.txtVerseID)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Name = "BookMarks"
        Me.Text = "Book Marks"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstBookMarks As System.Windows.Forms.ListBox
    Friend WithEvents lblChapID As System.Windows.Forms.Label
    Friend WithEvents txtChapID As System.Windows.Forms.TextBox
    Friend WithEvents lblVerseID As System.Windows.Forms.Label
    Friend WithEvents txtVerseID As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
End Class
