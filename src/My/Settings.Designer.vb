Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" "& _ 
            "xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>  _
        Public Property RecentFiles() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("RecentFiles"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("RecentFiles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WolfPath() As String
            Get
                Return CType(Me("WolfPath"),String)
            End Get
            Set
                Me("WolfPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AutoBackup() As Boolean
            Get
                Return CType(Me("AutoBackup"),Boolean)
            End Get
            Set
                Me("AutoBackup") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property AB_Interval() As Integer
            Get
                Return CType(Me("AB_Interval"),Integer)
            End Get
            Set
                Me("AB_Interval") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AB_BackupOnEnable() As Boolean
            Get
                Return CType(Me("AB_BackupOnEnable"),Boolean)
            End Get
            Set
                Me("AB_BackupOnEnable") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AB_BackupOnSave() As Boolean
            Get
                Return CType(Me("AB_BackupOnSave"),Boolean)
            End Get
            Set
                Me("AB_BackupOnSave") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AB_BackupOnLoad() As Boolean
            Get
                Return CType(Me("AB_BackupOnLoad"),Boolean)
            End Get
            Set
                Me("AB_BackupOnLoad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DateFormat() As String
            Get
                Return CType(Me("DateFormat"),String)
            End Get
            Set
                Me("DateFormat") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TimeFormat() As String
            Get
                Return CType(Me("TimeFormat"),String)
            End Get
            Set
                Me("TimeFormat") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RememberDocs() As Boolean
            Get
                Return CType(Me("RememberDocs"),Boolean)
            End Get
            Set
                Me("RememberDocs") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RDList() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("RDList"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("RDList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UseTemplate() As Boolean
            Get
                Return CType(Me("UseTemplate"),Boolean)
            End Get
            Set
                Me("UseTemplate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Syntax() As Boolean
            Get
                Return CType(Me("Syntax"),Boolean)
            End Get
            Set
                Me("Syntax") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Intel() As Boolean
            Get
                Return CType(Me("Intel"),Boolean)
            End Get
            Set
                Me("Intel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AutoIndent() As Boolean
            Get
                Return CType(Me("AutoIndent"),Boolean)
            End Get
            Set
                Me("AutoIndent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Outline() As Boolean
            Get
                Return CType(Me("Outline"),Boolean)
            End Get
            Set
                Me("Outline") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DrawLinenumbers() As Boolean
            Get
                Return CType(Me("DrawLinenumbers"),Boolean)
            End Get
            Set
                Me("DrawLinenumbers") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DrawLineMod() As Boolean
            Get
                Return CType(Me("DrawLineMod"),Boolean)
            End Get
            Set
                Me("DrawLineMod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HighlightLine() As Boolean
            Get
                Return CType(Me("HighlightLine"),Boolean)
            End Get
            Set
                Me("HighlightLine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MatchBraces() As Boolean
            Get
                Return CType(Me("MatchBraces"),Boolean)
            End Get
            Set
                Me("MatchBraces") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property BraceForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BraceForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BraceForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("224, 224, 224")>  _
        Public Property BraceBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BraceBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BraceBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BraceBold() As Boolean
            Get
                Return CType(Me("BraceBold"),Boolean)
            End Get
            Set
                Me("BraceBold") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BraceItalic() As Boolean
            Get
                Return CType(Me("BraceItalic"),Boolean)
            End Get
            Set
                Me("BraceItalic") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BraceUnderline() As Boolean
            Get
                Return CType(Me("BraceUnderline"),Boolean)
            End Get
            Set
                Me("BraceUnderline") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SchemePath() As String
            Get
                Return CType(Me("SchemePath"),String)
            End Get
            Set
                Me("SchemePath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowClassEventLists() As Boolean
            Get
                Return CType(Me("ShowClassEventLists"),Boolean)
            End Get
            Set
                Me("ShowClassEventLists") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property UseCustomScheme() As Boolean
            Get
                Return CType(Me("UseCustomScheme"),Boolean)
            End Get
            Set
                Me("UseCustomScheme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property kwForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("kwForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("kwForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
        Public Property kwBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("kwBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("kwBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Teal")>  _
        Public Property opForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("opForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("opForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
        Public Property opBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("opBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("opBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property comForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("comForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("comForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
        Public Property comBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("comBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("comBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Maroon")>  _
        Public Property strForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("strForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("strForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
        Public Property strBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("strBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("strBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MidnightBlue")>  _
        Public Property numForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("numForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("numForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
        Public Property numBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("numBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("numBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CornflowerBlue")>  _
        Public Property entForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("entForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("entForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
        Public Property entBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("entBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("entBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property txtForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("txtForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("txtForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
        Public Property txtBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("txtBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("txtBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UseSpaces() As Boolean
            Get
                Return CType(Me("UseSpaces"),Boolean)
            End Get
            Set
                Me("UseSpaces") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Teal")>  _
        Public Property evntForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("evntForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("evntForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
        Public Property evntBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("evntBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("evntBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ScriptsPath() As String
            Get
                Return CType(Me("ScriptsPath"),String)
            End Get
            Set
                Me("ScriptsPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBFolders() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("FBFolders"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("FBFolders") = value
            End Set
        End Property
        
        Private Sub MySettings_SettingChanging(ByVal sender As Object, ByVal e As Global.System.Configuration.SettingChangingEventArgs) Handles Me.SettingChanging
            If (e.SettingName = "AutoBackup") Then
                If (CType(e.NewValue, Boolean) <> AutoBackup) Then
                    If AutoBackup Then
                        frmMain.DisableAutoBackup()
                    Else
                        ' Enabling waits until the new value is stored and saved: its backup
                        ' reloads the settings and reads this one.
                        frmMain.BeginInvoke(New MethodInvoker(AddressOf frmMain.EnableAutoBackup))
                    End If
                End If
            End If
        End Sub
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.ETScript4.My.MySettings
            Get
                Return Global.ETScript4.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
