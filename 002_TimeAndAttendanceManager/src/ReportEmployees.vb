' Builds a DevExpress XtraReports report with two tables. An eight-cell caption table sits in the
' group header band, and an eight-cell detail table repeats per record with each cell bound to one
' data field, so both tables must keep their cells in the same column order. Each caption cell's
' Tag names a data field, which lets a preview click become a sort without any lookup table. The
' footer label counts rows with a group-running Count summary over FirstName. InitializeComponent
' must finish before the sort state is set, and each click clears and rebuilds the detail sort
' before regenerating the pages.
Imports DevExpress.XtraReports.UI

''' <summary>
''' Prints an employee list bound to MainForm.Employee records. A header row of clickable cells sits
''' above one detail row per employee, and a footer shows the row count. The constructor starts the
''' list sorted by last name ascending and records LastNameCell as the current sort column. Clicking
''' a header cell in the preview replaces the detail sort with one on that cell's Tag field and then
''' regenerates the document. currentSortCell and the first detail sort field together carry the
''' sort state from one click to the next.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class ReportEmployees
    Inherits ReportBase

    ''' <summary>
    ''' Holds the header cell clicked last. The click handler compares its Text with the clicked
    ''' cell's Text, so it must be set before the first click.
    ''' </summary>
    Private currentSortCell As XRTableCell
    Private sortOrderAscending As Boolean = True

    ''' <summary>
    ''' InitializeComponent has to run first because it creates LastNameCell. Assigning
    ''' currentSortCell before it would store Nothing, and the first click would then throw when it
    ''' reads that cell's Text.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()

        ' This must agree with the sort field added next, so that a first click on Last Name flips
        ' the order to descending rather than repeating ascending.
        currentSortCell = LastNameCell
        Me.Detail.SortFields.Add(New DevExpress.XtraReports.UI.GroupField("LastName", XRColumnSortOrder.Ascending))
    End Sub

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases the designer container only on an explicit Dispose call, not from a finalizer,
        ' and then lets ReportBase release its own resources.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTable2 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.LastNameCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.FirstNameCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.EmployeeIDCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.CardFobCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.DepartmentCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.HourlyCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.NotesCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ActiveCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.TotalEmployees = New DevExpress.XtraReports.UI.CalculatedField()
        Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand()
        Me.GroupFooter1 = New DevExpress.XtraReports.UI.GroupFooterBand()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable1})
        '
        'ReportNameLabel
        '
        Me.ReportNameLabel.StylePriority.UseFont = False
        Me.ReportNameLabel.StylePriority.UseForeColor = False
        Me.ReportNameLabel.StylePriority.UseTextAlignment = False
        '
        'XrTable1
        '
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(750.0!, 25.0!)
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell7, Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell9, Me.XrTableCell8, Me.XrTableCell12, Me.XrTableCell11, Me.XrTableCell3})
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "LastName")})
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Text = "XrTableCell7"
        Me.XrTableCell7.Weight = 0.7708333587646484R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "FirstName")})
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Text = "XrTableCell1"
        Me.XrTableCell1.Weight = 0.8437499237060547R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "EmployeeId")})
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Text = "XrTableCell2"
        Me.XrTableCell2.Weight = 0.8854167175292968R
        '
        'XrTableCell9
        '
        Me.XrTableCell9.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CardNum")})
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Tag = "CardNum"
        Me.XrTableCell9.Text = "XrTableCell9"
        Me.XrTableCell9.Weight = 0.9791665649414063R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Department")})
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.Tag = "Department"
        Me.XrTableCell8.Text = "XrTableCell8"
        Me.XrTableCell8.Weight = 1.0208334350585937R
        '
        'XrTableCell12
        '
        Me.XrTableCell12.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "HourlyRate")})
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.Tag = "HourlyRate"
        Me.XrTableCell12.Text = "XrTableCell12"
        Me.XrTableCell12.Weight = 0.65625R
        '
        'XrTableCell11
        '
        Me.XrTableCell11.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Notes")})
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.Tag = "Notes"
        Me.XrTableCell11.Text = "XrTableCell11"
        Me.XrTableCell11.Weight = 1.8229168701171874R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "IsActive")})
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Tag = "IsActive"
        Me.XrTableCell3.Text = "XrTableCell3"
        Me.XrTableCell3.Weight = 0.5208331298828125R
        '
        'XrTable2
        '
        Me.XrTable2.BackColor = System.Drawing.Color.OliveDrab
        Me.XrTable2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTable2.ForeColor = System.Drawing.Color.White
        Me.XrTable2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrTable2.Name = "XrTable2"
        Me.XrTable2.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.XrTable2.SizeF = New System.Drawing.SizeF(750.0!, 25.0!)
        Me.XrTable2.StyleName = "TableHeaderStyle"
        Me.XrTable2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.LastNameCell, Me.FirstNameCell, Me.EmployeeIDCell, Me.CardFobCell, Me.DepartmentCell, Me.HourlyCell, Me.NotesCell, Me.ActiveCell})
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'LastNameCell
        '
        Me.LastNameCell.BorderColor = System.Drawing.Color.White
        Me.LastNameCell.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.LastNameCell.Name = "LastNameCell"
        Me.LastNameCell.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.LastNameCell.StylePriority.UseBorderColor = False
        Me.LastNameCell.StylePriority.UseBorders = False
        Me.LastNameCell.StylePriority.UsePadding = False
        Me.LastNameCell.Tag = "LastName"
        Me.LastNameCell.Text = "Last Name"
        Me.LastNameCell.Weight = 0.3083333435058594R
        '
        'FirstNameCell
        '
        Me.FirstNameCell.BorderColor = System.Drawing.Color.White
        Me.FirstNameCell.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.FirstNameCell.Name = "FirstNameCell"
        Me.FirstNameCell.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.FirstNameCell.StylePriority.UseBorderColor = False
        Me.FirstNameCell.StylePriority.UseBorders = False
        Me.FirstNameCell.StylePriority.UsePadding = False
        Me.FirstNameCell.Tag = "FirstName"
        Me.FirstNameCell.Text = "First Name"
        Me.FirstNameCell.Weight = 0.33749990844726563R
        '
        'EmployeeIDCell
        '
        Me.EmployeeIDCell.BorderColor = System.Drawing.Color.White
        Me.EmployeeIDCell.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.EmployeeIDCell.Name = "EmployeeIDCell"
        Me.EmployeeIDCell.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.EmployeeIDCell.StylePriority.UseBorderColor = False
        Me.EmployeeIDCell.StylePriority.UseBorders = False
        Me.EmployeeIDCell.StylePriority.UsePadding = False
        Me.EmployeeIDCell.Tag = "EmployeeId"
        Me.EmployeeIDCell.Text = "Employee ID"
        Me.EmployeeIDCell.Weight = 0.354166748046875R
        '
        'CardFobCell
        '
        Me.CardFobCell.BorderColor = System.Drawing.Color.White
        Me.CardFobCell.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.CardFobCell.Name = "CardFobCell"
        Me.CardFobCell.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.CardFobCell.StylePriority.UseBorderColor = False
        Me.CardFobCell.StylePriority.UseBorders = False
        Me.CardFobCell.StylePriority.UsePadding = False
        Me.CardFobCell.Tag = "CardNum"
        Me.CardFobCell.Text = "Card/Fob #"
        Me.CardFobCell.Weight = 0.3916666259765625R
        '
        'DepartmentCell
        '
        Me.DepartmentCell.BorderColor = System.Drawing.Color.White
        Me.DepartmentCell.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.DepartmentCell.Name = "DepartmentCell"
        Me.DepartmentCell.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.DepartmentCell.StylePriority.UseBorderColor = False
        Me.DepartmentCell.StylePriority.UseBorders = False
        Me.DepartmentCell.StylePriority.UsePadding = False
        Me.DepartmentCell.Tag = "Department"
        Me.DepartmentCell.Text = "Department"
        Me.DepartmentCell.Weight = 0.408333251953125R
        '
        'HourlyCell
        '
        Me.HourlyCell.BorderColor = System.Drawing.Color.White
        Me.HourlyCell.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.HourlyCell.Name = "HourlyCell"
        Me.HourlyCell.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.HourlyCell.StylePriority.UseBorderColor = False
        Me.HourlyCell.StylePriority.UseBorders = False
        Me.HourlyCell.StylePriority.UsePadding = False
        Me.HourlyCell.Tag = "HourlyRate"
        Me.HourlyCell.Text = "Hourly $"
        Me.HourlyCell.Weight = 0.262500244140625R
        '
        'NotesCell
        '
        Me.NotesCell.BorderColor = System.Drawing.Color.White
        Me.NotesCell.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.NotesCell.Name = "NotesCell"
        Me.NotesCell.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.NotesCell.StylePriority.UseBorderColor = False
        Me.NotesCell.StylePriority.UseBorders = False
        Me.NotesCell.StylePriority.UsePadding = False
        Me.NotesCell.Tag = "Notes"
        Me.NotesCell.Text = "Notes"
        Me.NotesCell.Weight = 0.7291669921874999R
        '
        'ActiveCell
        '
        Me.ActiveCell.BorderColor = System.Drawing.Color.White
        Me.ActiveCell.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.ActiveCell.Name = "ActiveCell"
        Me.ActiveCell.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.ActiveCell.StylePriority.UseBorderColor = False
        Me.ActiveCell.StylePriority.UseBorders = False
        Me.ActiveCell.StylePriority.UsePadding = False
        Me.ActiveCell.Tag = "IsActive"
        Me.ActiveCell.Text = "Active"
        Me.ActiveCell.Weight = 0.20833288574218756R
        '
        'BindingSource1
        '
        Me.BindingSource1.DataSource = GetType(MainForm.Employee)
        '
        'XrLabel2
        '
        Me.XrLabel2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "FirstName")})
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 20.83333!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(316.6667!, 23.0!)
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        XrSummary1.FormatString = "Employee Count: {0}"
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.Count
        XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.XrLabel2.Summary = XrSummary1
        Me.XrLabel2.Text = "XrLabel2"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TotalEmployees
        '
        Me.TotalEmployees.DataMember = "Employee"
        Me.TotalEmployees.Expression = "[FirstName].Count()"
        Me.TotalEmployees.FieldType = DevExpress.XtraReports.UI.FieldType.Int16
        Me.TotalEmployees.Name = "TotalEmployees"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable2})
        Me.GroupHeader1.GroupFields.AddRange(New DevExpress.XtraReports.UI.GroupField() {New DevExpress.XtraReports.UI.GroupField("", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)})
        Me.GroupHeader1.HeightF = 25.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel2})
        Me.GroupFooter1.HeightF = 43.83334!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'ReportEmployees
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.GroupHeader1, Me.GroupFooter1})
        Me.CalculatedFields.AddRange(New DevExpress.XtraReports.UI.CalculatedField() {Me.TotalEmployees})
        Me.DataSource = Me.BindingSource1
        Me.Version = "13.1"
        Me.Controls.SetChildIndex(Me.GroupFooter1, 0)
        Me.Controls.SetChildIndex(Me.GroupHeader1, 0)
        Me.Controls.SetChildIndex(Me.Detail, 0)
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Both tables are 750 units wide, and each cell's width follows its row's weights in
    ''' proportion. The header weights total about 3.0 and the detail weights about 7.5, so
    ''' LastNameCell at 0.308 and XrTableCell7 at 0.771 each get roughly 77 of the 750 units.
    ''' Changing a weight in one row without scaling the matching cell in the other misaligns the
    ''' columns.
    ''' </summary>
    Friend WithEvents XrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTable2 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents EmployeeIDCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents DepartmentCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ActiveCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents LastNameCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents FirstNameCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents CardFobCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents HourlyCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents NotesCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TotalEmployees As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents GroupHeader1 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents GroupFooter1 As DevExpress.XtraReports.UI.GroupFooterBand

    ''' <summary>
    ''' All eight header cells share this handler through the Handles list. A new sortable column
    ''' needs its cell added to that list and a Tag that names its data field.
    ''' </summary>
    Private Sub OnCellPreviewClick(sender As Object, e As PreviewMouseEventArgs) Handles EmployeeIDCell.PreviewClick, DepartmentCell.PreviewClick, ActiveCell.PreviewClick, LastNameCell.PreviewClick, FirstNameCell.PreviewClick, CardFobCell.PreviewClick, HourlyCell.PreviewClick, NotesCell.PreviewClick

        ' Figure out how thie report is currently sorted,
        ' then add a new sort field to the TOP of the list, with the opposite sort order
        Dim SortOrder As XRColumnSortOrder = XRColumnSortOrder.Ascending
        ' Only the first field matters, since the handler always leaves exactly one. With no
        ' fields the direction defaults to ascending.
        If Me.Detail.SortFields.Count > 0 Then SortOrder = Me.Detail.SortFields(0).SortOrder

        ' These Debug traces are emitted only when the DEBUG constant is defined, so they are
        ' absent from release builds.
        Debug.WriteLine("Old sort order: " & SortOrder.ToString)

        ' Remove all old sort fields
        Me.Detail.SortFields.Clear()

        Dim grField As New GroupField
        ' Each header cell's Tag holds its data field name; HourlyCell, for example, has
        ' "HourlyRate". A header cell with no Tag would throw here.
        grField.FieldName = CType(sender, XRControl).Tag.ToString

        ' Columns are matched by caption text, not by reference. Example: after Last Name
        ' ascending, a click on Last Name gives descending. A click on Department after that gives
        ' ascending, because a new column always restarts ascending.
        If currentSortCell.Text = DirectCast(sender, XRTableCell).Text Then
            ' Sort order Asc then Desc
            If SortOrder = XRColumnSortOrder.Ascending Then
                ' When the same column is clicked again, the direction read from the old sort
                ' field is inverted, so repeated clicks alternate between descending and
                ' ascending.
                grField.SortOrder = XRColumnSortOrder.Descending
            Else
                grField.SortOrder = XRColumnSortOrder.Ascending
            End If
        Else
            grField.SortOrder = XRColumnSortOrder.Ascending
        End If

        Debug.WriteLine("grField fieldName: " & grField.FieldName & "; sort order: " & grField.SortOrder)
        ' Because it is added after Clear, this is the only sort field, which keeps the read of
        ' SortFields(0) on the next click meaningful.
        Me.Detail.SortFields.Add(grField)

        ' The next click is compared against this cell.
        currentSortCell = DirectCast(sender, XRTableCell)

        Debug.WriteLine("currentSortCell: " & currentSortCell.Name)

        ' Rebuilds the preview pages so the new sort order shows.
        Me.CreateDocument()
    End Sub
End Class
