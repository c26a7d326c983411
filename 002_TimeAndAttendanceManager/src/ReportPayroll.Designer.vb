<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportPayroll
    Inherits Time_And_Attendance_Manager.ReportBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary3 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary4 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary5 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary6 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary7 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary8 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary9 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary10 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary11 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary12 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary13 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary14 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary15 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell13 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell25 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.NoEmployeeID = New DevExpress.XtraReports.UI.FormattingRule()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrTable2 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.DailyTimeAdjusted = New DevExpress.XtraReports.UI.FormattingRule()
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell17 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell16 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell26 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.PaidHours = New DevExpress.XtraReports.UI.CalculatedField()
        Me.GrossPay = New DevExpress.XtraReports.UI.CalculatedField()
        Me.FullName = New DevExpress.XtraReports.UI.CalculatedField()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrTable4 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow4 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell18 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell19 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell20 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell21 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell22 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell23 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell24 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TotalGrossPay = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrCrossBandBox1 = New DevExpress.XtraReports.UI.XRCrossBandBox()
        Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand()
        Me.XrLabel25 = New DevExpress.XtraReports.UI.XRLabel()
        Me.GroupFooter2 = New DevExpress.XtraReports.UI.GroupFooterBand()
        Me.XrTable3 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell14 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.GroupClockHours = New DevExpress.XtraReports.UI.XRTableCell()
        Me.GroupBreakHours = New DevExpress.XtraReports.UI.XRTableCell()
        Me.GroupPaidHours = New DevExpress.XtraReports.UI.XRTableCell()
        Me.GroupRegHours = New DevExpress.XtraReports.UI.XRTableCell()
        Me.GroupOTHours = New DevExpress.XtraReports.UI.XRTableCell()
        Me.GroupOT2Hours = New DevExpress.XtraReports.UI.XRTableCell()
        Me.GroupGrossPay = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ClockHrs = New DevExpress.XtraReports.UI.CalculatedField()
        Me.BreakHrs = New DevExpress.XtraReports.UI.CalculatedField()
        Me.RegHrs = New DevExpress.XtraReports.UI.CalculatedField()
        Me.OTHrs = New DevExpress.XtraReports.UI.CalculatedField()
        Me.OT2Hrs = New DevExpress.XtraReports.UI.CalculatedField()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable2})
        Me.Detail.SortFields.AddRange(New DevExpress.XtraReports.UI.GroupField() {New DevExpress.XtraReports.UI.GroupField("EmployeeName", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)})
        '
        'ReportNameLabel
        '
        Me.ReportNameLabel.StylePriority.UseFont = False
        Me.ReportNameLabel.StylePriority.UseForeColor = False
        Me.ReportNameLabel.StylePriority.UseTextAlignment = False
        Me.ReportNameLabel.Text = "Payroll Report"
        '
        'PageHeader
        '
        Me.PageHeader.StylePriority.UseBackColor = False
        Me.PageHeader.StylePriority.UseBorderColor = False
        '
        'CompanyIDLabel
        '
        Me.CompanyIDLabel.LocationFloat = New DevExpress.Utils.PointFloat(848.9584!, 44.58334!)
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(900.0!, 0.0!)
        '
        'XrLine1
        '
        Me.XrLine1.SizeF = New System.Drawing.SizeF(1000.0!, 2.0!)
        '
        'DateRangeXrLabel
        '
        Me.DateRangeXrLabel.LocationFloat = New DevExpress.Utils.PointFloat(809.375!, 10.00001!)
        Me.DateRangeXrLabel.StylePriority.UseFont = False
        Me.DateRangeXrLabel.StylePriority.UseTextAlignment = False
        '
        'BindingSource1
        '
        Me.BindingSource1.DataSource = GetType(MainForm.PayrollInfo)
        '
        'XrTable1
        '
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 48.04169!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(1000.0!, 25.0!)
        Me.XrTable1.StyleName = "TableHeaderStyle"
        Me.XrTable1.StylePriority.UseTextAlignment = False
        Me.XrTable1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell4, Me.XrTableCell1, Me.XrTableCell5, Me.XrTableCell15, Me.XrTableCell2, Me.XrTableCell13, Me.XrTableCell6, Me.XrTableCell3, Me.XrTableCell25})
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.StylePriority.UseBorders = False
        Me.XrTableCell4.Text = "Date"
        Me.XrTableCell4.Weight = 0.44999998135039012R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Borders = CType((DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.StylePriority.UseBorders = False
        Me.XrTableCell1.Text = "Clock Hrs."
        Me.XrTableCell1.Weight = 0.255000019395624R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Text = "Break Hrs."
        Me.XrTableCell5.Weight = 0.25500001939563155R
        '
        'XrTableCell15
        '
        Me.XrTableCell15.Name = "XrTableCell15"
        Me.XrTableCell15.Text = "Paid Hrs."
        Me.XrTableCell15.Weight = 0.2550000099012591R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Text = "Reg Hrs."
        Me.XrTableCell2.Weight = 0.25499997972274574R
        '
        'XrTableCell13
        '
        Me.XrTableCell13.Name = "XrTableCell13"
        Me.XrTableCell13.Text = "OT Hrs."
        Me.XrTableCell13.Weight = 0.25500002549917267R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.Text = "OT 2 Hrs."
        Me.XrTableCell6.Weight = 0.22374002421060968R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Text = "Gross Pay"
        Me.XrTableCell3.Weight = 0.301260013292069R
        '
        'XrTableCell25
        '
        Me.XrTableCell25.Name = "XrTableCell25"
        Me.XrTableCell25.Text = "Adjustment Reason"
        Me.XrTableCell25.Weight = 0.7499999272324986R
        '
        'XrLabel2
        '
        Me.XrLabel2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "EmployeeID", "Employee ID: {0}")})
        Me.XrLabel2.FormattingRules.Add(Me.NoEmployeeID)
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(848.9583!, 21.37502!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(151.0417!, 23.0!)
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "XrLabel2"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'NoEmployeeID
        '
        Me.NoEmployeeID.Condition = "Len([EmployeeID]) < 2"
        Me.NoEmployeeID.Formatting.ForeColor = System.Drawing.Color.Transparent
        Me.NoEmployeeID.Name = "NoEmployeeID"
        '
        'XrLabel1
        '
        Me.XrLabel1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "FullName", "Employee Name: {0}"), New DevExpress.XtraReports.UI.XRBinding("Bookmark", Nothing, "FullName")})
        Me.XrLabel1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 21.37502!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(371.875!, 23.0!)
        Me.XrLabel1.StyleName = "SummaryStyle"
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "XrLabel1"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTable2
        '
        Me.XrTable2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrTable2.Name = "XrTable2"
        Me.XrTable2.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 2, 0, 100.0!)
        Me.XrTable2.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.XrTable2.SizeF = New System.Drawing.SizeF(999.5834!, 25.0!)
        Me.XrTable2.StylePriority.UsePadding = False
        Me.XrTable2.StylePriority.UseTextAlignment = False
        Me.XrTable2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell10, Me.XrTableCell7, Me.XrTableCell11, Me.XrTableCell8, Me.XrTableCell12, Me.XrTableCell17, Me.XrTableCell16, Me.XrTableCell9, Me.XrTableCell26})
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell10
        '
        Me.XrTableCell10.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "TheDate", "{0:M/d/yy dddd}")})
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.Text = "XrTableCell10"
        Me.XrTableCell10.Weight = 0.600000088161906R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ClockHrs", "{0:N3}")})
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Text = "XrTableCell7"
        Me.XrTableCell7.Weight = 0.3400002330187081R
        '
        'XrTableCell11
        '
        Me.XrTableCell11.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "BreakHrs", "{0:N3}")})
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.Text = "XrTableCell11"
        Me.XrTableCell11.Weight = 0.33999974473737854R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "PaidHours", "{0:N3}")})
        Me.XrTableCell8.FormattingRules.Add(Me.DailyTimeAdjusted)
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.Text = "XrTableCell8"
        Me.XrTableCell8.Weight = 0.340000294732029R
        '
        'DailyTimeAdjusted
        '
        Me.DailyTimeAdjusted.Condition = "[ClockedMins]+[BreakMins] != [RegMins]+[OTMins]+[OT2Mins]"
        Me.DailyTimeAdjusted.Formatting.BorderColor = System.Drawing.Color.Black
        Me.DailyTimeAdjusted.Formatting.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.DailyTimeAdjusted.Formatting.BorderWidth = 2.0!
        Me.DailyTimeAdjusted.Formatting.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DailyTimeAdjusted.Formatting.ForeColor = System.Drawing.Color.Black
        Me.DailyTimeAdjusted.Name = "DailyTimeAdjusted"
        '
        'XrTableCell12
        '
        Me.XrTableCell12.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "RegHrs", "{0:N3}")})
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.Text = "XrTableCell12"
        Me.XrTableCell12.Weight = 0.3399999288600828R
        '
        'XrTableCell17
        '
        Me.XrTableCell17.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "OTHrs", "{0:N3}")})
        Me.XrTableCell17.Name = "XrTableCell17"
        Me.XrTableCell17.Text = "XrTableCell17"
        Me.XrTableCell17.Weight = 0.34000017300082963R
        '
        'XrTableCell16
        '
        Me.XrTableCell16.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "OT2Hrs", "{0:N3}")})
        Me.XrTableCell16.Name = "XrTableCell16"
        Me.XrTableCell16.Text = "XrTableCell16"
        Me.XrTableCell16.Weight = 0.29833354024258846R
        '
        'XrTableCell9
        '
        Me.XrTableCell9.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "GrossPay", "${0:N2}")})
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Text = "XrTableCell9"
        Me.XrTableCell9.Weight = 0.4016800253060743R
        '
        'XrTableCell26
        '
        Me.XrTableCell26.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "AdjustmentReason")})
        Me.XrTableCell26.Name = "XrTableCell26"
        Me.XrTableCell26.Text = "XrTableCell26"
        Me.XrTableCell26.Weight = 0.9983199967856272R
        '
        'PaidHours
        '
        Me.PaidHours.Expression = "Round((ToDecimal([RegMins])+ToDecimal([OTMins])+ToDecimal([OT2Mins]))/60,3)"
        Me.PaidHours.FieldType = DevExpress.XtraReports.UI.FieldType.[Decimal]
        Me.PaidHours.Name = "PaidHours"
        '
        'GrossPay
        '
        Me.GrossPay.Expression = "Round(Round([PayRate]*[RegHrs],2)+Round([OTRate]*[OThrs],2)+Round([OT2Rate]*[OT2Hrs]" & _
    ",2),2)"
        Me.GrossPay.FieldType = DevExpress.XtraReports.UI.FieldType.[Decimal]
        Me.GrossPay.Name = "GrossPay"
        '
        'FullName
        '
        Me.FullName.Expression = "[FirstName]+' '+[LastName]"
        Me.FullName.FieldType = DevExpress.XtraReports.UI.FieldType.[String]
        Me.FullName.Name = "FullName"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable4})
        Me.ReportFooter.HeightF = 74.12491!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'XrTable4
        '
        Me.XrTable4.LocationFloat = New DevExpress.Utils.PointFloat(9.999974!, 20.83333!)
        Me.XrTable4.Name = "XrTable4"
        Me.XrTable4.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 2, 0, 100.0!)
        Me.XrTable4.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow4})
        Me.XrTable4.SizeF = New System.Drawing.SizeF(740.0034!, 25.0!)
        Me.XrTable4.StylePriority.UsePadding = False
        Me.XrTable4.StylePriority.UseTextAlignment = False
        Me.XrTable4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTableRow4
        '
        Me.XrTableRow4.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell18, Me.XrTableCell19, Me.XrTableCell20, Me.XrTableCell21, Me.XrTableCell22, Me.XrTableCell23, Me.XrTableCell24, Me.TotalGrossPay})
        Me.XrTableRow4.Name = "XrTableRow4"
        Me.XrTableRow4.Weight = 1.0R
        '
        'XrTableCell18
        '
        Me.XrTableCell18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTableCell18.Name = "XrTableCell18"
        Me.XrTableCell18.StyleName = "SummaryStyle"
        Me.XrTableCell18.StylePriority.UseFont = False
        Me.XrTableCell18.Text = "Grand Totals:"
        Me.XrTableCell18.Weight = 0.5753426793300352R
        '
        'XrTableCell19
        '
        Me.XrTableCell19.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ClockHrs")})
        Me.XrTableCell19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTableCell19.Name = "XrTableCell19"
        Me.XrTableCell19.StylePriority.UseFont = False
        XrSummary1.FormatString = "{0:N3}"
        XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCell19.Summary = XrSummary1
        Me.XrTableCell19.Text = "XrTableCell19"
        Me.XrTableCell19.Weight = 0.355342245188951R
        '
        'XrTableCell20
        '
        Me.XrTableCell20.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "BreakHrs")})
        Me.XrTableCell20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTableCell20.Name = "XrTableCell20"
        Me.XrTableCell20.StylePriority.UseFont = False
        XrSummary2.FormatString = "{0:N3}"
        XrSummary2.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCell20.Summary = XrSummary2
        Me.XrTableCell20.Text = "XrTableCell20"
        Me.XrTableCell20.Weight = 0.3493151413990063R
        '
        'XrTableCell21
        '
        Me.XrTableCell21.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "PaidHours")})
        Me.XrTableCell21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTableCell21.Name = "XrTableCell21"
        Me.XrTableCell21.StylePriority.UseFont = False
        XrSummary3.FormatString = "{0:N3}"
        XrSummary3.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCell21.Summary = XrSummary3
        Me.XrTableCell21.Text = "XrTableCell21"
        Me.XrTableCell21.Weight = 0.3432880098600523R
        '
        'XrTableCell22
        '
        Me.XrTableCell22.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "RegHrs")})
        Me.XrTableCell22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTableCell22.Name = "XrTableCell22"
        Me.XrTableCell22.StylePriority.UseFont = False
        XrSummary4.FormatString = "{0:N3}"
        XrSummary4.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCell22.Summary = XrSummary4
        Me.XrTableCell22.Text = "XrTableCell22"
        Me.XrTableCell22.Weight = 0.32739794580277326R
        '
        'XrTableCell23
        '
        Me.XrTableCell23.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "OTHrs")})
        Me.XrTableCell23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTableCell23.Name = "XrTableCell23"
        Me.XrTableCell23.StylePriority.UseFont = False
        XrSummary5.FormatString = "{0:N3}"
        XrSummary5.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCell23.Summary = XrSummary5
        Me.XrTableCell23.Text = "XrTableCell23"
        Me.XrTableCell23.Weight = 0.37123191471008155R
        '
        'XrTableCell24
        '
        Me.XrTableCell24.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "OT2Hrs")})
        Me.XrTableCell24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTableCell24.Name = "XrTableCell24"
        Me.XrTableCell24.StylePriority.UseFont = False
        XrSummary6.FormatString = "{0:N3}"
        XrSummary6.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCell24.Summary = XrSummary6
        Me.XrTableCell24.Text = "XrTableCell24"
        Me.XrTableCell24.Weight = 0.3065070127007904R
        '
        'TotalGrossPay
        '
        Me.TotalGrossPay.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "GrossPay")})
        Me.TotalGrossPay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalGrossPay.Name = "TotalGrossPay"
        Me.TotalGrossPay.StylePriority.UseFont = False
        XrSummary7.FormatString = "${0:N2}"
        XrSummary7.Func = DevExpress.XtraReports.UI.SummaryFunc.Custom
        XrSummary7.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.TotalGrossPay.Summary = XrSummary7
        Me.TotalGrossPay.Text = "TotalGrossPay"
        Me.TotalGrossPay.Weight = 0.4126847997441296R
        '
        'XrCrossBandBox1
        '
        Me.XrCrossBandBox1.BorderWidth = 2.0!
        Me.XrCrossBandBox1.EndBand = Me.ReportFooter
        Me.XrCrossBandBox1.EndPointFloat = New DevExpress.Utils.PointFloat(1.041667!, 63.70822!)
        Me.XrCrossBandBox1.LocationFloat = New DevExpress.Utils.PointFloat(1.041667!, 5.208333!)
        Me.XrCrossBandBox1.Name = "XrCrossBandBox1"
        Me.XrCrossBandBox1.StartBand = Me.ReportFooter
        Me.XrCrossBandBox1.StartPointFloat = New DevExpress.Utils.PointFloat(1.041667!, 5.208333!)
        Me.XrCrossBandBox1.WidthF = 760.0!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel25, Me.XrLabel1, Me.XrTable1, Me.XrLabel2})
        Me.GroupHeader1.GroupFields.AddRange(New DevExpress.XtraReports.UI.GroupField() {New DevExpress.XtraReports.UI.GroupField("FullName", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)})
        Me.GroupHeader1.HeightF = 73.04169!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'XrLabel25
        '
        Me.XrLabel25.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "PayRate", "Pay Rate: ${0:N2}/hr.")})
        Me.XrLabel25.LocationFloat = New DevExpress.Utils.PointFloat(371.875!, 21.37502!)
        Me.XrLabel25.Name = "XrLabel25"
        Me.XrLabel25.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel25.SizeF = New System.Drawing.SizeF(203.125!, 23.0!)
        Me.XrLabel25.StylePriority.UseTextAlignment = False
        Me.XrLabel25.Text = "XrLabel2"
        Me.XrLabel25.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable3})
        Me.GroupFooter2.HeightF = 25.0!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'XrTable3
        '
        Me.XrTable3.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrTable3.Name = "XrTable3"
        Me.XrTable3.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 2, 0, 100.0!)
        Me.XrTable3.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3})
        Me.XrTable3.SizeF = New System.Drawing.SizeF(748.9616!, 25.0!)
        Me.XrTable3.StylePriority.UsePadding = False
        Me.XrTable3.StylePriority.UseTextAlignment = False
        Me.XrTable3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell14, Me.GroupClockHours, Me.GroupBreakHours, Me.GroupPaidHours, Me.GroupRegHours, Me.GroupOTHours, Me.GroupOT2Hours, Me.GroupGrossPay})
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'XrTableCell14
        '
        Me.XrTableCell14.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrTableCell14.Name = "XrTableCell14"
        Me.XrTableCell14.StyleName = "SummaryStyle"
        Me.XrTableCell14.StylePriority.UseFont = False
        Me.XrTableCell14.Text = "Totals:"
        Me.XrTableCell14.Weight = 0.5958334615071816R
        '
        'GroupClockHours
        '
        Me.GroupClockHours.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ClockHrs")})
        Me.GroupClockHours.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupClockHours.Name = "GroupClockHours"
        Me.GroupClockHours.StylePriority.UseFont = False
        XrSummary8.FormatString = "{0:N3}"
        XrSummary8.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.GroupClockHours.Summary = XrSummary8
        Me.GroupClockHours.Text = "GroupClockHours"
        Me.GroupClockHours.Weight = 0.3400002330187081R
        '
        'GroupBreakHours
        '
        Me.GroupBreakHours.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "BreakHrs")})
        Me.GroupBreakHours.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBreakHours.Name = "GroupBreakHours"
        Me.GroupBreakHours.StylePriority.UseFont = False
        XrSummary9.FormatString = "{0:N3}"
        XrSummary9.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.GroupBreakHours.Summary = XrSummary9
        Me.GroupBreakHours.Text = "GroupBreakHours"
        Me.GroupBreakHours.Weight = 0.3399996226670462R
        '
        'GroupPaidHours
        '
        Me.GroupPaidHours.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "PaidHours")})
        Me.GroupPaidHours.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupPaidHours.Name = "GroupPaidHours"
        Me.GroupPaidHours.StylePriority.UseFont = False
        XrSummary10.FormatString = "{0:N3}"
        XrSummary10.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.GroupPaidHours.Summary = XrSummary10
        Me.GroupPaidHours.Text = "GroupPaidHours"
        Me.GroupPaidHours.Weight = 0.3400004168023613R
        '
        'GroupRegHours
        '
        Me.GroupRegHours.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "RegHrs")})
        Me.GroupRegHours.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupRegHours.Name = "GroupRegHours"
        Me.GroupRegHours.StylePriority.UseFont = False
        XrSummary11.FormatString = "{0:N3}"
        XrSummary11.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.GroupRegHours.Summary = XrSummary11
        Me.GroupRegHours.Text = "GroupRegHours"
        Me.GroupRegHours.Weight = 0.3399999288600828R
        '
        'GroupOTHours
        '
        Me.GroupOTHours.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "OTHrs")})
        Me.GroupOTHours.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupOTHours.Name = "GroupOTHours"
        Me.GroupOTHours.StylePriority.UseFont = False
        XrSummary12.FormatString = "{0:N3}"
        XrSummary12.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.GroupOTHours.Summary = XrSummary12
        Me.GroupOTHours.Text = "GroupOTHours"
        Me.GroupOTHours.Weight = 0.33999968471950015R
        '
        'GroupOT2Hours
        '
        Me.GroupOT2Hours.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "OT2Hrs")})
        Me.GroupOT2Hours.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupOT2Hours.Name = "GroupOT2Hours"
        Me.GroupOT2Hours.StylePriority.UseFont = False
        XrSummary13.FormatString = "{0:N3}"
        XrSummary13.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.GroupOT2Hours.Summary = XrSummary13
        Me.GroupOT2Hours.Text = "GroupOT2Hours"
        Me.GroupOT2Hours.Weight = 0.2983335402425884R
        '
        'GroupGrossPay
        '
        Me.GroupGrossPay.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "GrossPay")})
        Me.GroupGrossPay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupGrossPay.Name = "GroupGrossPay"
        Me.GroupGrossPay.StylePriority.UseFont = False
        XrSummary14.FormatString = "${0:N2}"
        XrSummary14.Func = DevExpress.XtraReports.UI.SummaryFunc.Custom
        XrSummary14.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.GroupGrossPay.Summary = XrSummary14
        Me.GroupGrossPay.Text = "GroupGrossPay"
        Me.GroupGrossPay.Weight = 0.401680096369866R
        '
        'ClockHrs
        '
        Me.ClockHrs.Expression = "Round(ToDecimal([ClockedMins])/60,3)"
        Me.ClockHrs.FieldType = DevExpress.XtraReports.UI.FieldType.[Decimal]
        Me.ClockHrs.Name = "ClockHrs"
        '
        'BreakHrs
        '
        Me.BreakHrs.Expression = "Round(ToDecimal([BreakMins])/60,3)"
        Me.BreakHrs.FieldType = DevExpress.XtraReports.UI.FieldType.[Decimal]
        Me.BreakHrs.Name = "BreakHrs"
        '
        'RegHrs
        '
        Me.RegHrs.Expression = "Round(ToDecimal([RegMins])/60,3)"
        Me.RegHrs.FieldType = DevExpress.XtraReports.UI.FieldType.[Decimal]
        Me.RegHrs.Name = "RegHrs"
        '
        'OTHrs
        '
        Me.OTHrs.Expression = "Round(ToDecimal([OTMins])/60,3)"
        Me.OTHrs.FieldType = DevExpress.XtraReports.UI.FieldType.[Decimal]
        Me.OTHrs.Name = "OTHrs"
        '
        'OT2Hrs
        '
        Me.OT2Hrs.Expression = "Round(ToDecimal([OT2Mins])/60,3)"
        Me.OT2Hrs.FieldType = DevExpress.XtraReports.UI.FieldType.[Decimal]
        Me.OT2Hrs.Name = "OT2Hrs"
        '
        'ReportPayroll
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.ReportFooter, Me.GroupHeader1, Me.GroupFooter2, Me.PageHeader})
        Me.Bookmark = "Payroll Report"
        Me.CalculatedFields.AddRange(New DevExpress.XtraReports.UI.CalculatedField() {Me.PaidHours, Me.GrossPay, Me.FullName, Me.ClockHrs, Me.BreakHrs, Me.RegHrs, Me.OTHrs, Me.OT2Hrs})
        Me.CrossBandControls.AddRange(New DevExpress.XtraReports.UI.XRCrossBandControl() {Me.XrCrossBandBox1})
        Me.DataSource = Me.BindingSource1
        Me.FormattingRuleSheet.AddRange(New DevExpress.XtraReports.UI.FormattingRule() {Me.NoEmployeeID, Me.DailyTimeAdjusted})
        Me.Landscape = True
        Me.PageHeight = 850
        Me.PageWidth = 1100
        Me.Version = "14.1"
        Me.Controls.SetChildIndex(Me.PageHeader, 0)
        Me.Controls.SetChildIndex(Me.GroupFooter2, 0)
        Me.Controls.SetChildIndex(Me.GroupHeader1, 0)
        Me.Controls.SetChildIndex(Me.ReportFooter, 0)
        Me.Controls.SetChildIndex(Me.Detail, 0)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents XrTable2 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell17 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell16 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell15 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell13 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents NoEmployeeID As DevExpress.XtraReports.UI.FormattingRule
    Friend WithEvents PaidHours As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents GrossPay As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents FullName As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents XrCrossBandBox1 As DevExpress.XtraReports.UI.XRCrossBandBox
    Friend WithEvents GroupHeader1 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents GroupFooter2 As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents DailyTimeAdjusted As DevExpress.XtraReports.UI.FormattingRule
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrLabel25 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ClockHrs As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents BreakHrs As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents RegHrs As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents OTHrs As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents OT2Hrs As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents XrTable3 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell14 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupClockHours As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupBreakHours As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupPaidHours As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupRegHours As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupOTHours As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupOT2Hours As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupGrossPay As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTable4 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow4 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell18 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell19 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell20 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell21 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell22 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell23 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell24 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TotalGrossPay As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell25 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell26 As DevExpress.XtraReports.UI.XRTableCell
End Class
