Imports ETScript4

Public Class FileTests

    ''' <summary>J2: File > New opens "Untitled N" with the built-in template, then with
    ''' template.txt once Save as Template (J5) has written it.</summary>
    <Fact>
    Public Sub NewUsesBuiltInTemplateThenSavedTemplate()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Dim tpl = AppDataPath & "\template.txt"
                   If File.Exists(tpl) Then File.Delete(tpl)
                   UI.Click("btnNew")
                   Dim doc = frm.GetDoc()
                   Assert.Equal("Untitled 1", doc.Text)
                   Assert.Equal(Global.ETScript4.My.Resources.def_template.Replace(vbCrLf, vbLf), doc.RTB.Text.Replace(vbCrLf, vbLf))
                   Assert.Contains("game_manager", doc.RTB.Text)
                   doc.RTB.Text = "// my template"
                   UI.Click("btnSaveAsTemplate")
                   Dim doc2 = frm.NewFile()
                   Assert.Equal("Untitled 2", doc2.Text)
                   Assert.Equal("// my template", doc2.RTB.Text.TrimEnd())
                   File.Delete(tpl)
               End Sub)
    End Sub
End Class
