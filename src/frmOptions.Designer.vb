<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraToolTipInfo59 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Browse for your directory.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo60 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The Open and Save File dialogs will default to this location.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo61 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The Open and Save File dialogs will default to this location.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo62 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Resets the Template to the default template, should you have changed it.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo63 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Loads the Template (which you can change using Save to Template) instead of a " & _
                "completely blank file on New File.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo64 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo65 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo66 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo67 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo68 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo69 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo70 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Browse for your directory.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo71 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The Open and Save File dialogs will default to this location.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo72 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The Open and Save File dialogs will default to this location.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Uses spaces instead of tabs where possible (in Auto-Indent, Format Document, etc." & _
                ")", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Highlights the entire selected line.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Allows colorization of Keywords, Operators, Events, Comments, etc.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enables the List Members dropdown list, the Parameter Info tooltip, and the Qui" & _
                "ck Info tooltips.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Shows a dropdown of every available Class and Event in your script. The dropdowns" & _
                " also display the name of the Class and Event your mouse cursor is currently in.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enables automatic indentation of a new line to match the indentation of the previ" & _
                "ous line.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enables the editor to draw the line modification indicators, that tell you whethe" & _
                "r text has been changed (yellow) or saved since your last change (green).", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enables the editor to draw the line numbers to the left of the text.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enable the collapsible code regions.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo19 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Resets both Text color and Background color to the default value.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo20 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Events include all events that are raised for a specific situation.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo21 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Events include all events that are raised for a specific situation.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo22 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Resets both Text color and Background color to the default value.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo23 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Resets both Text color and Background color to the default value.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo24 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Resets both Text color and Background color to the default value.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo25 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Resets both Text color and Background color to the default value.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo26 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Resets both Text color and Background color to the default value.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo27 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Resets both Text color and Background color to the default value.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo28 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Resets both Text color and Background color to the default value.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo29 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Text includes all non-recognized words (such as trigger identifiers).", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo30 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Text includes all non-recognized words (such as trigger identifiers).", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo31 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Entities include scriptnames and targetnames read from the BSP file of the curren" & _
                "t map.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo32 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Entities include scriptnames and targetnames read from the BSP file of the curren" & _
                "t map.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo33 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Numbers, including negative numbers and decimals.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo34 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Strings are all sentences between quotes "".", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo35 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Comments are initiated with the // comment identifier, and will not be read by the" & _
                " game engine.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo36 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Operators include operators acting on (global)accums, such as 'set', 'bitset' and" & _
                " 'trigger_if_equal'.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo37 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Keywords include most script commands such as 'wm_setwinner'.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo38 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Numbers, including negative numbers and decimals.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo39 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Strings are all sentences between quotes "".", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo40 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Comments are initiated with the // comment identifier, and will not be read by the" & _
                " game engine.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo41 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Operators include operators acting on (global)accums, such as 'set', 'bitset' and" & _
                " 'trigger_if_equal'.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo42 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Keywords include most script commands such as 'wm_setwinner'.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo43 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enables you to specify a custom color for every syntax item. Will use default col" & _
                "ors when disabled.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo44 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Underlined", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo45 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Italic", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo46 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Highlights the opening and matching closing brace of the Class / Event you are c" & _
                "urrently in.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo47 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Bold", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo48 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The background color of the braces when highlighted.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo49 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The font color of the braces when highlighted.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo50 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The Fontstyle of the braces when highlighted.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo51 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The background color of the braces when highlighted.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo52 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The font color of the braces when highlighted.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo53 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Will immediately backup any open scripts when AutoBackup is first enabled after b" & _
                "eing disabled.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo54 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enables the application to save a Backup of your script before it is saved.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo55 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enables the application to save a Backup of the file you are opening.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo56 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The interval at which AutoBackup should backup your scripts.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo57 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The interval at which AutoBackup should backup your scripts.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo58 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enables the application to automatically save a Backup of all your current scrip" & _
                "ts every few minutes. Up to 50 Backups can exist for any map at any given time." & _
                "", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Me.tabGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnBrowseScriptsPath = New System.Windows.Forms.Button
        Me.txtScriptsPath = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnResetTemplate = New System.Windows.Forms.Button
        Me.chkUseTemplate = New System.Windows.Forms.CheckBox
        Me.lblTimeFormatExample = New System.Windows.Forms.Label
        Me.cboTimeFormat = New System.Windows.Forms.ComboBox
        Me.lblTimeFormat = New System.Windows.Forms.Label
        Me.lblDateFormatExample = New System.Windows.Forms.Label
        Me.cboDateFormat = New System.Windows.Forms.ComboBox
        Me.lblDateFormat = New System.Windows.Forms.Label
        Me.btnBrowseWolfPath = New System.Windows.Forms.Button
        Me.txtWolfPath = New System.Windows.Forms.TextBox
        Me.lblWolfPath = New System.Windows.Forms.Label
        Me.tabTextEditor = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkUseSpaces = New System.Windows.Forms.CheckBox
        Me.chkHighlightLine = New System.Windows.Forms.CheckBox
        Me.chkSyntax = New System.Windows.Forms.CheckBox
        Me.chkIntel = New System.Windows.Forms.CheckBox
        Me.chkShowClassEventLists = New System.Windows.Forms.CheckBox
        Me.chkAutoIndent = New System.Windows.Forms.CheckBox
        Me.chkLineMod = New System.Windows.Forms.CheckBox
        Me.chkLineNumbers = New System.Windows.Forms.CheckBox
        Me.chkOutlining = New System.Windows.Forms.CheckBox
        Me.tabSyntax = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grpCustomSyntaxScheme = New System.Windows.Forms.GroupBox
        Me.btnEvntDefault = New System.Windows.Forms.Button
        Me.evntBackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.evntForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnEntDefault = New System.Windows.Forms.Button
        Me.btnNumDefault = New System.Windows.Forms.Button
        Me.btnStrDefault = New System.Windows.Forms.Button
        Me.btnComDefault = New System.Windows.Forms.Button
        Me.btnOpDefault = New System.Windows.Forms.Button
        Me.btnKwDefault = New System.Windows.Forms.Button
        Me.btnTxtDefault = New System.Windows.Forms.Button
        Me.txtBackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.txtForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.entBackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.entForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.numBackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.strBackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.comBackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.opBackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.kwBackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.numForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.strForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.comForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.opForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.kwForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkUseCustomScheme = New System.Windows.Forms.CheckBox
        Me.grpBraces = New System.Windows.Forms.GroupBox
        Me.braceUnderline = New System.Windows.Forms.CheckBox
        Me.braceItalic = New System.Windows.Forms.CheckBox
        Me.chkMatchBraces = New System.Windows.Forms.CheckBox
        Me.braceBold = New System.Windows.Forms.CheckBox
        Me.braceBackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.braceForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabAutoBackup = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkAB_BackupOnEnable = New System.Windows.Forms.CheckBox
        Me.chkAB_BackupOnSave = New System.Windows.Forms.CheckBox
        Me.chkAB_BackupOnLoad = New System.Windows.Forms.CheckBox
        Me.numAB_Interval = New System.Windows.Forms.NumericUpDown
        Me.lblAB_Interval = New System.Windows.Forms.Label
        Me.chkAB_Enable = New System.Windows.Forms.CheckBox
        Me.tabCtrl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.tt = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.tabGeneral.SuspendLayout()
        Me.tabTextEditor.SuspendLayout()
        Me.tabSyntax.SuspendLayout()
        Me.grpCustomSyntaxScheme.SuspendLayout()
        CType(Me.evntBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.evntForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.entBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.entForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.strBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kwBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.strForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kwForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBraces.SuspendLayout()
        CType(Me.braceBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.braceForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAutoBackup.SuspendLayout()
        CType(Me.numAB_Interval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCtrl.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.btnBrowseScriptsPath)
        Me.tabGeneral.Controls.Add(Me.txtScriptsPath)
        Me.tabGeneral.Controls.Add(Me.Label14)
        Me.tabGeneral.Controls.Add(Me.btnResetTemplate)
        Me.tabGeneral.Controls.Add(Me.chkUseTemplate)
        Me.tabGeneral.Controls.Add(Me.lblTimeFormatExample)
        Me.tabGeneral.Controls.Add(Me.cboTimeFormat)
        Me.tabGeneral.Controls.Add(Me.lblTimeFormat)
        Me.tabGeneral.Controls.Add(Me.lblDateFormatExample)
        Me.tabGeneral.Controls.Add(Me.cboDateFormat)
        Me.tabGeneral.Controls.Add(Me.lblDateFormat)
        Me.tabGeneral.Controls.Add(Me.btnBrowseWolfPath)
        Me.tabGeneral.Controls.Add(Me.txtWolfPath)
        Me.tabGeneral.Controls.Add(Me.lblWolfPath)
        Me.tabGeneral.Location = New System.Drawing.Point(1, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Size = New System.Drawing.Size(451, 372)
        '
        'btnBrowseScriptsPath
        '
        Me.btnBrowseScriptsPath.Location = New System.Drawing.Point(416, 68)
        Me.btnBrowseScriptsPath.Name = "btnBrowseScriptsPath"
        Me.btnBrowseScriptsPath.Size = New System.Drawing.Size(24, 23)
        Me.btnBrowseScriptsPath.TabIndex = 14
        Me.btnBrowseScriptsPath.Text = "..."
        UltraToolTipInfo59.ToolTipText = "Browse for your directory."
        Me.tt.SetUltraToolTip(Me.btnBrowseScriptsPath, UltraToolTipInfo59)
        Me.btnBrowseScriptsPath.UseVisualStyleBackColor = True
        '
        'txtScriptsPath
        '
        Me.txtScriptsPath.Location = New System.Drawing.Point(11, 70)
        Me.txtScriptsPath.Name = "txtScriptsPath"
        Me.txtScriptsPath.Size = New System.Drawing.Size(399, 20)
        Me.txtScriptsPath.TabIndex = 13
        UltraToolTipInfo60.ToolTipText = "The Open and Save File dialogs will default to this location."
        Me.tt.SetUltraToolTip(Me.txtScriptsPath, UltraToolTipInfo60)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(168, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Path to your main scripts directory:"
        UltraToolTipInfo61.ToolTipText = "The Open and Save File dialogs will default to this location."
        Me.tt.SetUltraToolTip(Me.Label14, UltraToolTipInfo61)
        '
        'btnResetTemplate
        '
        Me.btnResetTemplate.Location = New System.Drawing.Point(169, 153)
        Me.btnResetTemplate.Name = "btnResetTemplate"
        Me.btnResetTemplate.Size = New System.Drawing.Size(97, 23)
        Me.btnResetTemplate.TabIndex = 11
        Me.btnResetTemplate.Text = "Reset template"
        UltraToolTipInfo62.ToolTipText = "Resets the Template to the default template, should you have changed it."
        Me.tt.SetUltraToolTip(Me.btnResetTemplate, UltraToolTipInfo62)
        Me.btnResetTemplate.UseVisualStyleBackColor = True
        '
        'chkUseTemplate
        '
        Me.chkUseTemplate.AutoSize = True
        Me.chkUseTemplate.BackColor = System.Drawing.Color.Transparent
        Me.chkUseTemplate.Location = New System.Drawing.Point(11, 157)
        Me.chkUseTemplate.Name = "chkUseTemplate"
        Me.chkUseTemplate.Size = New System.Drawing.Size(152, 17)
        Me.chkUseTemplate.TabIndex = 10
        Me.chkUseTemplate.Text = "Load template on New File"
        UltraToolTipInfo63.ToolTipText = "Loads the Template (which you can change using Save to Template) instead of a " & _
                "completely blank file on New File."
        Me.tt.SetUltraToolTip(Me.chkUseTemplate, UltraToolTipInfo63)
        Me.chkUseTemplate.UseVisualStyleBackColor = False
        '
        'lblTimeFormatExample
        '
        Me.lblTimeFormatExample.AutoSize = True
        Me.lblTimeFormatExample.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeFormatExample.Location = New System.Drawing.Point(209, 235)
        Me.lblTimeFormatExample.Name = "lblTimeFormatExample"
        Me.lblTimeFormatExample.Size = New System.Drawing.Size(50, 13)
        Me.lblTimeFormatExample.TabIndex = 9
        Me.lblTimeFormatExample.Text = "Example:"
        UltraToolTipInfo64.ToolTipText = "This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file."
        Me.tt.SetUltraToolTip(Me.lblTimeFormatExample, UltraToolTipInfo64)
        '
        'cboTimeFormat
        '
        Me.cboTimeFormat.FormattingEnabled = True
        Me.cboTimeFormat.Items.AddRange(New Object() {"H:mm:ss", "HH:mm:ss", "H:mm", "HH:mm", "H.mm.ss", "HH.mm.ss", "H.mm", "HH.mm"})
        Me.cboTimeFormat.Location = New System.Drawing.Point(82, 232)
        Me.cboTimeFormat.Name = "cboTimeFormat"
        Me.cboTimeFormat.Size = New System.Drawing.Size(121, 21)
        Me.cboTimeFormat.TabIndex = 8
        UltraToolTipInfo65.ToolTipText = "This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file."
        Me.tt.SetUltraToolTip(Me.cboTimeFormat, UltraToolTipInfo65)
        '
        'lblTimeFormat
        '
        Me.lblTimeFormat.AutoSize = True
        Me.lblTimeFormat.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeFormat.Location = New System.Drawing.Point(11, 235)
        Me.lblTimeFormat.Name = "lblTimeFormat"
        Me.lblTimeFormat.Size = New System.Drawing.Size(65, 13)
        Me.lblTimeFormat.TabIndex = 7
        Me.lblTimeFormat.Text = "Time format:"
        UltraToolTipInfo66.ToolTipText = "This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file."
        Me.tt.SetUltraToolTip(Me.lblTimeFormat, UltraToolTipInfo66)
        '
        'lblDateFormatExample
        '
        Me.lblDateFormatExample.AutoSize = True
        Me.lblDateFormatExample.BackColor = System.Drawing.Color.Transparent
        Me.lblDateFormatExample.Location = New System.Drawing.Point(209, 208)
        Me.lblDateFormatExample.Name = "lblDateFormatExample"
        Me.lblDateFormatExample.Size = New System.Drawing.Size(50, 13)
        Me.lblDateFormatExample.TabIndex = 6
        Me.lblDateFormatExample.Text = "Example:"
        UltraToolTipInfo67.ToolTipText = "This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file."
        Me.tt.SetUltraToolTip(Me.lblDateFormatExample, UltraToolTipInfo67)
        '
        'cboDateFormat
        '
        Me.cboDateFormat.FormattingEnabled = True
        Me.cboDateFormat.Items.AddRange(New Object() {"d-M-yyyy", "d-M-yy", "dd-MM-yy", "dd/MM/yy", "dd.MM.yy", "M-d-yyy", "M-d-yy", "MM-dd-yy", "MM/dd/yy", "MM.dd.yy"})
        Me.cboDateFormat.Location = New System.Drawing.Point(82, 205)
        Me.cboDateFormat.Name = "cboDateFormat"
        Me.cboDateFormat.Size = New System.Drawing.Size(121, 21)
        Me.cboDateFormat.TabIndex = 5
        UltraToolTipInfo68.ToolTipText = "This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file."
        Me.tt.SetUltraToolTip(Me.cboDateFormat, UltraToolTipInfo68)
        '
        'lblDateFormat
        '
        Me.lblDateFormat.AutoSize = True
        Me.lblDateFormat.BackColor = System.Drawing.Color.Transparent
        Me.lblDateFormat.Location = New System.Drawing.Point(11, 208)
        Me.lblDateFormat.Name = "lblDateFormat"
        Me.lblDateFormat.Size = New System.Drawing.Size(65, 13)
        Me.lblDateFormat.TabIndex = 4
        Me.lblDateFormat.Text = "Date format:"
        UltraToolTipInfo69.ToolTipText = "This format will be used throughout the application, for example in the Message " & _
                "List and in the Log file."
        Me.tt.SetUltraToolTip(Me.lblDateFormat, UltraToolTipInfo69)
        '
        'btnBrowseWolfPath
        '
        Me.btnBrowseWolfPath.Location = New System.Drawing.Point(416, 23)
        Me.btnBrowseWolfPath.Name = "btnBrowseWolfPath"
        Me.btnBrowseWolfPath.Size = New System.Drawing.Size(24, 23)
        Me.btnBrowseWolfPath.TabIndex = 3
        Me.btnBrowseWolfPath.Text = "..."
        UltraToolTipInfo70.ToolTipText = "Browse for your directory."
        Me.tt.SetUltraToolTip(Me.btnBrowseWolfPath, UltraToolTipInfo70)
        Me.btnBrowseWolfPath.UseVisualStyleBackColor = True
        '
        'txtWolfPath
        '
        Me.txtWolfPath.Location = New System.Drawing.Point(11, 25)
        Me.txtWolfPath.Name = "txtWolfPath"
        Me.txtWolfPath.Size = New System.Drawing.Size(399, 20)
        Me.txtWolfPath.TabIndex = 1
        UltraToolTipInfo71.ToolTipText = "The Open and Save File dialogs will default to this location."
        Me.tt.SetUltraToolTip(Me.txtWolfPath, UltraToolTipInfo71)
        '
        'lblWolfPath
        '
        Me.lblWolfPath.AutoSize = True
        Me.lblWolfPath.Location = New System.Drawing.Point(11, 9)
        Me.lblWolfPath.Name = "lblWolfPath"
        Me.lblWolfPath.Size = New System.Drawing.Size(207, 13)
        Me.lblWolfPath.TabIndex = 0
        Me.lblWolfPath.Text = "Path to your W:ET\etmain\maps directory:"
        UltraToolTipInfo72.ToolTipText = "The Open and Save File dialogs will default to this location."
        Me.tt.SetUltraToolTip(Me.lblWolfPath, UltraToolTipInfo72)
        '
        'tabTextEditor
        '
        Me.tabTextEditor.Controls.Add(Me.chkUseSpaces)
        Me.tabTextEditor.Controls.Add(Me.chkHighlightLine)
        Me.tabTextEditor.Controls.Add(Me.chkSyntax)
        Me.tabTextEditor.Controls.Add(Me.chkIntel)
        Me.tabTextEditor.Controls.Add(Me.chkShowClassEventLists)
        Me.tabTextEditor.Controls.Add(Me.chkAutoIndent)
        Me.tabTextEditor.Controls.Add(Me.chkLineMod)
        Me.tabTextEditor.Controls.Add(Me.chkLineNumbers)
        Me.tabTextEditor.Controls.Add(Me.chkOutlining)
        Me.tabTextEditor.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabTextEditor.Name = "tabTextEditor"
        Me.tabTextEditor.Size = New System.Drawing.Size(451, 372)
        '
        'chkUseSpaces
        '
        Me.chkUseSpaces.AutoSize = True
        Me.chkUseSpaces.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSpaces.Location = New System.Drawing.Point(11, 108)
        Me.chkUseSpaces.Name = "chkUseSpaces"
        Me.chkUseSpaces.Size = New System.Drawing.Size(160, 17)
        Me.chkUseSpaces.TabIndex = 7
        Me.chkUseSpaces.Text = "Use Spaces instead of Tabs"
        UltraToolTipInfo1.ToolTipText = "Uses spaces instead of tabs where possible (in Auto-Indent, Format Document, etc." & _
                ")"
        Me.tt.SetUltraToolTip(Me.chkUseSpaces, UltraToolTipInfo1)
        Me.chkUseSpaces.UseVisualStyleBackColor = False
        '
        'chkHighlightLine
        '
        Me.chkHighlightLine.AutoSize = True
        Me.chkHighlightLine.BackColor = System.Drawing.Color.Transparent
        Me.chkHighlightLine.Location = New System.Drawing.Point(203, 85)
        Me.chkHighlightLine.Name = "chkHighlightLine"
        Me.chkHighlightLine.Size = New System.Drawing.Size(129, 17)
        Me.chkHighlightLine.TabIndex = 6
        Me.chkHighlightLine.Text = "Highlight selected line"
        UltraToolTipInfo2.ToolTipText = "Highlights the entire selected line."
        Me.tt.SetUltraToolTip(Me.chkHighlightLine, UltraToolTipInfo2)
        Me.chkHighlightLine.UseVisualStyleBackColor = False
        '
        'chkSyntax
        '
        Me.chkSyntax.AutoSize = True
        Me.chkSyntax.BackColor = System.Drawing.Color.Transparent
        Me.chkSyntax.Location = New System.Drawing.Point(11, 16)
        Me.chkSyntax.Name = "chkSyntax"
        Me.chkSyntax.Size = New System.Drawing.Size(152, 17)
        Me.chkSyntax.TabIndex = 0
        Me.chkSyntax.Text = "Enable Syntax Highlighting"
        UltraToolTipInfo4.ToolTipText = "Allows colorization of Keywords, Operators, Events, Comments, etc."
        Me.tt.SetUltraToolTip(Me.chkSyntax, UltraToolTipInfo4)
        Me.chkSyntax.UseVisualStyleBackColor = False
        '
        'chkIntel
        '
        Me.chkIntel.AutoSize = True
        Me.chkIntel.BackColor = System.Drawing.Color.Transparent
        Me.chkIntel.Location = New System.Drawing.Point(11, 39)
        Me.chkIntel.Name = "chkIntel"
        Me.chkIntel.Size = New System.Drawing.Size(114, 17)
        Me.chkIntel.TabIndex = 1
        Me.chkIntel.Text = "Enable Intellisense"
        UltraToolTipInfo5.ToolTipText = "Enables the List Members dropdown list, the Parameter Info tooltip, and the Qui" & _
                "ck Info tooltips."
        Me.tt.SetUltraToolTip(Me.chkIntel, UltraToolTipInfo5)
        Me.chkIntel.UseVisualStyleBackColor = False
        '
        'chkShowClassEventLists
        '
        Me.chkShowClassEventLists.AutoSize = True
        Me.chkShowClassEventLists.BackColor = System.Drawing.Color.Transparent
        Me.chkShowClassEventLists.Location = New System.Drawing.Point(203, 16)
        Me.chkShowClassEventLists.Name = "chkShowClassEventLists"
        Me.chkShowClassEventLists.Size = New System.Drawing.Size(157, 17)
        Me.chkShowClassEventLists.TabIndex = 1
        Me.chkShowClassEventLists.Text = "Show Class and Event Lists"
        UltraToolTipInfo6.ToolTipText = "Shows a dropdown of every available Class and Event in your script. The dropdowns" & _
                " also display the name of the Class and Event your mouse cursor is currently in."
        Me.tt.SetUltraToolTip(Me.chkShowClassEventLists, UltraToolTipInfo6)
        Me.chkShowClassEventLists.UseVisualStyleBackColor = False
        '
        'chkAutoIndent
        '
        Me.chkAutoIndent.AutoSize = True
        Me.chkAutoIndent.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoIndent.Location = New System.Drawing.Point(11, 62)
        Me.chkAutoIndent.Name = "chkAutoIndent"
        Me.chkAutoIndent.Size = New System.Drawing.Size(117, 17)
        Me.chkAutoIndent.TabIndex = 2
        Me.chkAutoIndent.Text = "Enable Auto-Indent"
        UltraToolTipInfo8.ToolTipText = "Enables automatic indentation of a new line to match the indentation of the previ" & _
                "ous line."
        Me.tt.SetUltraToolTip(Me.chkAutoIndent, UltraToolTipInfo8)
        Me.chkAutoIndent.UseVisualStyleBackColor = False
        '
        'chkLineMod
        '
        Me.chkLineMod.AutoSize = True
        Me.chkLineMod.BackColor = System.Drawing.Color.Transparent
        Me.chkLineMod.Location = New System.Drawing.Point(203, 62)
        Me.chkLineMod.Name = "chkLineMod"
        Me.chkLineMod.Size = New System.Drawing.Size(177, 17)
        Me.chkLineMod.TabIndex = 5
        Me.chkLineMod.Text = "Draw line modification indicators"
        UltraToolTipInfo9.ToolTipText = "Enables the editor to draw the line modification indicators, that tell you whethe" & _
                "r text has been changed (yellow) or saved since your last change (green)."
        Me.tt.SetUltraToolTip(Me.chkLineMod, UltraToolTipInfo9)
        Me.chkLineMod.UseVisualStyleBackColor = False
        '
        'chkLineNumbers
        '
        Me.chkLineNumbers.AutoSize = True
        Me.chkLineNumbers.BackColor = System.Drawing.Color.Transparent
        Me.chkLineNumbers.Location = New System.Drawing.Point(203, 39)
        Me.chkLineNumbers.Name = "chkLineNumbers"
        Me.chkLineNumbers.Size = New System.Drawing.Size(114, 17)
        Me.chkLineNumbers.TabIndex = 4
        Me.chkLineNumbers.Text = "Draw Linenumbers"
        UltraToolTipInfo10.ToolTipText = "Enables the editor to draw the line numbers to the left of the text."
        Me.tt.SetUltraToolTip(Me.chkLineNumbers, UltraToolTipInfo10)
        Me.chkLineNumbers.UseVisualStyleBackColor = False
        '
        'chkOutlining
        '
        Me.chkOutlining.AutoSize = True
        Me.chkOutlining.BackColor = System.Drawing.Color.Transparent
        Me.chkOutlining.Location = New System.Drawing.Point(11, 85)
        Me.chkOutlining.Name = "chkOutlining"
        Me.chkOutlining.Size = New System.Drawing.Size(103, 17)
        Me.chkOutlining.TabIndex = 3
        Me.chkOutlining.Text = "Enable Outlining"
        UltraToolTipInfo11.ToolTipText = "Enable the collapsible code regions."
        Me.tt.SetUltraToolTip(Me.chkOutlining, UltraToolTipInfo11)
        Me.chkOutlining.UseVisualStyleBackColor = False
        '
        'tabSyntax
        '
        Me.tabSyntax.Controls.Add(Me.grpCustomSyntaxScheme)
        Me.tabSyntax.Controls.Add(Me.grpBraces)
        Me.tabSyntax.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabSyntax.Name = "tabSyntax"
        Me.tabSyntax.Size = New System.Drawing.Size(451, 372)
        '
        'grpCustomSyntaxScheme
        '
        Me.grpCustomSyntaxScheme.BackColor = System.Drawing.Color.Transparent
        Me.grpCustomSyntaxScheme.Controls.Add(Me.btnEvntDefault)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.evntBackColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.evntForeColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.Label11)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.btnEntDefault)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.btnNumDefault)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.btnStrDefault)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.btnComDefault)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.btnOpDefault)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.btnKwDefault)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.btnTxtDefault)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.txtBackColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.txtForeColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.Label13)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.entBackColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.entForeColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.Label12)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.Label10)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.numBackColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.strBackColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.comBackColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.opBackColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.kwBackColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.Label9)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.numForeColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.Label8)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.strForeColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.Label7)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.comForeColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.Label6)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.opForeColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.Label5)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.kwForeColor)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.Label4)
        Me.grpCustomSyntaxScheme.Controls.Add(Me.chkUseCustomScheme)
        Me.grpCustomSyntaxScheme.Location = New System.Drawing.Point(11, 130)
        Me.grpCustomSyntaxScheme.Name = "grpCustomSyntaxScheme"
        Me.grpCustomSyntaxScheme.Size = New System.Drawing.Size(429, 235)
        Me.grpCustomSyntaxScheme.TabIndex = 2
        Me.grpCustomSyntaxScheme.TabStop = False
        Me.grpCustomSyntaxScheme.Text = "                                                                    "
        '
        'btnEvntDefault
        '
        Me.btnEvntDefault.Location = New System.Drawing.Point(351, 109)
        Me.btnEvntDefault.Name = "btnEvntDefault"
        Me.btnEvntDefault.Size = New System.Drawing.Size(69, 23)
        Me.btnEvntDefault.TabIndex = 56
        Me.btnEvntDefault.Text = "Default"
        UltraToolTipInfo19.ToolTipText = "Resets both Text color and Background color to the default value."
        Me.tt.SetUltraToolTip(Me.btnEvntDefault, UltraToolTipInfo19)
        Me.btnEvntDefault.UseVisualStyleBackColor = True
        '
        'evntBackColor
        '
        Me.evntBackColor.Location = New System.Drawing.Point(216, 110)
        Me.evntBackColor.Name = "evntBackColor"
        Me.evntBackColor.Size = New System.Drawing.Size(129, 21)
        Me.evntBackColor.TabIndex = 55
        Me.evntBackColor.Text = "Control"
        UltraToolTipInfo20.ToolTipText = "Events include all events that are raised for a specific situation."
        Me.tt.SetUltraToolTip(Me.evntBackColor, UltraToolTipInfo20)
        '
        'evntForeColor
        '
        Me.evntForeColor.Location = New System.Drawing.Point(81, 110)
        Me.evntForeColor.Name = "evntForeColor"
        Me.evntForeColor.Size = New System.Drawing.Size(129, 21)
        Me.evntForeColor.TabIndex = 54
        Me.evntForeColor.Text = "Control"
        UltraToolTipInfo21.ToolTipText = "Events include all events that are raised for a specific situation."
        Me.tt.SetUltraToolTip(Me.evntForeColor, UltraToolTipInfo21)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Events:"
        '
        'btnEntDefault
        '
        Me.btnEntDefault.Location = New System.Drawing.Point(351, 197)
        Me.btnEntDefault.Name = "btnEntDefault"
        Me.btnEntDefault.Size = New System.Drawing.Size(69, 23)
        Me.btnEntDefault.TabIndex = 52
        Me.btnEntDefault.Text = "Default"
        UltraToolTipInfo22.ToolTipText = "Resets both Text color and Background color to the default value."
        Me.tt.SetUltraToolTip(Me.btnEntDefault, UltraToolTipInfo22)
        Me.btnEntDefault.UseVisualStyleBackColor = True
        '
        'btnNumDefault
        '
        Me.btnNumDefault.Location = New System.Drawing.Point(351, 175)
        Me.btnNumDefault.Name = "btnNumDefault"
        Me.btnNumDefault.Size = New System.Drawing.Size(69, 23)
        Me.btnNumDefault.TabIndex = 51
        Me.btnNumDefault.Text = "Default"
        UltraToolTipInfo23.ToolTipText = "Resets both Text color and Background color to the default value."
        Me.tt.SetUltraToolTip(Me.btnNumDefault, UltraToolTipInfo23)
        Me.btnNumDefault.UseVisualStyleBackColor = True
        '
        'btnStrDefault
        '
        Me.btnStrDefault.Location = New System.Drawing.Point(351, 153)
        Me.btnStrDefault.Name = "btnStrDefault"
        Me.btnStrDefault.Size = New System.Drawing.Size(69, 23)
        Me.btnStrDefault.TabIndex = 50
        Me.btnStrDefault.Text = "Default"
        UltraToolTipInfo24.ToolTipText = "Resets both Text color and Background color to the default value."
        Me.tt.SetUltraToolTip(Me.btnStrDefault, UltraToolTipInfo24)
        Me.btnStrDefault.UseVisualStyleBackColor = True
        '
        'btnComDefault
        '
        Me.btnComDefault.Location = New System.Drawing.Point(351, 131)
        Me.btnComDefault.Name = "btnComDefault"
        Me.btnComDefault.Size = New System.Drawing.Size(69, 23)
        Me.btnComDefault.TabIndex = 49
        Me.btnComDefault.Text = "Default"
        UltraToolTipInfo25.ToolTipText = "Resets both Text color and Background color to the default value."
        Me.tt.SetUltraToolTip(Me.btnComDefault, UltraToolTipInfo25)
        Me.btnComDefault.UseVisualStyleBackColor = True
        '
        'btnOpDefault
        '
        Me.btnOpDefault.Location = New System.Drawing.Point(351, 87)
        Me.btnOpDefault.Name = "btnOpDefault"
        Me.btnOpDefault.Size = New System.Drawing.Size(69, 23)
        Me.btnOpDefault.TabIndex = 48
        Me.btnOpDefault.Text = "Default"
        UltraToolTipInfo26.ToolTipText = "Resets both Text color and Background color to the default value."
        Me.tt.SetUltraToolTip(Me.btnOpDefault, UltraToolTipInfo26)
        Me.btnOpDefault.UseVisualStyleBackColor = True
        '
        'btnKwDefault
        '
        Me.btnKwDefault.Location = New System.Drawing.Point(351, 65)
        Me.btnKwDefault.Name = "btnKwDefault"
        Me.btnKwDefault.Size = New System.Drawing.Size(69, 23)
        Me.btnKwDefault.TabIndex = 47
        Me.btnKwDefault.Text = "Default"
        UltraToolTipInfo27.ToolTipText = "Resets both Text color and Background color to the default value."
        Me.tt.SetUltraToolTip(Me.btnKwDefault, UltraToolTipInfo27)
        Me.btnKwDefault.UseVisualStyleBackColor = True
        '
        'btnTxtDefault
        '
        Me.btnTxtDefault.Location = New System.Drawing.Point(351, 43)
        Me.btnTxtDefault.Name = "btnTxtDefault"
        Me.btnTxtDefault.Size = New System.Drawing.Size(69, 23)
        Me.btnTxtDefault.TabIndex = 46
        Me.btnTxtDefault.Text = "Default"
        UltraToolTipInfo28.ToolTipText = "Resets both Text color and Background color to the default value."
        Me.tt.SetUltraToolTip(Me.btnTxtDefault, UltraToolTipInfo28)
        Me.btnTxtDefault.UseVisualStyleBackColor = True
        '
        'txtBackColor
        '
        Me.txtBackColor.Location = New System.Drawing.Point(216, 44)
        Me.txtBackColor.Name = "txtBackColor"
        Me.txtBackColor.Size = New System.Drawing.Size(129, 21)
        Me.txtBackColor.TabIndex = 45
        Me.txtBackColor.Text = "Control"
        UltraToolTipInfo29.ToolTipText = "Text includes all non-recognized words (such as trigger identifiers)."
        Me.tt.SetUltraToolTip(Me.txtBackColor, UltraToolTipInfo29)
        '
        'txtForeColor
        '
        Me.txtForeColor.Location = New System.Drawing.Point(81, 44)
        Me.txtForeColor.Name = "txtForeColor"
        Me.txtForeColor.Size = New System.Drawing.Size(129, 21)
        Me.txtForeColor.TabIndex = 41
        Me.txtForeColor.Text = "Control"
        UltraToolTipInfo30.ToolTipText = "Text includes all non-recognized words (such as trigger identifiers)."
        Me.tt.SetUltraToolTip(Me.txtForeColor, UltraToolTipInfo30)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Text:"
        '
        'entBackColor
        '
        Me.entBackColor.Location = New System.Drawing.Point(216, 198)
        Me.entBackColor.Name = "entBackColor"
        Me.entBackColor.Size = New System.Drawing.Size(129, 21)
        Me.entBackColor.TabIndex = 36
        Me.entBackColor.Text = "Control"
        UltraToolTipInfo31.ToolTipText = "Entities include scriptnames and targetnames read from the BSP file of the curren" & _
                "t map."
        Me.tt.SetUltraToolTip(Me.entBackColor, UltraToolTipInfo31)
        '
        'entForeColor
        '
        Me.entForeColor.Location = New System.Drawing.Point(81, 198)
        Me.entForeColor.Name = "entForeColor"
        Me.entForeColor.Size = New System.Drawing.Size(129, 21)
        Me.entForeColor.TabIndex = 35
        Me.entForeColor.Text = "Control"
        UltraToolTipInfo32.ToolTipText = "Entities include scriptnames and targetnames read from the BSP file of the curren" & _
                "t map."
        Me.tt.SetUltraToolTip(Me.entForeColor, UltraToolTipInfo32)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 202)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Entities:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(212, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Background color:"
        '
        'numBackColor
        '
        Me.numBackColor.Location = New System.Drawing.Point(216, 176)
        Me.numBackColor.Name = "numBackColor"
        Me.numBackColor.Size = New System.Drawing.Size(129, 21)
        Me.numBackColor.TabIndex = 19
        Me.numBackColor.Text = "Control"
        UltraToolTipInfo33.ToolTipText = "Numbers, including negative numbers and decimals."
        Me.tt.SetUltraToolTip(Me.numBackColor, UltraToolTipInfo33)
        '
        'strBackColor
        '
        Me.strBackColor.Location = New System.Drawing.Point(216, 154)
        Me.strBackColor.Name = "strBackColor"
        Me.strBackColor.Size = New System.Drawing.Size(129, 21)
        Me.strBackColor.TabIndex = 18
        Me.strBackColor.Text = "Control"
        UltraToolTipInfo34.ToolTipText = "Strings are all sentences between quotes ""."
        Me.tt.SetUltraToolTip(Me.strBackColor, UltraToolTipInfo34)
        '
        'comBackColor
        '
        Me.comBackColor.Location = New System.Drawing.Point(216, 132)
        Me.comBackColor.Name = "comBackColor"
        Me.comBackColor.Size = New System.Drawing.Size(129, 21)
        Me.comBackColor.TabIndex = 17
        Me.comBackColor.Text = "Control"
        UltraToolTipInfo35.ToolTipText = "Comments are initiated with the // comment identifier, and will not be read by the" & _
                " game engine."
        Me.tt.SetUltraToolTip(Me.comBackColor, UltraToolTipInfo35)
        '
        'opBackColor
        '
        Me.opBackColor.Location = New System.Drawing.Point(216, 88)
        Me.opBackColor.Name = "opBackColor"
        Me.opBackColor.Size = New System.Drawing.Size(129, 21)
        Me.opBackColor.TabIndex = 16
        Me.opBackColor.Text = "Control"
        UltraToolTipInfo36.ToolTipText = "Operators include operators acting on (global)accums, such as 'set', 'bitset' and" & _
                " 'trigger_if_equal'."
        Me.tt.SetUltraToolTip(Me.opBackColor, UltraToolTipInfo36)
        '
        'kwBackColor
        '
        Me.kwBackColor.Location = New System.Drawing.Point(216, 66)
        Me.kwBackColor.Name = "kwBackColor"
        Me.kwBackColor.Size = New System.Drawing.Size(129, 21)
        Me.kwBackColor.TabIndex = 15
        Me.kwBackColor.Text = "Control"
        UltraToolTipInfo37.ToolTipText = "Keywords include most script commands such as 'wm_setwinner'."
        Me.tt.SetUltraToolTip(Me.kwBackColor, UltraToolTipInfo37)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(78, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Text color:"
        '
        'numForeColor
        '
        Me.numForeColor.Location = New System.Drawing.Point(81, 176)
        Me.numForeColor.Name = "numForeColor"
        Me.numForeColor.Size = New System.Drawing.Size(129, 21)
        Me.numForeColor.TabIndex = 13
        Me.numForeColor.Text = "Control"
        UltraToolTipInfo38.ToolTipText = "Numbers, including negative numbers and decimals."
        Me.tt.SetUltraToolTip(Me.numForeColor, UltraToolTipInfo38)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 180)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Numbers:"
        '
        'strForeColor
        '
        Me.strForeColor.Location = New System.Drawing.Point(81, 154)
        Me.strForeColor.Name = "strForeColor"
        Me.strForeColor.Size = New System.Drawing.Size(129, 21)
        Me.strForeColor.TabIndex = 11
        Me.strForeColor.Text = "Control"
        UltraToolTipInfo39.ToolTipText = "Strings are all sentences between quotes ""."
        Me.tt.SetUltraToolTip(Me.strForeColor, UltraToolTipInfo39)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Strings:"
        '
        'comForeColor
        '
        Me.comForeColor.Location = New System.Drawing.Point(81, 132)
        Me.comForeColor.Name = "comForeColor"
        Me.comForeColor.Size = New System.Drawing.Size(129, 21)
        Me.comForeColor.TabIndex = 9
        Me.comForeColor.Text = "Control"
        UltraToolTipInfo40.ToolTipText = "Comments are initiated with the // comment identifier, and will not be read by the" & _
                " game engine."
        Me.tt.SetUltraToolTip(Me.comForeColor, UltraToolTipInfo40)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Comments:"
        '
        'opForeColor
        '
        Me.opForeColor.Location = New System.Drawing.Point(81, 88)
        Me.opForeColor.Name = "opForeColor"
        Me.opForeColor.Size = New System.Drawing.Size(129, 21)
        Me.opForeColor.TabIndex = 7
        Me.opForeColor.Text = "Control"
        UltraToolTipInfo41.ToolTipText = "Operators include operators acting on (global)accums, such as 'set', 'bitset' and" & _
                " 'trigger_if_equal'."
        Me.tt.SetUltraToolTip(Me.opForeColor, UltraToolTipInfo41)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Operators:"
        '
        'kwForeColor
        '
        Me.kwForeColor.Location = New System.Drawing.Point(81, 66)
        Me.kwForeColor.Name = "kwForeColor"
        Me.kwForeColor.Size = New System.Drawing.Size(129, 21)
        Me.kwForeColor.TabIndex = 5
        Me.kwForeColor.Text = "Control"
        UltraToolTipInfo42.ToolTipText = "Keywords include most script commands such as 'wm_setwinner'."
        Me.tt.SetUltraToolTip(Me.kwForeColor, UltraToolTipInfo42)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Keywords:"
        '
        'chkUseCustomScheme
        '
        Me.chkUseCustomScheme.AutoSize = True
        Me.chkUseCustomScheme.Location = New System.Drawing.Point(9, 0)
        Me.chkUseCustomScheme.Name = "chkUseCustomScheme"
        Me.chkUseCustomScheme.Size = New System.Drawing.Size(201, 17)
        Me.chkUseCustomScheme.TabIndex = 0
        Me.chkUseCustomScheme.Text = "Use custom Syntax Highlight scheme"
        UltraToolTipInfo43.ToolTipText = "Enables you to specify a custom color for every syntax item. Will use default col" & _
                "ors when disabled."
        Me.tt.SetUltraToolTip(Me.chkUseCustomScheme, UltraToolTipInfo43)
        Me.chkUseCustomScheme.UseVisualStyleBackColor = True
        '
        'grpBraces
        '
        Me.grpBraces.BackColor = System.Drawing.Color.Transparent
        Me.grpBraces.Controls.Add(Me.braceUnderline)
        Me.grpBraces.Controls.Add(Me.braceItalic)
        Me.grpBraces.Controls.Add(Me.chkMatchBraces)
        Me.grpBraces.Controls.Add(Me.braceBold)
        Me.grpBraces.Controls.Add(Me.braceBackColor)
        Me.grpBraces.Controls.Add(Me.braceForeColor)
        Me.grpBraces.Controls.Add(Me.Label3)
        Me.grpBraces.Controls.Add(Me.Label2)
        Me.grpBraces.Controls.Add(Me.Label1)
        Me.grpBraces.Location = New System.Drawing.Point(11, 12)
        Me.grpBraces.Name = "grpBraces"
        Me.grpBraces.Size = New System.Drawing.Size(429, 112)
        Me.grpBraces.TabIndex = 0
        Me.grpBraces.TabStop = False
        Me.grpBraces.Text = "                                                  "
        '
        'braceUnderline
        '
        Me.braceUnderline.Appearance = System.Windows.Forms.Appearance.Button
        Me.braceUnderline.AutoSize = True
        Me.braceUnderline.Image = CType(resources.GetObject("braceUnderline.Image"), System.Drawing.Image)
        Me.braceUnderline.Location = New System.Drawing.Point(185, 74)
        Me.braceUnderline.Name = "braceUnderline"
        Me.braceUnderline.Size = New System.Drawing.Size(22, 22)
        Me.braceUnderline.TabIndex = 8
        UltraToolTipInfo44.ToolTipText = "Underlined"
        Me.tt.SetUltraToolTip(Me.braceUnderline, UltraToolTipInfo44)
        Me.braceUnderline.UseVisualStyleBackColor = True
        '
        'braceItalic
        '
        Me.braceItalic.Appearance = System.Windows.Forms.Appearance.Button
        Me.braceItalic.AutoSize = True
        Me.braceItalic.Image = My.Resources.Resources.ItalicHS
        Me.braceItalic.Location = New System.Drawing.Point(164, 74)
        Me.braceItalic.Name = "braceItalic"
        Me.braceItalic.Size = New System.Drawing.Size(22, 22)
        Me.braceItalic.TabIndex = 7
        UltraToolTipInfo45.ToolTipText = "Italic"
        Me.tt.SetUltraToolTip(Me.braceItalic, UltraToolTipInfo45)
        Me.braceItalic.UseVisualStyleBackColor = True
        '
        'chkMatchBraces
        '
        Me.chkMatchBraces.AutoSize = True
        Me.chkMatchBraces.Location = New System.Drawing.Point(9, -1)
        Me.chkMatchBraces.Name = "chkMatchBraces"
        Me.chkMatchBraces.Size = New System.Drawing.Size(148, 17)
        Me.chkMatchBraces.TabIndex = 0
        Me.chkMatchBraces.Text = "Highlight matching braces"
        UltraToolTipInfo46.ToolTipText = "Highlights the opening and matching closing brace of the Class / Event you are c" & _
                "urrently in."
        Me.tt.SetUltraToolTip(Me.chkMatchBraces, UltraToolTipInfo46)
        Me.chkMatchBraces.UseVisualStyleBackColor = True
        '
        'braceBold
        '
        Me.braceBold.Appearance = System.Windows.Forms.Appearance.Button
        Me.braceBold.AutoSize = True
        Me.braceBold.Image = My.Resources.Resources.boldhs1
        Me.braceBold.Location = New System.Drawing.Point(143, 74)
        Me.braceBold.Name = "braceBold"
        Me.braceBold.Size = New System.Drawing.Size(22, 22)
        Me.braceBold.TabIndex = 6
        UltraToolTipInfo47.ToolTipText = "Bold"
        Me.tt.SetUltraToolTip(Me.braceBold, UltraToolTipInfo47)
        Me.braceBold.UseVisualStyleBackColor = True
        '
        'braceBackColor
        '
        Me.braceBackColor.Location = New System.Drawing.Point(143, 47)
        Me.braceBackColor.Name = "braceBackColor"
        Me.braceBackColor.Size = New System.Drawing.Size(124, 21)
        Me.braceBackColor.TabIndex = 5
        Me.braceBackColor.Text = "Control"
        UltraToolTipInfo48.ToolTipText = "The background color of the braces when highlighted."
        Me.tt.SetUltraToolTip(Me.braceBackColor, UltraToolTipInfo48)
        '
        'braceForeColor
        '
        Me.braceForeColor.Location = New System.Drawing.Point(143, 25)
        Me.braceForeColor.Name = "braceForeColor"
        Me.braceForeColor.Size = New System.Drawing.Size(124, 21)
        Me.braceForeColor.TabIndex = 4
        Me.braceForeColor.Text = "Control"
        UltraToolTipInfo49.ToolTipText = "The font color of the braces when highlighted."
        Me.tt.SetUltraToolTip(Me.braceForeColor, UltraToolTipInfo49)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Brace FontStyle"
        UltraToolTipInfo50.ToolTipText = "The Fontstyle of the braces when highlighted."
        Me.tt.SetUltraToolTip(Me.Label3, UltraToolTipInfo50)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Brace Background Color:"
        UltraToolTipInfo51.ToolTipText = "The background color of the braces when highlighted."
        Me.tt.SetUltraToolTip(Me.Label2, UltraToolTipInfo51)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Brace Color:"
        UltraToolTipInfo52.ToolTipText = "The font color of the braces when highlighted."
        Me.tt.SetUltraToolTip(Me.Label1, UltraToolTipInfo52)
        '
        'tabAutoBackup
        '
        Me.tabAutoBackup.Controls.Add(Me.chkAB_BackupOnEnable)
        Me.tabAutoBackup.Controls.Add(Me.chkAB_BackupOnSave)
        Me.tabAutoBackup.Controls.Add(Me.chkAB_BackupOnLoad)
        Me.tabAutoBackup.Controls.Add(Me.numAB_Interval)
        Me.tabAutoBackup.Controls.Add(Me.lblAB_Interval)
        Me.tabAutoBackup.Controls.Add(Me.chkAB_Enable)
        Me.tabAutoBackup.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabAutoBackup.Name = "tabAutoBackup"
        Me.tabAutoBackup.Size = New System.Drawing.Size(451, 372)
        '
        'chkAB_BackupOnEnable
        '
        Me.chkAB_BackupOnEnable.AutoSize = True
        Me.chkAB_BackupOnEnable.BackColor = System.Drawing.Color.Transparent
        Me.chkAB_BackupOnEnable.Location = New System.Drawing.Point(11, 125)
        Me.chkAB_BackupOnEnable.Name = "chkAB_BackupOnEnable"
        Me.chkAB_BackupOnEnable.Size = New System.Drawing.Size(233, 17)
        Me.chkAB_BackupOnEnable.TabIndex = 5
        Me.chkAB_BackupOnEnable.Text = "Auto-Backup when Auto-Backup is enabled"
        UltraToolTipInfo53.ToolTipText = "Will immediately backup any open scripts when AutoBackup is first enabled after b" & _
                "eing disabled."
        Me.tt.SetUltraToolTip(Me.chkAB_BackupOnEnable, UltraToolTipInfo53)
        Me.chkAB_BackupOnEnable.UseVisualStyleBackColor = False
        '
        'chkAB_BackupOnSave
        '
        Me.chkAB_BackupOnSave.AutoSize = True
        Me.chkAB_BackupOnSave.BackColor = System.Drawing.Color.Transparent
        Me.chkAB_BackupOnSave.Location = New System.Drawing.Point(11, 102)
        Me.chkAB_BackupOnSave.Name = "chkAB_BackupOnSave"
        Me.chkAB_BackupOnSave.Size = New System.Drawing.Size(184, 17)
        Me.chkAB_BackupOnSave.TabIndex = 4
        Me.chkAB_BackupOnSave.Text = "Auto-Backup when a file is saved"
        UltraToolTipInfo54.ToolTipText = "Enables the application to save a Backup of your script before it is saved."
        Me.tt.SetUltraToolTip(Me.chkAB_BackupOnSave, UltraToolTipInfo54)
        Me.chkAB_BackupOnSave.UseVisualStyleBackColor = False
        '
        'chkAB_BackupOnLoad
        '
        Me.chkAB_BackupOnLoad.AutoSize = True
        Me.chkAB_BackupOnLoad.BackColor = System.Drawing.Color.Transparent
        Me.chkAB_BackupOnLoad.Location = New System.Drawing.Point(11, 79)
        Me.chkAB_BackupOnLoad.Name = "chkAB_BackupOnLoad"
        Me.chkAB_BackupOnLoad.Size = New System.Drawing.Size(191, 17)
        Me.chkAB_BackupOnLoad.TabIndex = 3
        Me.chkAB_BackupOnLoad.Text = "Auto-Backup when a file is opened"
        UltraToolTipInfo55.ToolTipText = "Enables the application to save a Backup of the file you are opening."
        Me.tt.SetUltraToolTip(Me.chkAB_BackupOnLoad, UltraToolTipInfo55)
        Me.chkAB_BackupOnLoad.UseVisualStyleBackColor = False
        '
        'numAB_Interval
        '
        Me.numAB_Interval.Location = New System.Drawing.Point(148, 39)
        Me.numAB_Interval.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numAB_Interval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numAB_Interval.Name = "numAB_Interval"
        Me.numAB_Interval.Size = New System.Drawing.Size(43, 20)
        Me.numAB_Interval.TabIndex = 2
        UltraToolTipInfo56.ToolTipText = "The interval at which AutoBackup should backup your scripts."
        Me.tt.SetUltraToolTip(Me.numAB_Interval, UltraToolTipInfo56)
        Me.numAB_Interval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAB_Interval
        '
        Me.lblAB_Interval.AutoSize = True
        Me.lblAB_Interval.Location = New System.Drawing.Point(11, 41)
        Me.lblAB_Interval.Name = "lblAB_Interval"
        Me.lblAB_Interval.Size = New System.Drawing.Size(233, 13)
        Me.lblAB_Interval.TabIndex = 1
        Me.lblAB_Interval.Text = "Auto-Backup time interval:                    (minutes)"
        UltraToolTipInfo57.ToolTipText = "The interval at which AutoBackup should backup your scripts."
        Me.tt.SetUltraToolTip(Me.lblAB_Interval, UltraToolTipInfo57)
        '
        'chkAB_Enable
        '
        Me.chkAB_Enable.AutoSize = True
        Me.chkAB_Enable.BackColor = System.Drawing.Color.Transparent
        Me.chkAB_Enable.Location = New System.Drawing.Point(11, 12)
        Me.chkAB_Enable.Name = "chkAB_Enable"
        Me.chkAB_Enable.Size = New System.Drawing.Size(124, 17)
        Me.chkAB_Enable.TabIndex = 0
        Me.chkAB_Enable.Text = "Enable Auto-Backup"
        UltraToolTipInfo58.ToolTipText = "Enables the application to automatically save a Backup of all your current scrip" & _
                "ts every few minutes. Up to 50 Backups can exist for any map at any given time." & _
                ""
        Me.tt.SetUltraToolTip(Me.chkAB_Enable, UltraToolTipInfo58)
        Me.chkAB_Enable.UseVisualStyleBackColor = False
        '
        'tabCtrl
        '
        Me.tabCtrl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabCtrl.Controls.Add(Me.tabGeneral)
        Me.tabCtrl.Controls.Add(Me.tabTextEditor)
        Me.tabCtrl.Controls.Add(Me.tabAutoBackup)
        Me.tabCtrl.Controls.Add(Me.tabSyntax)
        Me.tabCtrl.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabCtrl.Location = New System.Drawing.Point(0, 0)
        Me.tabCtrl.Name = "tabCtrl"
        Me.tabCtrl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabCtrl.Size = New System.Drawing.Size(453, 395)
        Me.tabCtrl.TabIndex = 0
        UltraTab1.TabPage = Me.tabGeneral
        UltraTab1.Text = "General"
        UltraTab5.TabPage = Me.tabTextEditor
        UltraTab5.Text = "Text Editor"
        UltraTab3.TabPage = Me.tabSyntax
        UltraTab3.Text = "Editor Syntax"
        UltraTab4.TabPage = Me.tabAutoBackup
        UltraTab4.Text = "AutoBackup"
        Me.tabCtrl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab5, UltraTab3, UltraTab4})
        Me.tabCtrl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(451, 372)
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnApply.Location = New System.Drawing.Point(366, 404)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(285, 404)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(204, 404)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'tt
        '
        Me.tt.ContainingControl = Me
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(453, 439)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.tabCtrl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.Text = "Options"
        Me.tabGeneral.ResumeLayout(False)
        Me.tabGeneral.PerformLayout()
        Me.tabTextEditor.ResumeLayout(False)
        Me.tabTextEditor.PerformLayout()
        Me.tabSyntax.ResumeLayout(False)
        Me.grpCustomSyntaxScheme.ResumeLayout(False)
        Me.grpCustomSyntaxScheme.PerformLayout()
        CType(Me.evntBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.evntForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.entBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.entForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.strBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kwBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.strForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kwForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBraces.ResumeLayout(False)
        Me.grpBraces.PerformLayout()
        CType(Me.braceBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.braceForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAutoBackup.ResumeLayout(False)
        Me.tabAutoBackup.PerformLayout()
        CType(Me.numAB_Interval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCtrl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabCtrl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents tabGeneral As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabTextEditor As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tabAutoBackup As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblWolfPath As System.Windows.Forms.Label
    Friend WithEvents btnBrowseWolfPath As System.Windows.Forms.Button
    Friend WithEvents txtWolfPath As System.Windows.Forms.TextBox
    Friend WithEvents numAB_Interval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAB_Interval As System.Windows.Forms.Label
    Friend WithEvents chkAB_Enable As System.Windows.Forms.CheckBox
    Friend WithEvents chkAB_BackupOnEnable As System.Windows.Forms.CheckBox
    Friend WithEvents chkAB_BackupOnSave As System.Windows.Forms.CheckBox
    Friend WithEvents chkAB_BackupOnLoad As System.Windows.Forms.CheckBox
    Friend WithEvents cboDateFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblDateFormat As System.Windows.Forms.Label
    Friend WithEvents lblDateFormatExample As System.Windows.Forms.Label
    Friend WithEvents lblTimeFormatExample As System.Windows.Forms.Label
    Friend WithEvents cboTimeFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeFormat As System.Windows.Forms.Label
    Friend WithEvents chkUseTemplate As System.Windows.Forms.CheckBox
    Friend WithEvents btnResetTemplate As System.Windows.Forms.Button
    Friend WithEvents chkAutoIndent As System.Windows.Forms.CheckBox
    Friend WithEvents chkIntel As System.Windows.Forms.CheckBox
    Friend WithEvents chkSyntax As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutlining As System.Windows.Forms.CheckBox
    Friend WithEvents chkLineMod As System.Windows.Forms.CheckBox
    Friend WithEvents chkLineNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkHighlightLine As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowClassEventLists As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseSpaces As System.Windows.Forms.CheckBox
    Friend WithEvents grpCustomSyntaxScheme As System.Windows.Forms.GroupBox
    Friend WithEvents btnEntDefault As System.Windows.Forms.Button
    Friend WithEvents btnNumDefault As System.Windows.Forms.Button
    Friend WithEvents btnStrDefault As System.Windows.Forms.Button
    Friend WithEvents btnComDefault As System.Windows.Forms.Button
    Friend WithEvents btnOpDefault As System.Windows.Forms.Button
    Friend WithEvents btnKwDefault As System.Windows.Forms.Button
    Friend WithEvents btnTxtDefault As System.Windows.Forms.Button
    Friend WithEvents txtBackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents txtForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents entBackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents entForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents numBackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents strBackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents comBackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents opBackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents kwBackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents strForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents comForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents opForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents kwForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkUseCustomScheme As System.Windows.Forms.CheckBox
    Friend WithEvents grpBraces As System.Windows.Forms.GroupBox
    Friend WithEvents braceUnderline As System.Windows.Forms.CheckBox
    Friend WithEvents braceItalic As System.Windows.Forms.CheckBox
    Friend WithEvents chkMatchBraces As System.Windows.Forms.CheckBox
    Friend WithEvents braceBold As System.Windows.Forms.CheckBox
    Friend WithEvents braceBackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents braceForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabSyntax As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnEvntDefault As System.Windows.Forms.Button
    Friend WithEvents evntBackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents evntForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tt As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents btnBrowseScriptsPath As System.Windows.Forms.Button
    Friend WithEvents txtScriptsPath As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
