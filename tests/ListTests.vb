''' <summary>
''' Checks how Form1 narrows, orders, exports and imports its list: the category filter, sorting by
''' name and by phone, the date-range filter, and CSV export and import through file dialogs that
''' FormTest answers by typing a full path and pressing Save or Open. Each test seeds entries, acts
''' through the controls, then compares the visible rows or the written file.
''' </summary>
Public Class ListTests
    Inherits FormTest

    <Fact>
    Public Sub CategoryFilter_ShowsOnlyThatCategory_AndNoneShowsAll()
        Start(Entry("Ann", "1 Main Street", "555-1", "Work"), Entry("Bob", "2 Oak Road", "555-2", "Family"), Entry("Carl", "3 Elm Lane", "555-3", "Work"))
        form.cmbCategoryFilter.SelectedItem = "Work"
        Assert.Equal({"Ann, 1 Main Street, 555-1", "Carl, 3 Elm Lane, 555-3"}, Rows())

        ' Clearing the selection with -1 brings all three rows back.
        form.cmbCategoryFilter.SelectedIndex = -1
        Assert.Equal(3, Rows().Length)
    End Sub

    <Fact>
    Public Sub Sort_ByNameAndByPhone_IsTheOrderSaved()
        ' Phones run opposite to names, so by name the order is Ann, Bob, Carl and by phone
        ' (555-1, 555-2, 555-3) it is Carl, Bob, Ann.
        Start(Entry("Carl", "3 Elm Lane", "555-1", "Work"), Entry("Ann", "1 Main Street", "555-3", "Work"), Entry("Bob", "2 Oak Road", "555-2", "Family"))
        form.btnSortByName.PerformClick()
        Assert.Equal({"Ann, 1 Main Street, 555-3", "Bob, 2 Oak Road, 555-2", "Carl, 3 Elm Lane, 555-1"}, Rows())

        form.btnSortByPhone.PerformClick()
        form.Close()
        Assert.Equal({"Carl", "Bob", "Ann"}, Saved().Select(Function(entry) entry.Name))
    End Sub

    <Fact>
    Public Sub DateFilter_ListsEntriesAddedOnAndBetweenTheChosenDays()
        ' Ann at noon two days ago falls before the range; Bob one second after yesterday's
        ' midnight and Carl one second before tomorrow fall inside; Dora one second into tomorrow
        ' falls after, so whole days must be compared.
        Start(Entry("Ann", "1 Main Street", "555-1", "Work", Date.Today.AddDays(-2).AddHours(12)),
              Entry("Bob", "2 Oak Road", "555-2", "Family", Date.Today.AddDays(-1).AddSeconds(1)),
              Entry("Carl", "3 Elm Lane", "555-3", "Work", Date.Today.AddDays(1).AddSeconds(-1)),
              Entry("Dora", "4 Pine Road", "555-4", "Work", Date.Today.AddDays(1).AddSeconds(1)))
        ' The pickers carry the time of day at which they were set.
        form.dtpStartDate.Value = Date.Now.AddDays(-1)
        form.dtpEndDate.Value = Date.Now
        form.btnFilterByDate.PerformClick()

        Assert.Equal({"Bob, 2 Oak Road, 555-2", "Carl, 3 Elm Lane, 555-3"}, Rows())
    End Sub

    <Fact>
    Public Sub Export_WritesALineForEachEntry()
        Start(Entry("Ann", "1 Main Street", "555-1", "Work"), Entry("Bob", "2 Oak Road, Flat 3", "555-2", "Family"))
        Dim csv As String = Path.GetFullPath("out.csv")
        ' The file answer is queued before the click, since the timer can only act once the dialog
        ' is open.
        AnswerFile(csv, "Save")
        form.btnExport.PerformClick()

        ' Bob's address holds a comma, so his field is written inside double quotes.
        Assert.Equal({"Ann,1 Main Street,555-1,Work", "Bob,""2 Oak Road, Flat 3"",555-2,Family"}, File.ReadAllLines(csv))
    End Sub

    <Fact>
    Public Sub Import_AddsEachLineOfFourFields_AndSkipsTheOthers()
        Start(Entry("Ann", "1 Main Street", "555-1", "Work"))
        Dim csv As String = Path.GetFullPath("in.csv")
        ' Bob has four fields; Carl has three and is skipped; Dora's unquoted comma gives five and
        ' is skipped; Eve's quoted comma stays inside one field.
        File.WriteAllLines(csv, {"Bob,2 Oak Road,555-2,Family", "Carl,3 Elm Lane,555-3", "Dora,4 Pine Road, Flat 2,555-4,Work", "Eve,""5 Ash Road, Flat 1"",555-5,Work"})
        AnswerFile(csv, "Open")
        form.btnImport.PerformClick()

        Assert.Equal({"Ann, 1 Main Street, 555-1", "Bob, 2 Oak Road, 555-2", "Eve, 5 Ash Road, Flat 1, 555-5"}, Rows())
    End Sub

End Class
