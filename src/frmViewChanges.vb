Public Class frmViewChanges

    ''' <summary>
    ''' Lists every line of the backup and of the document in order: lines only in the backup
    ''' are marked "-" on red, lines only in the document "+" on green, common lines are plain.
    ''' </summary>
    ''' <param name="currentText">The document's text as it is now</param>
    ''' <param name="backupFile">Full path of the backup to compare with</param>
    Public Sub New(ByVal currentText As String, ByVal backupFile As String)

        InitializeComponent()

        Dim linesA As String() = SplitLines(IO.File.ReadAllText(backupFile))
        Dim linesB As String() = SplitLines(currentText)
        Dim diff As DiffData() = DiffLines(linesA, linesB)
        Dim a As DiffData = diff(0)
        Dim b As DiffData = diff(1)
        Dim removed, added As Integer
        Dim i, j As Integer

        list.BeginUpdate()
        ' Unmarked lines of both texts pair up in order, so at a line that neither side marks
        ' both sides hold the same text.
        While i < a.Length OrElse j < b.Length
            If i < a.Length AndAlso a.modified(i) Then
                AddLine(CStr(i + 1), "", "- " & linesA(i), Color.FromArgb(255, 220, 220))
                i += 1
                removed += 1
            ElseIf j < b.Length AndAlso b.modified(j) Then
                AddLine("", CStr(j + 1), "+ " & linesB(j), Color.FromArgb(220, 255, 220))
                j += 1
                added += 1
            Else
                AddLine(CStr(i + 1), CStr(j + 1), "  " & linesB(j), list.BackColor)
                i += 1
                j += 1
            End If
        End While
        list.EndUpdate()

        lblInfo.Text = "- " & removed & " line(s) only in the backup " & backupFile & vbCrLf & "+ " & added & " line(s) only in the document"

    End Sub

    Private Sub AddLine(ByVal lineA As String, ByVal lineB As String, ByVal text As String, ByVal back As Color)
        Dim item As New ListViewItem(New String() {lineA, lineB, text.Replace(vbTab, "    ")})
        item.BackColor = back
        list.Items.Add(item)
    End Sub

    ''' <summary>
    ''' Splits a text at CR LF, LF or CR.
    ''' </summary>
    Friend Shared Function SplitLines(ByVal text As String) As String()
        Return text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ControlChars.Lf)
    End Function

    ''' <summary>
    ''' Line diff of A (the backup) against B (the document). Each distinct line gets one integer
    ''' code shared by both texts, a longest common subsequence of the two code lists is found,
    ''' and every line outside it is flagged: modified(i) of the first DiffData for line i only
    ''' in A, modified(j) of the second for line j only in B (0-based).
    ''' </summary>
    Friend Shared Function DiffLines(ByVal linesA As String(), ByVal linesB As String()) As DiffData()
        Dim codes As New Dictionary(Of String, Integer)
        Dim a As New DiffData(LineCodes(linesA, codes))
        Dim b As New DiffData(LineCodes(linesB, codes))

        ' Equal lines at the start and at the end are common; the table covers only the rest.
        Dim first As Integer = 0
        While first < a.Length AndAlso first < b.Length AndAlso a.data(first) = b.data(first)
            first += 1
        End While
        Dim n As Integer = a.Length - first
        Dim m As Integer = b.Length - first
        While n > 0 AndAlso m > 0 AndAlso a.data(first + n - 1) = b.data(first + m - 1)
            n -= 1
            m -= 1
        End While

        ' lcs(x, y) is the length of the longest common subsequence of A(first + x ..) and
        ' B(first + y ..) within the middle part.
        Dim lcs(n, m) As Integer
        For x As Integer = n - 1 To 0 Step -1
            For y As Integer = m - 1 To 0 Step -1
                If a.data(first + x) = b.data(first + y) Then
                    lcs(x, y) = lcs(x + 1, y + 1) + 1
                Else
                    lcs(x, y) = Math.Max(lcs(x + 1, y), lcs(x, y + 1))
                End If
            Next
        Next

        Dim i As Integer = 0
        Dim j As Integer = 0
        While i < n OrElse j < m
            If i < n AndAlso j < m AndAlso a.data(first + i) = b.data(first + j) Then
                i += 1
                j += 1
            ElseIf i < n AndAlso (j = m OrElse lcs(i + 1, j) >= lcs(i, j + 1)) Then
                a.modified(first + i) = True
                i += 1
            Else
                b.modified(first + j) = True
                j += 1
            End If
        End While

        Return New DiffData() {a, b}
    End Function

    ''' <summary>
    ''' Turns lines into codes; codes holds the code of every line seen so far.
    ''' </summary>
    Private Shared Function LineCodes(ByVal lines As String(), ByVal codes As Dictionary(Of String, Integer)) As Integer()
        Dim result(lines.Length - 1) As Integer
        For k As Integer = 0 To lines.Length - 1
            If Not codes.TryGetValue(lines(k), result(k)) Then
                result(k) = codes.Count
                codes.Add(lines(k), result(k))
            End If
        Next
        Return result
    End Function

End Class
