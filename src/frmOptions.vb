''' <summary>
''' Options dialog that loads every editor, path, date/time, colour-scheme and auto-backup value
''' from My.Settings into its controls, and writes them back only through SaveOptions. Loading
''' happens once, when the form loads. OK and Apply save. After Apply, and whenever the form closes
''' (OK, Cancel or the window's close box), each open frmDoc's RTB, VbParser1 and the document
''' itself are passed to SetRTBOptions. The controls inside the brace and custom-scheme groups are
''' enabled only while their group's checkbox is ticked.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' Reload discards in-memory setting changes that were never saved, so the dialog always starts
    ''' from the persisted values rather than from edits abandoned with Cancel.
    ''' </summary>
    Private Sub LoadOptions()
        With My.Settings
            .Reload()
            txtWolfPath.Text = .WolfPath
            txtScriptsPath.Text = .ScriptsPath
            cboDateFormat.Text = .DateFormat
            cboTimeFormat.Text = .TimeFormat
            chkUseTemplate.Checked = .UseTemplate
            chkSyntax.Checked = .Syntax
            chkIntel.Checked = .Intel
            chkAutoIndent.Checked = .AutoIndent
            chkOutlining.Checked = .Outline
            chkLineMod.Checked = .DrawLineMod
            chkLineNumbers.Checked = .DrawLinenumbers
            chkHighlightLine.Checked = .HighlightLine
            chkMatchBraces.Checked = .MatchBraces
            braceForeColor.Color = .BraceForeColor
            braceBackColor.Color = .BraceBackColor
            braceBold.Checked = .BraceBold
            braceItalic.Checked = .BraceItalic
            braceUnderline.Checked = .BraceUnderline
            chkShowClassEventLists.Checked = .ShowClassEventLists
            chkUseSpaces.Checked = .UseSpaces
            chkUseCustomScheme.Checked = .UseCustomScheme
            txtForeColor.Color = .txtForeColor
            txtBackColor.Color = .txtBackColor
            kwForeColor.Color = .kwForeColor
            kwBackColor.Color = .kwBackColor
            opForeColor.Color = .opForeColor
            opBackColor.Color = .opBackColor
            evntForeColor.Color = .evntForeColor
            evntBackColor.Color = .evntBackColor
            comForeColor.Color = .comForeColor
            comBackColor.Color = .comBackColor
            strForeColor.Color = .strForeColor
            strBackColor.Color = .strBackColor
            numForeColor.Color = .numForeColor
            numBackColor.Color = .numBackColor
            entForeColor.Color = .entForeColor
            entBackColor.Color = .entBackColor

            ' Setting Checked above raises CheckedChanged only when the value actually changes. If
            ' the loaded value equals the designer default, the handler never runs, so these loops
            ' set the group's enabled state explicitly.
            For Each ctl As Control In grpBraces.Controls
                If Not ctl Is chkMatchBraces Then ctl.Enabled = chkMatchBraces.Checked
            Next

            For Each ctl As Control In grpCustomSyntaxScheme.Controls
                If Not ctl Is chkUseCustomScheme Then ctl.Enabled = chkUseCustomScheme.Checked
            Next

            chkAB_Enable.Checked = .AutoBackup
            numAB_Interval.Value = .AB_Interval
            chkAB_BackupOnEnable.Checked = .AB_BackupOnEnable
            chkAB_BackupOnLoad.Checked = .AB_BackupOnLoad
            chkAB_BackupOnSave.Checked = .AB_BackupOnSave

        End With
    End Sub

    ''' <summary>
    ''' Copies each control back into My.Settings. Only the final Save persists them; OK and Apply
    ''' both rely on this.
    ''' </summary>
    Private Sub SaveOptions()
        With My.Settings
            .WolfPath = txtWolfPath.Text
            .ScriptsPath = txtScriptsPath.Text
            .UseTemplate = chkUseTemplate.Checked

            ' An empty combo falls back to its first list item, so no blank format is ever stored.
            ' Items(0) throws ArgumentOutOfRangeException if the list is empty.
            If cboDateFormat.Text = String.Empty Then
                .DateFormat = cboDateFormat.Items(0).ToString
            Else
                .DateFormat = cboDateFormat.Text
            End If

            If cboTimeFormat.Text = String.Empty Then
                .TimeFormat = cboTimeFormat.Items(0).ToString
            Else
                .TimeFormat = cboTimeFormat.Text
            End If

            ' The brace colours and styles are saved even when brace matching is off; their
            ' disabled controls still hold the loaded or edited values.
            .Syntax = chkSyntax.Checked
            .Intel = chkIntel.Checked
            .AutoIndent = chkAutoIndent.Checked
            .Outline = chkOutlining.Checked
            .DrawLineMod = chkLineMod.Checked
            .DrawLinenumbers = chkLineNumbers.Checked
            .HighlightLine = chkHighlightLine.Checked
            .MatchBraces = chkMatchBraces.Checked
            .BraceForeColor = braceForeColor.Color
            .BraceBackColor = braceBackColor.Color
            .BraceBold = braceBold.Checked
            .BraceItalic = braceItalic.Checked
            .BraceUnderline = braceUnderline.Checked
            .ShowClassEventLists = chkShowClassEventLists.Checked
            .UseSpaces = chkUseSpaces.Checked

            .UseCustomScheme = chkUseCustomScheme.Checked
            .txtForeColor = txtForeColor.Color
            .txtBackColor = txtBackColor.Color
            .kwForeColor = kwForeColor.Color
            .kwBackColor = kwBackColor.Color
            .opForeColor = opForeColor.Color
            .opBackColor = opBackColor.Color
            .evntForeColor = evntForeColor.Color
            .evntBackColor = evntBackColor.Color
            .comForeColor = comForeColor.Color
            .comBackColor = comBackColor.Color
            .strForeColor = strForeColor.Color
            .strBackColor = strBackColor.Color
            .numForeColor = numForeColor.Color
            .numBackColor = numBackColor.Color
            .entForeColor = entForeColor.Color
            .entBackColor = entBackColor.Color

            .AutoBackup = chkAB_Enable.Checked
            .AB_Interval = numAB_Interval.Value
            .AB_BackupOnEnable = chkAB_BackupOnEnable.Checked
            .AB_BackupOnLoad = chkAB_BackupOnLoad.Checked
            .AB_BackupOnSave = chkAB_BackupOnSave.Checked

            ' Save writes the settings to disk. Without it, OK and Apply would change the settings
            ' only for the current session.
            .Save()
        End With
    End Sub

    ''' <summary>
    ''' Saves first, then closes. Closing raises FormClosed, which passes the new settings to every
    ''' open document, so OK needs no loop of its own.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveOptions()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is saved here, but FormClosed still runs its document loop. Documents therefore
    ''' receive whatever My.Settings holds, including anything an earlier Apply already committed.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves and pushes settings to open documents without closing. OfType skips any MDI child that
    ''' is not a frmDoc.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveOptions()
        For Each f As frmDoc In frmMain.MdiChildren.OfType(Of frmDoc)()
            SetRTBOptions(f.RTB, f.VbParser1, f)
        Next
    End Sub

    ''' <summary>
    ''' The controls are filled only here, so values saved elsewhere while the form stays open are
    ''' not shown again.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadOptions()
    End Sub

    ''' <summary>
    ''' Live preview of the typed date format. A format string that Date.ToString rejects throws
    ''' FormatException, and the catch then leaves just "Example: ", so invalid input never reaches
    ''' an error dialog. Example: "yyyy-MM-dd" shows today's date in that shape.
    ''' </summary>
    Private Sub cboDateFormat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDateFormat.TextChanged
        Try
            lblDateFormatExample.Text = "Example: " & Date.Today.ToString(cboDateFormat.Text)
        Catch ex As Exception
            lblDateFormatExample.Text = "Example: "
        End Try
    End Sub

    Private Sub cboTimeFormat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTimeFormat.TextChanged
        Try
            ' Same preview for the time format, applied to the current time of day.
            lblTimeFormatExample.Text = "Example: " & TimeOfDay.ToString(cboTimeFormat.Text)
        Catch ex As Exception
            lblTimeFormatExample.Text = "Example: "
        End Try
    End Sub

    Private Sub btnBrowseWolfPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseWolfPath.Click
        Using fbd As New FolderBrowserDialog With {.Description = "Select your 'W:ET\etmain\maps' directory."}
            ' Only a folder whose path ends in etmain followed by maps is accepted, with the
            ' separator adjusted to the platform's own. EndsWith is case-sensitive, so a folder
            ' shown as "ETMAIN\Maps" is rejected with the warning below.
            If fbd.ShowDialog() = DialogResult.OK Then

                ' Checks if the selected path is actually the 'etmain\maps' directory
                If fbd.SelectedPath.EndsWith("\etmain\maps".Replace("\"c, IO.Path.DirectorySeparatorChar)) Then
                    txtWolfPath.Text = fbd.SelectedPath
                    ' Removes a single trailing separator so stored paths never end with one; only
                    ' one character is removed.
                    If txtWolfPath.Text.EndsWith("\") Or txtWolfPath.Text.EndsWith("/") Then txtWolfPath.Text = txtWolfPath.Text.Substring(0, txtWolfPath.Text.Length - 1)
                    ' The scripts path defaults to the maps path, but only when the user has not
                    ' set one yet.
                    If txtScriptsPath.Text = String.Empty Then txtScriptsPath.Text = txtWolfPath.Text
                Else
                    MessageBox.Show("Please select your 'etmain\maps' directory instead.", "Select etmain\maps Directory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            End If
        End Using
    End Sub

    Private Sub btnBrowseScriptsPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseScriptsPath.Click
        ' Unlike the maps folder, any directory is accepted for scripts.
        Using fbd As New FolderBrowserDialog With {.Description = "Select your main scripts directory."}
            If fbd.ShowDialog = DialogResult.OK Then
                txtScriptsPath.Text = fbd.SelectedPath
                If txtScriptsPath.Text.EndsWith("\") Or txtScriptsPath.Text.EndsWith("/") Then txtScriptsPath.Text = txtScriptsPath.Text.Substring(0, txtScriptsPath.Text.Length - 1)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Typed paths get the same single trailing-separator trim when focus leaves the box. For
    ''' example, "C:\maps\" becomes "C:\maps", while "C:\maps\\" only becomes "C:\maps\".
    ''' </summary>
    Private Sub txtWolfPath_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWolfPath.Leave
        If txtWolfPath.Text.EndsWith("\") Or txtWolfPath.Text.EndsWith("/") Then txtWolfPath.Text = txtWolfPath.Text.Substring(0, txtWolfPath.Text.Length - 1)
    End Sub

    Private Sub txtScriptsPath_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtScriptsPath.Leave
        If txtScriptsPath.Text.EndsWith("\") Or txtScriptsPath.Text.EndsWith("/") Then txtScriptsPath.Text = txtScriptsPath.Text.Substring(0, txtScriptsPath.Text.Length - 1)
    End Sub

    Private Sub btnResetTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetTemplate.Click
        ' Overwrites template.txt in AppDataPath with the built-in default immediately. This does
        ' not wait for OK or Apply, and Cancel does not undo it.
        IO.File.WriteAllText(AppDataPath & "\template.txt", My.Resources.def_template)
    End Sub

    Private Sub chkMatchBraces_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMatchBraces.CheckedChanged
        ' Every control in the braces group except the checkbox itself follows the checkbox's
        ' state, so the checkbox stays clickable.
        For Each ctl As Control In grpBraces.Controls
            If Not ctl Is chkMatchBraces Then ctl.Enabled = chkMatchBraces.Checked
        Next
    End Sub

    Private Sub chkUseCustomScheme_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseCustomScheme.CheckedChanged
        ' Same rule for the custom syntax scheme group.
        For Each ctl As Control In grpCustomSyntaxScheme.Controls
            If Not ctl Is chkUseCustomScheme Then ctl.Enabled = chkUseCustomScheme.Checked
        Next
    End Sub

    Private Sub btnTxtDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTxtDefault.Click
        ' Each Default button resets one token class to a fixed foreground and a transparent
        ' background. It only changes the colour pickers; nothing is stored until OK or Apply.
        txtForeColor.Color = Color.Black
        txtBackColor.Color = Color.Transparent
    End Sub

    Private Sub btnKwDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKwDefault.Click
        kwForeColor.Color = Color.Blue
        kwBackColor.Color = Color.Transparent
    End Sub

    Private Sub btnOpDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpDefault.Click
        opForeColor.Color = Color.Teal
        opBackColor.Color = Color.Transparent
    End Sub

    Private Sub btnComDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComDefault.Click
        comForeColor.Color = Color.Green
        comBackColor.Color = Color.Transparent
    End Sub

    Private Sub btnStrDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStrDefault.Click
        strForeColor.Color = Color.Maroon
        strBackColor.Color = Color.Transparent
    End Sub

    Private Sub btnNumDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumDefault.Click
        numForeColor.Color = Color.MidnightBlue
        numBackColor.Color = Color.Transparent
    End Sub

    Private Sub btnEntDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntDefault.Click
        entForeColor.Color = Color.CornflowerBlue
        entBackColor.Color = Color.Transparent
    End Sub

    Private Sub btnEvntDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEvntDefault.Click
        ' Events default to Teal, the same foreground as operators.
        evntForeColor.Color = Color.Teal
        evntBackColor.Color = Color.Transparent
    End Sub

    Private Sub frmOptions_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs for every way of closing, so open documents always end up matching My.Settings.
        ' After Cancel, that means the last saved values.
        For Each f As frmDoc In frmMain.MdiChildren.OfType(Of frmDoc)()
            SetRTBOptions(f.RTB, f.VbParser1, f)
        Next
    End Sub

End Class
