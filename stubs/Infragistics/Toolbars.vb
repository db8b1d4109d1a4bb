' Stand-in for the Infragistics Windows Forms controls: the toolbars manager and its tools, built on MenuStrip and ToolStrip.
Imports System.Configuration
Imports System.IO
Imports System.Xml

Namespace Infragistics.Win.UltraWinToolbars

    Public Enum DockedPosition
        Left
        Right
        Top
        Bottom
    End Enum

    Public Enum ToolbarStyle
        [Default]
        Office2007
    End Enum

    Public Enum ToolDisplayStyle
        [Default]
        ImageAndText
    End Enum

    Public Enum MdiWindowListCommandDisplayStyle
        [Default]
        Never
    End Enum

    Public Class ToolClickEventArgs
        Inherits EventArgs

        Public Sub New(tool As ToolBase)
            Me.Tool = tool
        End Sub

        Public ReadOnly Property Tool As ToolBase
    End Class

    Public Class BeforeToolDropdownEventArgs
        Inherits CancelEventArgs

        Public Sub New(tool As ToolBase)
            Me.Tool = tool
        End Sub

        Public ReadOnly Property Tool As ToolBase
    End Class

    Public Class ToolPropsBase
        Friend Owner As ToolBase
        Private _caption As String = ""

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.RefreshItems()
        End Sub
    End Class

    Public Class ToolAppearances
        Public Property Appearance As Appearance
    End Class

    ''' <summary>Properties shared by every place a tool shows; Caption, Enabled and Visible take effect at once.</summary>
    Public Class SharedProps
        Inherits ToolPropsBase
        Private _enabled As Boolean = True
        Private _visible As Boolean = True

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property AppearancesSmall As New ToolAppearances
        Public Property DisplayStyle As ToolDisplayStyle
        Public Property Shortcut As Shortcut
        Public Property ShowInCustomizer As Boolean = True
        Public Property Width As Integer
        Public Property KeyTip As String
        Public Property CustomizerCaption As String
        Public Property AllowMultipleInstances As Boolean
    End Class

    Public Class InstanceProps
        Public Property IsFirstInGroup As Boolean
        Public Property Width As Integer
    End Class

    ''' <summary>
    ''' A tool. The one in the manager's Tools is the tool itself; the ones the designer puts in a toolbar
    ''' or a popup menu only name it by Key (with their own InstanceProps) and show the manager's tool.
    ''' </summary>
    Public MustInherit Class ToolBase
        Friend Manager As UltraToolbarsManager
        Friend ReadOnly Items As New List(Of ToolStripItem)

        Protected Sub New(key As String)
            Me.Key = key
            SharedProps = New SharedProps With {.Owner = Me}
        End Sub

        Public ReadOnly Property Key As String
        Public Property Tag As Object
        Public ReadOnly Property SharedProps As SharedProps
        Public ReadOnly Property InstanceProps As New InstanceProps

        Friend Overridable Function CreateItem(strip As ToolStrip, inMenu As Boolean, inst As ToolBase) As ToolStripItem
            Dim item As ToolStripItem
            If inMenu Then item = New ToolStripMenuItem() Else item = New ToolStripButton()
            AddHandler item.Click, Sub() OnClick()
            Return item
        End Function

        Friend Overridable Sub OnClick()
            If Manager IsNot Nothing Then Manager.OnToolClick(Me)
        End Sub

        ''' <summary>Shows this tool on a bar or in a menu (a caption label first for boxes shown with their text).</summary>
        Friend Sub AddTo(strip As ToolStrip, inMenu As Boolean, inst As ToolBase)
            Dim item = CreateItem(strip, inMenu, inst)
            If TypeOf item Is ToolStripControlHost AndAlso SharedProps.DisplayStyle = ToolDisplayStyle.ImageAndText AndAlso SharedProps.Caption <> "" Then
                Dim label As New ToolStripLabel()
                Items.Add(label)
                RefreshItem(label)
                strip.Items.Add(label)
                ' A width set for the tool includes its caption.
                If TypeOf item Is FixedHost AndAlso (inst.InstanceProps.Width > 0 OrElse SharedProps.Width > 0) Then DirectCast(item, FixedHost).Shrink(label.GetPreferredSize(Size.Empty).Width)
            End If
            Items.Add(item)
            RefreshItem(item)
            strip.Items.Add(item)
        End Sub

        Friend Sub RefreshItems()
            For Each item In Items
                RefreshItem(item)
            Next
        End Sub

        Friend Overridable Sub RefreshItem(item As ToolStripItem)
            item.Enabled = SharedProps.Enabled
            item.Available = SharedProps.Visible
            If TypeOf item Is ToolStripControlHost Then Return
            item.Text = SharedProps.Caption
            Dim img As Image = Nothing
            If SharedProps.AppearancesSmall.Appearance IsNot Nothing Then img = TryCast(SharedProps.AppearancesSmall.Appearance.Image, Image)
            item.Image = img
            Dim menuItem = TryCast(item, ToolStripMenuItem)
            If menuItem IsNot Nothing Then
                If SharedProps.Shortcut <> Shortcut.None Then menuItem.ShortcutKeys = CType(SharedProps.Shortcut, Keys)
            ElseIf TypeOf item Is ToolStripButton OrElse TypeOf item Is ToolStripDropDownButton Then
                If img Is Nothing Then
                    item.DisplayStyle = ToolStripItemDisplayStyle.Text
                ElseIf SharedProps.DisplayStyle = ToolDisplayStyle.ImageAndText Then
                    item.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Else
                    item.DisplayStyle = ToolStripItemDisplayStyle.Image
                End If
                item.ToolTipText = SharedProps.Caption.Replace("&&", Chr(0)).Replace("&", "").Replace(Chr(0), "&")
            End If
        End Sub
    End Class

    Public Class ButtonTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    ''' <summary>A checkable item; changing Checked (by a click or from code) raises ToolClick.</summary>
    Public Class StateButtonTool
        Inherits ToolBase
        Private _checked As Boolean

        ''' <summary>
        ''' The option set key is ignored in this stub, so checking one state button never unchecks
        ''' another. In Infragistics, state buttons that share an option set act like radio buttons:
        ''' checking one unchecks the rest of its set.
        ''' </summary>
        Public Sub New(key As String, optionSetKey As String)
            MyBase.New(key)
        End Sub

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If _checked = value Then Return
                _checked = value
                RefreshItems()
                MyBase.OnClick()
            End Set
        End Property

        Friend Overrides Sub OnClick()
            Checked = Not Checked
        End Sub

        Friend Overrides Sub RefreshItem(item As ToolStripItem)
            MyBase.RefreshItem(item)
            If TypeOf item Is ToolStripMenuItem Then DirectCast(item, ToolStripMenuItem).Checked = _checked
            If TypeOf item Is ToolStripButton Then DirectCast(item, ToolStripButton).Checked = _checked
        End Sub
    End Class

    ''' <summary>A submenu; BeforeToolDropdown is raised before it opens and its Cancel keeps it shut.</summary>
    Public Class PopupMenuTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        Public ReadOnly Property Tools As New KeyedItems(Of ToolBase)(Function(t) t.Key)

        Friend Overrides Function CreateItem(strip As ToolStrip, inMenu As Boolean, inst As ToolBase) As ToolStripItem
            Dim item As ToolStripDropDownItem
            If inMenu Then item = New ToolStripMenuItem() Else item = New ToolStripDropDownButton()
            Manager.FillStrip(item.DropDown, Tools, True)
            AddHandler item.DropDown.Opening, Sub(s, e) e.Cancel = Manager.OnBeforeDropdown(Me)
            Return item
        End Function

        Friend Overrides Sub OnClick()
        End Sub
    End Class

    Public Class TextBoxTool
        Inherits ToolBase
        Private _text As String = ""

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                For Each host In Items.OfType(Of ToolStripControlHost)()
                    host.Control.Text = value
                Next
            End Set
        End Property

        Friend Overrides Function CreateItem(strip As ToolStrip, inMenu As Boolean, inst As ToolBase) As ToolStripItem
            Dim width = If(SharedProps.Width > 0, SharedProps.Width, 100)
            Dim box As New TextBox With {.Text = _text, .Width = width}
            Dim host As New FixedHost(box, width)
            AddHandler box.TextChanged, Sub() _text = box.Text
            Return host
        End Function
    End Class

    Public Class ComboBoxTool
        Inherits ToolBase
        Private _text As String = ""

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        Public Property ValueList As ValueList

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                For Each box In Items.OfType(Of ToolStripComboBox)()
                    box.Text = value
                Next
            End Set
        End Property

        Friend Overrides Function CreateItem(strip As ToolStrip, inMenu As Boolean, inst As ToolBase) As ToolStripItem
            Dim box As New StripComboBox()
            If ValueList IsNot Nothing Then
                For Each vli In ValueList.ValueListItems
                    box.Items.Add(vli)
                Next
            End If
            box.Text = _text
            AddHandler box.TextChanged, Sub() _text = box.Text
            AddHandler box.SelectedIndexChanged, Sub() _text = box.Text
            Return box
        End Function
    End Class

    ''' <summary>Hosts its Control on the bar; the Control may be set after the bars are built.</summary>
    Public Class ControlContainerTool
        Inherits ToolBase
        Private _control As Control

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        Public Property ControlName As String

        Public Property Control As Control
            Get
                Return _control
            End Get
            Set(value As Control)
                _control = value
                For Each host In Items.OfType(Of ToolStripControlHost)()
                    Place(host)
                Next
            End Set
        End Property

        Private Sub Place(host As ToolStripControlHost)
            host.Control.Controls.Clear()
            If _control Is Nothing Then Return
            _control.Dock = DockStyle.Fill
            host.Control.Controls.Add(_control)
        End Sub

        Friend Overrides Function CreateItem(strip As ToolStrip, inMenu As Boolean, inst As ToolBase) As ToolStripItem
            Dim width = If(inst.InstanceProps.Width > 0, inst.InstanceProps.Width, If(SharedProps.Width > 0, SharedProps.Width, 120))
            Dim host As New FixedHost(New Panel(), width)
            Place(host)
            Return host
        End Function
    End Class

    ''' <summary>Mono's host disposes its control from the finalizer thread too, which fails; only an explicit Dispose does here.</summary>
    Friend Class StripComboBox
        Inherits ToolStripComboBox

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>Hosts a control at a fixed width (the layout would otherwise shrink it to its preferred size).</summary>
    Friend Class FixedHost
        Inherits ToolStripControlHost
        Private fixedSize As Size

        Friend Sub New(control As Control, width As Integer)
            MyBase.New(control)
            fixedSize = New Size(width, 21)
            AutoSize = False
            Size = fixedSize
        End Sub

        Friend Sub Shrink(by As Integer)
            fixedSize.Width = Math.Max(40, fixedSize.Width - by)
            Size = fixedSize
        End Sub

        Public Overrides Function GetPreferredSize(constrainingSize As Size) As Size
            Return fixedSize
        End Function
    End Class

    ''' <summary>In a menu, lists the MDI children of the manager's form; picking one activates it.</summary>
    Public Class MdiWindowListTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        ''' <summary>
        ''' These window command settings are stored but never read in this stub, so the list shows
        ''' only the MDI child windows. In Infragistics they decide which arrange, cascade, close,
        ''' minimize and tile commands the window list shows.
        ''' </summary>
        Public Property DisplayArrangeIconsCommand As MdiWindowListCommandDisplayStyle
        Public Property DisplayCascadeCommand As MdiWindowListCommandDisplayStyle
        Public Property DisplayCloseWindowsCommand As MdiWindowListCommandDisplayStyle
        Public Property DisplayMinimizeCommand As MdiWindowListCommandDisplayStyle
        Public Property DisplayTileHorizontalCommand As MdiWindowListCommandDisplayStyle
        Public Property DisplayTileVerticalCommand As MdiWindowListCommandDisplayStyle

        Friend Overrides Function CreateItem(strip As ToolStrip, inMenu As Boolean, inst As ToolBase) As ToolStripItem
            Dim marker As New ToolStripSeparator()
            Dim listed As New List(Of ToolStripItem)
            Dim dropDown = TryCast(strip, ToolStripDropDown)
            If dropDown IsNot Nothing Then
                AddHandler dropDown.Opening,
                    Sub()
                        For Each old In listed
                            strip.Items.Remove(old)
                        Next
                        listed.Clear()
                        Dim form = Manager.HostForm
                        If form Is Nothing Then Return
                        Dim index = strip.Items.IndexOf(marker) + 1
                        For Each child In form.MdiChildren
                            Dim item As New ToolStripMenuItem(child.Text) With {.Checked = child Is form.ActiveMdiChild}
                            AddHandler item.Click, Sub() child.Activate()
                            strip.Items.Insert(index, item)
                            index += 1
                            listed.Add(item)
                        Next
                    End Sub
            End If
            Return marker
        End Function

        Friend Overrides Sub RefreshItem(item As ToolStripItem)
            item.Available = False
        End Sub
    End Class

    Public Class UltraToolbar
        Friend Strip As ToolStrip
        Friend Area As UltraToolbarsDockArea
        Private _shown As Boolean = True

        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property IsMainMenuBar As Boolean
        Public ReadOnly Property NonInheritedTools As New KeyedItems(Of ToolBase)(Function(t) t.Key)
        Public Property Text As String

        ''' <summary>Whether the bar is shown (Customize, SaveAsXml and LoadFromXml).</summary>
        Friend Property Shown As Boolean
            Get
                Return _shown
            End Get
            Set(value As Boolean)
                _shown = value
                If Strip IsNot Nothing Then Strip.Visible = value
                If Area IsNot Nothing Then Area.Relayout()
            End Set
        End Property
    End Class

    ''' <summary>The edge of a form or panel where the manager puts its bars.</summary>
    Public Class UltraToolbarsDockArea
        Inherits Panel
        Private _position As DockedPosition
        Private _manager As UltraToolbarsManager

        Public Property DockedPosition As DockedPosition
            Get
                Return _position
            End Get
            Set(value As DockedPosition)
                _position = value
                Dock = {DockStyle.Left, DockStyle.Right, DockStyle.Top, DockStyle.Bottom}(value)
            End Set
        End Property

        Public Property ToolbarsManager As UltraToolbarsManager
            Get
                Return _manager
            End Get
            Set(value As UltraToolbarsManager)
                _manager = value
                If value IsNot Nothing Then value.DockAreas.Add(Me)
            End Set
        End Property

        ''' <summary>Sizes the area to the bars it shows (none: zero).</summary>
        Friend Sub Relayout()
            Dim thickness = _manager.Toolbars.Where(Function(t) t.Area Is Me AndAlso t.Shown).Sum(Function(t) t.Strip.PreferredSize.Height)
            If Dock = DockStyle.Top OrElse Dock = DockStyle.Bottom Then Height = thickness Else Width = thickness
        End Sub
    End Class

    ''' <summary>
    ''' Builds real menus and bars from Tools and Toolbars into its dock areas when initialisation ends
    ''' (the main menu bar as a MenuStrip, each other toolbar as a ToolStrip, in DockedRow order).
    ''' </summary>
    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize, IPersistComponentSettings

        Friend ReadOnly DockAreas As New List(Of UltraToolbarsDockArea)
        Private ReadOnly contextMenus As New List(Of KeyValuePair(Of Control, String))
        Private built As Boolean

        Public Event ToolClick(sender As Object, e As ToolClickEventArgs)
        Public Event BeforeToolDropdown(sender As Object, e As BeforeToolDropdownEventArgs)

        Public Sub New(container As IContainer)
            container.Add(Me)
            Tools = New KeyedItems(Of ToolBase)(Function(t) t.Key, Sub(t) t.Manager = Me)
        End Sub

        Public ReadOnly Property Tools As KeyedItems(Of ToolBase)
        Public ReadOnly Property Toolbars As New KeyedItems(Of UltraToolbar)(Function(t) t.Key)
        Public Property DesignerFlags As Integer
        Public Property DockWithinContainer As Control
        ''' <summary>True leaves the bars unbuilt; the tools still serve the context menus.</summary>
        Public Property HideToolbars As Boolean
        Public Property MdiMergeable As Boolean = True
        Public Property DockWithinContainerBaseType As Type
        Public Property LockToolbars As Boolean
        Public Property SaveSettings As Boolean Implements IPersistComponentSettings.SaveSettings
        Public Property SaveSettingsFormat As SaveSettingsFormat
        Public Property SettingsKey As String Implements IPersistComponentSettings.SettingsKey
        Public Property ShowFullMenusDelay As Integer
        ''' <summary>
        ''' The style is stored but never read in this stub, so the bars keep the default ToolStrip
        ''' look. In Infragistics it sets the look of every bar the manager draws.
        ''' </summary>
        Public Property Style As ToolbarStyle
        Public Property TextRenderingMode As TextRenderingMode

        Friend ReadOnly Property HostForm As Form
            Get
                If DockWithinContainer Is Nothing Then Return Nothing
                Return If(TryCast(DockWithinContainer, Form), DockWithinContainer.FindForm())
            End Get
        End Property

        Friend Sub OnToolClick(tool As ToolBase)
            RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool))
        End Sub

        Friend Function OnBeforeDropdown(tool As ToolBase) As Boolean
            Dim e As New BeforeToolDropdownEventArgs(tool)
            RaiseEvent BeforeToolDropdown(Me, e)
            Return e.Cancel
        End Function

        Friend Sub FillStrip(strip As ToolStrip, instances As KeyedItems(Of ToolBase), inMenu As Boolean)
            For Each inst In instances
                Dim tool = If(Tools(inst.Key), inst)
                If tool.Manager Is Nothing Then tool.Manager = Me
                If inst.InstanceProps.IsFirstInGroup AndAlso strip.Items.Count > 0 Then strip.Items.Add(New ToolStripSeparator())
                tool.AddTo(strip, inMenu, inst)
            Next
        End Sub

        Public Sub SetContextMenuUltra(control As Control, key As String)
            If built Then AttachContextMenu(control, key) Else contextMenus.Add(New KeyValuePair(Of Control, String)(control, key))
        End Sub

        Private Sub AttachContextMenu(control As Control, key As String)
            Dim popup = TryCast(Tools(key), PopupMenuTool)
            If popup Is Nothing Then Return
            Dim menu As New ContextMenuStrip()
            FillStrip(menu, popup.Tools, True)
            AddHandler menu.Opening, Sub(s, e) e.Cancel = OnBeforeDropdown(popup)
            control.ContextMenuStrip = menu
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If built Then Return
            built = True
            Dim area = DockAreas.FirstOrDefault(Function(a) a.DockedPosition = DockedPosition.Top)
            If area IsNot Nothing AndAlso Not HideToolbars Then
                ' Controls docked to the top are laid out last-added first, so the bars go in from the bottom row up.
                For Each bar In Toolbars.OrderByDescending(Function(t) t.DockedRow).ThenByDescending(Function(t) t.DockedColumn)
                    Dim strip As ToolStrip
                    If bar.IsMainMenuBar Then strip = New MenuStrip() Else strip = New ToolStrip()
                    strip.GripStyle = ToolStripGripStyle.Hidden
                    strip.CanOverflow = False
                    strip.Dock = DockStyle.Top
                    strip.Text = bar.Text
                    FillStrip(strip, bar.NonInheritedTools, bar.IsMainMenuBar)
                    bar.Strip = strip
                    bar.Area = area
                    strip.Visible = bar.Shown
                    area.Controls.Add(strip)
                    If bar.IsMainMenuBar AndAlso HostForm IsNot Nothing Then HostForm.MainMenuStrip = DirectCast(strip, MenuStrip)
                Next
            End If
            ' A tool with a shortcut that no bar or menu shows still answers the shortcut, through a hidden menu item.
            If HostForm IsNot Nothing AndAlso HostForm.MainMenuStrip IsNot Nothing Then
                For Each tool In Tools.Where(Function(t) t.SharedProps.Shortcut <> Shortcut.None AndAlso t.Items.Count = 0).ToList()
                    Dim hidden As New ToolStripMenuItem With {.ShortcutKeys = CType(tool.SharedProps.Shortcut, Keys), .Available = False}
                    AddHandler hidden.Click, Sub() If tool.SharedProps.Enabled Then tool.OnClick()
                    HostForm.MainMenuStrip.Items.Add(hidden)
                Next
            End If
            For Each dockArea In DockAreas
                dockArea.Relayout()
            Next
            For Each pair In contextMenus
                AttachContextMenu(pair.Key, pair.Value)
            Next
        End Sub

        ''' <summary>
        ''' This is empty in this stub, so SaveSettings and SettingsKey have no effect and no layout
        ''' is restored. Infragistics restores the saved toolbar layout here when SaveSettings is
        ''' on.
        ''' </summary>
        Public Sub LoadComponentSettings() Implements IPersistComponentSettings.LoadComponentSettings
        End Sub

        ''' <summary>
        ''' This is empty in this stub, so nothing is persisted. Infragistics writes the current
        ''' toolbar layout here when SaveSettings is on.
        ''' </summary>
        Public Sub SaveComponentSettings() Implements IPersistComponentSettings.SaveComponentSettings
        End Sub

        Public Sub ResetComponentSettings() Implements IPersistComponentSettings.ResetComponentSettings
        End Sub

        ''' <summary>A small dialog to show or hide each toolbar other than the menu bar.</summary>
        Public Sub Customize()
            ' This stub's dialog only shows or hides the toolbars other than the menu bar.
            ' Infragistics opens its own customize dialog, where tools and toolbars can also be
            ' rearranged and changed.
            Dim bars = Toolbars.Where(Function(t) Not t.IsMainMenuBar).ToList()
            Using dlg As New Form With {.Text = "Customize", .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent,
                                        .ClientSize = New Size(260, 180), .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
                Dim list As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
                For Each bar In bars
                    list.Items.Add(bar.Text, bar.Shown)
                Next
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
                dlg.Controls.Add(list)
                dlg.Controls.Add(ok)
                dlg.AcceptButton = ok
                If dlg.ShowDialog(HostForm) = DialogResult.OK Then
                    For i = 0 To bars.Count - 1
                        bars(i).Shown = list.GetItemChecked(i)
                    Next
                End If
            End Using
        End Sub

        ''' <summary>Writes which toolbars are shown: &lt;Toolbars&gt;&lt;Toolbar Key=".." Visible="True" /&gt;...</summary>
        Public Sub SaveAsXml(stream As Stream, saveUserCustomizations As Boolean)
            ' Only each toolbar's key and shown state are written, and saveUserCustomizations is
            ' ignored in this stub. Infragistics saves the whole toolbar layout in its own format,
            ' with user customizations when that argument is true.
            Using w = XmlWriter.Create(stream, New XmlWriterSettings With {.Indent = True})
                w.WriteStartElement("Toolbars")
                For Each bar In Toolbars
                    w.WriteStartElement("Toolbar")
                    w.WriteAttributeString("Key", bar.Key)
                    w.WriteAttributeString("Visible", bar.Shown.ToString())
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
        End Sub

        Public Sub LoadFromXml(fileName As String)
            ' This stub only reads the Key and Visible pairs that its SaveAsXml writes.
            ' Infragistics loads a full saved layout.
            Dim doc As New XmlDocument()
            Using s = File.OpenRead(fileName)
                doc.Load(s)
            End Using
            For Each el As XmlElement In doc.SelectNodes("/Toolbars/Toolbar")
                Dim bar = Toolbars(el.GetAttribute("Key"))
                If bar IsNot Nothing Then bar.Shown = Boolean.Parse(el.GetAttribute("Visible"))
            Next
        End Sub
    End Class

End Namespace
