<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container()
        Me.ToolPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.AddEmployeeButton = New System.Windows.Forms.Button()
        Me.AddEventButton = New System.Windows.Forms.Button()
        Me.EmployeeListButton = New System.Windows.Forms.Button()
        Me.PayrollButton = New System.Windows.Forms.Button()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.ToDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.Tabs = New System.Windows.Forms.TabControl()
        Me.EmployeesTab = New System.Windows.Forms.TabPage()
        Me.EmployeesGrid = New System.Windows.Forms.DataGridView()
        Me.EventsTab = New System.Windows.Forms.TabPage()
        Me.EmployeesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EventsGrid = New System.Windows.Forms.DataGridView()
        Me.EventsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EventsDataSet = New Time_And_Attendance_Manager.EventsDataSet()
        Me.WebClockTab = New System.Windows.Forms.TabPage()
        Me.WebPortLabel = New System.Windows.Forms.Label()
        Me.WebPortUpDown = New System.Windows.Forms.NumericUpDown()
        Me.RoundEventsCheckBox = New System.Windows.Forms.CheckBox()
        Me.RoundToMinutesLabel = New System.Windows.Forms.Label()
        Me.RoundToMinutesUpDown = New System.Windows.Forms.NumericUpDown()
        Me.EventsTableAdapter = New Time_And_Attendance_Manager.EventsDataSetTableAdapters.EventsTableAdapter()
        Me.ToolPanel.SuspendLayout()
        Me.Tabs.SuspendLayout()
        CType(Me.EmployeesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmployeesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EventsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EventsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EventsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WebPortUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RoundToMinutesUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolPanel
        '
        Me.ToolPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.SaveButton, Me.AddEmployeeButton, Me.AddEventButton, Me.EmployeeListButton, Me.PayrollButton, Me.FromLabel, Me.FromDatePicker, Me.ToLabel, Me.ToDatePicker})
        Me.ToolPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolPanel.Height = 34
        Me.ToolPanel.Name = "ToolPanel"
        '
        'SaveButton
        '
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Text = "Save"
        '
        'AddEmployeeButton
        '
        Me.AddEmployeeButton.AutoSize = True
        Me.AddEmployeeButton.Name = "AddEmployeeButton"
        Me.AddEmployeeButton.Text = "Add Employee"
        '
        'AddEventButton
        '
        Me.AddEventButton.AutoSize = True
        Me.AddEventButton.Name = "AddEventButton"
        Me.AddEventButton.Text = "Add Event"
        '
        'EmployeeListButton
        '
        Me.EmployeeListButton.AutoSize = True
        Me.EmployeeListButton.Name = "EmployeeListButton"
        Me.EmployeeListButton.Text = "Employee List"
        '
        'PayrollButton
        '
        Me.PayrollButton.Name = "PayrollButton"
        Me.PayrollButton.Text = "Payroll"
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.FromLabel.Text = "From"
        '
        'FromDatePicker
        '
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.FromDatePicker.Name = "FromDatePicker"
        Me.FromDatePicker.Width = 110
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.ToLabel.Text = "To"
        '
        'ToDatePicker
        '
        Me.ToDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.ToDatePicker.Name = "ToDatePicker"
        Me.ToDatePicker.Width = 110
        '
        'Tabs
        '
        Me.Tabs.Controls.AddRange(New System.Windows.Forms.Control() {Me.EmployeesTab, Me.EventsTab, Me.WebClockTab})
        Me.Tabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabs.Name = "Tabs"
        '
        'EmployeesTab
        '
        Me.EmployeesTab.Controls.Add(Me.EmployeesGrid)
        Me.EmployeesTab.Name = "EmployeesTab"
        Me.EmployeesTab.Text = "Employees"
        '
        'EmployeesGrid
        '
        Me.EmployeesGrid.AllowUserToAddRows = False
        Me.EmployeesGrid.DataSource = Me.EmployeesBindingSource
        Me.EmployeesGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EmployeesGrid.Name = "EmployeesGrid"
        '
        'EmployeesBindingSource
        '
        Me.EmployeesBindingSource.DataSource = GetType(Time_And_Attendance_Manager.MainForm.Employee)
        '
        'EventsTab
        '
        Me.EventsTab.Controls.Add(Me.EventsGrid)
        Me.EventsTab.Name = "EventsTab"
        Me.EventsTab.Text = "Events"
        '
        'EventsGrid
        '
        Me.EventsGrid.AllowUserToAddRows = False
        Me.EventsGrid.DataSource = Me.EventsBindingSource
        Me.EventsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EventsGrid.Name = "EventsGrid"
        '
        'EventsBindingSource
        '
        Me.EventsBindingSource.DataMember = "Events"
        Me.EventsBindingSource.DataSource = Me.EventsDataSet
        '
        'EventsDataSet
        '
        Me.EventsDataSet.DataSetName = "EventsDataSet"
        '
        'WebClockTab
        '
        Me.WebClockTab.Controls.AddRange(New System.Windows.Forms.Control() {Me.WebPortLabel, Me.WebPortUpDown, Me.RoundEventsCheckBox, Me.RoundToMinutesLabel, Me.RoundToMinutesUpDown})
        Me.WebClockTab.Name = "WebClockTab"
        Me.WebClockTab.Text = "Web Clock"
        '
        'WebPortLabel
        '
        Me.WebPortLabel.AutoSize = True
        Me.WebPortLabel.Location = New System.Drawing.Point(12, 16)
        Me.WebPortLabel.Name = "WebPortLabel"
        Me.WebPortLabel.Text = "Web port"
        '
        'WebPortUpDown
        '
        Me.WebPortUpDown.Location = New System.Drawing.Point(140, 12)
        Me.WebPortUpDown.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.WebPortUpDown.Name = "WebPortUpDown"
        '
        'RoundEventsCheckBox
        '
        Me.RoundEventsCheckBox.AutoSize = True
        Me.RoundEventsCheckBox.Location = New System.Drawing.Point(12, 48)
        Me.RoundEventsCheckBox.Name = "RoundEventsCheckBox"
        Me.RoundEventsCheckBox.Text = "Round events"
        '
        'RoundToMinutesLabel
        '
        Me.RoundToMinutesLabel.AutoSize = True
        Me.RoundToMinutesLabel.Location = New System.Drawing.Point(12, 84)
        Me.RoundToMinutesLabel.Name = "RoundToMinutesLabel"
        Me.RoundToMinutesLabel.Text = "Round to minutes"
        '
        'RoundToMinutesUpDown
        '
        Me.RoundToMinutesUpDown.Location = New System.Drawing.Point(140, 80)
        Me.RoundToMinutesUpDown.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.RoundToMinutesUpDown.Name = "RoundToMinutesUpDown"
        '
        'EventsTableAdapter
        '
        Me.EventsTableAdapter.ClearBeforeFill = True
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.Tabs)
        Me.Controls.Add(Me.ToolPanel)
        Me.Name = "MainForm"
        Me.Text = "Time and Attendance Manager"
        Me.ToolPanel.ResumeLayout(False)
        Me.ToolPanel.PerformLayout()
        Me.Tabs.ResumeLayout(False)
        CType(Me.EmployeesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmployeesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EventsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EventsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EventsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WebPortUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RoundToMinutesUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents AddEmployeeButton As System.Windows.Forms.Button
    Friend WithEvents AddEventButton As System.Windows.Forms.Button
    Friend WithEvents EmployeeListButton As System.Windows.Forms.Button
    Friend WithEvents PayrollButton As System.Windows.Forms.Button
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Tabs As System.Windows.Forms.TabControl
    Friend WithEvents EmployeesTab As System.Windows.Forms.TabPage
    Friend WithEvents EmployeesGrid As System.Windows.Forms.DataGridView
    Friend WithEvents EmployeesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EventsTab As System.Windows.Forms.TabPage
    Friend WithEvents EventsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents EventsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EventsDataSet As Time_And_Attendance_Manager.EventsDataSet
    Friend WithEvents WebClockTab As System.Windows.Forms.TabPage
    Friend WithEvents WebPortLabel As System.Windows.Forms.Label
    Friend WithEvents WebPortUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents RoundEventsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RoundToMinutesLabel As System.Windows.Forms.Label
    Friend WithEvents RoundToMinutesUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents EventsTableAdapter As Time_And_Attendance_Manager.EventsDataSetTableAdapters.EventsTableAdapter
End Class
