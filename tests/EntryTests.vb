''' <summary>
''' Drives Form1's add, edit and delete buttons and checks the list rows, message box texts and
''' saved file that result. Each test seeds addresses.json through Start, clicks with PerformClick,
''' and relies on FormTest's timer to close message boxes, so an Answer must be queued before the
''' click that opens its dialog. Rows are compared as "Name, Address, Phone" strings, which leave
''' out the category.
''' </summary>
Public Class EntryTests
    Inherits FormTest

    ''' <summary>
    ''' Seeds two Work entries and one Family entry, so a Work view shows Ann and Carl and a search
    ''' for carl finds only the third.
    ''' </summary>
    Private Sub StartWithThree()
        Start(Entry("Ann", "1 Main Street", "555-1", "Work"), Entry("Bob", "2 Oak Road", "555-2", "Family"), Entry("Carl", "3 Elm Lane", "555-3", "Work"))
    End Sub

    <Fact>
    Public Sub Add_ListsTheEntryAndClearsTheFields()
        Start()
        form.txtName.Text = "Dora" : form.txtAddress.Text = "4 Pine Road" : form.txtPhone.Text = "555-4"
        ' The new entry's category is picked in the filter drop-down, so the list is already
        ' narrowed to Friends when the rows are read.
        form.cmbCategoryFilter.SelectedItem = "Friends"
        form.btnAdd.PerformClick()

        Assert.Equal({"Dora, 4 Pine Road, 555-4"}, Rows())
        Assert.Equal({"Entry Added Successfully!"}, Messages)
        Assert.Equal("", form.txtName.Text & form.txtAddress.Text & form.txtPhone.Text)
        ' Reselecting Friends after the fields clear shows that Dora was stored under that
        ' category and not merely displayed.
        form.cmbCategoryFilter.SelectedItem = "Friends"
        Assert.Equal({"Dora, 4 Pine Road, 555-4"}, Rows())
    End Sub

    <Fact>
    Public Sub Add_WithAnEmptyField_AddsNothing()
        Start()
        ' Phone is left empty, and that one gap is enough to block the add.
        form.txtName.Text = "Dora" : form.txtAddress.Text = "4 Pine Road"
        form.cmbCategoryFilter.SelectedItem = "Friends"
        form.btnAdd.PerformClick()

        Assert.Empty(Rows())
        Assert.Equal({"Please fill in all fields."}, Messages)
    End Sub

    <Fact>
    Public Sub Edit_InASearchView_LoadsTheSelectedEntry_AndAddPutsItBack()
        StartWithThree()
        form.txtSearch.Text = "carl"
        form.btnSearch.PerformClick()
        form.lstAddresses.SelectedIndex = 0
        ' Editing a row of a search result takes Carl out of the list, leaving Ann and Bob, and
        ' disables every other action control until Add puts the entry back.
        form.btnEdit.PerformClick()

        Assert.Equal({"Carl", "3 Elm Lane", "555-3", "Work"}, {form.txtName.Text, form.txtAddress.Text, form.txtPhone.Text, form.cmbCategoryFilter.SelectedItem})
        Assert.Equal({"Ann, 1 Main Street, 555-1", "Bob, 2 Oak Road, 555-2"}, Rows())
        Dim disabled As Control() = {form.btnEdit, form.btnDelete, form.btnExport, form.btnImport, form.btnSortByName, form.btnSortByPhone, form.btnFilterByDate,
                                     form.btnSearch, form.btnClearSearch, form.btnClearSearchHistory, form.btnSettings, form.dtpStartDate, form.dtpEndDate, form.txtSearch}
        Assert.All(disabled, Sub(control) Assert.False(control.Enabled))

        form.txtPhone.Text = "555-9"
        form.btnAdd.PerformClick()

        ' Only membership is checked, not where the edited row lands in the list.
        Assert.Contains("Carl, 3 Elm Lane, 555-9", Rows())
        Assert.All(disabled, Sub(control) Assert.True(control.Enabled))
    End Sub

    <Fact>
    Public Sub Delete_InACategoryView_RemovesOnlyTheSelectedEntry_OnYes()
        StartWithThree()
        form.cmbCategoryFilter.SelectedItem = "Work"
        ' In the Work view index 1 is Carl, while in the full list it would be Bob, so removing
        ' Carl shows the index is mapped through the filtered view.
        form.lstAddresses.SelectedIndex = 1
        Answer("No")
        form.btnDelete.PerformClick()
        Assert.Equal({"Ann, 1 Main Street, 555-1", "Carl, 3 Elm Lane, 555-3"}, Rows())

        Answer("Yes")
        form.btnDelete.PerformClick()

        ' After Yes the list is no longer filtered, since Family's Bob is shown and Carl is gone.
        Assert.Equal({"Ann, 1 Main Street, 555-1", "Bob, 2 Oak Road, 555-2"}, Rows())
        Assert.Equal("Entry Deleted Successfully!", Messages.Last())
    End Sub

    <Fact>
    Public Sub EditAndDelete_WithoutASelection_AskForOne()
        StartWithThree()
        ' With nothing selected each button shows its own prompt, which the timer closes with its
        ' first button, and nothing is removed.
        form.btnEdit.PerformClick()
        form.btnDelete.PerformClick()

        Assert.Equal({"Please select an entry to edit.", "Please select an entry to delete."}, Messages)
        Assert.Equal(3, Rows().Length)
    End Sub

    <Fact>
    Public Sub Close_SavesEveryEntryAndAnOpenEdit_AndTheNextStartShowsThem()
        ' A fixed timestamp lets the saved DateAdded be compared exactly with what was seeded.
        Dim added As New Date(2026, 3, 4, 5, 6, 7)
        ' Colleagues is not among the drop-down's four categories, so this checks that an unlisted
        ' category survives a save.
        Start(Entry("Ann", "1 Main Street", "555-1", "Colleagues", added), Entry("Bob", "2 Oak Road", "555-2", "Family", added))
        form.lstAddresses.SelectedIndex = 1
        form.btnEdit.PerformClick()
        form.txtPhone.Text = "555-9"
        ' Closing while Bob is still being edited must save his new phone, as the reopened form's
        ' list shows.
        form.Close()

        Dim entries = Saved()
        Assert.Equal({"Colleagues", "Family"}, entries.Select(Function(entry) entry.Category))
        Assert.Equal(added, entries(0).DateAdded)
        ' The new form reads the addresses.json written on close, from the same working folder.
        form = New Form1()
        form.Show()
        Assert.Equal({"Ann, 1 Main Street, 555-1", "Bob, 2 Oak Road, 555-9"}, Rows())

        ' Ann's category, as an imported one may be, is not in the drop-down list.
        form.lstAddresses.SelectedIndex = 0
        form.btnEdit.PerformClick()
        form.Close()
        ' Ann, edited and closed, is saved after Bob and still keeps Colleagues.
        Assert.Equal({"Family", "Colleagues"}, Saved().Select(Function(entry) entry.Category))
    End Sub

End Class
