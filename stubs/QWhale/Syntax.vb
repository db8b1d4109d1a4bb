' Stand-in for the QWhale editor: lexers, their plain XML scheme, syntax errors and parser options.
Imports System.Xml
Imports QWhale.Common

Namespace QWhale.Syntax.Lexer

    Public Interface ILexStyle
        Property Name As String
        Property ForeColor As Color
        Property BackColor As Color
    End Interface

    Public Interface ILexReswordSet
        ReadOnly Property Reswords As IList(Of String)
        Sub AddResword(ByVal resword As String)
        Property ReswordStyle As ILexStyle
    End Interface

    Public Class LexReswordSets
        Private ReadOnly _sets As New List(Of ILexReswordSet)
        Public Function AddLexReswordSet() As ILexReswordSet
            Dim rs As New LexReswordSet
            _sets.Add(rs)
            Return rs
        End Function
        Friend ReadOnly Property Items As List(Of ILexReswordSet)
            Get
                Return _sets
            End Get
        End Property
    End Class

    Public Interface ILexSyntaxBlock
        ReadOnly Property Name As String
        ReadOnly Property Index As Integer
        ReadOnly Property ReswordSets As LexReswordSets
    End Interface

    Public Class LexSyntaxBlocks
        Friend ReadOnly Items As New List(Of ILexSyntaxBlock)
        Public ReadOnly Property Values As ILexSyntaxBlock()
            Get
                Return Items.ToArray()
            End Get
        End Property
    End Class

    Public Interface ILexState
        ReadOnly Property Blocks As LexSyntaxBlocks
    End Interface

    Public Interface ILexScheme
        ReadOnly Property Styles As IList(Of ILexStyle)
        ReadOnly Property States As IList(Of ILexState)
    End Interface

    Public Interface ILexer
        ReadOnly Property Scheme As ILexScheme
    End Interface

    Friend Class LexStyle
        Implements ILexStyle
        Public Property Name As String Implements ILexStyle.Name
        Public Property ForeColor As Color = Color.Black Implements ILexStyle.ForeColor
        Public Property BackColor As Color = Color.Empty Implements ILexStyle.BackColor
    End Class

    Friend Class LexReswordSet
        Implements ILexReswordSet
        Private ReadOnly _words As New List(Of String)
        Public ReadOnly Property Reswords As IList(Of String) Implements ILexReswordSet.Reswords
            Get
                Return _words
            End Get
        End Property
        Public Sub AddResword(ByVal resword As String) Implements ILexReswordSet.AddResword
            _words.Add(resword)
        End Sub
        Public Property ReswordStyle As ILexStyle Implements ILexReswordSet.ReswordStyle
    End Class

    Friend Class LexSyntaxBlock
        Implements ILexSyntaxBlock
        Private ReadOnly _name As String
        Private ReadOnly _index As Integer
        Private ReadOnly _sets As New LexReswordSets
        Public Sub New(ByVal name As String, ByVal index As Integer)
            _name = name
            _index = index
        End Sub
        Public ReadOnly Property Name As String Implements ILexSyntaxBlock.Name
            Get
                Return _name
            End Get
        End Property
        Public ReadOnly Property Index As Integer Implements ILexSyntaxBlock.Index
            Get
                Return _index
            End Get
        End Property
        Public ReadOnly Property ReswordSets As LexReswordSets Implements ILexSyntaxBlock.ReswordSets
            Get
                Return _sets
            End Get
        End Property
    End Class

    Friend Class LexState
        Implements ILexState
        Private ReadOnly _blocks As New LexSyntaxBlocks
        Public ReadOnly Property Blocks As LexSyntaxBlocks Implements ILexState.Blocks
            Get
                Return _blocks
            End Get
        End Property
    End Class

    Friend Class LexScheme
        Implements ILexScheme
        Friend LineComment As String = String.Empty
        Private ReadOnly _styles As New List(Of ILexStyle)
        Private ReadOnly _states As New List(Of ILexState)
        Public ReadOnly Property Styles As IList(Of ILexStyle) Implements ILexScheme.Styles
            Get
                Return _styles
            End Get
        End Property
        Public ReadOnly Property States As IList(Of ILexState) Implements ILexScheme.States
            Get
                Return _states
            End Get
        End Property

        ''' <summary>Reads the stand-in's own scheme format: Scheme(LineComment) > Style*, State* > Block* > ReswordSet* > Resword*.</summary>
        Friend Shared Function Parse(ByVal xml As String) As LexScheme
            Dim sch As New LexScheme
            If String.IsNullOrEmpty(xml) OrElse xml.Trim = String.Empty Then Return sch
            Dim doc As New XmlDocument
            doc.LoadXml(xml)
            Dim root As XmlElement = doc.DocumentElement
            sch.LineComment = root.GetAttribute("LineComment")
            For Each el As XmlElement In root.SelectNodes("Style")
                Dim style As New LexStyle With {.Name = el.GetAttribute("Name")}
                If el.HasAttribute("ForeColor") Then style.ForeColor = ColorTranslator.FromHtml(el.GetAttribute("ForeColor"))
                If el.HasAttribute("BackColor") Then style.BackColor = ColorTranslator.FromHtml(el.GetAttribute("BackColor"))
                sch._styles.Add(style)
            Next
            For Each stEl As XmlElement In root.SelectNodes("State")
                Dim state As New LexState
                For Each bEl As XmlElement In stEl.SelectNodes("Block")
                    Dim blk As New LexSyntaxBlock(bEl.GetAttribute("Name"), state.Blocks.Items.Count)
                    For Each rsEl As XmlElement In bEl.SelectNodes("ReswordSet")
                        Dim rs As ILexReswordSet = blk.ReswordSets.AddLexReswordSet()
                        Dim styleName As String = rsEl.GetAttribute("Style")
                        rs.ReswordStyle = sch._styles.FirstOrDefault(Function(s) s.Name = styleName)
                        For Each wEl As XmlElement In rsEl.SelectNodes("Resword")
                            rs.AddResword(wEl.InnerText.Trim)
                        Next
                    Next
                    state.Blocks.Items.Add(blk)
                Next
                sch._states.Add(state)
            Next
            Return sch
        End Function
    End Class

    ''' <summary>A lexer: holds the scheme read from XmlScheme.</summary>
    Public Class Lexer
        Implements ILexer
        Private _xml As String = String.Empty
        Private _scheme As LexScheme = New LexScheme

        Public Property XmlScheme As String
            Get
                Return _xml
            End Get
            Set(ByVal value As String)
                _xml = value
                _scheme = LexScheme.Parse(value)
            End Set
        End Property

        Public ReadOnly Property Scheme As ILexScheme Implements ILexer.Scheme
            Get
                Return _scheme
            End Get
        End Property

        Public Property DefaultState As Integer

        ''' <summary>The line comment of the scheme, used by CommentSelection.</summary>
        Friend ReadOnly Property LineComment As String
            Get
                Return _scheme.LineComment
            End Get
        End Property
    End Class

End Namespace

Namespace QWhale.Syntax

    <Flags()> Public Enum SyntaxOptions
        None = 0
        SmartIndent = 1
        CodeCompletion = 2
        NotifyOnParse = 4
    End Enum

    Public NotInheritable Class SyntaxParserConsts
        Private Sub New()
        End Sub
        Public Const ExtendedNetCodeCompletionChars As String = ".("
    End Class

    Public Class SyntaxError
        Private ReadOnly _range As IRange
        Public Sub New(ByVal position As Point, ByVal name As String, ByVal description As String)
            Me.Position = position
            Me.Name = name
            Me.Description = description
            _range = New Range(position, New Point(position.X + 1, position.Y))
        End Sub
        Public Property Position As Point
        Public Property Name As String
        Public Property Description As String
        Public ReadOnly Property Range As IRange
            Get
                Return _range
            End Get
        End Property
    End Class

    Public Class SyntaxNode
        Private _errors As SyntaxError() = New SyntaxError() {}
        Public Property Errors As SyntaxError()
            Get
                Return _errors
            End Get
            Set(ByVal value As SyntaxError())
                _errors = If(value, New SyntaxError() {})
            End Set
        End Property
        Public Sub AddError(ByVal err As SyntaxError)
            Dim a As SyntaxError() = _errors
            Array.Resize(a, a.Length + 1)
            a(a.Length - 1) = err
            _errors = a
        End Sub
    End Class

    Public Class SyntaxTree
        Private ReadOnly _root As New SyntaxNode
        Public ReadOnly Property Root As SyntaxNode
            Get
                Return _root
            End Get
        End Property
    End Class

    ''' <summary>A lexer that also keeps a syntax tree with errors, and its parser options.</summary>
    Public Class Parser
        Inherits QWhale.Syntax.Lexer.Lexer
        Private ReadOnly _tree As New SyntaxTree
        Public ReadOnly Property SyntaxTree As SyntaxTree
            Get
                Return _tree
            End Get
        End Property
        Public Property Options As SyntaxOptions
        Public Property UseScheme As Boolean
        Public Property AutoIndentChars As Char() = New Char() {}
        Public Property CodeCompletionChars As Char() = New Char() {}
        Public Property CodeCompletionStopChars As Char() = New Char() {}
    End Class

End Namespace

Namespace QWhale.Syntax.Parsers

    ''' <summary>
    ''' Both parsers here have empty bodies and add nothing to Parser, so neither of them reads any
    ''' VB or C# text in this stub, unlike QWhale's VB and C# parsers, which parse the editor's
    ''' text.
    ''' </summary>
    Public Class VbParser
        Inherits QWhale.Syntax.Parser
    End Class

    Public Class CsParser
        Inherits QWhale.Syntax.Parser
    End Class

End Namespace
