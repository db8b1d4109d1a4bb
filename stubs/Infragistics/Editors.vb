' Stand-in for the Infragistics Windows Forms controls: combo editor, colour picker, tool tips, tab control and calendar combo.
Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>A drop-down of ValueListItems showing their DisplayText; BeforeDropDown is raised before the list opens.</summary>
    Public Class UltraComboEditor
        Inherits ComboBox
        Implements ISupportInitialize

        Public Event BeforeDropDown As CancelEventHandler

        Public Property Appearance As Appearance
        Public Shadows Property AutoCompleteMode As AutoCompleteMode
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property TextRenderingMode As TextRenderingMode

        Public Shadows Property DropDownStyle As DropDownStyle
            Get
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList, DropDownStyle.DropDownList, DropDownStyle.DropDown)
            End Get
            Set(value As DropDownStyle)
                MyBase.DropDownStyle = If(value = DropDownStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public Shadows Property SelectedItem As ValueListItem
            Get
                Return TryCast(MyBase.SelectedItem, ValueListItem)
            End Get
            Set(value As ValueListItem)
                MyBase.SelectedItem = value
            End Set
        End Property

        Protected Overrides Sub OnDropDown(e As EventArgs)
            ' The CancelEventArgs is created and then discarded, so a handler that sets Cancel
            ' cannot stop the list from opening in this stub, whereas a handler of the library's
            ' BeforeDropDown event can cancel the drop-down this way.
            RaiseEvent BeforeDropDown(Me, New CancelEventArgs())
            MyBase.OnDropDown(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Shows its Color; a click opens a colour dialog to choose another.</summary>
    Public Class UltraColorPicker
        Inherits Button
        Implements ISupportInitialize
        Private _color As Color

        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                _color = value
                BackColor = value
                Text = value.Name
                ForeColor = If(value.A > 0 AndAlso value.GetBrightness() < 0.5, Color.White, Color.Black)
            End Set
        End Property

        ''' <summary>
        ''' The library's colour picker drops down a palette, but this stub opens the standard
        ''' Windows colour dialog, and Color changes only when that dialog returns OK.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Using dlg As New ColorDialog With {.Color = _color, .FullOpen = True}
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then Color = dlg.Color
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinToolTip

    Public Class UltraToolTipInfo
        ''' <summary>
        ''' This stub ignores the image and enabled arguments, whereas the library's
        ''' UltraToolTipInfo keeps them as its ToolTipImage and Enabled settings.
        ''' </summary>
        Public Sub New(toolTipText As String, toolTipImage As ToolTipImage, toolTipTitle As String, enabled As DefaultableBoolean)
            Me.ToolTipText = toolTipText
            Me.ToolTipTitle = toolTipTitle
        End Sub

        Public Property ToolTipText As String
        Public Property ToolTipTitle As String
    End Class

    ''' <summary>Shows each control's tip (its title and text) when the mouse rests on the control.</summary>
    Public Class UltraToolTipManager
        Inherits Component
        Private ReadOnly tip As New ToolTip()
        Private ReadOnly titles As New Dictionary(Of Control, String)

        Public Sub New(container As IContainer)
            container.Add(Me)
            AddHandler tip.Popup, Sub(s, e)
                                      Dim title As String = Nothing
                                      titles.TryGetValue(e.AssociatedControl, title)
                                      tip.ToolTipTitle = If(title, "")
                                  End Sub
        End Sub

        Public Property ContainingControl As ContainerControl
        Public Property DisplayStyle As ToolTipDisplayStyle

        Public Sub SetUltraToolTip(control As Control, info As UltraToolTipInfo)
            titles(control) = info.ToolTipTitle
            tip.SetToolTip(control, info.ToolTipText)
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinTabControl

    Public Enum ViewStyle
        [Default]
        Office2007
    End Enum

    Public Class UltraTabPageControl
        Inherits Panel
    End Class

    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    Public Class UltraTab
        Public Property TabPage As UltraTabPageControl
        Public Property Text As String
    End Class

    ''' <summary>Shows each UltraTab as a tab with its Text and its page's controls.</summary>
    Public Class UltraTabControl
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly tabControl As New TabControl With {.Dock = DockStyle.Fill}
        Private _shared As UltraTabSharedControlsPage

        Public Sub New()
            Controls.Add(tabControl)
            Tabs = New KeyedItems(Of UltraTab)(Function(t) t.Text, AddressOf AddTab)
        End Sub

        Public ReadOnly Property Tabs As KeyedItems(Of UltraTab)
        Public Property ViewStyle As ViewStyle
        Public Property TabLayoutStyle As UltraWinTabs.TabLayoutStyle

        Public Property SharedControlsPage As UltraTabSharedControlsPage
            Get
                Return _shared
            End Get
            Set(value As UltraTabSharedControlsPage)
                _shared = value
                ' This stub only hides the shared page, so its controls appear on no tab, whereas
                ' in the library the controls on the shared page show on every tab.
                If value IsNot Nothing Then value.Visible = False
            End Set
        End Property

        Private Sub AddTab(tab As UltraTab)
            Dim page As New TabPage(tab.Text)
            If tab.TabPage IsNot Nothing Then
                tab.TabPage.Dock = DockStyle.Fill
                page.Controls.Add(tab.TabPage)
            End If
            tabControl.TabPages.Add(page)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinSchedule

    Public Enum DateButtonType
        [Default]
        Today
    End Enum

    Public Enum ViewStyle
        [Default]
        Office2007
    End Enum

    Public Class DataBindings
        Public Property BindingContextControl As Control
    End Class

    Public Class UltraCalendarInfo
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property DataBindingsForAppointments As New DataBindings
        Public ReadOnly Property DataBindingsForOwners As New DataBindings
    End Class

    Public Class UltraCalendarLook
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ViewStyle As ViewStyle
    End Class

    ''' <summary>A date picker whose Value is Nothing until a date is picked (its check box ticked), and can be set back to Nothing.</summary>
    Public Class UltraCalendarCombo
        Inherits DateTimePicker
        Implements ISupportInitialize
        Private reported As Object

        Public Shadows Event ValueChanged As EventHandler

        Public Sub New()
            Format = DateTimePickerFormat.Short
            ShowCheckBox = True
            Checked = False
        End Sub

        Public Property CalendarInfo As UltraCalendarInfo
        Public Property CalendarLook As UltraCalendarLook
        ''' <summary>
        ''' Items added here are only stored, and this stub draws no date buttons, whereas the
        ''' library shows buttons such as Today in the combo's drop-down.
        ''' </summary>
        Public ReadOnly Property DateButtons As New KeyedItems(Of CalendarCombo.DateButton)(Nothing)
        Public Property NonAutoSizeHeight As Integer
        Public Property SpinButtonsVisible As Boolean

        Public Shadows Property Value As Object
            Get
                If Not Checked Then Return Nothing
                Return MyBase.Value.Date
            End Get
            Set(value As Object)
                If value Is Nothing Then
                    Checked = False
                Else
                    MyBase.Value = CDate(value)
                    Checked = True
                End If
                Report()
            End Set
        End Property

        Private Sub Report()
            Dim current = Value
            If Object.Equals(current, reported) Then Return
            reported = current
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            Report()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Report()
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            Report()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinSchedule.CalendarCombo

    Public Class DateButton
        Public Property Type As DateButtonType
    End Class

End Namespace
