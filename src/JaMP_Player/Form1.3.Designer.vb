Namespace JaMP_Player
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvertSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopySelectedItemsToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSelectedItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents buttonSort As System.Windows.Forms.Button
    Friend WithEvents TestiTimer As System.Windows.Forms.Timer
    Friend WithEvents NotificationIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents NotificationMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TextBoxSearch As System.Windows.Forms.TextBox
    Friend WithEvents GotoTimer As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents URLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label_eq60 As System.Windows.Forms.Label
    Friend WithEvents Label_eq170 As System.Windows.Forms.Label
    Friend WithEvents VScrollBar_9 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_8 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_7 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_6 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_5 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_0 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_1 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_2 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_3 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_4 As System.Windows.Forms.VScrollBar
    Friend WithEvents Label_eq310 As System.Windows.Forms.Label
    Friend WithEvents Label_eq600 As System.Windows.Forms.Label
    Friend WithEvents Label_eq1000 As System.Windows.Forms.Label
    Friend WithEvents Label_eq3000 As System.Windows.Forms.Label
    Friend WithEvents Label_eq6000 As System.Windows.Forms.Label
    Friend WithEvents Label_eq12000 As System.Windows.Forms.Label
    Friend WithEvents Label_eq14000 As System.Windows.Forms.Label
    Friend WithEvents Label_eq16000 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupEQ As System.Windows.Forms.GroupBox
    Friend WithEvents buttonSwitchEQ As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents buttonHideEQ As System.Windows.Forms.Button
    Friend WithEvents GroupMC As System.Windows.Forms.GroupBox
    Friend WithEvents GroupPL As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents menuEQ As System.Windows.Forms.ContextMenuStrip

End Class
End Namespace
