Partial Class Browser
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSingAlong As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNearGod As System.Windows.Forms.ToolStripButton
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbManage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtCW As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSButton27 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton28 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton29 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton30 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton31 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton33 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton34 As System.Windows.Forms.ToolStripButton

End Class
