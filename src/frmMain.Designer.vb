Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("FileBrowserToolBar")
        Dim _btnOpen As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOpen")
        Dim _btnRename As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRename")
        Dim _btnDelete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnDelete")
        Dim _btnRefresh As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRefresh")
        Dim UltraToolbar3 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("WorkspaceToolbar")
        Dim _btnAddDirectory As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnAddDirectory")
        Dim _btnRemoveDirectory As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRemoveDirectory")
        Dim _btnOpen2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOpen")
        Dim _btnOpen_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim _btnRename2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRename")
        Dim _btnRename_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnDelete2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnDelete")
        Dim _btnDelete_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnRefresh2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRefresh")
        Dim _btnRefresh_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _ContextMenu As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ContextMenu")
        Dim _btnOpen3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOpen")
        Dim _btnRename3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRename")
        Dim _btnDelete3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnDelete")
        Dim _btnAddDirectory2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnAddDirectory")
        Dim _btnAddDirectory_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnRemoveDirectory2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRemoveDirectory")
        Dim _btnRemoveDirectory_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar4 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar")
        Dim _btnSelectBSP As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSelectBSP")
        Dim _txtFilter_1 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("txtFilter")
        Dim _cboFilter_1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboFilter")
        Dim _btnFilter_1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnFilter")
        Dim _txtFilter As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("txtFilter")
        Dim _cboFilter As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboFilter")
        Dim UltraToolbar7 As Infragistics.Win.UltraWinToolbars.UltraToolbar
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim _btnFilter As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnFilter")
        Dim _btnFilter_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnSelectBSP2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSelectBSP")
        UltraToolbar7 = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MainMenu")
        Dim _mnuFile_4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuFile")
        Dim _mnuEdit_4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuEdit")
        Dim _mnuView_4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuView")
        Dim _mnuTools_4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuTools")
        Dim _mnuWindow_4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuWindow")
        Dim _mnuHelp_4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuHelp")
        UltraToolbar2 = New Infragistics.Win.UltraWinToolbars.UltraToolbar("FileToolBar")
        Dim _btnNew_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnNew")
        Dim _btnOpen_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOpen")
        Dim _btnSave_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSave")
        Dim _btnSaveAll_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSaveAll")
        Dim _btnCut_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCut")
        Dim _btnCopy_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCopy")
        Dim _btnPaste_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPaste")
        Dim _btnFindReplace_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnFindReplace")
        Dim _btnGoTo_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnGoTo")
        Dim _btnUndo_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUndo")
        Dim _btnRedo_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRedo")
        Dim _btnFormatSel_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnFormatSel")
        Dim _btnComment_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnComment")
        Dim _btnUncomment_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUncomment")
        Dim _btnIndent_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnIndent")
        Dim _btnUnindent_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUnindent")
        Dim _btnToggleBM_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnToggleBM")
        Dim _btnToggleOutlining_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnToggleOutlining")
        Dim _btnSplit_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSplit")
        Dim _btnNew_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnNew")
        Dim _btnNew_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnOpen_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOpen")
        Dim _btnOpen_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnSave_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSave")
        Dim _btnSave_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnSaveAs_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSaveAs")
        Dim _btnSaveAs_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnSaveAll_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSaveAll")
        Dim _btnSaveAll_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnClose_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnClose")
        Dim _btnClose_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnExit_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnExit")
        Dim _mnuFile_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuFile")
        Dim _btnNew_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnNew")
        Dim _btnOpen_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOpen")
        Dim _mnuRecentFiles_9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuRecentFiles")
        Dim _btnSave_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSave")
        Dim _btnSaveAs_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSaveAs")
        Dim _btnSaveAll_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSaveAll")
        Dim _btnSaveAsTemplate_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSaveAsTemplate")
        Dim _btnClose_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnClose")
        Dim _btnRevertToBackup_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRevertToBackup")
        Dim _btnLock_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnLock")
        Dim _btnUnlock_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUnlock")
        Dim _btnViewLog_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnViewLog")
        Dim _btnExit_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnExit")
        Dim _mnuEdit_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuEdit")
        Dim _btnUndo_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUndo")
        Dim _btnRedo_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRedo")
        Dim _btnCut_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCut")
        Dim _btnCopy_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCopy")
        Dim _btnPaste_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPaste")
        Dim _btnFindReplace_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnFindReplace")
        Dim _btnGoTo_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnGoTo")
        Dim _btnSelectAll_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSelectAll")
        Dim _mnuInsert_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuInsert")
        Dim _mnuAdvanced_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuAdvanced")
        Dim _mnuBookMarks_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuBookMarks")
        Dim _mnuOutlining_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuOutlining")
        Dim _mnuIntelliSense_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuIntelliSense")
        Dim _mnuClassesEvents_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuClassesEvents")
        Dim _mnuTools_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuTools")
        Dim _btnAccumList_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnAccumList")
        Dim _btnBracketCount_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnBracketCount")
        Dim _btnAutoBackupManager_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnAutoBackupManager")
        Dim _btnCustomize_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCustomize")
        Dim _btnOptions_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOptions")
        Dim _mnuWindow_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuWindow")
        Dim _btnSplit_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSplit")
        Dim _btnCloseAll_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCloseAll")
        Dim _btnResetWindowLayout_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnResetWindowLayout")
        Dim _MDIWindowListTool_8 As Infragistics.Win.UltraWinToolbars.MdiWindowListTool = New Infragistics.Win.UltraWinToolbars.MdiWindowListTool("MDIWindowListTool")
        Dim _btnWindows_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnWindows")
        Dim _btnCut_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCut")
        Dim _btnCut_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnCopy_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCopy")
        Dim _btnCopy_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnPaste_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPaste")
        Dim _btnPaste_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnSelectAll_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSelectAll")
        Dim _btnFindReplace_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnFindReplace")
        Dim _btnFindReplace_9_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnGoTo_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnGoTo")
        Dim _btnGoTo_9_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _mnuRecentFiles_11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuRecentFiles")
        Dim _btnRecentFile_1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_1")
        Dim _btnRecentFile_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_2")
        Dim _btnRecentFile_3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_3")
        Dim _btnRecentFile_4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_4")
        Dim _btnRecentFile_5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_5")
        Dim _btnRecentFile_6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_6")
        Dim _btnRecentFile_7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_7")
        Dim _btnRecentFile_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_8")
        Dim _btnRecentFile_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_9")
        Dim _btnRecentFile_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_10")
        Dim _btnClearRecentFiles_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnClearRecentFiles")
        Dim _btnSaveAsTemplate_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSaveAsTemplate")
        Dim _btnViewLog_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnViewLog")
        Dim _btnUndo_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUndo")
        Dim _btnUndo_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnRedo_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRedo")
        Dim _btnRedo_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnInsertDate_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnInsertDate")
        Dim _btnInsertMapname_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnInsertMapname")
        Dim _mnuView_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuView")
        Dim _btnViewKeywords_8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("btnViewKeywords", "")
        Dim _btnFileBrowser_8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("btnFileBrowser", "")
        Dim _btnViewEntityList_8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("btnViewEntityList", "")
        Dim _btnViewErrorList_8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("btnViewErrorList", "")
        Dim _btnViewQuickFind_8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("btnViewQuickFind", "")
        Dim _mnuBookMarks_11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuBookMarks")
        Dim _btnToggleBM_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnToggleBM")
        Dim _btnNextBM_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnNextBM")
        Dim _btnPrevBM_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPrevBM")
        Dim _btnClearAllBM_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnClearAllBM")
        Dim _btnBracketCount_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnBracketCount")
        Dim _btnBracketCount_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnComment_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnComment")
        Dim _btnComment_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnUncomment_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUncomment")
        Dim _btnUncomment_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnIndent_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnIndent")
        Dim _btnIndent_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnUnindent_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUnindent")
        Dim _btnUnindent_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnConvertToLowercase_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnConvertToLowercase")
        Dim _btnConvertToLowercase_8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnAutoBackupManager_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnAutoBackupManager")
        Dim _btnTools_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnTools")
        Dim _btnCloseAll_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCloseAll")
        Dim _btnCloseAll_11_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnOptions_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnOptions")
        Dim _btnViewKeywords_9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("btnViewKeywords", "")
        Dim _btnViewKeywords_9_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnViewErrorList_10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("btnViewErrorList", "")
        Dim _btnViewErrorList_10_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnViewQuickFind_10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("btnViewQuickFind", "")
        Dim _btnViewQuickFind_10_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnWindows_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnWindows")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim MDIWindowListTool1 As Infragistics.Win.UltraWinToolbars.MdiWindowListTool = New Infragistics.Win.UltraWinToolbars.MdiWindowListTool("MDIWindowListTool")
        Dim _MDIWindowListTool_9 As Infragistics.Win.UltraWinToolbars.MdiWindowListTool = New Infragistics.Win.UltraWinToolbars.MdiWindowListTool("MDIWindowListTool")
        Dim _btnRecentFile_1_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_1")
        Dim _btnRecentFile_2_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_2")
        Dim _btnRecentFile_3_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_3")
        Dim _btnRecentFile_4_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_4")
        Dim _btnRecentFile_5_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_5")
        Dim _btnRecentFile_6_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_6")
        Dim _btnRecentFile_7_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_7")
        Dim _btnRecentFile_8_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_8")
        Dim _btnRecentFile_9_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_9")
        Dim _btnRecentFile_10_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRecentFile_10")
        Dim _btnClearRecentFiles_9_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnClearRecentFiles")
        Dim _btnRevertToBackup_9_2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnRevertToBackup")
        Dim _btnToggleBM_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnToggleBM")
        Dim _btnToggleBM_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnClearAllBM_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnClearAllBM")
        Dim _btnClearAllBM_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnNextBM_10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnNextBM")
        Dim _btnNextBM_10_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnPrevBM_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPrevBM")
        Dim _btnPrevBM_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnFileBrowser_12 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("btnFileBrowser", "")
        Dim _btnFileBrowser_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnInsertComment_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnInsertComment")
        Dim _btnSplit_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnSplit")
        Dim _btnSplit_11_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnResetWindowLayout_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnResetWindowLayout")
        Dim _mnuIntelliSense_11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuIntelliSense")
        Dim _btnListMembers_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnListMembers")
        Dim _btnParameterInfo_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnParameterInfo")
        Dim _btnCompleteKeyword_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCompleteKeyword")
        Dim _btnListMembers_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnListMembers")
        Dim _btnListMembers_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnQuickInfo_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnQuickInfo")
        Dim _btnQuickInfo_11_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnCompleteKeyword_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCompleteKeyword")
        Dim _btnCompleteKeyword_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _mnuInsert_11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuInsert")
        Dim _btnInsertDate_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnInsertDate")
        Dim _btnInsertMapname_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnInsertMapname")
        Dim _btnInsertComment_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnInsertComment")
        Dim _mnuAdvanced_11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuAdvanced")
        Dim _btnFormatDoc_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnFormatDoc")
        Dim _btnFormatSel_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnFormatSel")
        Dim _btnTabifySel_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnTabifySel")
        Dim _btnUntabifySel_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUntabifySel")
        Dim _btnViewWhitespace_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnViewWhitespace")
        Dim _btnWordwrap_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnWordwrap")
        Dim _btnComment_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnComment")
        Dim _btnUncomment_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUncomment")
        Dim _btnIndent_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnIndent")
        Dim _btnUnindent_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUnindent")
        Dim _btnConvertToLowercase_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnConvertToLowercase")
        Dim _btnNextClass_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnNextClass")
        Dim _btnNextClass_11_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnPrevClass_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPrevClass")
        Dim _btnPrevClass_11_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnViewEntityList_10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("btnViewEntityList", "")
        Dim _btnViewEntityList_10_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnNextEvent_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnNextEvent")
        Dim _btnNextEvent_11_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnPrevEvent_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPrevEvent")
        Dim _btnPrevEvent_11_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnLock_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnLock")
        Dim _btnLock_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnUnlock_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUnlock")
        Dim _btnUnlock_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnAccumList_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnAccumList")
        Dim _btnFormatDoc_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnFormatDoc")
        Dim _btnFormatDoc_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnFormatSel_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnFormatSel")
        Dim _btnFormatSel_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnViewWhitespace_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnViewWhitespace")
        Dim _btnViewWhitespace_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnWordwrap_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnWordwrap")
        Dim _btnWordwrap_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _mnuClassesEvents_11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuClassesEvents")
        Dim _btnNextClass_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnNextClass")
        Dim _btnPrevClass_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPrevClass")
        Dim _btnNextEvent_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnNextEvent")
        Dim _btnPrevEvent_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnPrevEvent")
        Dim _btnTabifySel_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnTabifySel")
        Dim _btnUntabifySel_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnUntabifySel")
        Dim _mnuOutlining_11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuOutlining")
        Dim _btnToggleOutlining_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnToggleOutlining")
        Dim _btnCollapseAllOutlining_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCollapseAllOutlining")
        Dim _btnExpandAllOutlining_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnExpandAllOutlining")
        Dim _btnToggleOutlining_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnToggleOutlining")
        Dim _btnToggleOutlining_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnCollapseAllOutlining_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCollapseAllOutlining")
        Dim _btnCollapseAllOutlining_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnExpandAllOutlining_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnExpandAllOutlining")
        Dim _btnExpandAllOutlining_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnParameterInfo_12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnParameterInfo")
        Dim _btnParameterInfo_12_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _btnCustomize_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnCustomize")
        Dim _mnuHelp_8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuHelp")
        Dim _btnAbout_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnAbout")
        Dim _btnReadme_8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnReadme")
        Dim _btnAbout_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnAbout")
        Dim _btnReadme_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("btnReadme")
        Dim DockableGroupPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedRight, New System.Guid("b0fe2410-805a-44c5-a300-e20cc517e071"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("2f6dd464-302d-4e1c-8584-9bd04ce2388c"), _
                    New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("b0fe2410-805a-44c5-a300-e20cc517e071"), -1)
        Dim DockableControlPane2 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("f71f1b93-8a94-49d4-9b2d-59ffdad0568b"), _
                    New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("b0fe2410-805a-44c5-a300-e20cc517e071"), -1)
        Dim DockableGroupPane2 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedBottom, New System.Guid("112d17f8-6f8d-4ffb-b95b-9b680e8cabed"))
        Dim DockableControlPane3 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("4a6d8140-2724-4df0-a365-bb8cf4642538"), _
                    New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("112d17f8-6f8d-4ffb-b95b-9b680e8cabed"), -1)
        Dim DockableControlPane4 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("c93daf11-ae1c-4ddc-9aca-4198bfdc2664"), _
                    New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("112d17f8-6f8d-4ffb-b95b-9b680e8cabed"), -1)
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel2_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Me.ScriptRefPanel = New System.Windows.Forms.Panel
        Me.tvScriptRef = New System.Windows.Forms.TreeView
        Me.pnlScriptRefText = New System.Windows.Forms.Panel
        Me.txtSC_Descr = New System.Windows.Forms.TextBox
        Me.lblSC_Descr = New System.Windows.Forms.Label
        Me.txtSC_Usage = New System.Windows.Forms.TextBox
        Me.lblSC_Usage = New System.Windows.Forms.Label
        Me.FileBrowserPanel = New System.Windows.Forms.Panel
        Me.tvFileBrowser = New System.Windows.Forms.TreeView
        Me.imlFileBrowser = New System.Windows.Forms.ImageList(Me.components)
        Me._FileBrowserPanel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.FileBrowserToolBar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FileBrowserPanel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FileBrowserPanel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FileBrowserPanel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.lvwErrorList = New ETScript4.clsListView
        Me.colType = New System.Windows.Forms.ColumnHeader
        Me.colTime = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.imlErrorList = New System.Windows.Forms.ImageList(Me.components)
        Me.EntityPanel = New System.Windows.Forms.Panel
        Me.lstEntities = New ETScript4.clsListView
        Me.colScriptname = New System.Windows.Forms.ColumnHeader
        Me.colTargetname = New System.Windows.Forms.ColumnHeader
        Me.colClassname = New System.Windows.Forms.ColumnHeader
        Me._EntityPanel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.EntityListToolBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._EntityPanel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._EntityPanel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._EntityPanel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.toolBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.tabAccumList = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabBraceCount = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.MdiManager = New Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager(Me.components)
        Me.DockManager = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmMainUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me._frmMain_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmMain_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmMain_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmMain_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.tt = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.abTimer = New System.Windows.Forms.Timer(Me.components)
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.DockableWindow3 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.WindowDockingArea2 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.DockableWindow4 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.ScriptRefPanel.SuspendLayout()
        Me.pnlScriptRefText.SuspendLayout()
        Me.FileBrowserPanel.SuspendLayout()
        CType(Me.FileBrowserToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EntityPanel.SuspendLayout()
        CType(Me.EntityListToolBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.toolBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MdiManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.DockableWindow3.SuspendLayout()
        Me.WindowDockingArea2.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.DockableWindow4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ScriptRefPanel
        '
        Me.ScriptRefPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ScriptRefPanel.Controls.Add(Me.tvScriptRef)
        Me.ScriptRefPanel.Controls.Add(Me.pnlScriptRefText)
        Me.ScriptRefPanel.Location = New System.Drawing.Point(0, 18)
        Me.ScriptRefPanel.Name = "ScriptRefPanel"
        Me.ScriptRefPanel.Size = New System.Drawing.Size(254, 402)
        Me.ScriptRefPanel.TabIndex = 71
        '
        'tvScriptRef
        '
        Me.tvScriptRef.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvScriptRef.Location = New System.Drawing.Point(0, 0)
        Me.tvScriptRef.Name = "tvScriptRef"
        Me.tvScriptRef.Size = New System.Drawing.Size(254, 274)
        Me.tvScriptRef.TabIndex = 1
        '
        'pnlScriptRefText
        '
        Me.pnlScriptRefText.Controls.Add(Me.txtSC_Descr)
        Me.pnlScriptRefText.Controls.Add(Me.lblSC_Descr)
        Me.pnlScriptRefText.Controls.Add(Me.txtSC_Usage)
        Me.pnlScriptRefText.Controls.Add(Me.lblSC_Usage)
        Me.pnlScriptRefText.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlScriptRefText.Location = New System.Drawing.Point(0, 274)
        Me.pnlScriptRefText.Name = "pnlScriptRefText"
        Me.pnlScriptRefText.Size = New System.Drawing.Size(254, 128)
        Me.pnlScriptRefText.TabIndex = 2
        '
        'txtSC_Descr
        '
        Me.txtSC_Descr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSC_Descr.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.txtSC_Descr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSC_Descr.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSC_Descr.Location = New System.Drawing.Point(3, 82)
        Me.txtSC_Descr.Multiline = True
        Me.txtSC_Descr.Name = "txtSC_Descr"
        Me.txtSC_Descr.ReadOnly = True
        Me.txtSC_Descr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSC_Descr.Size = New System.Drawing.Size(248, 41)
        Me.txtSC_Descr.TabIndex = 3
        '
        'lblSC_Descr
        '
        Me.lblSC_Descr.AutoSize = True
        Me.lblSC_Descr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSC_Descr.Location = New System.Drawing.Point(3, 66)
        Me.lblSC_Descr.Name = "lblSC_Descr"
        Me.lblSC_Descr.Size = New System.Drawing.Size(75, 13)
        Me.lblSC_Descr.TabIndex = 2
        Me.lblSC_Descr.Text = "Description:"
        '
        'txtSC_Usage
        '
        Me.txtSC_Usage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSC_Usage.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.txtSC_Usage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSC_Usage.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSC_Usage.Location = New System.Drawing.Point(3, 19)
        Me.txtSC_Usage.Multiline = True
        Me.txtSC_Usage.Name = "txtSC_Usage"
        Me.txtSC_Usage.ReadOnly = True
        Me.txtSC_Usage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSC_Usage.Size = New System.Drawing.Size(248, 41)
        Me.txtSC_Usage.TabIndex = 1
        '
        'lblSC_Usage
        '
        Me.lblSC_Usage.AutoSize = True
        Me.lblSC_Usage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSC_Usage.Location = New System.Drawing.Point(3, 3)
        Me.lblSC_Usage.Name = "lblSC_Usage"
        Me.lblSC_Usage.Size = New System.Drawing.Size(47, 13)
        Me.lblSC_Usage.TabIndex = 0
        Me.lblSC_Usage.Text = "Usage:"
        '
        'FileBrowserPanel
        '
        Me.FileBrowserPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.FileBrowserPanel.Controls.Add(Me.tvFileBrowser)
        Me.FileBrowserPanel.Controls.Add(Me._FileBrowserPanel_Toolbars_Dock_Area_Left)
        Me.FileBrowserPanel.Controls.Add(Me._FileBrowserPanel_Toolbars_Dock_Area_Right)
        Me.FileBrowserPanel.Controls.Add(Me._FileBrowserPanel_Toolbars_Dock_Area_Top)
        Me.FileBrowserPanel.Controls.Add(Me._FileBrowserPanel_Toolbars_Dock_Area_Bottom)
        Me.FileBrowserPanel.Location = New System.Drawing.Point(0, 18)
        Me.FileBrowserPanel.Name = "FileBrowserPanel"
        Me.FileBrowserPanel.Size = New System.Drawing.Size(254, 402)
        Me.FileBrowserPanel.TabIndex = 72
        '
        'tvFileBrowser
        '
        Me.FileBrowserToolBar.SetContextMenuUltra(Me.tvFileBrowser, "ContextMenu")
        Me.tvFileBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFileBrowser.HideSelection = False
        Me.tvFileBrowser.ImageIndex = 0
        Me.tvFileBrowser.ImageList = Me.imlFileBrowser
        Me.tvFileBrowser.Location = New System.Drawing.Point(0, 56)
        Me.tvFileBrowser.Name = "tvFileBrowser"
        Me.tvFileBrowser.SelectedImageIndex = 0
        Me.tvFileBrowser.Size = New System.Drawing.Size(254, 346)
        Me.tvFileBrowser.TabIndex = 0
        '
        'imlFileBrowser
        '
        Me.imlFileBrowser.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlFileBrowser.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlFileBrowser.TransparentColor = System.Drawing.Color.Transparent
        '
        '_FileBrowserPanel_Toolbars_Dock_Area_Left
        '
        Me._FileBrowserPanel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FileBrowserPanel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FileBrowserPanel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FileBrowserPanel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FileBrowserPanel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 56)
        Me._FileBrowserPanel_Toolbars_Dock_Area_Left.Name = "_FileBrowserPanel_Toolbars_Dock_Area_Left"
        Me._FileBrowserPanel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 346)
        Me._FileBrowserPanel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.FileBrowserToolBar
        '
        'FileBrowserToolBar
        '
        Me.FileBrowserToolBar.DesignerFlags = 1
        Me.FileBrowserToolBar.DockWithinContainer = Me.FileBrowserPanel
        Me.FileBrowserToolBar.SaveSettings = True
        Me.FileBrowserToolBar.SaveSettingsFormat = Infragistics.Win.SaveSettingsFormat.Xml
        Me.FileBrowserToolBar.SettingsKey = "frmMain.FileBrowserToolBar2"
        Me.FileBrowserToolBar.ShowFullMenusDelay = 500
        Me.FileBrowserToolBar.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        _btnDelete.InstanceProps.IsFirstInGroup = True
        _btnRefresh.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnOpen, _btnRename, _btnDelete, _btnRefresh})
        UltraToolbar1.Text = "FileBrowserToolBar"
        UltraToolbar3.DockedColumn = 0
        UltraToolbar3.DockedRow = 1
        UltraToolbar3.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnAddDirectory, _btnRemoveDirectory})
        UltraToolbar3.Text = "WorkspaceToolbar"
        Me.FileBrowserToolBar.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar3})
        _btnOpen_Appearance.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        _btnOpen2.SharedProps.AppearancesSmall.Appearance = _btnOpen_Appearance
        _btnOpen2.SharedProps.Caption = "Open"
        _btnRename_Appearance.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        _btnRename2.SharedProps.AppearancesSmall.Appearance = _btnRename_Appearance
        _btnRename2.SharedProps.Caption = "Rename"
        _btnDelete_Appearance.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        _btnDelete2.SharedProps.AppearancesSmall.Appearance = _btnDelete_Appearance
        _btnDelete2.SharedProps.Caption = "Delete"
        _btnRefresh_Appearance.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        _btnRefresh2.SharedProps.AppearancesSmall.Appearance = _btnRefresh_Appearance
        _btnRefresh2.SharedProps.Caption = "Refresh"
        _ContextMenu.SharedProps.Caption = "ContextMenu"
        _ContextMenu.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnOpen3, _btnRename3, _btnDelete3})
        _btnAddDirectory_Appearance.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        _btnAddDirectory2.SharedProps.AppearancesSmall.Appearance = _btnAddDirectory_Appearance
        _btnAddDirectory2.SharedProps.Caption = "Add Directory"
        _btnAddDirectory2.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        _btnRemoveDirectory_Appearance.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        _btnRemoveDirectory2.SharedProps.AppearancesSmall.Appearance = _btnRemoveDirectory_Appearance
        _btnRemoveDirectory2.SharedProps.Caption = "Remove Directory"
        _btnRemoveDirectory2.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Me.FileBrowserToolBar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnOpen2, _btnRename2, _btnDelete2, _btnRefresh2, _ContextMenu, _btnAddDirectory2, _btnRemoveDirectory2})
        '
        '_FileBrowserPanel_Toolbars_Dock_Area_Right
        '
        Me._FileBrowserPanel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FileBrowserPanel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FileBrowserPanel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FileBrowserPanel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FileBrowserPanel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(254, 56)
        Me._FileBrowserPanel_Toolbars_Dock_Area_Right.Name = "_FileBrowserPanel_Toolbars_Dock_Area_Right"
        Me._FileBrowserPanel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 346)
        Me._FileBrowserPanel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.FileBrowserToolBar
        '
        '_FileBrowserPanel_Toolbars_Dock_Area_Top
        '
        Me._FileBrowserPanel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FileBrowserPanel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FileBrowserPanel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FileBrowserPanel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FileBrowserPanel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FileBrowserPanel_Toolbars_Dock_Area_Top.Name = "_FileBrowserPanel_Toolbars_Dock_Area_Top"
        Me._FileBrowserPanel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(254, 56)
        Me._FileBrowserPanel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.FileBrowserToolBar
        '
        '_FileBrowserPanel_Toolbars_Dock_Area_Bottom
        '
        Me._FileBrowserPanel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FileBrowserPanel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FileBrowserPanel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FileBrowserPanel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FileBrowserPanel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 402)
        Me._FileBrowserPanel_Toolbars_Dock_Area_Bottom.Name = "_FileBrowserPanel_Toolbars_Dock_Area_Bottom"
        Me._FileBrowserPanel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(254, 0)
        Me._FileBrowserPanel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.FileBrowserToolBar
        '
        'lvwErrorList
        '
        Me.lvwErrorList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colType, Me.colTime, Me.colDescription})
        Me.lvwErrorList.FullRowSelect = True
        Me.lvwErrorList.GridLines = True
        Me.lvwErrorList.HideSelection = False
        Me.lvwErrorList.Location = New System.Drawing.Point(0, 18)
        Me.lvwErrorList.MultiSelect = False
        Me.lvwErrorList.Name = "lvwErrorList"
        Me.lvwErrorList.Size = New System.Drawing.Size(527, 112)
        Me.lvwErrorList.SmallImageList = Me.imlErrorList
        Me.lvwErrorList.TabIndex = 63
        Me.lvwErrorList.UseCompatibleStateImageBehavior = False
        Me.lvwErrorList.View = System.Windows.Forms.View.Details
        '
        'colType
        '
        Me.colType.Text = "Type"
        '
        'colTime
        '
        Me.colTime.Text = "Time"
        Me.colTime.Width = 117
        '
        'colDescription
        '
        Me.colDescription.Text = "Description"
        Me.colDescription.Width = 442
        '
        'imlErrorList
        '
        Me.imlErrorList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlErrorList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlErrorList.TransparentColor = System.Drawing.Color.Transparent
        '
        'EntityPanel
        '
        Me.EntityPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.EntityPanel.Controls.Add(Me.lstEntities)
        Me.EntityPanel.Controls.Add(Me._EntityPanel_Toolbars_Dock_Area_Left)
        Me.EntityPanel.Controls.Add(Me._EntityPanel_Toolbars_Dock_Area_Right)
        Me.EntityPanel.Controls.Add(Me._EntityPanel_Toolbars_Dock_Area_Top)
        Me.EntityPanel.Controls.Add(Me._EntityPanel_Toolbars_Dock_Area_Bottom)
        Me.EntityPanel.Location = New System.Drawing.Point(0, 18)
        Me.EntityPanel.Name = "EntityPanel"
        Me.EntityPanel.Size = New System.Drawing.Size(527, 112)
        Me.EntityPanel.TabIndex = 86
        '
        'lstEntities
        '
        Me.lstEntities.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colScriptname, Me.colTargetname, Me.colClassname})
        Me.lstEntities.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstEntities.FullRowSelect = True
        Me.lstEntities.GridLines = True
        Me.lstEntities.HideSelection = False
        Me.lstEntities.Location = New System.Drawing.Point(0, 28)
        Me.lstEntities.MultiSelect = False
        Me.lstEntities.Name = "lstEntities"
        Me.lstEntities.Size = New System.Drawing.Size(527, 84)
        Me.lstEntities.TabIndex = 85
        Me.lstEntities.UseCompatibleStateImageBehavior = False
        Me.lstEntities.View = System.Windows.Forms.View.Details
        '
        'colScriptname
        '
        Me.colScriptname.Text = "Scriptname"
        Me.colScriptname.Width = 156
        '
        'colTargetname
        '
        Me.colTargetname.Text = "Targetname"
        Me.colTargetname.Width = 170
        '
        'colClassname
        '
        Me.colClassname.Text = "Type"
        Me.colClassname.Width = 170
        '
        '_EntityPanel_Toolbars_Dock_Area_Left
        '
        Me._EntityPanel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._EntityPanel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._EntityPanel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._EntityPanel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._EntityPanel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._EntityPanel_Toolbars_Dock_Area_Left.Name = "_EntityPanel_Toolbars_Dock_Area_Left"
        Me._EntityPanel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 84)
        Me._EntityPanel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.EntityListToolBarMgr
        '
        'EntityListToolBarMgr
        '
        Me.EntityListToolBarMgr.DesignerFlags = 1
        Me.EntityListToolBarMgr.DockWithinContainer = Me.EntityPanel
        Me.EntityListToolBarMgr.LockToolbars = True
        Me.EntityListToolBarMgr.SaveSettings = True
        Me.EntityListToolBarMgr.SaveSettingsFormat = Infragistics.Win.SaveSettingsFormat.Xml
        Me.EntityListToolBarMgr.SettingsKey = "frmMain.EntityListToolBarMgr2"
        Me.EntityListToolBarMgr.ShowFullMenusDelay = 500
        Me.EntityListToolBarMgr.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar4.DockedColumn = 0
        UltraToolbar4.DockedRow = 0
        _btnSelectBSP.InstanceProps.IsFirstInGroup = True
        _txtFilter_1.InstanceProps.IsFirstInGroup = True
        UltraToolbar4.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnSelectBSP, _txtFilter_1, _cboFilter_1, _btnFilter_1})
        UltraToolbar4.Text = "Toolbar"
        Me.EntityListToolBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar4})
        _txtFilter.SharedProps.Caption = "Filter"
        _txtFilter.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        _txtFilter.SharedProps.Width = 150
        _cboFilter.Text = "Scriptname"
        ValueListItem4.DataValue = "Scriptname"
        ValueListItem4.DisplayText = "Scriptname"
        ValueListItem5.DataValue = "Targetname"
        ValueListItem5.DisplayText = "Targetname"
        ValueListItem6.DataValue = "Type"
        ValueListItem6.DisplayText = "Type"
        ValueList2.ValueListItems.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem4, ValueListItem5, ValueListItem6})
        _cboFilter.ValueList = ValueList2
        _btnFilter_Appearance.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        _btnFilter.SharedProps.AppearancesSmall.Appearance = _btnFilter_Appearance
        _btnFilter.SharedProps.Caption = "Filter"
        _btnSelectBSP2.SharedProps.Caption = "Select BSP"
        _btnSelectBSP2.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Me.EntityListToolBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_txtFilter, _cboFilter, _btnFilter, _btnSelectBSP2})
        '
        '_EntityPanel_Toolbars_Dock_Area_Right
        '
        Me._EntityPanel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._EntityPanel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._EntityPanel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._EntityPanel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._EntityPanel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(527, 28)
        Me._EntityPanel_Toolbars_Dock_Area_Right.Name = "_EntityPanel_Toolbars_Dock_Area_Right"
        Me._EntityPanel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 84)
        Me._EntityPanel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.EntityListToolBarMgr
        '
        '_EntityPanel_Toolbars_Dock_Area_Top
        '
        Me._EntityPanel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._EntityPanel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._EntityPanel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._EntityPanel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._EntityPanel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._EntityPanel_Toolbars_Dock_Area_Top.Name = "_EntityPanel_Toolbars_Dock_Area_Top"
        Me._EntityPanel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(527, 28)
        Me._EntityPanel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.EntityListToolBarMgr
        '
        '_EntityPanel_Toolbars_Dock_Area_Bottom
        '
        Me._EntityPanel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._EntityPanel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._EntityPanel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._EntityPanel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._EntityPanel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 112)
        Me._EntityPanel_Toolbars_Dock_Area_Bottom.Name = "_EntityPanel_Toolbars_Dock_Area_Bottom"
        Me._EntityPanel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(527, 0)
        Me._EntityPanel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.EntityListToolBarMgr
        '
        'toolBarMgr
        '
        Me.toolBarMgr.DesignerFlags = 1
        Me.toolBarMgr.DockWithinContainer = Me
        Me.toolBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.toolBarMgr.SaveSettings = True
        Me.toolBarMgr.SaveSettingsFormat = Infragistics.Win.SaveSettingsFormat.Xml
        Me.toolBarMgr.SettingsKey = "frmMain.toolBarMgr2"
        Me.toolBarMgr.ShowFullMenusDelay = 500
        Me.toolBarMgr.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        Me.toolBarMgr.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        UltraToolbar7.DockedColumn = 0
        UltraToolbar7.DockedRow = 0
        UltraToolbar7.IsMainMenuBar = True
        UltraToolbar7.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_mnuFile_4, _mnuEdit_4, _mnuView_4, _mnuTools_4, _mnuWindow_4, _mnuHelp_4})
        UltraToolbar7.Text = "MainMenu"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        _btnCut_10.InstanceProps.IsFirstInGroup = True
        _btnFindReplace_10.InstanceProps.IsFirstInGroup = True
        _btnUndo_10.InstanceProps.IsFirstInGroup = True
        _btnFormatSel_10.InstanceProps.IsFirstInGroup = True
        _btnToggleBM_10.InstanceProps.IsFirstInGroup = True
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnNew_10, _btnOpen_10, _btnSave_10, _btnSaveAll_10, _btnCut_10, _btnCopy_10, _btnPaste_10, _btnFindReplace_10, _btnGoTo_10, _btnUndo_10, _btnRedo_10, _btnFormatSel_10, _btnComment_10, _btnUncomment_10, _btnIndent_10, _btnUnindent_10, _btnToggleBM_10, _btnToggleOutlining_10, _btnSplit_10})
        UltraToolbar2.Text = "FileToolBar"
        Me.toolBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar7, UltraToolbar2})
        _btnNew_8_Appearance.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        _btnNew_8.SharedProps.AppearancesSmall.Appearance = _btnNew_8_Appearance
        _btnNew_8.SharedProps.Caption = "New"
        _btnNew_8.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        _btnOpen_8_Appearance.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        _btnOpen_8.SharedProps.AppearancesSmall.Appearance = _btnOpen_8_Appearance
        _btnOpen_8.SharedProps.Caption = "Open"
        _btnOpen_8.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        _btnSave_8_Appearance.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        _btnSave_8.SharedProps.AppearancesSmall.Appearance = _btnSave_8_Appearance
        _btnSave_8.SharedProps.Caption = "Save"
        _btnSave_8.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        _btnSaveAs_8_Appearance.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        _btnSaveAs_8.SharedProps.AppearancesSmall.Appearance = _btnSaveAs_8_Appearance
        _btnSaveAs_8.SharedProps.Caption = "Save As"
        _btnSaveAll_8_Appearance.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        _btnSaveAll_8.SharedProps.AppearancesSmall.Appearance = _btnSaveAll_8_Appearance
        _btnSaveAll_8.SharedProps.Caption = "Save All"
        _btnSaveAll_8.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftS
        _btnClose_8_Appearance.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        _btnClose_8.SharedProps.AppearancesSmall.Appearance = _btnClose_8_Appearance
        _btnClose_8.SharedProps.Caption = "Close"
        _btnExit_8.SharedProps.Caption = "Exit"
        _mnuFile_8.SharedProps.Caption = "File"
        _btnSave_9.InstanceProps.IsFirstInGroup = True
        _btnClose_9.InstanceProps.IsFirstInGroup = True
        _btnLock_9.InstanceProps.IsFirstInGroup = True
        _btnViewLog_8.InstanceProps.IsFirstInGroup = True
        _btnExit_9.InstanceProps.IsFirstInGroup = True
        _mnuFile_8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnNew_9, _btnOpen_9, _mnuRecentFiles_9, _btnSave_9, _btnSaveAs_9, _btnSaveAll_9, _btnSaveAsTemplate_9, _btnClose_9, _btnRevertToBackup_9, _btnLock_9, _btnUnlock_9, _btnViewLog_8, _btnExit_9})
        _mnuEdit_8.SharedProps.Caption = "Edit"
        _btnCut_8.InstanceProps.IsFirstInGroup = True
        _btnFindReplace_8.InstanceProps.IsFirstInGroup = True
        _btnSelectAll_8.InstanceProps.IsFirstInGroup = True
        _mnuAdvanced_8.InstanceProps.IsFirstInGroup = True
        _mnuEdit_8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnUndo_8, _btnRedo_8, _btnCut_8, _btnCopy_8, _btnPaste_8, _btnFindReplace_8, _btnGoTo_8, _btnSelectAll_8, _mnuInsert_8, _mnuAdvanced_8, _mnuBookMarks_8, _mnuOutlining_8, _mnuIntelliSense_8, _mnuClassesEvents_8})
        _mnuTools_8.SharedProps.Caption = "Tools"
        _btnAccumList_8.InstanceProps.IsFirstInGroup = True
        _btnCustomize_8.InstanceProps.IsFirstInGroup = True
        _mnuTools_8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnAccumList_8, _btnBracketCount_8, _btnAutoBackupManager_8, _btnCustomize_8, _btnOptions_8})
        _mnuWindow_8.SharedProps.Caption = "Window"
        _btnWindows_8.InstanceProps.IsFirstInGroup = True
        _mnuWindow_8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnSplit_8, _btnCloseAll_8, _btnResetWindowLayout_8, _MDIWindowListTool_8, _btnWindows_8})
        _btnCut_8_Appearance.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        _btnCut_9.SharedProps.AppearancesSmall.Appearance = _btnCut_8_Appearance
        _btnCut_9.SharedProps.Caption = "Cut"
        _btnCut_9.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        _btnCopy_8_Appearance.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        _btnCopy_9.SharedProps.AppearancesSmall.Appearance = _btnCopy_8_Appearance
        _btnCopy_9.SharedProps.Caption = "Copy"
        _btnCopy_9.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        _btnPaste_8_Appearance.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        _btnPaste_9.SharedProps.AppearancesSmall.Appearance = _btnPaste_8_Appearance
        _btnPaste_9.SharedProps.Caption = "Paste"
        _btnPaste_9.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        _btnSelectAll_9.SharedProps.Caption = "Select All"
        _btnSelectAll_9.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        _btnFindReplace_9_Appearance.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        _btnFindReplace_9.SharedProps.AppearancesSmall.Appearance = _btnFindReplace_9_Appearance
        _btnFindReplace_9.SharedProps.Caption = "Find / Replace"
        _btnFindReplace_9.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        _btnGoTo_9_Appearance.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        _btnGoTo_9.SharedProps.AppearancesSmall.Appearance = _btnGoTo_9_Appearance
        _btnGoTo_9.SharedProps.Caption = "Go To"
        _btnGoTo_9.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlG
        _mnuRecentFiles_11.SharedProps.Caption = "Recent Files..."
        _btnClearRecentFiles_11.InstanceProps.IsFirstInGroup = True
        _mnuRecentFiles_11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnRecentFile_1, _btnRecentFile_2, _btnRecentFile_3, _btnRecentFile_4, _btnRecentFile_5, _btnRecentFile_6, _btnRecentFile_7, _btnRecentFile_8, _btnRecentFile_9, _btnRecentFile_10, _btnClearRecentFiles_11})
        _btnSaveAsTemplate_10.SharedProps.Caption = "Save As Template"
        _btnViewLog_9.SharedProps.Caption = "View Logfile"
        _btnUndo_8_Appearance.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        _btnUndo_11.SharedProps.AppearancesSmall.Appearance = _btnUndo_8_Appearance
        _btnUndo_11.SharedProps.Caption = "Undo"
        _btnUndo_11.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        _btnRedo_8_Appearance.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        _btnRedo_11.SharedProps.AppearancesSmall.Appearance = _btnRedo_8_Appearance
        _btnRedo_11.SharedProps.Caption = "Redo"
        _btnRedo_11.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlY
        _btnInsertDate_10.SharedProps.Caption = "Insert Date"
        _btnInsertDate_10.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F5
        _btnInsertMapname_10.SharedProps.Caption = "Insert Mapname"
        _btnInsertMapname_10.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F6
        _mnuView_8.SharedProps.Caption = "View"
        _mnuView_8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnViewKeywords_8, _btnFileBrowser_8, _btnViewEntityList_8, _btnViewErrorList_8, _btnViewQuickFind_8})
        _mnuBookMarks_11.SharedProps.Caption = "Bookmarks"
        _btnNextBM_11.InstanceProps.IsFirstInGroup = True
        _btnClearAllBM_11.InstanceProps.IsFirstInGroup = True
        _mnuBookMarks_11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnToggleBM_11, _btnNextBM_11, _btnPrevBM_11, _btnClearAllBM_11})
        _btnBracketCount_8_Appearance.Image = CType(resources.GetObject("Appearance29.Image"), Object)
        _btnBracketCount_11.SharedProps.AppearancesSmall.Appearance = _btnBracketCount_8_Appearance
        _btnBracketCount_11.SharedProps.Caption = "Bracket Count"
        _btnComment_8_Appearance.Image = CType(resources.GetObject("Appearance30.Image"), Object)
        _btnComment_8.SharedProps.AppearancesSmall.Appearance = _btnComment_8_Appearance
        _btnComment_8.SharedProps.Caption = "Comment Selection"
        _btnComment_8.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlK
        _btnUncomment_8_Appearance.Image = CType(resources.GetObject("Appearance31.Image"), Object)
        _btnUncomment_8.SharedProps.AppearancesSmall.Appearance = _btnUncomment_8_Appearance
        _btnUncomment_8.SharedProps.Caption = "Uncomment Selection"
        _btnUncomment_8.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        _btnIndent_8_Appearance.Image = CType(resources.GetObject("Appearance32.Image"), Object)
        _btnIndent_8.SharedProps.AppearancesSmall.Appearance = _btnIndent_8_Appearance
        _btnIndent_8.SharedProps.Caption = "Increase Indent"
        _btnUnindent_8_Appearance.Image = CType(resources.GetObject("Appearance33.Image"), Object)
        _btnUnindent_8.SharedProps.AppearancesSmall.Appearance = _btnUnindent_8_Appearance
        _btnUnindent_8.SharedProps.Caption = "Decrease Indent"
        _btnConvertToLowercase_8_Appearance.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        _btnConvertToLowercase_8.SharedProps.AppearancesSmall.Appearance = _btnConvertToLowercase_8_Appearance
        _btnConvertToLowercase_8.SharedProps.Caption = "Convert To Lowercase"
        _btnAutoBackupManager_11.SharedProps.Caption = "Auto-Backup Manager"
        _btnTools_11.SharedProps.Caption = "Tools"
        _btnCloseAll_11_Appearance.Image = CType(resources.GetObject("Appearance35.Image"), Object)
        _btnCloseAll_11.SharedProps.AppearancesSmall.Appearance = _btnCloseAll_11_Appearance
        _btnCloseAll_11.SharedProps.Caption = "Close All Documents"
        _btnOptions_11.SharedProps.Caption = "Options"
        _btnViewKeywords_9_Appearance.Image = CType(resources.GetObject("Appearance36.Image"), Object)
        _btnViewKeywords_9.SharedProps.AppearancesSmall.Appearance = _btnViewKeywords_9_Appearance
        _btnViewKeywords_9.SharedProps.Caption = "Keywords"
        _btnViewErrorList_10_Appearance.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        _btnViewErrorList_10.SharedProps.AppearancesSmall.Appearance = _btnViewErrorList_10_Appearance
        _btnViewErrorList_10.SharedProps.Caption = "Message List"
        _btnViewQuickFind_10_Appearance.Image = CType(resources.GetObject("Appearance38.Image"), Object)
        _btnViewQuickFind_10.SharedProps.AppearancesSmall.Appearance = _btnViewQuickFind_10_Appearance
        _btnViewQuickFind_10.SharedProps.Caption = "QuickFind"
        _btnViewQuickFind_10.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftF
        _btnWindows_11.SharedProps.Caption = "Windows..."
        PopupMenuTool1.SharedProps.Caption = "PopupMenuTool1"
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {MDIWindowListTool1})
        _MDIWindowListTool_9.DisplayArrangeIconsCommand = Infragistics.Win.UltraWinToolbars.MdiWindowListCommandDisplayStyle.Never
        _MDIWindowListTool_9.DisplayCascadeCommand = Infragistics.Win.UltraWinToolbars.MdiWindowListCommandDisplayStyle.Never
        _MDIWindowListTool_9.DisplayCloseWindowsCommand = Infragistics.Win.UltraWinToolbars.MdiWindowListCommandDisplayStyle.Never
        _MDIWindowListTool_9.DisplayMinimizeCommand = Infragistics.Win.UltraWinToolbars.MdiWindowListCommandDisplayStyle.Never
        _MDIWindowListTool_9.DisplayTileHorizontalCommand = Infragistics.Win.UltraWinToolbars.MdiWindowListCommandDisplayStyle.Never
        _MDIWindowListTool_9.DisplayTileVerticalCommand = Infragistics.Win.UltraWinToolbars.MdiWindowListCommandDisplayStyle.Never
        _MDIWindowListTool_9.SharedProps.Caption = "MDIWindowListTool"
        _btnRecentFile_1_2.SharedProps.Caption = "1."
        _btnRecentFile_1_2.SharedProps.ShowInCustomizer = False
        _btnRecentFile_2_2.SharedProps.Caption = "2."
        _btnRecentFile_2_2.SharedProps.ShowInCustomizer = False
        _btnRecentFile_3_2.SharedProps.Caption = "3."
        _btnRecentFile_3_2.SharedProps.ShowInCustomizer = False
        _btnRecentFile_4_2.SharedProps.Caption = "4."
        _btnRecentFile_4_2.SharedProps.ShowInCustomizer = False
        _btnRecentFile_5_2.SharedProps.Caption = "5."
        _btnRecentFile_5_2.SharedProps.ShowInCustomizer = False
        _btnRecentFile_6_2.SharedProps.Caption = "6."
        _btnRecentFile_6_2.SharedProps.ShowInCustomizer = False
        _btnRecentFile_7_2.SharedProps.Caption = "7."
        _btnRecentFile_7_2.SharedProps.ShowInCustomizer = False
        _btnRecentFile_8_2.SharedProps.Caption = "8."
        _btnRecentFile_8_2.SharedProps.ShowInCustomizer = False
        _btnRecentFile_9_2.SharedProps.Caption = "9."
        _btnRecentFile_9_2.SharedProps.ShowInCustomizer = False
        _btnRecentFile_10_2.SharedProps.Caption = "10."
        _btnRecentFile_10_2.SharedProps.ShowInCustomizer = False
        _btnClearRecentFiles_9_2.SharedProps.Caption = "Clear"
        _btnClearRecentFiles_9_2.SharedProps.ShowInCustomizer = False
        _btnRevertToBackup_9_2.SharedProps.Caption = "Revert To Backup"
        _btnToggleBM_12_Appearance.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        _btnToggleBM_12.SharedProps.AppearancesSmall.Appearance = _btnToggleBM_12_Appearance
        _btnToggleBM_12.SharedProps.Caption = "Toggle Bookmark"
        _btnToggleBM_12.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlB
        _btnClearAllBM_12_Appearance.Image = CType(resources.GetObject("Appearance40.Image"), Object)
        _btnClearAllBM_12.SharedProps.AppearancesSmall.Appearance = _btnClearAllBM_12_Appearance
        _btnClearAllBM_12.SharedProps.Caption = "Clear All Bookmarks"
        _btnNextBM_10_Appearance.Image = CType(resources.GetObject("Appearance41.Image"), Object)
        _btnNextBM_10.SharedProps.AppearancesSmall.Appearance = _btnNextBM_10_Appearance
        _btnNextBM_10.SharedProps.Caption = "Next Bookmark"
        _btnNextBM_10.SharedProps.Shortcut = System.Windows.Forms.Shortcut.AltDownArrow
        _btnPrevBM_12_Appearance.Image = CType(resources.GetObject("Appearance42.Image"), Object)
        _btnPrevBM_12.SharedProps.AppearancesSmall.Appearance = _btnPrevBM_12_Appearance
        _btnPrevBM_12.SharedProps.Caption = "Previous Bookmark"
        _btnPrevBM_12.SharedProps.Shortcut = System.Windows.Forms.Shortcut.AltUpArrow
        _btnFileBrowser_12_Appearance.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        _btnFileBrowser_12.SharedProps.AppearancesSmall.Appearance = _btnFileBrowser_12_Appearance
        _btnFileBrowser_12.SharedProps.Caption = "File Browser"
        _btnInsertComment_11.SharedProps.Caption = "Insert Mutli-Line Comment"
        _btnSplit_11_Appearance.Image = CType(resources.GetObject("Appearance44.Image"), Object)
        _btnSplit_11.SharedProps.AppearancesSmall.Appearance = _btnSplit_11_Appearance
        _btnSplit_11.SharedProps.Caption = "Split Document"
        _btnResetWindowLayout_11.SharedProps.Caption = "Reset Window Layout"
        _mnuIntelliSense_11.SharedProps.Caption = "IntelliSense"
        _mnuIntelliSense_11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnListMembers_11, _btnParameterInfo_11, _btnCompleteKeyword_11})
        _btnListMembers_12_Appearance.Image = CType(resources.GetObject("Appearance45.Image"), Object)
        _btnListMembers_12.SharedProps.AppearancesSmall.Appearance = _btnListMembers_12_Appearance
        _btnListMembers_12.SharedProps.Caption = "List Members"
        _btnListMembers_12.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlJ
        _btnQuickInfo_11_Appearance.Image = CType(resources.GetObject("Appearance46.Image"), Object)
        _btnQuickInfo_11.SharedProps.AppearancesSmall.Appearance = _btnQuickInfo_11_Appearance
        _btnQuickInfo_11.SharedProps.Caption = "Quick Info"
        _btnQuickInfo_11.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        _btnCompleteKeyword_12_Appearance.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        _btnCompleteKeyword_12.SharedProps.AppearancesSmall.Appearance = _btnCompleteKeyword_12_Appearance
        _btnCompleteKeyword_12.SharedProps.Caption = "Complete Keyword"
        _btnCompleteKeyword_12.SharedProps.Shortcut = System.Windows.Forms.Shortcut.AltRightArrow
        _mnuInsert_11.SharedProps.Caption = "Insert"
        _mnuInsert_11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnInsertDate_11, _btnInsertMapname_11, _btnInsertComment_12})
        _mnuAdvanced_11.SharedProps.Caption = "Advanced"
        _btnComment_11.InstanceProps.IsFirstInGroup = True
        _mnuAdvanced_11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnFormatDoc_11, _btnFormatSel_11, _btnTabifySel_11, _btnUntabifySel_11, _btnViewWhitespace_11, _btnWordwrap_11, _btnComment_11, _btnUncomment_11, _btnIndent_11, _btnUnindent_11, _btnConvertToLowercase_11})
        _btnNextClass_11_Appearance.Image = CType(resources.GetObject("Appearance48.Image"), Object)
        _btnNextClass_11.SharedProps.AppearancesSmall.Appearance = _btnNextClass_11_Appearance
        _btnNextClass_11.SharedProps.Caption = "Next Class"
        _btnNextClass_11.SharedProps.KeyTip = "B"
        _btnNextClass_11.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        _btnPrevClass_11_Appearance.Image = CType(resources.GetObject("Appearance49.Image"), Object)
        _btnPrevClass_11.SharedProps.AppearancesSmall.Appearance = _btnPrevClass_11_Appearance
        _btnPrevClass_11.SharedProps.Caption = "Previous Class"
        _btnPrevClass_11.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftQ
        _btnViewEntityList_10_Appearance.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        _btnViewEntityList_10.SharedProps.AppearancesSmall.Appearance = _btnViewEntityList_10_Appearance
        _btnViewEntityList_10.SharedProps.Caption = "Entity List"
        _btnNextEvent_11_Appearance.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        _btnNextEvent_11.SharedProps.AppearancesSmall.Appearance = _btnNextEvent_11_Appearance
        _btnNextEvent_11.SharedProps.Caption = "Next Event"
        _btnNextEvent_11.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        _btnPrevEvent_11_Appearance.Image = CType(resources.GetObject("Appearance52.Image"), Object)
        _btnPrevEvent_11.SharedProps.AppearancesSmall.Appearance = _btnPrevEvent_11_Appearance
        _btnPrevEvent_11.SharedProps.Caption = "Previous Event"
        _btnPrevEvent_11.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftW
        _btnLock_12_Appearance.Image = CType(resources.GetObject("Appearance100.Image"), Object)
        _btnLock_12.SharedProps.AppearancesSmall.Appearance = _btnLock_12_Appearance
        _btnLock_12.SharedProps.Caption = "Lock Document"
        _btnUnlock_12_Appearance.Image = CType(resources.GetObject("Appearance101.Image"), Object)
        _btnUnlock_12.SharedProps.AppearancesSmall.Appearance = _btnUnlock_12_Appearance
        _btnUnlock_12.SharedProps.Caption = "Unlock Document"
        _btnAccumList_12.SharedProps.Caption = "Accum List"
        _btnFormatDoc_12_Appearance.Image = CType(resources.GetObject("Appearance102.Image"), Object)
        _btnFormatDoc_12.SharedProps.AppearancesSmall.Appearance = _btnFormatDoc_12_Appearance
        _btnFormatDoc_12.SharedProps.Caption = "Format Document"
        _btnFormatSel_12_Appearance.Image = CType(resources.GetObject("Appearance103.Image"), Object)
        _btnFormatSel_12.SharedProps.AppearancesSmall.Appearance = _btnFormatSel_12_Appearance
        _btnFormatSel_12.SharedProps.Caption = "Format Selection"
        _btnViewWhitespace_12_Appearance.Image = CType(resources.GetObject("Appearance104.Image"), Object)
        _btnViewWhitespace_12.SharedProps.AppearancesSmall.Appearance = _btnViewWhitespace_12_Appearance
        _btnViewWhitespace_12.SharedProps.Caption = "View Whitespace"
        _btnWordwrap_12_Appearance.Image = CType(resources.GetObject("Appearance105.Image"), Object)
        _btnWordwrap_12.SharedProps.AppearancesSmall.Appearance = _btnWordwrap_12_Appearance
        _btnWordwrap_12.SharedProps.Caption = "Wordwrap"
        _mnuClassesEvents_11.SharedProps.Caption = "Classes && Events"
        _btnNextEvent_12.InstanceProps.IsFirstInGroup = True
        _mnuClassesEvents_11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnNextClass_12, _btnPrevClass_12, _btnNextEvent_12, _btnPrevEvent_12})
        _btnTabifySel_12.SharedProps.Caption = "Tabify Selection"
        _btnUntabifySel_12.SharedProps.Caption = "Untabify Selection"
        _mnuOutlining_11.SharedProps.Caption = "Outlining"
        _mnuOutlining_11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnToggleOutlining_11, _btnCollapseAllOutlining_11, _btnExpandAllOutlining_11})
        _btnToggleOutlining_12_Appearance.Image = CType(resources.GetObject("Appearance106.Image"), Object)
        _btnToggleOutlining_12.SharedProps.AppearancesSmall.Appearance = _btnToggleOutlining_12_Appearance
        _btnToggleOutlining_12.SharedProps.Caption = "Toggle Outlining Expansion"
        _btnCollapseAllOutlining_12_Appearance.Image = CType(resources.GetObject("Appearance107.Image"), Object)
        _btnCollapseAllOutlining_12.SharedProps.AppearancesSmall.Appearance = _btnCollapseAllOutlining_12_Appearance
        _btnCollapseAllOutlining_12.SharedProps.Caption = "Collapse All"
        _btnExpandAllOutlining_12_Appearance.Image = CType(resources.GetObject("Appearance108.Image"), Object)
        _btnExpandAllOutlining_12.SharedProps.AppearancesSmall.Appearance = _btnExpandAllOutlining_12_Appearance
        _btnExpandAllOutlining_12.SharedProps.Caption = "Expand All"
        _btnParameterInfo_12_Appearance.Image = CType(resources.GetObject("Appearance109.Image"), Object)
        _btnParameterInfo_12.SharedProps.AppearancesSmall.Appearance = _btnParameterInfo_12_Appearance
        _btnParameterInfo_12.SharedProps.Caption = "Parameter Info"
        _btnCustomize_11.SharedProps.Caption = "Customize"
        _mnuHelp_8.SharedProps.Caption = "Help"
        _mnuHelp_8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnAbout_8, _btnReadme_8})
        _btnAbout_9.SharedProps.Caption = "About"
        _btnReadme_9.SharedProps.Caption = "Readme"
        Me.toolBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_btnNew_8, _btnOpen_8, _btnSave_8, _btnSaveAs_8, _btnSaveAll_8, _btnClose_8, _btnExit_8, _mnuFile_8, _mnuEdit_8, _mnuTools_8, _mnuWindow_8, _btnCut_9, _btnCopy_9, _btnPaste_9, _btnSelectAll_9, _btnFindReplace_9, _btnGoTo_9, _mnuRecentFiles_11, _btnSaveAsTemplate_10, _btnViewLog_9, _btnUndo_11, _btnRedo_11, _btnInsertDate_10, _btnInsertMapname_10, _mnuView_8, _mnuBookMarks_11, _btnBracketCount_11, _btnComment_8, _btnUncomment_8, _btnIndent_8, _btnUnindent_8, _btnConvertToLowercase_8, _btnAutoBackupManager_11, _btnTools_11, _btnCloseAll_11, _btnOptions_11, _btnViewKeywords_9, _btnViewErrorList_10, _btnViewQuickFind_10, _btnWindows_11, PopupMenuTool1, _MDIWindowListTool_9, _btnRecentFile_1_2, _btnRecentFile_2_2, _btnRecentFile_3_2, _btnRecentFile_4_2, _btnRecentFile_5_2, _btnRecentFile_6_2, _btnRecentFile_7_2, _btnRecentFile_8_2, _btnRecentFile_9_2, _btnRecentFile_10_2, _btnClearRecentFiles_9_2, _btnRevertToBackup_9_2, _btnToggleBM_12, _btnClearAllBM_12, _btnNextBM_10, _btnPrevBM_12, _btnFileBrowser_12, _btnInsertComment_11, _btnSplit_11, _btnResetWindowLayout_11, _mnuIntelliSense_11, _btnListMembers_12, _btnQuickInfo_11, _btnCompleteKeyword_12, _mnuInsert_11, _mnuAdvanced_11, _btnNextClass_11, _btnPrevClass_11, _btnViewEntityList_10, _btnNextEvent_11, _btnPrevEvent_11, _btnLock_12, _btnUnlock_12, _btnAccumList_12, _btnFormatDoc_12, _btnFormatSel_12, _btnViewWhitespace_12, _btnWordwrap_12, _mnuClassesEvents_11, _btnTabifySel_12, _btnUntabifySel_12, _mnuOutlining_11, _btnToggleOutlining_12, _btnCollapseAllOutlining_12, _btnExpandAllOutlining_12, _btnParameterInfo_12, _btnCustomize_11, _mnuHelp_8, _btnAbout_9, _btnReadme_9})
        '
        'tabAccumList
        '
        Me.tabAccumList.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabAccumList.Name = "tabAccumList"
        Me.tabAccumList.Size = New System.Drawing.Size(184, 382)
        '
        'tabBraceCount
        '
        Me.tabBraceCount.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabBraceCount.Name = "tabBraceCount"
        Me.tabBraceCount.Size = New System.Drawing.Size(184, 382)
        '
        'MdiManager
        '
        Me.MdiManager.AllowNestedTabGroups = Infragistics.Win.DefaultableBoolean.[True]
        Me.MdiManager.MdiParent = Me
        Me.MdiManager.SaveSettings = True
        Me.MdiManager.SaveSettingsFormat = Infragistics.Win.SaveSettingsFormat.Xml
        Me.MdiManager.SettingsKey = "frmMain.MdiManager"
        Me.MdiManager.TabGroupSettings.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[True]
        Me.MdiManager.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.MdiManager.ViewStyle = Infragistics.Win.UltraWinTabbedMdi.ViewStyle.Office2007
        '
        'DockManager
        '
        Me.DockManager.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.DockManager.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Office2007
        Me.DockManager.CompressUnpinnedTabs = False
        DockableGroupPane1.ChildPaneStyle = Infragistics.Win.UltraWinDock.ChildPaneStyle.TabGroup
        DockableGroupPane1.DockedBefore = New System.Guid("112d17f8-6f8d-4ffb-b95b-9b680e8cabed")
        DockableControlPane1.Control = Me.ScriptRefPanel
        DockableControlPane1.Key = "dockScriptRef"
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(224, 68, 200, 142)
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "Keyword List"
        DockableControlPane2.Control = Me.FileBrowserPanel
        DockableControlPane2.Key = "dockFileBrowser"
        DockableControlPane2.OriginalControlBounds = New System.Drawing.Rectangle(12, 68, 200, 74)
        DockableControlPane2.Size = New System.Drawing.Size(100, 100)
        DockableControlPane2.Text = "File Browser"
        DockableGroupPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1, DockableControlPane2})
        DockableGroupPane1.SelectedTabIndex = 1
        DockableGroupPane1.Size = New System.Drawing.Size(254, 444)
        DockableGroupPane2.ChildPaneStyle = Infragistics.Win.UltraWinDock.ChildPaneStyle.TabGroup
        DockableControlPane3.Control = Me.lvwErrorList
        DockableControlPane3.Key = "dockErrorList"
        DockableControlPane3.OriginalControlBounds = New System.Drawing.Rectangle(43, 279, 351, 77)
        DockableControlPane3.Size = New System.Drawing.Size(100, 100)
        DockableControlPane3.Text = "Message List"
        DockableControlPane4.Control = Me.EntityPanel
        DockableControlPane4.Key = "dockEntityList"
        DockableControlPane4.OriginalControlBounds = New System.Drawing.Rectangle(33, 94, 231, 162)
        DockableControlPane4.Size = New System.Drawing.Size(100, 100)
        DockableControlPane4.Text = "Entity List"
        DockableGroupPane2.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane3, DockableControlPane4})
        DockableGroupPane2.SelectedTabIndex = 1
        DockableGroupPane2.Size = New System.Drawing.Size(527, 154)
        Me.DockManager.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockableGroupPane1, DockableGroupPane2})
        Me.DockManager.DragIndicatorStyle = Infragistics.Win.UltraWinDock.DragIndicatorStyle.VisualStudio2008
        Me.DockManager.DragWindowStyle = Infragistics.Win.UltraWinDock.DragWindowStyle.LayeredWindowWithIndicators
        Me.DockManager.HostControl = Me
        Me.DockManager.SaveSettings = True
        Me.DockManager.SaveSettingsFormat = Infragistics.Win.SaveSettingsFormat.Xml
        Me.DockManager.SettingsKey = "frmMain.DockManager"
        Me.DockManager.ShowPinButton = False
        Me.DockManager.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.DockManager.UnpinnedTabStyle = Infragistics.Win.UltraWinTabs.TabStyle.VisualStudio2005
        Me.DockManager.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.Office2007
        '
        '_frmMainUnpinnedTabAreaLeft
        '
        Me._frmMainUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmMainUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 48)
        Me._frmMainUnpinnedTabAreaLeft.Name = "_frmMainUnpinnedTabAreaLeft"
        Me._frmMainUnpinnedTabAreaLeft.Owner = Me.DockManager
        Me._frmMainUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 444)
        Me._frmMainUnpinnedTabAreaLeft.TabIndex = 5
        '
        '_frmMainUnpinnedTabAreaRight
        '
        Me._frmMainUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmMainUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaRight.Location = New System.Drawing.Point(786, 48)
        Me._frmMainUnpinnedTabAreaRight.Name = "_frmMainUnpinnedTabAreaRight"
        Me._frmMainUnpinnedTabAreaRight.Owner = Me.DockManager
        Me._frmMainUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 444)
        Me._frmMainUnpinnedTabAreaRight.TabIndex = 6
        '
        '_frmMainUnpinnedTabAreaTop
        '
        Me._frmMainUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmMainUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 48)
        Me._frmMainUnpinnedTabAreaTop.Name = "_frmMainUnpinnedTabAreaTop"
        Me._frmMainUnpinnedTabAreaTop.Owner = Me.DockManager
        Me._frmMainUnpinnedTabAreaTop.Size = New System.Drawing.Size(786, 0)
        Me._frmMainUnpinnedTabAreaTop.TabIndex = 7
        '
        '_frmMainUnpinnedTabAreaBottom
        '
        Me._frmMainUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmMainUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 492)
        Me._frmMainUnpinnedTabAreaBottom.Name = "_frmMainUnpinnedTabAreaBottom"
        Me._frmMainUnpinnedTabAreaBottom.Owner = Me.DockManager
        Me._frmMainUnpinnedTabAreaBottom.Size = New System.Drawing.Size(786, 0)
        Me._frmMainUnpinnedTabAreaBottom.TabIndex = 8
        '
        '_frmMainAutoHideControl
        '
        Me._frmMainAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainAutoHideControl.Location = New System.Drawing.Point(25, 158)
        Me._frmMainAutoHideControl.Name = "_frmMainAutoHideControl"
        Me._frmMainAutoHideControl.Owner = Me.DockManager
        Me._frmMainAutoHideControl.Size = New System.Drawing.Size(100, 374)
        Me._frmMainAutoHideControl.TabIndex = 9
        '
        '_frmMain_Toolbars_Dock_Area_Left
        '
        Me._frmMain_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMain_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmMain_Toolbars_Dock_Area_Left.Name = "_frmMain_Toolbars_Dock_Area_Left"
        Me._frmMain_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 444)
        Me._frmMain_Toolbars_Dock_Area_Left.ToolbarsManager = Me.toolBarMgr
        '
        '_frmMain_Toolbars_Dock_Area_Right
        '
        Me._frmMain_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMain_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(786, 48)
        Me._frmMain_Toolbars_Dock_Area_Right.Name = "_frmMain_Toolbars_Dock_Area_Right"
        Me._frmMain_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 444)
        Me._frmMain_Toolbars_Dock_Area_Right.ToolbarsManager = Me.toolBarMgr
        '
        '_frmMain_Toolbars_Dock_Area_Top
        '
        Me._frmMain_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmMain_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmMain_Toolbars_Dock_Area_Top.Name = "_frmMain_Toolbars_Dock_Area_Top"
        Me._frmMain_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(786, 48)
        Me._frmMain_Toolbars_Dock_Area_Top.ToolbarsManager = Me.toolBarMgr
        '
        '_frmMain_Toolbars_Dock_Area_Bottom
        '
        Me._frmMain_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMain_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 492)
        Me._frmMain_Toolbars_Dock_Area_Bottom.Name = "_frmMain_Toolbars_Dock_Area_Bottom"
        Me._frmMain_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(786, 0)
        Me._frmMain_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.toolBarMgr
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 492)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        UltraStatusPanel1.Key = "pnlAB"
        UltraStatusPanel1.MinWidth = 15
        UltraStatusPanel1.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic
        UltraStatusPanel1.Text = "Auto-Backup enabled."
        UltraStatusPanel2_Appearance.TextHAlignAsString = "Center"
        UltraStatusPanel2.Appearance = UltraStatusPanel2_Appearance
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        UltraStatusPanel2.Key = "pnlAB_LastSaved"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        UltraStatusPanel3.Key = "CharPos"
        UltraStatusPanel3.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Button
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3})
        Me.StatusBar.Size = New System.Drawing.Size(786, 23)
        Me.StatusBar.TabIndex = 37
        Me.StatusBar.Text = "UltraStatusBar1"
        Me.StatusBar.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(196, 77)
        '
        'tt
        '
        Me.tt.ContainingControl = Me
        Me.tt.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.Office2007
        '
        'abTimer
        '
        Me.abTimer.Enabled = True
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow3)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Right
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(527, 48)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.DockManager
        Me.WindowDockingArea1.Size = New System.Drawing.Size(259, 444)
        Me.WindowDockingArea1.TabIndex = 79
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.ScriptRefPanel)
        Me.DockableWindow1.Location = New System.Drawing.Point(-10000, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.DockManager
        Me.DockableWindow1.Size = New System.Drawing.Size(254, 422)
        Me.DockableWindow1.TabIndex = 99
        '
        'DockableWindow3
        '
        Me.DockableWindow3.Controls.Add(Me.FileBrowserPanel)
        Me.DockableWindow3.Location = New System.Drawing.Point(5, 0)
        Me.DockableWindow3.Name = "DockableWindow3"
        Me.DockableWindow3.Owner = Me.DockManager
        Me.DockableWindow3.Size = New System.Drawing.Size(254, 422)
        Me.DockableWindow3.TabIndex = 100
        '
        'WindowDockingArea2
        '
        Me.WindowDockingArea2.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea2.Controls.Add(Me.DockableWindow4)
        Me.WindowDockingArea2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.WindowDockingArea2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea2.Location = New System.Drawing.Point(0, 333)
        Me.WindowDockingArea2.Name = "WindowDockingArea2"
        Me.WindowDockingArea2.Owner = Me.DockManager
        Me.WindowDockingArea2.Size = New System.Drawing.Size(527, 159)
        Me.WindowDockingArea2.TabIndex = 93
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.lvwErrorList)
        Me.DockableWindow2.Location = New System.Drawing.Point(-10000, 5)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.DockManager
        Me.DockableWindow2.Size = New System.Drawing.Size(527, 132)
        Me.DockableWindow2.TabIndex = 101
        '
        'DockableWindow4
        '
        Me.DockableWindow4.Controls.Add(Me.EntityPanel)
        Me.DockableWindow4.Location = New System.Drawing.Point(0, 5)
        Me.DockableWindow4.Name = "DockableWindow4"
        Me.DockableWindow4.Owner = Me.DockManager
        Me.DockableWindow4.Size = New System.Drawing.Size(527, 132)
        Me.DockableWindow4.TabIndex = 102
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 515)
        Me.Controls.Add(Me._frmMainAutoHideControl)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea2)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me.StatusBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.Text = "ETScript 4"
        Me.ScriptRefPanel.ResumeLayout(False)
        Me.pnlScriptRefText.ResumeLayout(False)
        Me.pnlScriptRefText.PerformLayout()
        Me.FileBrowserPanel.ResumeLayout(False)
        CType(Me.FileBrowserToolBar, System.Configuration.IPersistComponentSettings).LoadComponentSettings()
        CType(Me.FileBrowserToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EntityPanel.ResumeLayout(False)
        CType(Me.EntityListToolBarMgr, System.Configuration.IPersistComponentSettings).LoadComponentSettings()
        CType(Me.EntityListToolBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.toolBarMgr, System.Configuration.IPersistComponentSettings).LoadComponentSettings()
        CType(Me.toolBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MdiManager, System.Configuration.IPersistComponentSettings).LoadComponentSettings()
        CType(Me.MdiManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager, System.Configuration.IPersistComponentSettings).LoadComponentSettings()
        CType(Me.DockManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.DockableWindow3.ResumeLayout(False)
        Me.WindowDockingArea2.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.DockableWindow4.ResumeLayout(False)
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
