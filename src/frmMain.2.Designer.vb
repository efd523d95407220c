Imports devDept.Eyeshot

Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents LiveLoadsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReinforcementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaterialAndLoadFactorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadDataAndParameterDefaultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReinforcingDefaultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ChangeReportTypeFaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents tbPipeProps As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbDesignConditions As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbLiveLoads As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbReinforcement As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tcWork As System.Windows.Forms.TabControl
    Friend WithEvents tpTextReport As System.Windows.Forms.TabPage
    Friend WithEvents rtfView As System.Windows.Forms.TextBox
    Friend WithEvents tslDesignCode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslCalcType As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslUnits As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LicensingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents tp3DRendering As System.Windows.Forms.TabPage
    Friend WithEvents es3DRendering As ViewportLayout
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuRecentFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MRUSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThreeEdgeBearingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbThreeEdgeBearing As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbProjectSettings As System.Windows.Forms.ToolStripButton

    Public Enum ZoomDirection As Integer
        None = 0
        Up = 1
        Down = 2
    End Enum

End Class
