' Stand-in for the Infragistics Windows Forms controls: the dock manager, showing each docked area's panes as tabs.
Imports System.Configuration
Imports System.IO
Imports System.Xml

Namespace Infragistics.Win.UltraWinDock

    Public Enum DockedLocation
        DockedLeft
        DockedRight
        DockedTop
        DockedBottom
    End Enum

    Public Enum ChildPaneStyle
        [Default]
        TabGroup
    End Enum

    Public Enum CaptionStyle
        [Default]
        Office2007
    End Enum

    Public Enum DragIndicatorStyle
        [Default]
        VisualStudio2008
    End Enum

    Public Enum DragWindowStyle
        [Default]
        LayeredWindowWithIndicators
    End Enum

    Public Enum WindowStyle
        [Default]
        Office2007
    End Enum

    Public MustInherit Class DockablePaneBase
    End Class

    ''' <summary>A pane showing one control; Closed hides its tab (and its area once all its panes are closed).</summary>
    Public Class DockableControlPane
        Inherits DockablePaneBase
        Friend Page As TabPage
        Friend Area As WindowDockingArea
        Private _text As String = ""
        Private _closed As Boolean

        Public Sub New(id As Guid, floatingParentId As Guid, floatingIndex As Integer, dockedParentId As Guid, dockedIndex As Integer)
        End Sub

        Public Property Control As Control
        Public Property Key As String
        Public Property Size As Size
        Public Property OriginalControlBounds As Rectangle

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Page IsNot Nothing Then Page.Text = value
            End Set
        End Property

        Public Property Closed As Boolean
            Get
                Return _closed
            End Get
            Set(value As Boolean)
                If _closed = value Then Return
                _closed = value
                If Area IsNot Nothing Then Area.ShowPanes(If(value, Nothing, Me))
            End Set
        End Property

        Public ReadOnly Property IsVisible As Boolean
            Get
                Return Not _closed
            End Get
        End Property
    End Class

    Public Class DockAreaPane
        Public Sub New(location As DockedLocation, id As Guid)
            DockedLocation = location
        End Sub

        Public ReadOnly Property DockedLocation As DockedLocation
        Public Property ChildPaneStyle As ChildPaneStyle
        Public Property DockedBefore As Guid
        Public Property SelectedTabIndex As Integer
        Public Property Size As Size
        Public ReadOnly Property Panes As New KeyedItems(Of DockablePaneBase)(Function(p) TryCast(p, DockableControlPane)?.Key)
    End Class

    ''' <summary>The docked strip of the host that shows one DockAreaPane's open panes as tabs.</summary>
    Public Class WindowDockingArea
        Inherits Panel
        Private _owner As UltraDockManager
        Private pane As DockAreaPane
        Private tabs As TabControl

        Public Property Owner As UltraDockManager
            Get
                Return _owner
            End Get
            Set(value As UltraDockManager)
                _owner = value
                If value IsNot Nothing Then value.Areas.Add(Me)
            End Set
        End Property

        Friend ReadOnly Property Built As Boolean
            Get
                Return pane IsNot Nothing
            End Get
        End Property

        Friend Sub Build(areaPane As DockAreaPane)
            pane = areaPane
            Controls.Clear()
            tabs = New TabControl With {.Dock = DockStyle.Fill}
            Controls.Add(tabs)
            Dim panes = pane.Panes.OfType(Of DockableControlPane)().ToList()
            For Each p In panes
                p.Area = Me
                p.Page = New TabPage(p.Text)
                If p.Control IsNot Nothing Then
                    p.Control.Dock = DockStyle.Fill
                    p.Page.Controls.Add(p.Control)
                End If
            Next
            Dim open = panes.Where(Function(p) Not p.Closed).ToList()
            ShowPanes(If(pane.SelectedTabIndex >= 0 AndAlso pane.SelectedTabIndex < open.Count, open(pane.SelectedTabIndex), Nothing))
        End Sub

        ''' <summary>Shows a tab for each open pane, selecting the given pane (or keeping the current tab).</summary>
        Friend Sub ShowPanes(selected As DockableControlPane)
            Dim current = If(selected IsNot Nothing, selected.Page, tabs.SelectedTab)
            tabs.TabPages.Clear()
            For Each p In pane.Panes.OfType(Of DockableControlPane)()
                If Not p.Closed Then tabs.TabPages.Add(p.Page)
            Next
            If current IsNot Nothing AndAlso tabs.TabPages.Contains(current) Then tabs.SelectedTab = current
            Visible = tabs.TabPages.Count > 0
        End Sub
    End Class

    Public Class DockableWindow
        Inherits Panel
        Public Property Owner As UltraDockManager
    End Class

    Public Class UnpinnedTabArea
        Inherits Control
        Public Property Owner As UltraDockManager
    End Class

    Public Class AutoHideControl
        Inherits Control

        Public Sub New()
            Visible = False
        End Sub

        Public Property Owner As UltraDockManager
    End Class

    ''' <summary>Places each DockAreaPane in the host's WindowDockingArea docked on the same side when initialisation ends.</summary>
    Public Class UltraDockManager
        Inherits Component
        Implements ISupportInitialize, IPersistComponentSettings

        Friend ReadOnly Areas As New List(Of WindowDockingArea)

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property DockAreas As New KeyedItems(Of DockAreaPane)(Nothing)
        Public Property CaptionButtonStyle As UIElementButtonStyle
        Public Property CaptionStyle As CaptionStyle
        Public Property CompressUnpinnedTabs As Boolean
        Public Property DragIndicatorStyle As DragIndicatorStyle
        Public Property DragWindowStyle As DragWindowStyle
        Public Property HostControl As Control
        Public Property SaveSettings As Boolean Implements IPersistComponentSettings.SaveSettings
        Public Property SaveSettingsFormat As SaveSettingsFormat
        Public Property SettingsKey As String Implements IPersistComponentSettings.SettingsKey
        Public Property ShowPinButton As Boolean
        Public Property TextRenderingMode As TextRenderingMode
        Public Property UnpinnedTabStyle As UltraWinTabs.TabStyle
        Public Property WindowStyle As WindowStyle

        ''' <summary>Every control pane of every docked area, found by key without regard to case.</summary>
        Public ReadOnly Property ControlPanes As KeyedItems(Of DockableControlPane)
            Get
                Dim all As New KeyedItems(Of DockableControlPane)(Function(p) p.Key)
                For Each area In DockAreas
                    For Each p In area.Panes.OfType(Of DockableControlPane)()
                        all.Add(p)
                    Next
                Next
                Return all
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each areaPane In DockAreas
                Dim side = {DockStyle.Left, DockStyle.Right, DockStyle.Top, DockStyle.Bottom}(areaPane.DockedLocation)
                Dim area = Areas.FirstOrDefault(Function(a) a.Dock = side AndAlso Not a.Built)
                If area IsNot Nothing Then area.Build(areaPane)
            Next
        End Sub

        ''' <summary>
        ''' All three settings methods are empty in this stub, so SaveSettings and SettingsKey have
        ''' no effect, whereas the library's dock manager loads, saves and resets its layout through
        ''' these members.
        ''' </summary>
        Public Sub LoadComponentSettings() Implements IPersistComponentSettings.LoadComponentSettings
        End Sub

        Public Sub SaveComponentSettings() Implements IPersistComponentSettings.SaveComponentSettings
        End Sub

        Public Sub ResetComponentSettings() Implements IPersistComponentSettings.ResetComponentSettings
        End Sub

        ''' <summary>Writes which panes are closed: &lt;DockManager&gt;&lt;Pane Key=".." Closed="False" /&gt;...</summary>
        Public Sub SaveAsXML(stream As Stream)
            ' This stub writes only each control pane's key and its Closed flag, whereas the
            ' library saves the whole docking layout, including sizes and positions.
            Using w = XmlWriter.Create(stream, New XmlWriterSettings With {.Indent = True})
                w.WriteStartElement("DockManager")
                For Each p In ControlPanes
                    w.WriteStartElement("Pane")
                    w.WriteAttributeString("Key", p.Key)
                    w.WriteAttributeString("Closed", p.Closed.ToString())
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
        End Sub

        Public Sub LoadFromXML(fileName As String)
            Dim doc As New XmlDocument()
            Using s = File.OpenRead(fileName)
                doc.Load(s)
            End Using
            Dim panes = ControlPanes
            ' Only Closed is restored here, and a Key that matches no pane is skipped, whereas the
            ' library rebuilds the full saved layout from the file.
            For Each el As XmlElement In doc.SelectNodes("/DockManager/Pane")
                Dim p = panes(el.GetAttribute("Key"))
                If p IsNot Nothing Then p.Closed = Boolean.Parse(el.GetAttribute("Closed"))
            Next
        End Sub
    End Class

End Namespace
