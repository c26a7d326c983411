<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportBase
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.ReportNameLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.DateRangeXrLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.CompanyIDLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.TableHeaderStyle = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.SummaryStyle = New DevExpress.XtraReports.UI.XRControlStyle()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.HeightF = 25.0!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.ReportNameLabel, Me.DateRangeXrLabel, Me.CompanyIDLabel, Me.XrPageInfo1, Me.XrLine1})
        Me.PageHeader.HeightF = 75.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'ReportNameLabel
        '
        Me.ReportNameLabel.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.ReportNameLabel.ForeColor = System.Drawing.Color.OliveDrab
        Me.ReportNameLabel.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.ReportNameLabel.Name = "ReportNameLabel"
        Me.ReportNameLabel.SizeF = New System.Drawing.SizeF(400.0!, 35.0!)
        Me.ReportNameLabel.Text = "Employee List"
        Me.ReportNameLabel.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'DateRangeXrLabel
        '
        Me.DateRangeXrLabel.LocationFloat = New DevExpress.Utils.PointFloat(560.0!, 10.0!)
        Me.DateRangeXrLabel.Name = "DateRangeXrLabel"
        Me.DateRangeXrLabel.SizeF = New System.Drawing.SizeF(190.0!, 23.0!)
        Me.DateRangeXrLabel.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'CompanyIDLabel
        '
        Me.CompanyIDLabel.LocationFloat = New DevExpress.Utils.PointFloat(600.0!, 44.0!)
        Me.CompanyIDLabel.Name = "CompanyIDLabel"
        Me.CompanyIDLabel.SizeF = New System.Drawing.SizeF(150.0!, 23.0!)
        Me.CompanyIDLabel.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Format = "{0:d}"
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(650.0!, 0.0!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLine1
        '
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 70.0!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(750.0!, 2.0!)
        '
        'TableHeaderStyle
        '
        Me.TableHeaderStyle.BackColor = System.Drawing.Color.OliveDrab
        Me.TableHeaderStyle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TableHeaderStyle.ForeColor = System.Drawing.Color.White
        Me.TableHeaderStyle.Name = "TableHeaderStyle"
        '
        'SummaryStyle
        '
        Me.SummaryStyle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SummaryStyle.Name = "SummaryStyle"
        '
        'ReportBase
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.PageHeader, Me.Detail})
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.TableHeaderStyle, Me.SummaryStyle})
        Me.Version = "13.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents ReportNameLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents DateRangeXrLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents CompanyIDLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents TableHeaderStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents SummaryStyle As DevExpress.XtraReports.UI.XRControlStyle
End Class
