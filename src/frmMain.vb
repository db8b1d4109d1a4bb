' Declares the main form, holding a directory string and a constant of 50, building controls in
' the constructor and releasing components before the base form on dispose.
Imports QWhale.Common
Imports QWhale.Syntax
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '***********************************************************
    '* Private member variables section
    '***********************************************************
    Private abDir As String
    ''' <summary>
    ''' As a Const, the value 50 is fixed at compile time and shared by every instance.
    ''' </summary>
    Private Const maxBackups As Integer = 50

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are touched only on an explicit dispose, since finalizer calls pass False
            ' and components may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
