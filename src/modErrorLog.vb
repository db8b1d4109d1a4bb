''' <summary>
''' Reports errors and information messages to up to three places: frmMain's error list via
''' WriteError, a log file named Errorlog.txt under AppDataPath, and an optional message box. The
''' Exception overload sends ex.Message to the list and box and ex.ToString to the log; in the text
''' overload, each empty override text falls back to txt, and an empty caption becomes the product
''' name. WriteLog creates the file with a header on first use. It clears the read-only attribute,
''' appends a timestamped Error or Info entry and a separator, then sets the file read-only again,
''' including when appending fails.
''' </summary>
Friend Module modErrorLog
    Public AppDataPath As String
    Public nl As String = Environment.NewLine
    Public Sub ThrowError(ByVal ex As Exception, Optional ByVal caption As String = "", Optional ByVal IsError As Boolean = True, Optional ByVal errorList As Boolean = True, Optional ByVal ShowMsg As Boolean = False, Optional ByVal log As Boolean = True)
        ThrowError(ex.Message, caption, IsError, errorList, ex.Message, ShowMsg, ex.Message, log, ex.ToString)
    End Sub
    Public Sub ThrowError(ByVal txt As String, _
                          Optional ByVal caption As String = "", _
                          Optional ByVal IsError As Boolean = True, _
                          Optional ByVal errorList As Boolean = True, _
                          Optional ByVal errorListTxt As String = "", _
                          Optional ByVal ShowMsg As Boolean = False, _
                          Optional ByVal msgBoxTxt As String = "", _
                          Optional ByVal log As Boolean = True, _
                          Optional ByVal logText As String = "")

        If caption = "" Then
            caption = Application.ProductName
        End If

        If (errorList) Then
            If errorListTxt <> String.Empty Then
                frmMain.WriteError(errorListTxt, IsError)
            Else
                frmMain.WriteError(txt, IsError)
            End If
        End If

        If (log) Then
            If logText <> String.Empty Then
                WriteLog(logText, IsError)
            Else
                WriteLog(txt, IsError)
            End If
        End If

        If (ShowMsg) Then
            Dim msg As String
            If msgBoxTxt <> String.Empty Then
                msg = msgBoxTxt
            Else
                msg = txt
            End If
            If (IsError) Then
                MessageBox.Show(msg, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(msg, caption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub
    Public Sub WriteLog(ByVal txt As String, ByVal IsError As Boolean)
        If System.IO.File.Exists(AppDataPath & "\Errorlog.txt") = False Then
            System.IO.File.Create(AppDataPath & "\Errorlog.txt").Dispose()
            System.IO.File.AppendAllText(AppDataPath & "\Errorlog.txt", "(" & Now() & ") - Log file created." & nl & "---------------------------------------------" & nl)
            System.IO.File.SetAttributes(AppDataPath & "\Errorlog.txt", IO.FileAttributes.ReadOnly)
        End If
        System.IO.File.SetAttributes(AppDataPath & "\Errorlog.txt", IO.FileAttributes.Normal)
        Try
            If (IsError) Then
                System.IO.File.AppendAllText(AppDataPath & "\Errorlog.txt", "(" & Now() & ") - Error: " & txt & nl)
            Else
                System.IO.File.AppendAllText(AppDataPath & "\Errorlog.txt", "(" & Now() & ") - Info: " & txt & nl)
            End If
            System.IO.File.AppendAllText(AppDataPath & "\Errorlog.txt", "---------------------------------------------" & nl)
        Catch ex As Exception
            System.IO.File.SetAttributes(AppDataPath & "\Errorlog.txt", IO.FileAttributes.ReadOnly)
            Exit Sub
        End Try
        System.IO.File.SetAttributes(AppDataPath & "\Errorlog.txt", IO.FileAttributes.ReadOnly)
    End Sub
End Module
