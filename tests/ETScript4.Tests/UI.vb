Imports System.Threading
Imports System.Runtime.ExceptionServices
Imports ETScript4
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Runs the tests' steps on one UI thread, where the program's forms live, starts the main window
''' the way the program does, and answers the modal dialogs that the program shows.
''' </summary>
Friend Module UI
    Private host As Control
    Private uiThread As Thread
    Private ReadOnly ready As New ManualResetEvent(False)

    ''' <summary>The maps folder the settings point at: ...\etmain\maps under a temporary folder.</summary>
    Public MapsDir As String

    Public Sub Run(ByVal action As Action)
        If host Is Nothing Then
            uiThread = New Thread(Sub()
                                    host = New Control()
                                    host.CreateControl()
                                    Dim h = host.Handle
                                    ready.Set()
                                    Application.Run()
                                End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
            ready.WaitOne()
            AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf Quit
        End If
        Dim err As Exception = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              err = ex
                                          End Try
                                      End Sub))
        If err IsNot Nothing Then ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>Ends the UI thread's message loop as the runner exits, so that no window is
    ''' painted while the runtime shuts down.</summary>
    Private Sub Quit(ByVal sender As Object, ByVal e As EventArgs)
        host.BeginInvoke(New MethodInvoker(AddressOf Application.ExitThread))
        uiThread.Join(5000)
    End Sub

    ''' <summary>The main window, shown once with settings that point at the test folders.</summary>
    Public Function Main() As frmMain
        Dim frm As frmMain = Global.ETScript4.My.MyProject.Forms.frmMain
        If Not frm.Visible Then
            MapsDir = Path.Combine(Path.GetTempPath(), "ETScript4Tests", "etmain", "maps")
            If Directory.Exists(MapsDir) Then Directory.Delete(MapsDir, True)
            Directory.CreateDirectory(MapsDir)
            With Global.ETScript4.My.MySettings.Default
                .WolfPath = MapsDir
                .ScriptsPath = MapsDir
                .RememberDocs = False
                .AutoBackup = False
                .UseTemplate = True
                .Save()
            End With
            frm.Show()
            Pump()
        End If
        Return frm
    End Function

    ''' <summary>Closes every document without asking, so each test starts from none.</summary>
    Public Sub CloseDocs()
        For Each d As frmDoc In Main().MdiChildren.OfType(Of frmDoc)()
            d.ClosedByCloseAll = True
            d.Close()
        Next
        Pump()
    End Sub

    Public Sub Pump(Optional ByVal ms As Integer = 50)
        Dim sw = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While sw.ElapsedMilliseconds < ms
    End Sub

    ''' <summary>
    ''' Hands the next modal window that opens to answer, from a timer on the UI thread, so a
    ''' step that shows a dialog returns once answer has closed it.
    ''' </summary>
    Public Sub Answer(ByVal answer As Action(Of Form))
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim tmr As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso Not before.Contains(x))
                                 If f IsNot Nothing Then
                                     tmr.Stop()
                                     tmr.Dispose()
                                     answer(f)
                                 End If
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>Answers the next message box with the given button.</summary>
    Public Sub AnswerBox(ByVal result As DialogResult)
        Answer(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>Runs a private handler of a form, as its control's event would.</summary>
    Public Sub Raise(ByVal target As Object, ByVal handler As String, ByVal sender As Object, ByVal e As EventArgs)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(target, New Object() {sender, e})
    End Sub

    ''' <summary>A script file in the maps folder with the given text.</summary>
    Public Function Script(ByVal name As String, ByVal text As String) As String
        Main()
        Dim p = Path.Combine(MapsDir, name)
        File.WriteAllText(p, text)
        Return p
    End Function
    ''' <summary>The text box that shows an editor's text and takes its keys.</summary>
    Public Function View(ByVal edit As QWhale.Editor.SyntaxEdit) As RichTextBox
        Return edit.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control)).OfType(Of RichTextBox).First()
    End Function

    ''' <summary>Types a character into an editor, as the keyboard does.</summary>
    Public Sub Type(ByVal edit As QWhale.Editor.SyntaxEdit, ByVal c As Char)
        Dim args As Object() = {Message.Create(View(edit).Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)}
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(View(edit), args)
        Pump()
    End Sub

    ''' <summary>Clicks a tool of the main window's menus and tool bars.</summary>
    Public Sub Click(ByVal key As String)
        ClickTool(Main(), "ToolBarsManager_ToolClick", Main().toolBarMgr, key)
    End Sub

    ''' <summary>Clicks a tool of a form's toolbars manager, through the form's ToolClick handler.</summary>
    Public Sub ClickTool(ByVal target As Object, ByVal handler As String, ByVal mgr As UltraToolbarsManager, ByVal key As String)
        Raise(target, handler, mgr, New ToolClickEventArgs(mgr.Tools(key)))
        Pump()
    End Sub

    ''' <summary>Opens a menu of the main window (its BeforeToolDropdown handler) and returns the
    ''' tool named by key.</summary>
    Public Function Dropdown(ByVal menu As String, Optional ByVal key As String = Nothing) As ToolBase
        Dim frm = Main()
        Raise(frm, "ToolBarsManager_BeforeToolDropdown", frm.toolBarMgr, New BeforeToolDropdownEventArgs(frm.toolBarMgr.Tools(menu)))
        Return If(key Is Nothing, Nothing, frm.toolBarMgr.Tools(key))
    End Function
End Module
