' Keeps an address book in memory as a list of entries, loaded from a JSON file when the form
' opens and written back when it closes. Every rebuild of the list box goes through one method.
' That method records the list it shows in displayedEntries, so a selected row index maps back to
' its entry for editing and deletion. The category drop-down is both the category input for new
' entries and the list filter, so setting or clearing it rebuilds the list. Search combines
' near-match, whole-word or substring tests with synonyms read from a text file, and entries can
' be exported to and imported from CSV.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json
Public Class Form1

    ''' <summary>
    ''' Newtonsoft serializes these public properties to addresses.json, and ToString is the row
    ''' text the list box shows when the search box is empty.
    ''' </summary>
    Public Class AddressEntry
        Public Property Name As String
        Public Property Address As String
        Public Property Phone As String
        Public Property Category As String
        Public Property DateAdded As DateTime

        Public Overrides Function ToString() As String
            Return $"{Name}, {Address}, {Phone}"
        End Function

        ''' <summary>
        ''' DateAdded is stamped with the local time of construction, so entries made by add, by an
        ''' edit finished at add or close, and by import all get the current moment, which the date
        ''' filter compares against.
        ''' </summary>
        Public Sub New(name As String, address As String, phone As String, category As String)
            Me.Name = name
            Me.Address = address
            Me.Phone = phone
            Me.Category = category
            Me.DateAdded = DateTime.Now
        End Sub
    End Class

    ''' <summary>
    ''' Loading and both sort buttons replace this whole list, so no code should hold an older
    ''' reference to it across those calls.
    ''' </summary>
    Dim addressList As New List(Of AddressEntry)
    ''' <summary>
    ''' A relative path resolves against the process's current working directory, unlike the
    ''' synonyms file, whose path is built from the startup folder.
    ''' </summary>
    Const FilePath As String = "addresses.json"
    ''' <summary>
    ''' Set only through the settings dialog and read only by the search button.
    ''' </summary>
    Dim caseSensitive As Boolean = False
    Dim matchWholeWords As Boolean = False
    ''' <summary>
    ''' Search terms in the order first used, each kept once, and mirrored into cmbSearchHistory.
    ''' </summary>
    Private searchHistory As New List(Of String)
    ''' <summary>
    ''' True from the moment an entry is pulled into the text boxes for editing until add is
    ''' pressed; while it is true most buttons stay disabled.
    ''' </summary>
    Dim isEdit As Boolean = False
    ' The category of the entry under edit, kept for when the drop-down list does not hold it.
    Dim editedCategory As String
    ''' <summary>
    ''' Keys are lowercase words; values are synonyms as written in the file, repeats allowed.
    ''' </summary>
    Private synonymDictionary As New Dictionary(Of String, List(Of String))
    ' The entries behind the rows of lstAddresses, in the order shown.
    Private displayedEntries As List(Of AddressEntry)

    ''' <summary>
    ''' Categories are added after the addresses load, so none is selected and the list first shows
    ''' every entry.
    ''' </summary>
    Private Sub AddressManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadAddresses()
        cmbCategoryFilter.Items.AddRange(New String() {"Family", "Friends", "Work", "Others"})
        LoadSynonymsFromFile("synonyms.txt")
    End Sub

    Private Sub AddressManager_Click(sender As Object, e As EventArgs) Handles MyBase.Click
    End Sub

    ''' <summary>
    ''' Also finishes an edit, because the edited entry left the list when editing began; adding the
    ''' text boxes as a new entry replaces it with a fresh DateAdded. Clearing the fields afterwards
    ''' resets the category, whose change handler then shows the full list again.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If ValidateFields() Then
            Dim newEntry As New AddressEntry(txtName.Text, txtAddress.Text, txtPhone.Text, cmbCategoryFilter.SelectedItem.ToString())
            addressList.Add(newEntry)
            isEdit = False
            ChangeControls(True)
            UpdateAddressListBox()
            ClearFields()
            MessageBox.Show("Entry Added Successfully!")
        End If
    End Sub

    ''' <summary>
    ''' Edit mode passes False here, which leaves add, or closing the form, as the way out of it.
    ''' </summary>
    Private Sub ChangeControls(isEnabled As Boolean)
        btnEdit.Enabled = isEnabled
        btnDelete.Enabled = isEnabled
        btnExport.Enabled = isEnabled
        btnImport.Enabled = isEnabled
        btnSortByName.Enabled = isEnabled
        btnSortByPhone.Enabled = isEnabled
        btnFilterByDate.Enabled = isEnabled
        btnSearch.Enabled = isEnabled
        btnClearSearch.Enabled = isEnabled
        btnClearSearchHistory.Enabled = isEnabled
        btnSettings.Enabled = isEnabled
        dtpStartDate.Enabled = isEnabled
        dtpEndDate.Enabled = isEnabled
        txtSearch.Enabled = isEnabled
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If lstAddresses.SelectedIndex >= 0 Then
            ChangeControls(False)
            isEdit = True

            ' The entry is captured before the category is set below, because that selection fires
            ' the category filter, which rebuilds the list box and drops its selection.
            Dim selectedEntry As AddressEntry = displayedEntries(lstAddresses.SelectedIndex)
            editedCategory = selectedEntry.Category

            txtName.Text = selectedEntry.Name
            txtAddress.Text = selectedEntry.Address
            txtPhone.Text = selectedEntry.Phone
            cmbCategoryFilter.SelectedItem = selectedEntry.Category

            ' The entry leaves the list here and returns only as a new entry through add or at
            ' close; the parameterless rebuild then shows all of addressList.
            addressList.Remove(selectedEntry)
            UpdateAddressListBox()

        Else
            MessageBox.Show("Please select an entry to edit.")
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If lstAddresses.SelectedIndex >= 0 Then
            Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this entry?", "Confirm Delete", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                ' Rows and displayedEntries share indexes, so this removes the right entry even
                ' while the list shows a filter or search result.
                addressList.Remove(displayedEntries(lstAddresses.SelectedIndex))
                UpdateAddressListBox()
                MessageBox.Show("Entry Deleted Successfully!")
            End If
        Else
            MessageBox.Show("Please select an entry to delete.")
        End If
    End Sub

    Private Sub AddressManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The original entry was already removed when the edit began, so an edit still open at
        ' close is saved from the text boxes rather than dropped, with its own category when none
        ' is selected.
        If isEdit Then
            Dim newEntry As New AddressEntry(txtName.Text, txtAddress.Text, txtPhone.Text, If(cmbCategoryFilter.SelectedItem, editedCategory).ToString())
            addressList.Add(newEntry)
        End If
        SaveAddresses()
    End Sub

    Private Function ValidateFields() As Boolean
        ' Or evaluates all four tests, but only whether any failed matters; a category must be
        ' chosen as well as the three text fields.
        If String.IsNullOrWhiteSpace(txtName.Text) Or
           String.IsNullOrWhiteSpace(txtAddress.Text) Or
           String.IsNullOrWhiteSpace(txtPhone.Text) Or
           cmbCategoryFilter.SelectedItem Is Nothing Then
            MessageBox.Show("Please fill in all fields.")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Whichever list is passed becomes displayedEntries, so row i of lstAddresses is always
    ''' displayedEntries(i). With search text present a row holds a highlighted string, not the
    ''' entry, so entries must be looked up through displayedEntries and never through the list box
    ''' items. Passing addressList is the same as passing nothing.
    ''' </summary>
    Private Sub UpdateAddressListBox(Optional filteredEntries As List(Of AddressEntry) = Nothing)
        lstAddresses.Items.Clear()

        ' Display filtered entries if provided, otherwise display all entries
        Dim entriesToDisplay As List(Of AddressEntry) = If(filteredEntries Is Nothing, addressList, filteredEntries)
        displayedEntries = entriesToDisplay

        For Each entry In entriesToDisplay
            Dim searchTerm = txtSearch.Text.Trim()
            If searchTerm <> "" Then
                ' String.Replace is ordinal and case-sensitive, so with "ann" typed, "Anna" shows
                ' no marks even when the search itself ignores case.
                Dim highlightedEntry As String = HighlightMatches(entry, searchTerm)
                lstAddresses.Items.Add(highlightedEntry)
            Else
                lstAddresses.Items.Add(entry)
            End If
        Next

    End Sub

    Private Sub ClearFields()
        txtName.Clear()
        txtAddress.Clear()
        txtPhone.Clear()
        cmbCategoryFilter.SelectedIndex = -1
    End Sub

    Private Sub LoadAddresses()
        ' With no file the list stays empty and the list box is left untouched; with one, the
        ' whole list is replaced, not merged.
        If IO.File.Exists(FilePath) Then
            Dim json As String = IO.File.ReadAllText(FilePath)
            addressList = JsonConvert.DeserializeObject(Of List(Of AddressEntry))(json)
            UpdateAddressListBox()
        End If
    End Sub

    Private Sub SaveAddresses()
        ' Writes the whole list indented and overwrites the previous file; this runs only when the
        ' form closes.
        Dim json As String = JsonConvert.SerializeObject(addressList, Formatting.Indented)
        IO.File.WriteAllText(FilePath, json)
    End Sub

    ''' <summary>
    ''' An entry matches when its name, address or phone, checked against each term (the typed one
    ''' followed by its synonyms), lies within one edit of the term, or holds it as a whole word or
    ''' as a substring depending on matchWholeWords. Checking stops at the first term that hits.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim searchTerm As String = txtSearch.Text.Trim()
        If Not String.IsNullOrWhiteSpace(searchTerm) Then

            If Not searchHistory.Contains(searchTerm) Then
                searchHistory.Add(searchTerm)
                UpdateSearchHistoryDropdown()
            End If

            Dim searchTermsWithSynonyms As List(Of String) = GetSearchTermsIncludingSynonyms(searchTerm)

            Dim filteredEntries As New List(Of AddressEntry)

            ' Filter entries based on search criteria including synonyms
            For Each entry In addressList
                Dim isMatch As Boolean = False

                ' Check if any field matches any term in the search term list including synonyms
                Dim nameToCheck As String = If(caseSensitive, entry.Name, entry.Name.ToLower())
                Dim addressToCheck As String = If(caseSensitive, entry.Address, entry.Address.ToLower())
                Dim phoneToCheck As String = If(caseSensitive, entry.Phone, entry.Phone.ToLower())
                For Each term In searchTermsWithSynonyms
                    Dim searchTermCheck As String = If(caseSensitive, term, term.ToLower())
                    ' The near-match test covers the whole field: "Jon" against the name "John"
                    ' has distance 1 and matches, but against "John Smith" the distance is far
                    ' above 1, so longer fields depend on the word or substring test below.
                    If Levenshtein(nameToCheck, searchTermCheck) <= 1 OrElse Levenshtein(addressToCheck, searchTermCheck) <= 1 OrElse Levenshtein(phoneToCheck, searchTermCheck) <= 1 Then
                        isMatch = True
                        Exit For
                    End If
                    If matchWholeWords Then
                        ' Match whole words
                        Dim searchWordPattern As String = $"\b{Regex.Escape(searchTermCheck)}\b"
                        If Regex.IsMatch(nameToCheck, searchWordPattern) OrElse Regex.IsMatch(addressToCheck, searchWordPattern) OrElse Regex.IsMatch(phoneToCheck, searchWordPattern) Then
                            isMatch = True
                            Exit For
                        End If
                    Else
                        ' Match partial strings
                        If nameToCheck.IndexOf(searchTermCheck) >= 0 OrElse addressToCheck.IndexOf(searchTermCheck) >= 0 OrElse phoneToCheck.IndexOf(searchTermCheck) >= 0 Then
                            isMatch = True
                            Exit For
                        End If
                    End If
                Next
                If isMatch Then
                    filteredEntries.Add(entry)
                End If
            Next

            ' Sort filtered entries by name
            filteredEntries.Sort(Function(a, b) String.Compare(a.Name, b.Name))

            ' Display filtered entries if found, otherwise display all entries
            If filteredEntries.Count > 0 Then
                UpdateAddressListBox(filteredEntries)
            Else
                ' When nothing matches, the full list returns with the search text still in the
                ' box, so rows still show highlighting.
                MessageBox.Show("No matching entries found.", "Search Result", MessageBoxButtons.OK, MessageBoxIcon.Information)
                UpdateAddressListBox(addressList)
            End If
        Else
            UpdateAddressListBox(addressList)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change of the drop-down, including those made by code during edit and in
    ''' ClearFields. The category test is exact and case-sensitive, so an imported "work" does not
    ''' show under "Work".
    ''' </summary>
    Private Sub cmbCategoryFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategoryFilter.SelectedIndexChanged
        ' Check if an item is selected in the ComboBox
        If cmbCategoryFilter.SelectedItem IsNot Nothing Then
            ' Filter the address list based on the selected category
            Dim selectedCategory As String = cmbCategoryFilter.SelectedItem.ToString()
            Dim filteredEntries As List(Of AddressEntry) = addressList.Where(Function(entry) entry.Category = selectedCategory).ToList()

            ' Update the address list box with the filtered entries
            UpdateAddressListBox(filteredEntries)
        Else
            ' If no category is selected, display all entries
            UpdateAddressListBox()
        End If
    End Sub

    Private Sub btnSortByName_Click(sender As Object, e As EventArgs) Handles btnSortByName.Click
        ' OrderBy builds a new ordered list that replaces addressList, so the order lasts and is
        ' saved at close. Phones are compared as text, so "10" sorts before "9".
        addressList = addressList.OrderBy(Function(entry) entry.Name).ToList()
        UpdateAddressListBox()
    End Sub

    Private Sub btnSortByPhone_Click(sender As Object, e As EventArgs) Handles btnSortByPhone.Click
        addressList = addressList.OrderBy(Function(entry) entry.Phone).ToList()
        UpdateAddressListBox()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' Configure SaveFileDialog
        Dim saveFileDialog As New SaveFileDialog()
        ' Each row is name, address, phone and category, with no header and no DateAdded, which is
        ' the four-field shape import reads back.
        saveFileDialog.Filter = "CSV Files (*.csv)|*.csv"

        ' Show SaveFileDialog
        If saveFileDialog.ShowDialog() = DialogResult.OK Then
            ' Write entries to CSV file
            Using writer As New StreamWriter(saveFileDialog.FileName)
                For Each entry In addressList
                    ' A field holding a comma or a quote is quoted, its quotes doubled, so import reads it whole.
                    writer.WriteLine(String.Join(",", {entry.Name, entry.Address, entry.Phone, entry.Category}.Select(Function(field) If(field.Contains(",") OrElse field.Contains(""""), $"""{field.Replace("""", """""")}""", field))))
                Next
            End Using
        End If
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Dim openFileDialog As New OpenFileDialog()

        ' Set OpenFileDialog filter
        openFileDialog.Filter = "CSV Files (*.csv)|*.csv"

        ' Show OpenFileDialog
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            ' Read entries from CSV file
            Dim lines As String() = IO.File.ReadAllLines(openFileDialog.FileName)

            ' Parse each line and add entry to the list
            For Each line As String In lines
                ' A field in quotes may hold commas, and two quotes in it stand for one.
                Dim parts As String() = Regex.Matches(line, "(?<=^|,)(?:""((?:[^""]|"""")*)""(?=,|$)|([^,]*))").Cast(Of Match)().Select(Function(field) field.Groups(1).Value.Replace("""""", """") & field.Groups(2).Value).ToArray()
                ' Imported rows are appended with no duplicate check and get the import time as
                ' DateAdded.
                If parts.Length = 4 Then
                    Dim newEntry As New AddressEntry(parts(0), parts(1), parts(2), parts(3))
                    addressList.Add(newEntry)
                End If
            Next

            ' Update UI
            UpdateAddressListBox()
        End If
    End Sub

    Private Sub btnClearSearch_Click(sender As Object, e As EventArgs) Handles btnClearSearch.Click
        ' Clear search text box
        txtSearch.Text = String.Empty

        UpdateAddressListBox(addressList)
    End Sub

    ''' <summary>
    ''' Each occurrence is wrapped in asterisks, scanning left to right without overlap: "55" in the
    ''' phone "555-5512" gives "*55*5-*55*12". Category is not part of the row.
    ''' </summary>
    Private Function HighlightMatches(entry As AddressEntry, searchTerm As String) As String
        Dim highlightedName As String = entry.Name.Replace(searchTerm, $"*{searchTerm}*")
        Dim highlightedAddress As String = entry.Address.Replace(searchTerm, $"*{searchTerm}*")
        Dim highlightedPhone As String = entry.Phone.Replace(searchTerm, $"*{searchTerm}*")

        Return $"{highlightedName}, {highlightedAddress}, {highlightedPhone}"
    End Function

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        ' Open settings form
        Dim settingsForm As New SettingsForm()
        ' The dialog gets copies of the two flags, which change only when it closes with OK and
        ' take effect from the next search.
        settingsForm.IsCaseSensitive = caseSensitive
        settingsForm.MatchWholeWords = matchWholeWords
        If settingsForm.ShowDialog() = DialogResult.OK Then
            ' Update settings flags based on user selection
            caseSensitive = settingsForm.IsCaseSensitive
            matchWholeWords = settingsForm.MatchWholeWords

        End If
    End Sub

    ''' <summary>
    ''' Rebuilt from searchHistory each time so the drop-down matches it in content and order.
    ''' </summary>
    Private Sub UpdateSearchHistoryDropdown()
        cmbSearchHistory.Items.Clear()
        For Each searchTerm As String In searchHistory
            cmbSearchHistory.Items.Add(searchTerm)
        Next
    End Sub

    Private Sub cmbSearchHistory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSearchHistory.SelectedIndexChanged
        ' Only fills the search box, which refreshes suggestions; the search itself waits for the
        ' search button.
        If cmbSearchHistory.SelectedItem IsNot Nothing Then
            txtSearch.Text = cmbSearchHistory.SelectedItem.ToString()
        End If
    End Sub
    Private Sub btnClearSearchHistory_Click(sender As Object, e As EventArgs) Handles btnClearSearchHistory.Click
        ' Clear search history
        searchHistory.Clear()
        cmbSearchHistory.Items.Clear()
        cmbSearchHistory.Text = ""
    End Sub

    ''' <summary>
    ''' The lookup key is lowercased whatever caseSensitive says, to match the lowercase keys made
    ''' at load. With the line "doctor, dr, physician", typing "Doctor" yields Doctor, dr,
    ''' physician.
    ''' </summary>
    Private Function GetSearchTermsIncludingSynonyms(searchTerm As String) As List(Of String)
        ' Initialize a list to hold all search terms including synonyms
        Dim searchTermsWithSynonyms As New List(Of String)

        ' Add the original search term
        searchTermsWithSynonyms.Add(searchTerm)

        ' Check if the search term has synonyms in the synonym dictionary
        Dim lowerCaseSearchTerm As String = searchTerm.ToLower()
        If synonymDictionary.ContainsKey(lowerCaseSearchTerm) Then
            searchTermsWithSynonyms.AddRange(synonymDictionary(lowerCaseSearchTerm))
        End If

        Return searchTermsWithSynonyms
    End Function

    ''' <summary>
    ''' Dynamic-programming edit distance, where d(i, j) is the fewest inserts, deletes or
    ''' substitutions turning the first i characters of s1 into the first j of s2. VB array bounds
    ''' are inclusive, so the array is one larger than each string length. "Jon" against "John" ends
    ''' at 1, one insert.
    ''' </summary>
    Private Function Levenshtein(s1 As String, s2 As String) As Integer
        ' Distance matrix
        Dim d(s1.Length, s2.Length) As Integer

        ' Initialize first row and column
        For i As Integer = 0 To s1.Length
            d(i, 0) = i
        Next
        For j As Integer = 0 To s2.Length
            d(0, j) = j
        Next

        ' Compute the minimum edit distance
        For i As Integer = 1 To s1.Length
            For j As Integer = 1 To s2.Length
                ' Characters are compared exactly, with case, so callers lowercase both strings
                ' first when case is ignored.
                Dim cost As Integer = If(s1(i - 1) = s2(j - 1), 0, 1)
                d(i, j) = Math.Min(Math.Min(d(i - 1, j) + 1, d(i, j - 1) + 1), d(i - 1, j - 1) + cost)
            Next
        Next

        ' Return Levenshtein distance
        Return d(s1.Length, s2.Length)
    End Function

    ''' <summary>
    ''' Each line is a word followed by comma-separated synonyms. The word is trimmed and
    ''' lowercased, each synonym trimmed, and blank synonyms dropped. A word on several lines
    ''' collects all their synonyms. A missing file shows an error and leaves the dictionary empty,
    ''' so searches use only the typed term.
    ''' </summary>
    Private Sub LoadSynonymsFromFile(filePath As String)
        ' Read synonyms from file and populate the synonym dictionary
        Dim fullPath As String = Application.StartupPath & "\" & filePath
        If Not IO.File.Exists(fullPath) Then
            MessageBox.Show("Synonyms file not found.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return
        End If

        Dim lines As String() = File.ReadAllLines(fullPath)
        For Each line As String In lines
            Dim parts As String() = line.Split(","c)
            If parts.Length = 0 Then
                Continue For
            ElseIf parts.Length = 1 Then
                ' Console output is seen only when a console is attached to the process.
                Console.WriteLine($"Warning: No synonyms provided for '{parts(0).Trim()}'. Skipping line.")
            Else
                Dim word As String = parts(0).Trim().ToLower()

                ' Collect synonyms
                Dim synonyms As New List(Of String)
                For i As Integer = 1 To parts.Length - 1
                    Dim synonym As String = parts(i).Trim()
                    If Not String.IsNullOrWhiteSpace(synonym) Then
                        synonyms.Add(synonym)
                    End If
                Next

                ' Add synonyms to the dictionary
                If Not synonymDictionary.ContainsKey(word) Then
                    synonymDictionary(word) = New List(Of String)()
                End If
                synonymDictionary(word).AddRange(synonyms)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Runs on every change of the box, including those made by picking from history or
    ''' suggestions.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Provide autocomplete suggestions as user types
        Dim searchTerm As String = txtSearch.Text.Trim()
        If Not String.IsNullOrWhiteSpace(searchTerm) Then
            Dim suggestions As List(Of String) = GetSuggestions(searchTerm)
            UpdateSuggestionsList(suggestions)
        Else
            lstSuggestions.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' A case-insensitive substring test on each field; one entry can add up to three items, and
    ''' equal values are not merged.
    ''' </summary>
    Private Function GetSuggestions(searchTerm As String) As List(Of String)
        Dim suggestions As New List(Of String)
        ' Simple autocomplete logic: return entries containing the search term
        For Each entry In addressList
            If entry.Name.ToLower().Contains(searchTerm.ToLower()) Then
                suggestions.Add(entry.Name)
            End If
            If entry.Address.ToLower().Contains(searchTerm.ToLower()) Then
                suggestions.Add(entry.Address)
            End If
            If entry.Phone.ToLower().Contains(searchTerm.ToLower()) Then
                suggestions.Add(entry.Phone)
            End If
        Next
        Return suggestions
    End Function

    Private Sub UpdateSuggestionsList(suggestions As List(Of String))
        lstSuggestions.Items.Clear()
        For Each suggestion As String In suggestions
            lstSuggestions.Items.Add(suggestion)
        Next
    End Sub

    Private Sub lstSuggestions_DoubleClick(sender As Object, e As EventArgs) Handles lstSuggestions.DoubleClick
        ' Set selected suggestion as search term
        If lstSuggestions.SelectedIndex <> -1 Then
            txtSearch.Text = lstSuggestions.SelectedItem.ToString()
        End If
    End Sub

    Private Sub btnFilterByDate_Click(sender As Object, e As EventArgs) Handles btnFilterByDate.Click
        ' Filter entries by date range
        Dim startDate As DateTime = dtpStartDate.Value.Date
        Dim endDate As DateTime = dtpEndDate.Value.Date.AddDays(1)

        ' Filter address entries based on date range, both days included
        Dim filteredEntries As List(Of AddressEntry) = addressList.Where(Function(entry) entry.DateAdded >= startDate AndAlso entry.DateAdded < endDate).ToList()

        ' Display filtered entries
        UpdateAddressListBox(filteredEntries)
    End Sub

End Class
