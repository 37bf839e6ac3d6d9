<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lstAddresses = New System.Windows.Forms.ListBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.cmbCategoryFilter = New System.Windows.Forms.ComboBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.lblSort = New System.Windows.Forms.Label()
        Me.btnSortByName = New System.Windows.Forms.Button()
        Me.btnSortByPhone = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnClearSearch = New System.Windows.Forms.Button()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.cmbSearchHistory = New System.Windows.Forms.ComboBox()
        Me.btnClearSearchHistory = New System.Windows.Forms.Button()
        Me.lstSuggestions = New System.Windows.Forms.ListBox()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.btnFilterByDate = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(118, 23)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(600, 27)
        Me.txtName.TabIndex = 0
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(118, 56)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(600, 27)
        Me.txtAddress.TabIndex = 1
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(118, 89)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(600, 27)
        Me.txtPhone.TabIndex = 2
        '
        'btnAdd
        '
        Me.btnAdd.AutoSize = True
        Me.btnAdd.Location = New System.Drawing.Point(245, 120)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(73, 30)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.AutoSize = True
        Me.btnDelete.Location = New System.Drawing.Point(477, 153)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(73, 30)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lstAddresses
        '
        Me.lstAddresses.FormattingEnabled = True
        Me.lstAddresses.ItemHeight = 20
        Me.lstAddresses.Location = New System.Drawing.Point(36, 222)
        Me.lstAddresses.Name = "lstAddresses"
        Me.lstAddresses.Size = New System.Drawing.Size(682, 144)
        Me.lstAddresses.TabIndex = 5
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(67, 26)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(54, 20)
        Me.lblName.TabIndex = 6
        Me.lblName.Text = "Name:"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(41, 59)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(81, 20)
        Me.lblAddress.TabIndex = 7
        Me.lblAddress.Text = "Address:"
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(57, 92)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(63, 20)
        Me.lblPhone.TabIndex = 8
        Me.lblPhone.Text = "Phone:"
        '
        'btnEdit
        '
        Me.btnEdit.AutoSize = True
        Me.btnEdit.Location = New System.Drawing.Point(398, 153)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(73, 30)
        Me.btnEdit.TabIndex = 9
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(36, 381)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(682, 27)
        Me.txtSearch.TabIndex = 11
        '
        'btnSearch
        '
        Me.btnSearch.AutoSize = True
        Me.btnSearch.Location = New System.Drawing.Point(36, 414)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(73, 30)
        Me.btnSearch.TabIndex = 12
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'cmbCategoryFilter
        '
        Me.cmbCategoryFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryFilter.FormattingEnabled = True
        Me.cmbCategoryFilter.Location = New System.Drawing.Point(118, 122)
        Me.cmbCategoryFilter.Name = "cmbCategoryFilter"
        Me.cmbCategoryFilter.Size = New System.Drawing.Size(121, 28)
        Me.cmbCategoryFilter.TabIndex = 13
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Location = New System.Drawing.Point(32, 125)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(90, 20)
        Me.lblCategory.TabIndex = 15
        Me.lblCategory.Text = "Category:"
        '
        'lblSort
        '
        Me.lblSort.AutoSize = True
        Me.lblSort.Location = New System.Drawing.Point(32, 191)
        Me.lblSort.Name = "lblSort"
        Me.lblSort.Size = New System.Drawing.Size(72, 20)
        Me.lblSort.TabIndex = 16
        Me.lblSort.Text = "Sort by"
        '
        'btnSortByName
        '
        Me.btnSortByName.AutoSize = True
        Me.btnSortByName.Location = New System.Drawing.Point(97, 186)
        Me.btnSortByName.Name = "btnSortByName"
        Me.btnSortByName.Size = New System.Drawing.Size(73, 30)
        Me.btnSortByName.TabIndex = 14
        Me.btnSortByName.Text = "Name"
        Me.btnSortByName.UseVisualStyleBackColor = True
        '
        'btnSortByPhone
        '
        Me.btnSortByPhone.AutoSize = True
        Me.btnSortByPhone.Location = New System.Drawing.Point(176, 186)
        Me.btnSortByPhone.Name = "btnSortByPhone"
        Me.btnSortByPhone.Size = New System.Drawing.Size(73, 30)
        Me.btnSortByPhone.TabIndex = 17
        Me.btnSortByPhone.Text = "Phone"
        Me.btnSortByPhone.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.AutoSize = True
        Me.btnExport.Location = New System.Drawing.Point(566, 153)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(73, 30)
        Me.btnExport.TabIndex = 18
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.AutoSize = True
        Me.btnImport.Location = New System.Drawing.Point(645, 153)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(73, 30)
        Me.btnImport.TabIndex = 19
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnClearSearch
        '
        Me.btnClearSearch.AutoSize = True
        Me.btnClearSearch.Location = New System.Drawing.Point(115, 414)
        Me.btnClearSearch.Name = "btnClearSearch"
        Me.btnClearSearch.Size = New System.Drawing.Size(73, 30)
        Me.btnClearSearch.TabIndex = 20
        Me.btnClearSearch.Text = "Clear"
        Me.btnClearSearch.UseVisualStyleBackColor = True
        '
        'btnSettings
        '
        Me.btnSettings.AutoSize = True
        Me.btnSettings.Location = New System.Drawing.Point(627, 414)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(91, 30)
        Me.btnSettings.TabIndex = 21
        Me.btnSettings.Text = "Settings"
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'cmbSearchHistory
        '
        Me.cmbSearchHistory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearchHistory.FormattingEnabled = True
        Me.cmbSearchHistory.Location = New System.Drawing.Point(329, 416)
        Me.cmbSearchHistory.Name = "cmbSearchHistory"
        Me.cmbSearchHistory.Size = New System.Drawing.Size(121, 28)
        Me.cmbSearchHistory.TabIndex = 22
        '
        'btnClearSearchHistory
        '
        Me.btnClearSearchHistory.AutoSize = True
        Me.btnClearSearchHistory.Location = New System.Drawing.Point(456, 414)
        Me.btnClearSearchHistory.Name = "btnClearSearchHistory"
        Me.btnClearSearchHistory.Size = New System.Drawing.Size(73, 30)
        Me.btnClearSearchHistory.TabIndex = 23
        Me.btnClearSearchHistory.Text = "Clear"
        Me.btnClearSearchHistory.UseVisualStyleBackColor = True
        '
        'lstSuggestions
        '
        Me.lstSuggestions.FormattingEnabled = True
        Me.lstSuggestions.ItemHeight = 20
        Me.lstSuggestions.Location = New System.Drawing.Point(36, 451)
        Me.lstSuggestions.Name = "lstSuggestions"
        Me.lstSuggestions.Size = New System.Drawing.Size(682, 124)
        Me.lstSuggestions.TabIndex = 24
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStartDate.Location = New System.Drawing.Point(309, 189)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(162, 27)
        Me.dtpStartDate.TabIndex = 25
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(477, 189)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(162, 27)
        Me.dtpEndDate.TabIndex = 26
        '
        'btnFilterByDate
        '
        Me.btnFilterByDate.AutoSize = True
        Me.btnFilterByDate.Location = New System.Drawing.Point(645, 186)
        Me.btnFilterByDate.Name = "btnFilterByDate"
        Me.btnFilterByDate.Size = New System.Drawing.Size(73, 30)
        Me.btnFilterByDate.TabIndex = 27
        Me.btnFilterByDate.Text = "Filter"
        Me.btnFilterByDate.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 592)
        Me.Controls.Add(Me.btnFilterByDate)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.lstSuggestions)
        Me.Controls.Add(Me.btnClearSearchHistory)
        Me.Controls.Add(Me.cmbSearchHistory)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.btnClearSearch)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnSortByPhone)
        Me.Controls.Add(Me.lblSort)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.btnSortByName)
        Me.Controls.Add(Me.cmbCategoryFilter)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lstAddresses)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtName)
        Me.Font = New System.Drawing.Font("Consolas", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Address Manager 0.01"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtName As TextBox
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnDelete As Button
    Friend WithEvents lstAddresses As ListBox
    Friend WithEvents lblName As Label
    Friend WithEvents lblAddress As Label
    Friend WithEvents lblPhone As Label
    Friend WithEvents btnEdit As Button
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents btnSearch As Button
    Friend WithEvents cmbCategoryFilter As ComboBox
    Friend WithEvents lblCategory As Label
    Friend WithEvents lblSort As Label
    Friend WithEvents btnSortByName As Button
    Friend WithEvents btnSortByPhone As Button
    Friend WithEvents btnExport As Button
    Friend WithEvents btnImport As Button
    Friend WithEvents btnClearSearch As Button
    Friend WithEvents btnSettings As Button
    Friend WithEvents cmbSearchHistory As ComboBox
    Friend WithEvents btnClearSearchHistory As Button
    Friend WithEvents lstSuggestions As ListBox
    Friend WithEvents dtpStartDate As DateTimePicker
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents btnFilterByDate As Button
End Class
