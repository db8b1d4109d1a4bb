' Lists numbered accumulator references in the active document's script text. Each distinct token,
' such as "globalaccum 3" or "accum 7", is grouped with the 1-based line numbers where it appears.
' Every activation re-reads the current document, rebuilds the class list, scans the whole text
' for global accums and preselects the class that holds the caret. Choosing a class scans only
' that class's lines for local accums. Picking an accum fills its line list, and double-clicking a
' line selects that line in the editor; those later handlers use the document captured in _doc.
Imports QWhale.Syntax.Parsers
Imports QWhale.Editor
Imports ETScript4.modPublicFunctions
Imports System.Text.RegularExpressions

Public Class frmAccumList
	''' <summary>
	''' Document captured by the last activation; stays Nothing when no document is open, which the
	''' double-click handlers check before touching the editor.
	''' </summary>
	Private _doc As frmDoc

#Region "Event managers"

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Everything is rebuilt on each activation, so the lists follow edits made while the form was
	''' in the background; item 0 of cboClasses is always the placeholder.
	''' </summary>
	Private Sub frmAccumList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

		cboClasses.Items.Clear()
		lstGlobal.Items.Clear()
		lstGlobalLoc.Items.Clear()
		lstLocal.Items.Clear()
		lstLocalLoc.Items.Clear()
		cboClasses.Items.Add("(Select Class)")

		Dim doc As frmDoc = frmMain.GetDoc()
		_doc = doc

		Dim accumListControlEnable As Boolean

		If doc IsNot Nothing Then
			Me.Text = "Accum List (" & doc.MapName & ")"
			accumListControlEnable = True
			doc.Classes = GetClasses(doc.RTB)
			cboClasses.Items.AddRange(doc.Classes.ToArray())
			FindGlobalAccums(doc)

			Dim currentClass As clsClass = doc.GetCurrentClass(doc.RTB.Position)

			If currentClass IsNot Nothing Then
				' Compares Name and StartLine rather than object identity; setting SelectedItem
				' raises cboClasses_SelectedIndexChanged, which fills the local lists.
				cboClasses.SelectedItem = (From cl As clsClass In doc.Classes Where cl.Name = currentClass.Name And cl.StartLine = currentClass.StartLine Select cl).FirstOrDefault()
			Else
				cboClasses.SelectedIndex = 0
			End If
		Else
			Me.Text = "Accum List (none)"
			accumListControlEnable = False
		End If

		lstGlobal.Enabled = accumListControlEnable
		lstLocal.Enabled = accumListControlEnable
		lstGlobalLoc.Enabled = accumListControlEnable
		lstLocalLoc.Enabled = accumListControlEnable
		cboClasses.Enabled = accumListControlEnable

	End Sub

	Private Sub cboClasses_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClasses.SelectedIndexChanged
		Dim cData As clsClass = Nothing
		' Index 0 is the placeholder, so it clears the local lists instead of scanning.
		If cboClasses.SelectedIndex > 0 Then
			cData = TryCast(cboClasses.SelectedItem, clsClass)
		End If
		If cData IsNot Nothing Then
			FindLocalAccums(_doc, cData)
		Else
			lstLocal.Items.Clear()
			lstLocalLoc.Items.Clear()
		End If
	End Sub

	Private Sub lstLocal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLocal.SelectedIndexChanged
		Dim currentAccum As Accum = Nothing

		If lstLocal.SelectedItem IsNot Nothing Then
			currentAccum = TryCast(lstLocal.SelectedItem, Accum)
		End If

		' When the selection becomes empty the location list is left as it was.
		If currentAccum IsNot Nothing Then
			lstLocalLoc.Items.Clear()
			For Each lineNumber As Integer In currentAccum.Lines
				lstLocalLoc.Items.Add(lineNumber)
			Next
		End If
	End Sub

	Private Sub lstGlobal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstGlobal.SelectedIndexChanged
		Dim currentAccum As Accum = Nothing

		If lstGlobal.SelectedItem IsNot Nothing Then
			currentAccum = TryCast(lstGlobal.SelectedItem, Accum)
		End If

		If currentAccum IsNot Nothing Then
			lstGlobalLoc.Items.Clear()
			For Each lineNumber As Integer In currentAccum.Lines
				lstGlobalLoc.Items.Add(lineNumber)
			Next
		End If

	End Sub

	Private Sub lstGlobalLoc_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstGlobalLoc.DoubleClick
		Dim lineNumber As Integer
		If _doc IsNot Nothing AndAlso lstGlobalLoc.SelectedItem IsNot Nothing Then
			If Integer.TryParse(lstGlobalLoc.SelectedItem.ToString(), lineNumber) Then
				_doc.RTB.Selection.Clear()
				_doc.RTB.Selection.SelectionStart = _doc.RTB.Source.TextPointToAbsolutePosition(New Point(0, lineNumber - 1))
				_doc.RTB.Selection.SelectionLength = _doc.RTB.Source.TextPointToAbsolutePosition(New Point(_doc.RTB.Lines(lineNumber - 1).Length, lineNumber - 1)) - _doc.RTB.Selection.SelectionStart
			End If
		End If
	End Sub

	Private Sub lstLocalLoc_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLocalLoc.DoubleClick
		Dim lineNumber As Integer
		If _doc IsNot Nothing AndAlso lstLocalLoc.SelectedItem IsNot Nothing Then
			If Integer.TryParse(lstLocalLoc.SelectedItem.ToString(), lineNumber) Then
				_doc.RTB.Selection.Clear()
				_doc.RTB.Selection.SelectionStart = _doc.RTB.Source.TextPointToAbsolutePosition(New Point(0, lineNumber - 1))
				_doc.RTB.Selection.SelectionLength = _doc.RTB.Source.TextPointToAbsolutePosition(New Point(_doc.RTB.Lines(lineNumber - 1).Length, lineNumber - 1)) - _doc.RTB.Selection.SelectionStart
			End If
		End If
	End Sub
#End Region

#Region "Open accums"

	Public Sub FindGlobalAccums(ByVal doc As frmDoc)
		lstGlobal.Items.Clear()
		lstGlobalLoc.Items.Clear()
		Dim currentLine As String
		Dim lineNumber As Integer
		Dim foundAccumProps As New List(Of Accum)

		Dim code As String = doc.RTB.Source.Text
		' Case-sensitive and whole-word; Trim only strips the ends, so "globalaccum  3" and
		' "globalaccum 3" become separate entries.
		Dim exp As New Regex("\bglobalaccum\s+\d+")
		For Each m As Match In exp.Matches(code)
			lineNumber = doc.RTB.Source.AbsolutePositionToTextPoint(m.Index).Y
			currentLine = doc.RTB.Lines(lineNumber)
			If currentLine.Contains("//") Then
				' The match's column is its absolute index minus the absolute start of its line;
				' any earlier "//" on the line skips it, even one inside a string.
				If currentLine.IndexOf("//") < (m.Index - (doc.RTB.Source.TextPointToAbsolutePosition(New Point(0, lineNumber)))) Then
					Continue For ' It's in a comment => skip
				End If
			End If
			If currentLine.Contains("""") Then
				' Any double quote earlier on the line skips the match, including one that closes
				' a string before the token.
				If currentLine.IndexOf(""""c) < (m.Index - (doc.RTB.Source.TextPointToAbsolutePosition(New Point(0, lineNumber)))) Then
					Continue For ' It's in a string constant => skip
				End If
			End If

			Dim addNewAccumProp As Boolean = True

			' Linear search by name; two matches on the same line add that line number twice.
			For Each alreadyFoundAccumProp As Accum In foundAccumProps
				If alreadyFoundAccumProp.Name = m.Value.Trim Then
					addNewAccumProp = False

					alreadyFoundAccumProp.Lines.Add(lineNumber + 1)
					Exit For
				End If
			Next

			If addNewAccumProp Then
				Dim aProp As New Accum

				aProp.Name = m.Value.Trim()
				aProp.Lines.Add(lineNumber + 1)
				aProp.Type = Accum.AccumType.Global
				foundAccumProps.Add(aProp)
			End If

		Next

		lstGlobal.Items.AddRange(foundAccumProps.ToArray())
	End Sub

	Public Sub FindLocalAccums(ByVal doc As frmDoc, ByVal c As clsClass)
		lstLocal.Items.Clear()
		lstLocalLoc.Items.Clear()
		Dim currentLine As String
		Dim lineNumber As Integer
		Dim foundAccumProps As New List(Of Accum)

		' The range runs from column 0 of StartLine to column 0 of EndLine, so only a match
		' starting exactly at the start of EndLine is counted from that line.
		Dim classStart As Integer = doc.RTB.Source.TextPointToAbsolutePosition(New Point(0, c.StartLine))
		Dim classEnd As Integer = doc.RTB.Source.TextPointToAbsolutePosition(New Point(0, c.EndLine))

		' "\baccum" does not match inside "globalaccum", because no word boundary exists between
		' "l" and "a".
		Dim exp As New Regex("\baccum\s+\d+")
		' Scanning starts at classStart, and the While condition stops it after the first match
		' past classEnd.
		Dim m As Match = exp.Match(doc.RTB.Text, classStart)
		While m.Success AndAlso m.Index <= classEnd
			lineNumber = doc.RTB.Source.AbsolutePositionToTextPoint(m.Index).Y
			currentLine = doc.RTB.Lines(lineNumber)
			If currentLine.Contains("//") Then
				If currentLine.IndexOf("//") < (m.Index - (doc.RTB.Source.TextPointToAbsolutePosition(New Point(0, lineNumber)))) Then
					' m must be advanced before Continue While; otherwise the same match would be
					' tested forever.
					m = m.NextMatch()
					Continue While ' It's in a comment => skip
				End If
			End If
			If currentLine.Contains("""") Then
				If currentLine.IndexOf(""""c) < (m.Index - (doc.RTB.Source.TextPointToAbsolutePosition(New Point(0, lineNumber)))) Then
					m = m.NextMatch()
					Continue While ' It's in a string constant => skip
				End If
			End If

			Dim addNewAccumProp As Boolean = True

			For Each alreadyFoundAccumProp As Accum In foundAccumProps
				If alreadyFoundAccumProp.Name = m.Value.Trim Then
					addNewAccumProp = False

					alreadyFoundAccumProp.Lines.Add(lineNumber + 1)
					Exit For
				End If
			Next

			If addNewAccumProp Then
				Dim aProp As New Accum

				aProp.Name = m.Value.Trim()
				aProp.Lines.Add(lineNumber + 1)
				aProp.Type = Accum.AccumType.Local
				foundAccumProps.Add(aProp)
			End If

			' Advances to the next match for both new and repeated names.
			m = m.NextMatch()
		End While

		' Entries keep first-occurrence order.
		lstLocal.Items.AddRange(foundAccumProps.ToArray())
	End Sub

#End Region

End Class
