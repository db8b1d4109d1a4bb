<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDoc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ContextMenu")
        Dim CutButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCut")
        Dim CopyButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCopy")
        Dim PasteButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPaste")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Select All")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuOutlining")
        Dim CutButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCut")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDoc))
        Dim CopyButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCopy")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PasteButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPaste")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Select All")
        PopupMenuTool3 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuOutlining")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnToggleOutlining")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCollapseAllOutlining")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnExpandAllOutlining")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnToggleOutlining")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCollapseAllOutlining")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnExpandAllOutlining")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Class List", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Event List", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Me._frmDoc_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.toolBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.RTB = New QWhale.Editor.SyntaxEdit(Me.components)
        Me._frmDoc_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmDoc_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmDoc_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.Parser1 = New QWhale.Syntax.Parser
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.cboClasses = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboEvents = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.tt = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.CsParser1 = New QWhale.Syntax.Parsers.CsParser
        Me.outlineTimer = New System.Windows.Forms.Timer(Me.components)
        Me.iml = New System.Windows.Forms.ImageList(Me.components)
        Me.VbParser1 = New QWhale.Syntax.Parsers.VbParser
        Me.qiTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.toolBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.cboClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_frmDoc_Toolbars_Dock_Area_Left
        '
        Me._frmDoc_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDoc_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmDoc_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmDoc_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDoc_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frmDoc_Toolbars_Dock_Area_Left.Name = "_frmDoc_Toolbars_Dock_Area_Left"
        Me._frmDoc_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 224)
        Me._frmDoc_Toolbars_Dock_Area_Left.ToolbarsManager = Me.toolBarMgr
        '
        'toolBarMgr
        '
        Me.toolBarMgr.DesignerFlags = 1
        Me.toolBarMgr.DockWithinContainer = Me
        Me.toolBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.toolBarMgr.HideToolbars = True
        Me.toolBarMgr.MdiMergeable = False
        Me.toolBarMgr.SaveSettings = True
        Me.toolBarMgr.SettingsKey = "frmDoc.toolBarMgr2"
        Me.toolBarMgr.ShowFullMenusDelay = 500
        Me.toolBarMgr.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        PopupMenuTool2.SharedProps.Caption = "ContextMenu"
        CutButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {CutButtonTool1, CopyButtonTool1, PasteButtonTool1, ButtonTool2, PopupMenuTool1})
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        CutButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance8
        CutButtonTool2.SharedProps.Caption = "Cut"
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        CopyButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance9
        CopyButtonTool2.SharedProps.Caption = "Copy"
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        PasteButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance10
        PasteButtonTool2.SharedProps.Caption = "Paste"
        ButtonTool3.SharedProps.Caption = "Select All"
        PopupMenuTool3.SharedProps.Caption = "Outlining"
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7})
        ButtonTool8.SharedProps.Caption = "Toggle Outlining Expansion"
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        ButtonTool9.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool9.SharedProps.Caption = "Collapse All"
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool4.SharedProps.Caption = "Expand All"
        Me.toolBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, CutButtonTool2, CopyButtonTool2, PasteButtonTool2, ButtonTool3, PopupMenuTool3, ButtonTool8, ButtonTool9, ButtonTool4})
        '
        'RTB
        '
        Me.RTB.BackColor = System.Drawing.Color.White
        Me.RTB.BorderStyle = QWhale.Common.EditBorderStyle.None
        Me.RTB.Braces.ClosingBraces = New Char() {Global.Microsoft.VisualBasic.ChrW(125)}
        Me.RTB.Braces.FontStyle = System.Drawing.FontStyle.Regular
        Me.RTB.Braces.OpenBraces = New Char() {Global.Microsoft.VisualBasic.ChrW(123)}
        Me.RTB.CodeCompletionChars = New Char(-1) {}
        Me.toolBarMgr.SetContextMenuUltra(Me.RTB, "ContextMenu")
        Me.RTB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RTB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RTB.Font = New System.Drawing.Font("Courier New", 10.0!)
        Me.RTB.Gutter.BrushColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.RTB.Gutter.Options = QWhale.Editor.GutterOptions.Elastic
        Me.RTB.IndentOptions = QWhale.Editor.TextSource.IndentOptions.None
        Me.RTB.LineSeparator.HighlightBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.RTB.Location = New System.Drawing.Point(0, 27)
        Me.RTB.Name = "RTB"
        Me.RTB.Outlining.AllowOutlining = True
        Me.RTB.Scrolling.Options = CType(((QWhale.Editor.ScrollingOptions.Right Or QWhale.Editor.ScrollingOptions.ScrollByHeight) _
                    Or QWhale.Editor.ScrollingOptions.ElasticLeftBound), QWhale.Editor.ScrollingOptions)
        Me.RTB.Size = New System.Drawing.Size(541, 197)
        Me.RTB.TabIndex = 4
        Me.RTB.Text = ""
        '
        '_frmDoc_Toolbars_Dock_Area_Right
        '
        Me._frmDoc_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDoc_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmDoc_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmDoc_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDoc_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(541, 0)
        Me._frmDoc_Toolbars_Dock_Area_Right.Name = "_frmDoc_Toolbars_Dock_Area_Right"
        Me._frmDoc_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 224)
        Me._frmDoc_Toolbars_Dock_Area_Right.ToolbarsManager = Me.toolBarMgr
        '
        '_frmDoc_Toolbars_Dock_Area_Top
        '
        Me._frmDoc_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDoc_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmDoc_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmDoc_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDoc_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmDoc_Toolbars_Dock_Area_Top.Name = "_frmDoc_Toolbars_Dock_Area_Top"
        Me._frmDoc_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(541, 0)
        Me._frmDoc_Toolbars_Dock_Area_Top.ToolbarsManager = Me.toolBarMgr
        '
        '_frmDoc_Toolbars_Dock_Area_Bottom
        '
        Me._frmDoc_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDoc_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmDoc_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmDoc_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDoc_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 224)
        Me._frmDoc_Toolbars_Dock_Area_Bottom.Name = "_frmDoc_Toolbars_Dock_Area_Bottom"
        Me._frmDoc_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(541, 0)
        Me._frmDoc_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.toolBarMgr
        '
        'Parser1
        '
        Me.Parser1.DefaultState = 0
        Me.Parser1.XmlScheme = resources.GetString("Parser1.XmlScheme")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.cboClasses)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboEvents)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.SplitContainer1.Size = New System.Drawing.Size(541, 27)
        Me.SplitContainer1.SplitterDistance = 270
        Me.SplitContainer1.TabIndex = 9
        '
        'cboClasses
        '
        Appearance26.Image = My.Resources.Resources._class
        Me.cboClasses.Appearance = Appearance26
        Me.cboClasses.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        Me.cboClasses.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboClasses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboClasses.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboClasses.Location = New System.Drawing.Point(3, 3)
        Me.cboClasses.Name = "cboClasses"
        Me.cboClasses.Size = New System.Drawing.Size(267, 22)
        Me.cboClasses.TabIndex = 14
        Me.cboClasses.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        UltraToolTipInfo1.ToolTipText = "Class List"
        Me.tt.SetUltraToolTip(Me.cboClasses, UltraToolTipInfo1)
        '
        'cboEvents
        '
        Appearance27.Image = My.Resources.Resources._event
        Me.cboEvents.Appearance = Appearance27
        Me.cboEvents.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboEvents.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboEvents.Location = New System.Drawing.Point(0, 3)
        Me.cboEvents.Name = "cboEvents"
        Me.cboEvents.Size = New System.Drawing.Size(264, 22)
        Me.cboEvents.TabIndex = 15
        Me.cboEvents.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        UltraToolTipInfo2.ToolTipText = "Event List"
        Me.tt.SetUltraToolTip(Me.cboEvents, UltraToolTipInfo2)
        '
        'tt
        '
        Me.tt.ContainingControl = Me
        Me.tt.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.Office2007
        '
        'CsParser1
        '
        Me.CsParser1.DefaultState = 0
        Me.CsParser1.Options = CType((QWhale.Syntax.SyntaxOptions.SmartIndent Or QWhale.Syntax.SyntaxOptions.CodeCompletion), QWhale.Syntax.SyntaxOptions)
        Me.CsParser1.UseScheme = True
        Me.CsParser1.XmlScheme = resources.GetString("CsParser1.XmlScheme")
        '
        'outlineTimer
        '
        Me.outlineTimer.Interval = 500
        '
        'iml
        '
        For i As Integer = 0 To 4 : Me.iml.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next
        Me.iml.TransparentColor = System.Drawing.Color.Transparent
        Me.iml.Images.SetKeyName(0, "listmembers_keyword.png")
        Me.iml.Images.SetKeyName(1, "listmembers_operator.png")
        Me.iml.Images.SetKeyName(2, "event.png")
        Me.iml.Images.SetKeyName(3, "listmembers_scriptname.png")
        Me.iml.Images.SetKeyName(4, "listmembers_targetname.png")
        '
        'VbParser1
        '
        Me.VbParser1.AutoIndentChars = New Char(-1) {}
        Me.VbParser1.CodeCompletionChars = New Char(-1) {}
        Me.VbParser1.CodeCompletionStopChars = New Char(-1) {}
        Me.VbParser1.DefaultState = 0
        Me.VbParser1.Options = CType(((QWhale.Syntax.SyntaxOptions.SmartIndent Or QWhale.Syntax.SyntaxOptions.CodeCompletion) _
                    Or QWhale.Syntax.SyntaxOptions.NotifyOnParse), QWhale.Syntax.SyntaxOptions)
        Me.VbParser1.UseScheme = True
        Me.VbParser1.XmlScheme = resources.GetString("VbParser1.XmlScheme")
        '
        'qiTimer
        '
        Me.qiTimer.Enabled = True
        Me.qiTimer.Interval = 500
        '
        'frmDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(541, 224)
        Me.Controls.Add(Me.RTB)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me._frmDoc_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmDoc_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmDoc_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmDoc_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmDoc"
        Me.Text = "frmDoc"
        CType(Me.toolBarMgr, System.Configuration.IPersistComponentSettings).LoadComponentSettings()
        CType(Me.toolBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.cboClasses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents toolBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmDoc_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDoc_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDoc_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDoc_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents RTB As QWhale.Editor.SyntaxEdit
    Friend WithEvents Parser1 As QWhale.Syntax.Parser
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tt As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents CsParser1 As QWhale.Syntax.Parsers.CsParser
    Friend WithEvents cboClasses As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboEvents As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents outlineTimer As System.Windows.Forms.Timer
    Friend WithEvents iml As System.Windows.Forms.ImageList
    Friend WithEvents VbParser1 As QWhale.Syntax.Parsers.VbParser
    Friend WithEvents qiTimer As System.Windows.Forms.Timer
End Class
