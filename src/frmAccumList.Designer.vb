<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccumList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccumList))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.tabGlobal = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lstGlobalLoc = New System.Windows.Forms.ListBox
        Me.lstGlobal = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabLocal = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstLocalLoc = New System.Windows.Forms.ListBox
        Me.lstLocal = New System.Windows.Forms.ListBox
        Me.cboClasses = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.btnOK = New System.Windows.Forms.Button
        Me.tabGlobal.SuspendLayout()
        Me.tabLocal.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabGlobal
        '
        Me.tabGlobal.Controls.Add(Me.Label5)
        Me.tabGlobal.Controls.Add(Me.Label6)
        Me.tabGlobal.Controls.Add(Me.lstGlobalLoc)
        Me.tabGlobal.Controls.Add(Me.lstGlobal)
        Me.tabGlobal.Controls.Add(Me.Label1)
        Me.tabGlobal.Location = New System.Drawing.Point(1, 22)
        Me.tabGlobal.Name = "tabGlobal"
        Me.tabGlobal.Size = New System.Drawing.Size(226, 260)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(137, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Location (line):"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(11, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Global accums:"
        '
        'lstGlobalLoc
        '
        Me.lstGlobalLoc.FormattingEnabled = True
        Me.lstGlobalLoc.IntegralHeight = False
        Me.lstGlobalLoc.Location = New System.Drawing.Point(140, 128)
        Me.lstGlobalLoc.Name = "lstGlobalLoc"
        Me.lstGlobalLoc.Size = New System.Drawing.Size(75, 125)
        Me.lstGlobalLoc.Sorted = False
        Me.lstGlobalLoc.TabIndex = 8
        '
        'lstGlobal
        '
        Me.lstGlobal.FormattingEnabled = True
        Me.lstGlobal.IntegralHeight = False
        Me.lstGlobal.Location = New System.Drawing.Point(11, 128)
        Me.lstGlobal.Name = "lstGlobal"
        Me.lstGlobal.Size = New System.Drawing.Size(123, 125)
        Me.lstGlobal.Sorted = True
        Me.lstGlobal.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(11, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 80)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Global accums are accums that keep their values through the script." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The" & _
            " following global accums have been found:"
        '
        'tabLocal
        '
        Me.tabLocal.Controls.Add(Me.Label4)
        Me.tabLocal.Controls.Add(Me.Label3)
        Me.tabLocal.Controls.Add(Me.lstLocalLoc)
        Me.tabLocal.Controls.Add(Me.lstLocal)
        Me.tabLocal.Controls.Add(Me.cboClasses)
        Me.tabLocal.Controls.Add(Me.Label2)
        Me.tabLocal.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabLocal.Name = "tabLocal"
        Me.tabLocal.Size = New System.Drawing.Size(226, 260)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(137, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Location (line):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(11, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Local accums:"
        '
        'lstLocalLoc
        '
        Me.lstLocalLoc.FormattingEnabled = True
        Me.lstLocalLoc.IntegralHeight = False
        Me.lstLocalLoc.Location = New System.Drawing.Point(140, 128)
        Me.lstLocalLoc.Name = "lstLocalLoc"
        Me.lstLocalLoc.Size = New System.Drawing.Size(75, 125)
        Me.lstLocalLoc.Sorted = False
        Me.lstLocalLoc.TabIndex = 4
        '
        'lstLocal
        '
        Me.lstLocal.FormattingEnabled = True
        Me.lstLocal.IntegralHeight = False
        Me.lstLocal.Location = New System.Drawing.Point(11, 128)
        Me.lstLocal.Name = "lstLocal"
        Me.lstLocal.Size = New System.Drawing.Size(123, 125)
        Me.lstLocal.Sorted = True
        Me.lstLocal.TabIndex = 3
        '
        'cboClasses
        '
        Me.cboClasses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClasses.FormattingEnabled = True
        Me.cboClasses.Location = New System.Drawing.Point(11, 79)
        Me.cboClasses.MaxDropDownItems = 16
        Me.cboClasses.Name = "cboClasses"
        Me.cboClasses.Size = New System.Drawing.Size(204, 21)
        Me.cboClasses.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(11, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(204, 67)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Local accums are accums that only keep their value within their current Class." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The " & _
            "following local accums have been found in the selected Class:"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.tabGlobal)
        Me.UltraTabControl1.Controls.Add(Me.tabLocal)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(228, 283)
        Me.UltraTabControl1.TabIndex = 0
        Me.UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowJustified
        UltraTab1.TabPage = Me.tabGlobal
        UltraTab1.Text = "Global"
        UltraTab2.TabPage = Me.tabLocal
        UltraTab2.Text = "Local"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(226, 260)
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(141, 293)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmAccumList
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(228, 328)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccumList"
        Me.Text = "Accum List"
        Me.tabGlobal.ResumeLayout(False)
        Me.tabGlobal.PerformLayout()
        Me.tabLocal.ResumeLayout(False)
        Me.tabLocal.PerformLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents tabGlobal As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabLocal As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboClasses As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstLocal As System.Windows.Forms.ListBox
    Friend WithEvents lstLocalLoc As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstGlobalLoc As System.Windows.Forms.ListBox
    Friend WithEvents lstGlobal As System.Windows.Forms.ListBox
End Class
