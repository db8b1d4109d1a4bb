Imports ETScript4

Public Class ViewChangesTests

    ''' <summary>View changes: lines only in the backup are marked "-", lines only in the
    ''' document "+", and the lines both hold stay unmarked.</summary>
    <Fact>
    Public Sub MarksLinesOnlyInBackupOrDocument()
        Dim bak = Path.GetTempFileName()
        File.WriteAllText(bak, "game_manager" & vbCrLf & "{" & vbCrLf & "wait 50" & vbCrLf & "}" & vbCrLf)
        Dim current = "game_manager" & vbLf & "{" & vbLf & "wait 100" & vbLf & "trigger self go" & vbLf & "}" & vbLf
        Using frm As New frmViewChanges(current, bak)
            Dim rows = frm.list.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text).ToList()
            Assert.Equal(New String() {"  game_manager", "  {", "- wait 50", "+ wait 100", "+ trigger self go", "  }", "  "}, rows)
        End Using
    End Sub

    ''' <summary>The diff keeps the longest run of common lines when a line moves.</summary>
    <Fact>
    Public Sub MovedLineIsOneRemovalAndOneAddition()
        Dim d = frmViewChanges.DiffLines({"a", "b", "c", "d"}, {"b", "c", "d", "a"})
        Assert.Equal({True, False, False, False}, d(0).modified.Take(4).ToArray())
        Assert.Equal({False, False, False, True}, d(1).modified.Take(4).ToArray())
    End Sub
End Class
