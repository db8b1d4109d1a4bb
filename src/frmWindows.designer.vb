<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWindows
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWindows))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MenuBar")
        Dim btnActivate As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnActivate")
        Dim btnSave As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSave")
        Dim btnClose As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnClose")
        Dim btnRefresh As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRefresh")
        Dim btnActivate1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnActivate")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim btnSave1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSave")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim btnClose1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnClose")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim btnRefresh1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRefresh")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.frmWindows_Fill_Panel = New System.Windows.Forms.Panel
        Me.btnOK = New System.Windows.Forms.Button
        Me.list = New ETScript4.clsListView
        Me.iml = New System.Windows.Forms.ImageList(Me.components)
        Me._frmWindows_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ToolBarsManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmWindows_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmWindows_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmWindows_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.frmWindows_Fill_Panel.SuspendLayout()
        CType(Me.ToolBarsManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmWindows_Fill_Panel
        '
        Me.frmWindows_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmWindows_Fill_Panel.Controls.Add(Me.btnOK)
        Me.frmWindows_Fill_Panel.Controls.Add(Me.list)
        Me.frmWindows_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmWindows_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmWindows_Fill_Panel.Location = New System.Drawing.Point(0, 28)
        Me.frmWindows_Fill_Panel.Name = "frmWindows_Fill_Panel"
        Me.frmWindows_Fill_Panel.Size = New System.Drawing.Size(399, 185)
        Me.frmWindows_Fill_Panel.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(296, 150)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(91, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'list
        '
        Me.list.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.list.FullRowSelect = True
        Me.list.HideSelection = False
        Me.list.Location = New System.Drawing.Point(12, 3)
        Me.list.MultiSelect = False
        Me.list.Name = "list"
        Me.list.Size = New System.Drawing.Size(375, 141)
        Me.list.SmallImageList = Me.iml
        Me.list.TabIndex = 0
        Me.list.UseCompatibleStateImageBehavior = False
        Me.list.View = System.Windows.Forms.View.Details
        '
        'iml
        '
        Me.iml.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.iml.TransparentColor = System.Drawing.Color.Transparent
        Me.iml.Images.SetKeyName(0, "window.png")
        '
        '_frmWindows_Toolbars_Dock_Area_Left
        '
        Me._frmWindows_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmWindows_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmWindows_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmWindows_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmWindows_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._frmWindows_Toolbars_Dock_Area_Left.Name = "_frmWindows_Toolbars_Dock_Area_Left"
        Me._frmWindows_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 185)
        Me._frmWindows_Toolbars_Dock_Area_Left.ToolbarsManager = Me.ToolBarsManager
        '
        'ToolBarsManager
        '
        Me.ToolBarsManager.DesignerFlags = 1
        Me.ToolBarsManager.DockWithinContainer = Me
        Me.ToolBarsManager.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.ToolBarsManager.SaveSettings = True
        Me.ToolBarsManager.SaveSettingsFormat = Infragistics.Win.SaveSettingsFormat.Xml
        Me.ToolBarsManager.SettingsKey = "frmWindows.ToolBarsManager"
        Me.ToolBarsManager.ShowFullMenusDelay = 500
        Me.ToolBarsManager.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        btnActivate.InstanceProps.IsFirstInGroup = True
        btnRefresh.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {btnActivate, btnSave, btnClose, btnRefresh})
        UltraToolbar1.Text = "MenuBar"
        Me.ToolBarsManager.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        btnActivate1.SharedProps.AppearancesSmall.Appearance = Appearance5
        btnActivate1.SharedProps.Caption = "&Activate"
        btnActivate1.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        btnSave1.SharedProps.AppearancesSmall.Appearance = Appearance6
        btnSave1.SharedProps.Caption = "&Save"
        btnSave1.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        btnClose1.SharedProps.AppearancesSmall.Appearance = Appearance7
        btnClose1.SharedProps.Caption = "&Close"
        btnClose1.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        btnRefresh1.SharedProps.AppearancesSmall.Appearance = Appearance8
        btnRefresh1.SharedProps.Caption = "&Refresh"
        btnRefresh1.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Me.ToolBarsManager.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {btnActivate1, btnSave1, btnClose1, btnRefresh1})
        '
        '_frmWindows_Toolbars_Dock_Area_Right
        '
        Me._frmWindows_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmWindows_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmWindows_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmWindows_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmWindows_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(399, 28)
        Me._frmWindows_Toolbars_Dock_Area_Right.Name = "_frmWindows_Toolbars_Dock_Area_Right"
        Me._frmWindows_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 185)
        Me._frmWindows_Toolbars_Dock_Area_Right.ToolbarsManager = Me.ToolBarsManager
        '
        '_frmWindows_Toolbars_Dock_Area_Top
        '
        Me._frmWindows_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmWindows_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmWindows_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmWindows_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmWindows_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmWindows_Toolbars_Dock_Area_Top.Name = "_frmWindows_Toolbars_Dock_Area_Top"
        Me._frmWindows_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(399, 28)
        Me._frmWindows_Toolbars_Dock_Area_Top.ToolbarsManager = Me.ToolBarsManager
        '
        '_frmWindows_Toolbars_Dock_Area_Bottom
        '
        Me._frmWindows_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmWindows_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmWindows_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmWindows_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmWindows_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 213)
        Me._frmWindows_Toolbars_Dock_Area_Bottom.Name = "_frmWindows_Toolbars_Dock_Area_Bottom"
        Me._frmWindows_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(399, 0)
        Me._frmWindows_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.ToolBarsManager
        '
        'frmWindows
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(399, 213)
        Me.Controls.Add(Me.frmWindows_Fill_Panel)
        Me.Controls.Add(Me._frmWindows_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmWindows_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmWindows_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmWindows_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWindows"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Windows"
        Me.frmWindows_Fill_Panel.ResumeLayout(False)
        CType(Me.ToolBarsManager, System.Configuration.IPersistComponentSettings).LoadComponentSettings()
        CType(Me.ToolBarsManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents list As ETScript4.clsListView
    Friend WithEvents ToolBarsManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmWindows_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmWindows_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmWindows_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmWindows_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmWindows_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents iml As System.Windows.Forms.ImageList
End Class
