' Stand-in for DevExpress XtraReports (not served by any registry here): runs a report over its
' data source into a readable document, and shows that document in a plain preview window.
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.XtraPrinting

Namespace XtraReports.UI
    ''' <summary>What one control printed, where it stands in its band, and how it looks.</summary>
    Public Class PrintedControl
        Public Property Control As XRControl
        Public Property Text As String
        Public Property Bounds As RectangleF
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public Property Borders As BorderSide
    End Class

    Public Class PrintedBand
        Public Property Band As Band
        Public ReadOnly Property Controls As New List(Of PrintedControl)
    End Class

    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Bands As New BandCollection
        Public ReadOnly Property CalculatedFields As New List(Of CalculatedField)
        Public ReadOnly Property FormattingRuleSheet As New List(Of FormattingRule)
        Public ReadOnly Property CrossBandControls As New List(Of XRCrossBandControl)
        Public ReadOnly Property StyleSheet As New List(Of XRControlStyle)
        Public Property DataSource As Object
        Public Property Version As String
        Public Property Bookmark As String
        Public Property Landscape As Boolean
        Public Property PageWidth As Integer = 850
        Public Property PageHeight As Integer = 1100

        ''' <summary>What CreateDocument printed, band by band, in order.</summary>
        Public ReadOnly Property Document As New List(Of PrintedBand)

        Private currentRow As Object
        Private documentsCreated As Integer
        Private preview As Form

        ''' <summary>The bands, as the designer code reaches them.</summary>
        Public ReadOnly Property Controls As BandCollection
            Get
                Return Bands
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>A field of the current row: a calculated field's value, or the row's own.</summary>
        Public Function GetCurrentColumnValue(fieldName As String) As Object
            Return FieldValue(currentRow, fieldName)
        End Function

        ''' <summary>
        ''' Prints the page header, then for each group its header (with the group's first row), a
        ''' detail band a row and its footer (with the group's last row), then the report footer.
        ''' Rows are ordered by the group fields, then the detail's sort fields, keeping the data's
        ''' order among equals.
        ''' </summary>
        Public Sub CreateDocument()
            Dim rows As List(Of Object) = DataRows()
            Dim detail As DetailBand = Bands.OfType(Of DetailBand)().FirstOrDefault()
            Dim groupFields As List(Of GroupField) = Bands.OfType(Of GroupHeaderBand)().SelectMany(Function(b) b.GroupFields).Where(Function(f) f.FieldName <> "").ToList()
            Dim sortFields As IEnumerable(Of GroupField) = groupFields.Concat(If(detail IsNot Nothing, detail.SortFields, New List(Of GroupField)))
            Dim sorted As IOrderedEnumerable(Of Object) = rows.OrderBy(Function(r) 0)
            For Each sortField As GroupField In sortFields.Where(Function(f) f.FieldName <> "" AndAlso f.SortOrder <> XRColumnSortOrder.None)
                Dim name As String = sortField.FieldName
                If sortField.SortOrder = XRColumnSortOrder.Descending Then
                    sorted = sorted.ThenByDescending(Function(r) FieldValue(r, name), Comparer(Of Object).Default)
                Else
                    sorted = sorted.ThenBy(Function(r) FieldValue(r, name), Comparer(Of Object).Default)
                End If
            Next
            rows = sorted.ToList()

            Document.Clear()
            documentsCreated += 1
            For Each header As PageHeaderBand In Bands.OfType(Of PageHeaderBand)()
                PrintBand(header, rows.FirstOrDefault(), rows, rows)
            Next
            Dim groupHeader As GroupHeaderBand = Bands.OfType(Of GroupHeaderBand)().FirstOrDefault()
            Dim groupFooter As GroupFooterBand = Bands.OfType(Of GroupFooterBand)().FirstOrDefault()
            Dim groups = rows.GroupBy(Function(r) String.Join(ChrW(0), groupFields.Select(Function(f) Convert.ToString(FieldValue(r, f.FieldName)))))
            For Each group In groups
                Dim groupRows As List(Of Object) = group.ToList()
                If groupHeader IsNot Nothing Then PrintBand(groupHeader, groupRows.First(), groupRows, rows)
                For Each row As Object In groupRows
                    If detail IsNot Nothing Then PrintBand(detail, row, groupRows, rows)
                Next
                If groupFooter IsNot Nothing Then PrintBand(groupFooter, groupRows.Last(), groupRows, rows)
            Next
            For Each footer As ReportFooterBand In Bands.OfType(Of ReportFooterBand)()
                PrintBand(footer, rows.LastOrDefault(), rows, rows)
            Next
            currentRow = Nothing
        End Sub

        ''' <summary>Shows the document in a plain window; a click on a printed control raises its PreviewClick.</summary>
        Public Sub ShowPreview()
            If documentsCreated = 0 Then CreateDocument()
            preview = New Form With {.Text = If(Bookmark, Me.GetType().Name), .AutoScroll = True, .Width = If(Landscape, Math.Max(PageWidth, PageHeight), PageWidth) + 40, .Height = 700}
            ShowDocument()
            preview.Show()
        End Sub

        Private Sub ShowDocument()
            preview.SuspendLayout()
            preview.Controls.Clear()
            Dim top As Single = 0
            For Each printed As PrintedBand In Document
                For Each item As PrintedControl In printed.Controls
                    Dim label As New Label With {.Text = item.Text, .AutoSize = False, .Tag = item.Control,
                        .Bounds = Rectangle.Round(New RectangleF(item.Bounds.X, top + item.Bounds.Y, item.Bounds.Width, item.Bounds.Height))}
                    If item.Font IsNot Nothing Then label.Font = item.Font
                    If item.ForeColor = Color.Transparent Then label.Text = ""
                    If Not item.ForeColor.IsEmpty AndAlso item.ForeColor <> Color.Transparent Then label.ForeColor = item.ForeColor
                    If Not item.BackColor.IsEmpty Then label.BackColor = item.BackColor
                    If item.Borders <> BorderSide.None Then label.BorderStyle = BorderStyle.FixedSingle
                    If TypeOf item.Control Is XRLine Then label.BackColor = Color.Black
                    Dim control As XRControl = item.Control
                    AddHandler label.Click, Sub() ClickControl(control)
                    preview.Controls.Add(label)
                Next
                top += Math.Max(printed.Band.HeightF, If(printed.Controls.Count = 0, 0, printed.Controls.Max(Function(c) c.Bounds.Bottom)))
            Next
            preview.ResumeLayout()
        End Sub

        Private Sub ClickControl(control As XRControl)
            Dim before As Integer = documentsCreated
            control.RaisePreviewClick()
            If documentsCreated <> before Then ShowDocument()
        End Sub

        Private Function DataRows() As List(Of Object)
            Dim source As Object = DataSource
            If TypeOf source Is BindingSource Then source = CType(source, BindingSource).List
            If TypeOf source Is IEnumerable AndAlso Not TypeOf source Is String Then Return CType(source, IEnumerable).Cast(Of Object)().ToList()
            Return New List(Of Object)
        End Function

        Private Function FieldValue(row As Object, name As String) As Object
            If row Is Nothing Then Return Nothing
            Dim calculated As CalculatedField = CalculatedFields.FirstOrDefault(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
            If calculated IsNot Nothing Then
                Dim value As Object = Expression.Evaluate(calculated.Expression, Function(n) FieldValue(row, n))
                Select Case calculated.FieldType
                    Case FieldType.Decimal : Return Convert.ToDecimal(value)
                    Case FieldType.Int16 : Return Convert.ToInt16(value)
                    Case FieldType.String : Return Convert.ToString(value)
                End Select
                Return value
            End If
            Dim member As PropertyDescriptor = TypeDescriptor.GetProperties(row).Find(name, True)
            If member Is Nothing Then Return Nothing
            Return member.GetValue(row)
        End Function

        Private Sub PrintBand(band As Band, row As Object, groupRows As List(Of Object), allRows As List(Of Object))
            currentRow = row
            Dim printed As New PrintedBand With {.Band = band}
            For Each control As XRControl In band.Controls
                PrintControl(control, New RectangleF(control.LocationFloat.X, control.LocationFloat.Y, control.SizeF.Width, control.SizeF.Height), {control, band}, printed, groupRows, allRows)
            Next
            Document.Add(printed)
        End Sub

        ''' <summary>Prints a control, or each cell of a table, placed by the rows' and cells' weights.</summary>
        Private Sub PrintControl(control As XRControl, bounds As RectangleF, parents As XRControl(), printed As PrintedBand, groupRows As List(Of Object), allRows As List(Of Object))
            Dim table As XRTable = TryCast(control, XRTable)
            If table IsNot Nothing Then
                Dim y As Single = bounds.Y
                For Each tableRow As XRTableRow In table.Rows
                    Dim rowHeight As Single = CSng(bounds.Height * tableRow.Weight / table.Rows.Sum(Function(r) r.Weight))
                    Dim x As Single = bounds.X
                    For Each cell As XRTableCell In tableRow.Cells
                        Dim cellWidth As Single = CSng(bounds.Width * cell.Weight / tableRow.Cells.Sum(Function(c) c.Weight))
                        PrintControl(cell, New RectangleF(x, y, cellWidth, rowHeight), New XRControl() {cell, tableRow}.Concat(parents).ToArray(), printed, groupRows, allRows)
                        x += cellWidth
                    Next
                    y += rowHeight
                Next
                Return
            End If
            If TypeOf control Is XRCrossBandControl Then Return

            Dim looks As New List(Of Formatting)
            For Each rule As FormattingRule In control.FormattingRules
                If CBool(Expression.Evaluate(rule.Condition, Function(n) FieldValue(currentRow, n))) Then looks.Add(rule.Formatting)
            Next
            For Each parent As XRControl In parents
                looks.Add(parent)
                looks.AddRange(StyleSheet.Where(Function(s) s.Name = parent.StyleName))
            Next
            printed.Controls.Add(New PrintedControl With {
                .Control = control, .Text = PrintedText(control, groupRows, allRows), .Bounds = bounds,
                .Font = looks.Select(Function(l) l.Font).FirstOrDefault(Function(f) f IsNot Nothing),
                .ForeColor = looks.Select(Function(l) l.ForeColor).FirstOrDefault(Function(c) Not c.IsEmpty),
                .BackColor = looks.Select(Function(l) l.BackColor).FirstOrDefault(Function(c) Not c.IsEmpty),
                .Borders = looks.Select(Function(l) l.Borders).FirstOrDefault(Function(b) b <> BorderSide.None)})
        End Sub

        Private Function PrintedText(control As XRControl, groupRows As List(Of Object), allRows As List(Of Object)) As String
            Dim binding As XRBinding = control.DataBindings.FirstOrDefault(Function(b) b.PropertyName = "Text")
            Dim label As XRLabel = TryCast(control, XRLabel)
            If binding IsNot Nothing AndAlso label IsNot Nothing AndAlso label.Summary IsNot Nothing AndAlso label.Summary.Running <> SummaryRunning.None Then
                Return Format(label.Summary.FormatString, Summarize(label, binding.DataMember, If(label.Summary.Running = SummaryRunning.Group, groupRows, allRows)))
            End If
            If binding IsNot Nothing Then Return Format(binding.FormatString, FieldValue(currentRow, binding.DataMember))
            Dim pageInfo As XRPageInfo = TryCast(control, XRPageInfo)
            If pageInfo IsNot Nothing AndAlso pageInfo.PageInfo = XtraPrinting.PageInfo.DateTime Then Return Format(pageInfo.Format, Now)
            If pageInfo IsNot Nothing Then Return String.Format(If(pageInfo.Format, "{0} of {1}"), 1, 1)
            Return control.Text
        End Function

        ''' <summary>
        ''' Sum or Count of the field over the range; Custom raises SummaryReset, SummaryRowChanged
        ''' for each row of the range, then SummaryGetResult with the range's last row current.
        ''' </summary>
        Private Function Summarize(label As XRLabel, fieldName As String, range As List(Of Object)) As Object
            Dim printingRow As Object = currentRow
            Try
                Select Case label.Summary.Func
                    Case SummaryFunc.Count
                        Return range.Where(Function(r) FieldValue(r, fieldName) IsNot Nothing).Count()
                    Case SummaryFunc.Custom
                        currentRow = range.FirstOrDefault()
                        label.RaiseSummaryReset()
                        For Each row As Object In range
                            currentRow = row
                            label.RaiseSummaryRowChanged()
                        Next
                        currentRow = range.LastOrDefault()
                        Dim e As New SummaryGetResultEventArgs
                        label.RaiseSummaryGetResult(e)
                        Return e.Result
                    Case Else
                        Return range.Sum(Function(r) Convert.ToDecimal(If(FieldValue(r, fieldName), 0D)))
                End Select
            Finally
                currentRow = printingRow
            End Try
        End Function

        Private Shared Function Format(formatString As String, value As Object) As String
            If String.IsNullOrEmpty(formatString) Then Return Convert.ToString(value)
            Return String.Format(formatString, value)
        End Function
    End Class
End Namespace
