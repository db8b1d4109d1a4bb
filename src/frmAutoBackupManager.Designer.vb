<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutoBackupManager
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
		Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar")
		Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOpen")
		Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnDelete")
		Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnDeleteAll")
		Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("FilterToolbar")
		Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("cboMapContainer")
		Dim ControlContainerTool2 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("calContainer")
		Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOpen")
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAutoBackupManager))
		Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnDelete")
		Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnDeleteAll")
		Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ContextMenu")
		Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOpen")
		Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnDelete")
		Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnDeleteAll")
		Dim ControlContainerTool3 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("cboMapContainer")
		Dim ControlContainerTool4 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("calContainer")
		Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
		Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
		Me.frmAutoBackupManager_Fill_Panel = New System.Windows.Forms.Panel
		Me.cal = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
		Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
		Me.UltraCalendarLook1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
		Me.cboMap = New System.Windows.Forms.ComboBox
		Me.lblNote = New System.Windows.Forms.Label
		Me.btnOK = New System.Windows.Forms.Button
		Me.list = New ETScript4.clsListView
		Me.colName = New System.Windows.Forms.ColumnHeader
		Me.colDate = New System.Windows.Forms.ColumnHeader
		Me.colSize = New System.Windows.Forms.ColumnHeader
		Me.iml = New System.Windows.Forms.ImageList(Me.components)
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me.ToolBarsManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me.frmAutoBackupManager_Fill_Panel.SuspendLayout()
		CType(Me.cal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ToolBarsManager, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'frmAutoBackupManager_Fill_Panel
		'
		Me.frmAutoBackupManager_Fill_Panel.Controls.Add(Me.cal)
		Me.frmAutoBackupManager_Fill_Panel.Controls.Add(Me.cboMap)
		Me.frmAutoBackupManager_Fill_Panel.Controls.Add(Me.lblNote)
		Me.frmAutoBackupManager_Fill_Panel.Controls.Add(Me.btnOK)
		Me.frmAutoBackupManager_Fill_Panel.Controls.Add(Me.list)
		Me.frmAutoBackupManager_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
		Me.frmAutoBackupManager_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.frmAutoBackupManager_Fill_Panel.Location = New System.Drawing.Point(0, 54)
		Me.frmAutoBackupManager_Fill_Panel.Name = "frmAutoBackupManager_Fill_Panel"
		Me.frmAutoBackupManager_Fill_Panel.Size = New System.Drawing.Size(472, 292)
		Me.frmAutoBackupManager_Fill_Panel.TabIndex = 0
		'
		'cal
		'
		Me.cal.BackColor = System.Drawing.SystemColors.Window
		Me.cal.CalendarInfo = Me.UltraCalendarInfo1
		Me.cal.CalendarLook = Me.UltraCalendarLook1
		DateButton2.Type = Infragistics.Win.UltraWinSchedule.DateButtonType.Today
		Me.cal.DateButtons.Add(DateButton1)
		Me.cal.DateButtons.Add(DateButton2)
		Me.cal.Location = New System.Drawing.Point(239, 44)
		Me.cal.Name = "cal"
		Me.cal.NonAutoSizeHeight = 21
		Me.cal.Size = New System.Drawing.Size(110, 21)
		Me.cal.SpinButtonsVisible = True
		Me.cal.TabIndex = 6
		'
		'UltraCalendarInfo1
		'
		Me.UltraCalendarInfo1.DataBindingsForAppointments.BindingContextControl = Me
		Me.UltraCalendarInfo1.DataBindingsForOwners.BindingContextControl = Me
		'
		'UltraCalendarLook1
		'
		Me.UltraCalendarLook1.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.Office2007
		'
		'cboMap
		'
		Me.cboMap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboMap.FormattingEnabled = True
		Me.cboMap.Location = New System.Drawing.Point(89, 95)
		Me.cboMap.Name = "cboMap"
		Me.cboMap.Size = New System.Drawing.Size(163, 21)
		Me.cboMap.TabIndex = 5
		'
		'lblNote
		'
		Me.lblNote.AutoSize = True
		Me.lblNote.Location = New System.Drawing.Point(12, 255)
		Me.lblNote.Name = "lblNote"
		Me.lblNote.Size = New System.Drawing.Size(282, 26)
		Me.lblNote.TabIndex = 4
		Me.lblNote.Text = "Note: Backup numbers are arbitrary and may change." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please do n" & _
			"ot rely on the number but use the date instead!"
		'
		'btnOK
		'
		Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnOK.Location = New System.Drawing.Point(386, 257)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(75, 23)
		Me.btnOK.TabIndex = 3
		Me.btnOK.Text = "OK"
		Me.btnOK.UseVisualStyleBackColor = True
		'
		'list
		'
		Me.list.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colDate, Me.colSize})
		Me.ToolBarsManager.SetContextMenuUltra(Me.list, "ContextMenu")
		Me.list.Dock = System.Windows.Forms.DockStyle.Top
		Me.list.FullRowSelect = True
		Me.list.HideSelection = False
		Me.list.Location = New System.Drawing.Point(0, 0)
		Me.list.MultiSelect = False
		Me.list.Name = "list"
		Me.list.Size = New System.Drawing.Size(472, 249)
		Me.list.SmallImageList = Me.iml
		Me.list.TabIndex = 2
		Me.list.UseCompatibleStateImageBehavior = False
		Me.list.View = System.Windows.Forms.View.Details
		'
		'colName
		'
		Me.colName.Text = "Name"
		Me.colName.Width = 163
		'
		'colDate
		'
		Me.colDate.Text = "Date"
		Me.colDate.Width = 139
		'
		'colSize
		'
		Me.colSize.Text = "Size"
		Me.colSize.Width = 96
		'
		'iml
		'
		Me.iml.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.iml.ImageSize = New System.Drawing.Size(16, 16)
		Me.iml.TransparentColor = System.Drawing.Color.Transparent
		'
		'_frmAutoBackupManager_Toolbars_Dock_Area_Left
		'
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 54)
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Left.Name = "_frmAutoBackupManager_Toolbars_Dock_Area_Left"
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 292)
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Left.ToolbarsManager = Me.ToolBarsManager
		'
		'ToolBarsManager
		'
		Me.ToolBarsManager.DesignerFlags = 1
		Me.ToolBarsManager.DockWithinContainer = Me
		Me.ToolBarsManager.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
		Me.ToolBarsManager.SaveSettings = True
		Me.ToolBarsManager.SaveSettingsFormat = Infragistics.Win.SaveSettingsFormat.XML
		Me.ToolBarsManager.SettingsKey = "frmAutoBackupManager.ToolBarsManager"
		Me.ToolBarsManager.ShowFullMenusDelay = 500
		Me.ToolBarsManager.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
		UltraToolbar1.DockedColumn = 0
		UltraToolbar1.DockedRow = 1
		ButtonTool1.InstanceProps.IsFirstInGroup = True
		ButtonTool2.InstanceProps.IsFirstInGroup = True
		UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3})
		UltraToolbar1.Text = "Toolbar"
		UltraToolbar2.DockedColumn = 0
		UltraToolbar2.DockedRow = 0
		ControlContainerTool1.InstanceProps.Width = 231
		ControlContainerTool2.InstanceProps.Width = 174
		UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ControlContainerTool1, ControlContainerTool2})
		UltraToolbar2.Text = "FilterToolbar"
		Me.ToolBarsManager.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
		Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
		ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance1
		ButtonTool4.SharedProps.Caption = "Open"
		ButtonTool4.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
		Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
		ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance2
		ButtonTool5.SharedProps.Caption = "Delete"
		ButtonTool5.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
		Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
		ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance3
		ButtonTool6.SharedProps.Caption = "Delete All"
		ButtonTool6.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
		PopupMenuTool1.SharedProps.Caption = "ContextMenu"
		PopupMenuTool1.SharedProps.ShowInCustomizer = False
		ButtonTool8.InstanceProps.IsFirstInGroup = True
		PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8, ButtonTool9})
		ControlContainerTool3.SharedProps.Caption = "Select map:"
		ControlContainerTool3.SharedProps.CustomizerCaption = "Select Map"
		ControlContainerTool3.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
		ControlContainerTool3.SharedProps.Width = 291
		ControlContainerTool4.SharedProps.AllowMultipleInstances = True
		ControlContainerTool4.SharedProps.Caption = "Filter date:"
		ControlContainerTool4.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
		ControlContainerTool4.SharedProps.Width = 174
		Me.ToolBarsManager.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool5, ButtonTool6, PopupMenuTool1, ControlContainerTool3, ControlContainerTool4})
		'
		'_frmAutoBackupManager_Toolbars_Dock_Area_Right
		'
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(472, 54)
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Right.Name = "_frmAutoBackupManager_Toolbars_Dock_Area_Right"
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 292)
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Right.ToolbarsManager = Me.ToolBarsManager
		'
		'_frmAutoBackupManager_Toolbars_Dock_Area_Top
		'
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Top.Name = "_frmAutoBackupManager_Toolbars_Dock_Area_Top"
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(472, 54)
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Top.ToolbarsManager = Me.ToolBarsManager
		'
		'_frmAutoBackupManager_Toolbars_Dock_Area_Bottom
		'
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 346)
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Bottom.Name = "_frmAutoBackupManager_Toolbars_Dock_Area_Bottom"
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(472, 0)
		Me._frmAutoBackupManager_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.ToolBarsManager
		'
		'frmAutoBackupManager
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(472, 346)
		Me.Controls.Add(Me.frmAutoBackupManager_Fill_Panel)
		Me.Controls.Add(Me._frmAutoBackupManager_Toolbars_Dock_Area_Left)
		Me.Controls.Add(Me._frmAutoBackupManager_Toolbars_Dock_Area_Right)
		Me.Controls.Add(Me._frmAutoBackupManager_Toolbars_Dock_Area_Top)
		Me.Controls.Add(Me._frmAutoBackupManager_Toolbars_Dock_Area_Bottom)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAutoBackupManager"
		Me.Text = "Auto-Backup Manager"
		Me.frmAutoBackupManager_Fill_Panel.ResumeLayout(False)
		Me.frmAutoBackupManager_Fill_Panel.PerformLayout()
		CType(Me.cal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ToolBarsManager, System.Configuration.IPersistComponentSettings).LoadComponentSettings()
		CType(Me.ToolBarsManager, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents list As ETScript4.clsListView
	Friend WithEvents ToolBarsManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAutoBackupManager_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAutoBackupManager_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAutoBackupManager_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAutoBackupManager_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAutoBackupManager_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents btnOK As Button
	Friend WithEvents lblNote As Label
	Friend WithEvents colName As ColumnHeader
	Friend WithEvents colDate As ColumnHeader
	Friend WithEvents colSize As ColumnHeader
	Friend WithEvents iml As ImageList
	Friend WithEvents cboMap As System.Windows.Forms.ComboBox
    Friend WithEvents cal As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraCalendarLook1 As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents UltraCalendarInfo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
End Class
