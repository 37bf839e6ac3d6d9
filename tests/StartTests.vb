''' <summary>
''' Checks what Form1 shows on opening: its title, the seeded rows, the fixed category list and no
''' message box; and that a missing synonyms.txt beside the executable raises exactly one message.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub Start_ListsTheSavedEntries()
        Start(Entry("Ann", "1 Main Street", "555-1", "Work"), Entry("Bob", "2 Oak Road", "555-2", "Family"))

        Assert.Equal("Address Manager 0.01", form.Text)
        Assert.Equal({"Ann, 1 Main Street, 555-1", "Bob, 2 Oak Road, 555-2"}, Rows())
        Assert.Equal({"Family", "Friends", "Work", "Others"}, form.cmbCategoryFilter.Items.Cast(Of String)())
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub Start_WithoutSynonymsFile_SaysSo()
        Dim synonyms As String = Path.Combine(Application.StartupPath, "synonyms.txt")
        ' The file is renamed away and restored in Finally, so later tests find it even if Start
        ' throws.
        File.Move(synonyms, synonyms & ".away")
        Try
            Start()
        Finally
            File.Move(synonyms & ".away", synonyms)
        End Try

        Assert.Equal({"Synonyms file not found."}, Messages)
    End Sub

End Class
