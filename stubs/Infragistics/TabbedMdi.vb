' Stand-in for the Infragistics Windows Forms controls: the tabbed MDI manager and the status bar.
Imports System.Configuration
Imports System.IO
Imports System.Xml

Namespace Infragistics.Win.UltraWinTabbedMdi

    Public Enum ViewStyle
        [Default]
        Office2007
    End Enum

    Public Class TabGroupSettings
        Public Property ShowTabListButton As DefaultableBoolean
    End Class

    Public Class MdiTabSettings
        Public ReadOnly Property TabAppearance As New Appearance
    End Class

    Public Class MdiTab
        Friend ReadOnly Button As ToolStripButton

        Friend Sub New(form As Form)
            Button = New ToolStripButton(form.Text)
            AddHandler Button.Click, Sub() form.Activate()
            AddHandler form.TextChanged, Sub() Button.Text = form.Text
            AddHandler Settings.TabAppearance.Changed, Sub() Button.Image = TryCast(Settings.TabAppearance.Image, Image)
        End Sub

        Public ReadOnly Property Settings As New MdiTabSettings
    End Class

    ''' <summary>Shows a tab above the MDI area for each MDI child (shown maximised); clicking a tab activates its form.</summary>
    Public Class UltraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize, IPersistComponentSettings

        Private ReadOnly tabs As New Dictionary(Of Form, MdiTab)
        Private ReadOnly strip As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property AllowNestedTabGroups As DefaultableBoolean
        Public Property MdiParent As Form
        Public Property SaveSettings As Boolean Implements IPersistComponentSettings.SaveSettings
        Public Property SaveSettingsFormat As SaveSettingsFormat
        Public Property SettingsKey As String Implements IPersistComponentSettings.SettingsKey
        Public ReadOnly Property TabGroupSettings As New TabGroupSettings
        Public Property TextRenderingMode As TextRenderingMode
        Public Property ViewStyle As ViewStyle

        Public Function TabFromForm(form As Form) As MdiTab
            If form Is Nothing Then Return Nothing
            Dim tab As MdiTab = Nothing
            If Not tabs.TryGetValue(form, tab) Then
                tab = New MdiTab(form)
                tabs(form) = tab
                strip.Items.Add(tab.Button)
                AddHandler form.FormClosed, Sub()
                                                Dim i As Integer = strip.Items.IndexOf(tab.Button)
                                                strip.Items.Remove(tab.Button)
                                                tabs.Remove(form)
                                                ' The active form's neighbour tab (none after the last) becomes active, and
                                                ' the parent raises MdiChildActivate for it, which Mono leaves out on a close.
                                                If Not tab.Button.Checked OrElse MdiParent Is Nothing Then Return
                                                Dim nextTab = strip.Items.Cast(Of ToolStripItem)().ElementAtOrDefault(Math.Min(i, strip.Items.Count - 1))
                                                GetType(Form).GetMethod("ActivateMdiChild", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).Invoke(MdiParent, {tabs.FirstOrDefault(Function(p) p.Value.Button Is nextTab).Key})
                                            End Sub
                form.WindowState = FormWindowState.Maximized
            End If
            Return tab
        End Function

        Private Sub MarkActive()
            For Each pair In tabs
                pair.Value.Button.Checked = pair.Key Is MdiParent.ActiveMdiChild
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If MdiParent Is Nothing Then Return
            Dim client = MdiParent.Controls.OfType(Of MdiClient)().FirstOrDefault()
            If client Is Nothing Then Return
            ' The tab strip and then the MDI area are laid out last, inside the docked bars and panes.
            MdiParent.Controls.Add(strip)
            strip.BringToFront()
            client.BringToFront()
            AddHandler client.ControlAdded, Sub(s, e) TabFromForm(TryCast(e.Control, Form))
            AddHandler MdiParent.MdiChildActivate, Sub() MarkActive()
        End Sub

        ''' <summary>
        ''' All three settings methods are empty in this stub, so SaveSettings and SettingsKey have
        ''' no effect, whereas the library's tabbed MDI manager persists its tab layout through
        ''' them.
        ''' </summary>
        Public Sub LoadComponentSettings() Implements IPersistComponentSettings.LoadComponentSettings
        End Sub

        Public Sub SaveComponentSettings() Implements IPersistComponentSettings.SaveComponentSettings
        End Sub

        Public Sub ResetComponentSettings() Implements IPersistComponentSettings.ResetComponentSettings
        End Sub

        ''' <summary>The stand-in has a single tab group, so its layout holds nothing but the root element.</summary>
        Public Sub SaveAsXml(stream As Stream)
            Using w = XmlWriter.Create(stream, New XmlWriterSettings With {.Indent = True})
                w.WriteStartElement("TabbedMdiManager")
                w.WriteEndElement()
            End Using
        End Sub

        Public Sub LoadFromXml(fileName As String)
            ' The file is only parsed and nothing from it is applied in this stub, whereas the
            ' library restores its saved tab groups and tab order from the file.
            Dim doc As New XmlDocument()
            Using s = File.OpenRead(fileName)
                doc.Load(s)
            End Using
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinStatusBar

    Public Enum PanelSizingMode
        [Default]
        Automatic
        Spring
    End Enum

    Public Enum PanelStyle
        [Default]
        Button
    End Enum

    Public Enum ViewStyle
        [Default]
        Office2007
    End Enum

    ''' <summary>A status bar panel; Text and Appearance (bold, alignment) show at once.</summary>
    Public Class UltraStatusPanel
        Friend ReadOnly Label As New ToolStripStatusLabel With {.BorderSides = ToolStripStatusLabelBorderSides.All}
        Private _appearance As Appearance

        Public Sub New()
            Appearance = New Appearance()
        End Sub

        Public Property Key As String
        Public Property BorderStyle As UIElementBorderStyle
        Public Property MinWidth As Integer
        ''' <summary>
        ''' Style and Control are only stored, and this stub always shows the panel as a text label,
        ''' whereas the library draws a button for PanelStyle.Button and can host a control in a
        ''' panel.
        ''' </summary>
        Public Property Style As PanelStyle
        Public Property Control As Control

        Public Property Text As String
            Get
                Return Label.Text
            End Get
            Set(value As String)
                Label.Text = value
            End Set
        End Property

        Public Property SizingMode As PanelSizingMode
            Get
                Return If(Label.Spring, PanelSizingMode.Spring, PanelSizingMode.Automatic)
            End Get
            Set(value As PanelSizingMode)
                Label.Spring = value = PanelSizingMode.Spring
            End Set
        End Property

        Public Property Appearance As Appearance
            Get
                Return _appearance
            End Get
            Set(value As Appearance)
                If _appearance IsNot Nothing Then RemoveHandler _appearance.Changed, AddressOf ApplyAppearance
                _appearance = value
                AddHandler _appearance.Changed, AddressOf ApplyAppearance
                ApplyAppearance(Nothing, Nothing)
            End Set
        End Property

        Private Sub ApplyAppearance(sender As Object, e As EventArgs)
            Dim bold = _appearance.FontData.Bold = DefaultableBoolean.True
            If Label.Font.Bold <> bold Then Label.Font = New Font(Label.Font, If(bold, FontStyle.Bold, FontStyle.Regular))
            Select Case _appearance.TextHAlignAsString
                Case "Center" : Label.TextAlign = ContentAlignment.MiddleCenter
                Case "Right" : Label.TextAlign = ContentAlignment.MiddleRight
                Case Else : Label.TextAlign = ContentAlignment.MiddleLeft
            End Select
        End Sub
    End Class

    Public Class UltraStatusBar
        Inherits StatusStrip

        Public Sub New()
            Panels = New KeyedItems(Of UltraStatusPanel)(Function(p) p.Key, Sub(p) Items.Add(p.Label))
        End Sub

        Public ReadOnly Property Panels As KeyedItems(Of UltraStatusPanel)
        Public Property TextRenderingMode As TextRenderingMode
        Public Property ViewStyle As ViewStyle
    End Class

End Namespace
