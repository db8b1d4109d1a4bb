' Stand-in for the Infragistics Windows Forms controls: shared appearance, value list and enum types.
Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum SaveSettingsFormat
        Binary
        Xml
    End Enum

    Public Enum TextRenderingMode
        [Default]
        GDI
        GDIPlus
    End Enum

    ''' <summary>
    ''' Only two members are defined here, while the real enum has many more border styles, such as
    ''' None and Solid.
    ''' </summary>
    Public Enum UIElementBorderStyle
        [Default]
        Dotted
    End Enum

    Public Enum UIElementButtonStyle
        [Default]
        Office2007RibbonButton
    End Enum

    Public Enum ToolTipDisplayStyle
        [Default]
        Office2007
    End Enum

    Public Enum ToolTipImage
        [Default]
        Info
    End Enum

    Public Enum AutoCompleteMode
        [Default]
        None
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        [Default]
        Office2007
    End Enum

    Public Enum DropDownStyle
        [Default]
        DropDown
        DropDownList
    End Enum

    ''' <summary>Colours, image and font of an element; the owner is told when the image or font changes.</summary>
    Public Class Appearance
        ''' <summary>
        ''' This stub keeps only an image, the Bold setting and an alignment string, while the real
        ''' Appearance also has ForeColor, BackColor and many other properties.
        ''' </summary>
        Private _image As Object
        Private _align As String

        Public Sub New()
            FontData = New FontData(Me)
        End Sub

        Friend Event Changed As EventHandler

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property Image As Object
            Get
                Return _image
            End Get
            Set(value As Object)
                _image = value
                OnChanged()
            End Set
        End Property

        Public ReadOnly Property FontData As FontData

        Public Property TextHAlignAsString As String
            Get
                Return _align
            End Get
            Set(value As String)
                _align = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class FontData
        Private ReadOnly owner As Appearance
        ''' <summary>
        ''' Only Bold is kept here, while the real FontData also has Name, SizeInPoints, Italic and
        ''' Underline.
        ''' </summary>
        Private _bold As DefaultableBoolean

        Friend Sub New(owner As Appearance)
            Me.owner = owner
        End Sub

        Public Property Bold As DefaultableBoolean
            Get
                Return _bold
            End Get
            Set(value As DefaultableBoolean)
                _bold = value
                owner.OnChanged()
            End Set
        End Property
    End Class

    Public Class ValueListItem
        Public Sub New()
        End Sub

        Public Sub New(dataValue As Object, displayText As String)
            Me.DataValue = dataValue
            Me.DisplayText = displayText
        End Sub

        Public Property DataValue As Object
        Public Property DisplayText As String

        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

    Public Class ValueList
        Public Sub New(key As Integer)
        End Sub

        Public ReadOnly Property ValueListItems As New KeyedItems(Of ValueListItem)(Nothing)
    End Class

    ''' <summary>The stand-in's list of tools, panes, panels and tabs: items are found by index or by key without regard to case.</summary>
    Public Class KeyedItems(Of T As Class)
        Implements IEnumerable(Of T)

        Friend ReadOnly _items As New List(Of T)
        Private ReadOnly keyOf As Func(Of T, String)
        Private ReadOnly added As Action(Of T)

        Friend Sub New(keyOf As Func(Of T, String), Optional added As Action(Of T) = Nothing)
            Me.keyOf = keyOf
            Me.added = added
        End Sub

        Default Public ReadOnly Property Item(key As String) As T
            Get
                If keyOf Is Nothing Then Return Nothing
                Return _items.FirstOrDefault(Function(x) String.Equals(keyOf(x), key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return _items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Sub Add(item As T)
            _items.Add(item)
            If added IsNot Nothing Then added(item)
        End Sub

        Public Sub AddRange(items As T())
            For Each x In items
                Add(x)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return _items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinTabs

    ''' <summary>
    ''' Only two members are defined here, while the real TabStyle has more styles.
    ''' </summary>
    Public Enum TabStyle
        [Default]
        VisualStudio2005
    End Enum

    Public Enum TabLayoutStyle
        [Default]
        SingleRowJustified
    End Enum

End Namespace
