Partial Class frmMain
    Inherits System.Windows.Forms.Form

	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
	Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel18 As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel19 As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel20 As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel21 As System.Windows.Forms.LinkLabel
	Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
	Friend WithEvents MenuItem81 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem82 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem83 As System.Windows.Forms.MenuItem
	Friend WithEvents ContextMenu3 As System.Windows.Forms.ContextMenu
	Friend WithEvents MenuItem84 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem85 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem86 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem87 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem88 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem89 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem99 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem100 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem101 As System.Windows.Forms.MenuItem
	Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
