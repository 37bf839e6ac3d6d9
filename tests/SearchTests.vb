''' <summary>
''' Exercises Form1's search: terms run through btnSearch, results listed with exact matches
''' starred, a history drop-down, live suggestions, and case and whole-word flags set through
''' SettingsForm. Search fills the box and clicks; Settings queues an answer that records the flags
''' the dialog showed, ticks new ones and presses a button, then clicks btnSettings. The assertions
''' pin which entries count as matches: substrings, spellings within one edit, and synonyms of the
''' whole term.
''' </summary>
Public Class SearchTests
    Inherits FormTest

    Private Sub Search(term As String)
        form.txtSearch.Text = term
        form.btnSearch.PerformClick()
    End Sub

    ''' <summary>Answers the next Settings dialog with these flags and button, noting the flags it showed.</summary>
    Private Function Settings(caseSensitive As Boolean, matchWholeWords As Boolean, buttonText As String) As Boolean()
        ' Starts as two Falses and is replaced inside the answer, which the timer runs while the
        ' modal dialog is open, so it is set by the time the click returns.
        Dim shown(1) As Boolean
        Answer(Sub(dialog)
                   Dim settingsForm = DirectCast(dialog, SettingsForm)
                   ' Read before the boxes change, so it reflects what the last OK left.
                   shown = {settingsForm.IsCaseSensitive, settingsForm.MatchWholeWords}
                   settingsForm.chkCaseSensitive.Checked = caseSensitive
                   settingsForm.chkMatchWholeWords.Checked = matchWholeWords
                   Press(settingsForm, buttonText)
               End Sub)
        form.btnSettings.PerformClick()
        Return shown
    End Function

    <Fact>
    Public Sub Search_FindsContainedNearAndSynonymMatches_SortedByNameAndStarred()
        ' Zed contains Street, Streep is one edit away, and Bob's Oak Road is found as a synonym;
        ' Carl's Hill matches nothing. Results are ordered by name and only the exact substring is
        ' starred.
        Start(Entry("Zed", "9 Main Street", "555-1", "Work"), Entry("Bob", "Oak Road", "555-2", "Family"),
              Entry("Streep", "1 Hill", "555-3", "Work"), Entry("Carl", "2 Hill", "555-4", "Work"))
        Search("Street")

        Assert.Equal({"Bob, Oak Road, 555-2", "Streep, 1 Hill, 555-3", "Zed, 9 Main *Street*, 555-1"}, Rows())
        ' The history holds the term once.
        Assert.Equal({"Street"}, form.cmbSearchHistory.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub Search_WithNoMatch_SaysSoAndShowsTheWholeList()
        Start(Entry("Ann", "1 Main Street", "555-1", "Work"), Entry("Bob", "2 Oak Road", "555-2", "Family"))
        ' A miss lists every entry instead of an empty list.
        Search("Quentin")

        Assert.Equal({"No matching entries found."}, Messages)
        Assert.Equal({"Ann, 1 Main Street, 555-1", "Bob, 2 Oak Road, 555-2"}, Rows())
    End Sub

    <Fact>
    Public Sub Settings_WholeWordsOnOK_AndCancelKeepsTheFlags()
        Start(Entry("Ann", "12 Smith Street", "555-1", "Work"), Entry("Bob", "Smithfield Road", "555-2", "Family"), Entry("Smyth", "3 Elm Lane", "555-3", "Work"))
        ' Both flags start off. With whole words on, Bob's Smithfield no longer matches, while
        ' Smyth is one substitution from smith.
        Assert.Equal({False, False}, Settings(False, True, "OK"))
        Search("smith")
        ' The fuzzy match within one edit of a whole field still counts.
        Assert.Equal({"Ann, 12 Smith Street, 555-1", "Smyth, 3 Elm Lane, 555-3"}, Rows())

        ' The dialog shows the flags from the last OK, and the unchanged results show that Cancel
        ' dropped the new ticks.
        Assert.Equal({False, True}, Settings(True, False, "Cancel"))
        Search("smith")
        Assert.Equal({"Ann, 12 Smith Street, 555-1", "Smyth, 3 Elm Lane, 555-3"}, Rows())
    End Sub

    <Fact>
    Public Sub CaseSensitive_StopsFoldingCase()
        Start(Entry("Ann", "12 Smith Street", "555-1", "Work"), Entry("Bob", "Oak Road", "555-2", "Family"))
        ' By default case is folded, so smith finds Smith.
        Search("smith")
        Assert.Equal(1, Rows().Length)

        Settings(True, False, "OK")
        Search("smith")
        ' With case-sensitive on, Smith no longer matches and the message is the only one raised
        ' in this test.
        Assert.Equal({"No matching entries found."}, Messages)
    End Sub

    <Fact>
    Public Sub PartialMatch_FindsPartsOfWords_AndFuzzyStopsAtOneEdit()
        ' Smeeth is two edits from smith, so only the row whose Smithfield contains smith is
        ' found.
        Start(Entry("Smeeth", "Smithfield Road", "555-1", "Work"), Entry("Smeeth", "3 Elm Lane", "555-2", "Work"))
        Search("smith")

        Assert.Equal({"Smeeth, Smithfield Road, 555-1"}, Rows())
    End Sub

    <Fact>
    Public Sub Synonyms_AreLookedUpForTheWholeTermOnly()
        Start(Entry("Ann", "1 Main Street", "555-1", "Work"), Entry("Bob", "2 Main Road", "555-2", "Family"), Entry("Carl", "Oak Road", "555-3", "Work"))
        Search("main street")

        ' Bob's Main Road is not found, so synonyms are not swapped in word by word.
        Assert.Equal({"Ann, 1 Main Street, 555-1"}, Rows())
    End Sub

    <Fact>
    Public Sub ClearSearch_EmptiesTheBoxAndShowsTheWholeList()
        Start(Entry("Ann", "1 Main Street", "555-1", "Work"), Entry("Bob", "2 Oak Road", "555-2", "Family"))
        Search("Ann")
        form.btnClearSearch.PerformClick()

        Assert.Equal("", form.txtSearch.Text)
        Assert.Equal({"Ann, 1 Main Street, 555-1", "Bob, 2 Oak Road, 555-2"}, Rows())
    End Sub

    <Fact>
    Public Sub History_PickingATermFillsTheSearchBox_AndClearEmptiesIt()
        Start(Entry("Ann", "1 Main Street", "555-1", "Work"), Entry("Bob", "2 Oak Road", "555-2", "Family"))
        Search("Ann")
        Search("Bob")
        ' History keeps search order, so index 0 is the first term.
        form.cmbSearchHistory.SelectedIndex = 0
        Assert.Equal("Ann", form.txtSearch.Text)

        form.btnClearSearchHistory.PerformClick()
        Assert.Empty(form.cmbSearchHistory.Items)
    End Sub

    <Fact>
    Public Sub Suggestions_ListWhatContainsTheTypedText_AndDoubleClickSearchesIt()
        Start(Entry("Ann", "1 Main Street", "555-1", "Work"), Entry("Bob", "Lane 5", "666-2", "Family"))
        ' Setting the text alone fills the suggestions; "an" matches Ann and Lane 5 without regard
        ' to case, while Main and the phones do not.
        form.txtSearch.Text = "an"
        Assert.Equal({"Ann", "Lane 5"}, form.lstSuggestions.Items.Cast(Of String)())

        form.lstSuggestions.SelectedIndex = 1
        ' OnDoubleClick is protected, so it is invoked through reflection to raise the event.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.lstSuggestions, {EventArgs.Empty})
        Assert.Equal("Lane 5", form.txtSearch.Text)
    End Sub

End Class
