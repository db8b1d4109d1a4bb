' Helper members of the main form save the toolbar, MDI and dock layouts as default XML settings,
' list .script files under a tree node, and paint a gradient behind an MDI client control.
' TreeviewPopulator needs a directory node and a callback set before its ThreadStart runs. Each
' file node it builds is handed, with the parent node, to that callback, which decides how the
' node is added. MdiContainer hooks a wrapped control's Paint and Resize events so the gradient is
' drawn on both, and it disposes that control along with itself.
Imports QWhale.Common
Imports QWhale.Syntax
Imports QWhale.Editor
Imports System.Data.SqlClient
Imports System.Threading
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.FileIO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " DockManager must now be hand-edited into this class -- cannot use Winforms Designer"

#End Region

#Region " MdiManager must now be hand-edited into this class -- cannot use Winforms Designer"
#End Region

#Region " toolbarmgr must now be added to this class by hand-edit -- cannot use winforms designer"
#End Region
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Layouts go in DefaultSettings beside the executable. The folder is created on the first
        ' save, and FileMode.Create overwrites any earlier file of the same name.
        Dim strPath As String = Application.StartupPath + "\DefaultSettings\"
        If Not Directory.Exists(strPath) Then Directory.CreateDirectory(strPath)
        Using s As Stream = New FileStream(strPath + "toolBarMgr.xml", FileMode.Create)
            Me.toolBarMgr.SaveAsXml(s, True)
        End Using
        Using s As Stream = New FileStream(strPath + "mdiMgr.xml", FileMode.Create)
            Me.MdiManager.SaveAsXml(s)
        End Using
        Using s As Stream = New FileStream(strPath + "dockMgr.xml", FileMode.Create)
            Me.DockManager.SaveAsXML(s)
        End Using
    End Sub

    Public Class TreeviewPopulator
        ''' <summary>
        ''' The Name of this node must hold the path of the directory to scan.
        ''' </summary>
        Private n As TreeNode
        Private fn As Func(Of TreeNode, TreeNode, Boolean)

        Public Property NodeFunction() As Func(Of TreeNode, TreeNode, Boolean)
            Get
                Return fn
            End Get
            Set(ByVal value As Func(Of TreeNode, TreeNode, Boolean))
                fn = value
            End Set
        End Property

        Public Property Node() As TreeNode
            Get
                Return n
            End Get
            Set(ByVal value As TreeNode)
                n = value
            End Set
        End Property

        ''' <summary>
        ''' It takes no arguments, so it fits the ThreadStart delegate. Node and NodeFunction must
        ''' both be set before it runs.
        ''' </summary>
        Public Sub ThreadStart()
            PopulateTreeview(n)
        End Sub

        Private Sub PopulateTreeview(ByVal node As TreeNode)
            Dim di As New DirectoryInfo(node.Name)
            Dim fi As FileInfo
            Dim tn As TreeNode
            ' Only the top folder is searched, not subfolders. Each child node keeps the full file
            ' path in both Tag and Name, and the callback's Boolean result is ignored.
            For Each fi In di.GetFiles("*.script")
                tn = New TreeNode(fi.Name)
                tn.Tag = fi.FullName
                tn.Name = fi.FullName
                fn.Invoke(node, tn)
            Next
        End Sub
    End Class

    Public Class MdiContainer
        Inherits System.Windows.Forms.Control

        Private WithEvents MdiPane As System.Windows.Forms.Control

        Public Sub New(ByVal ctl As System.Windows.Forms.Control)
            MdiPane = ctl
        End Sub

        ''' <summary>
        ''' Fills the whole control with a vertical gradient from the first colour at the top to the
        ''' second at the bottom, then disposes the brush.
        ''' </summary>
        Private Sub MdiPane_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MdiPane.Paint
            On Error Resume Next
            Dim brush As LinearGradientBrush
            Dim rect As New Rectangle(0, 0, MdiPane.Width, MdiPane.Height)
            brush = New LinearGradientBrush(rect, Color.FromArgb(255, 225, 238, 255), Color.FromArgb(255, 182, 214, 255), LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(brush, rect)
            brush.Dispose()
        End Sub

        ''' <summary>
        ''' The wrapped control is disposed together with this one, so it cannot be used afterwards.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso MdiPane IsNot Nothing Then
                MdiPane.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>
        ''' Redraws at once through a temporary Graphics when the size changes, and skips this while
        ''' the parent form is minimized.
        ''' </summary>
        Private Sub MdiPane_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MdiPane.Resize
            On Error Resume Next
            Dim frm As Form = CType(MdiPane.Parent, Form)
            If frm.WindowState <> FormWindowState.Minimized Then
                Dim brush As LinearGradientBrush
                Dim g As Graphics = MdiPane.CreateGraphics()
                Dim rect As New Rectangle(0, 0, MdiPane.Width, MdiPane.Height)
                brush = New LinearGradientBrush(rect, Color.FromArgb(255, 225, 238, 255), Color.FromArgb(255, 182, 214, 255), LinearGradientMode.Vertical)
                g.FillRectangle(brush, rect)
                g.Dispose()
                brush.Dispose()
            End If
            frm = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' Matches the NodeFunction callback's shape: a parent node and a new node in, a Boolean out.
    ''' </summary>
    Private Delegate Function NodeAddDelegate(ByVal n1 As TreeNode, ByVal n2 As TreeNode) As Boolean

End Class
