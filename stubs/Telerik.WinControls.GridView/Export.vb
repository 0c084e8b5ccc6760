' Stand-in for Telerik UI for WinForms grid export (not served by any registry): CSV and xlsx files of what a grid shows; xlsx is written with ClosedXML.
Imports System.Drawing
Imports System.IO
Imports System.Text
Imports ClosedXML.Excel
Imports Telerik.WinControls.UI

Namespace Telerik.WinControls.UI.Export

    Public Enum SummariesOption
        ExportAll = 0
        ExportOnlyTop = 1
        ExportOnlyBottom = 2
        DoNotExport = 3
    End Enum

    Public Enum HiddenOption
        DoNotExport = 0
        ExportAlways = 1
        ExportAsHidden = 2
    End Enum

    ''' <summary>Writes the rows a grid shows (filtered, sorted) with its visible columns into a CSV file.</summary>
    Public Class ExportToCSV
        Private ReadOnly _grid As RadGridView

        Public Sub New(radGridView As RadGridView)
            _grid = radGridView
        End Sub

        Public Property Encoding As Encoding = New UTF8Encoding(True)
        Public Property FileExtension As String = "csv"
        Public Property ColumnDelimiter As String = ","
        Public Property SummariesExportOption As SummariesOption = SummariesOption.ExportAll

        ''' <summary>The summaries setting read through the exporter (same as SummariesExportOption).</summary>
        Public ReadOnly Property SummariesOption As SummariesOption
            Get
                Return SummariesExportOption
            End Get
        End Property

        Public Property HiddenColumnOption As HiddenOption = HiddenOption.DoNotExport
        ''' <summary>
        ''' HiddenRowOption is stored but RunExport never reads it, so hidden rows are handled the
        ''' same whatever it holds; in the library it decides whether hidden rows are left out,
        ''' written, or written as hidden.
        ''' </summary>
        Public Property HiddenRowOption As HiddenOption = HiddenOption.DoNotExport

        ''' <summary>Writes the file; the extension is added when the name does not end with it.</summary>
        Public Sub RunExport(fileName As String)
            Dim path = GridExportData.WithExtension(fileName, FileExtension)
            Dim data As New GridExportData(_grid, HiddenColumnOption <> HiddenOption.DoNotExport, SummariesExportOption)
            Dim sep = If(String.IsNullOrEmpty(ColumnDelimiter), ",", ColumnDelimiter)
            Using w As New StreamWriter(path, False, If(Encoding, New UTF8Encoding(True)))
                w.WriteLine(String.Join(sep, data.Columns.Select(Function(c) Quote(If(c.DisplayHeader, ""), sep))))
                For Each line In data.Lines
                    w.WriteLine(String.Join(sep, line.Texts.Select(Function(t) Quote(t, sep))))
                Next
            End Using
        End Sub

        Private Shared Function Quote(s As String, sep As String) As String
            s = If(s, "")
            If s.Contains(sep) OrElse s.Contains("""") OrElse s.Contains(vbCr) OrElse s.Contains(vbLf) Then Return """" & s.Replace("""", """""") & """"
            Return s
        End Function
    End Class

    ''' <summary>The table an exporter writes: visible columns, then header-less lines of data, summaries and group headers.</summary>
    Friend Class GridExportData
        Friend Class Line
            Public Row As GridViewRowInfo
            Public Kind As String
            Public Texts As New List(Of String)
            Public Values As New List(Of Object)
        End Class

        Public ReadOnly Columns As New List(Of GridViewDataColumn)
        Public ReadOnly Lines As New List(Of Line)

        Public Sub New(grid As RadGridView, includeHidden As Boolean, summaries As SummariesOption)
            grid.EndEdit()
            For Each c In grid.Columns
                If TypeOf c Is GridViewCommandColumn OrElse TypeOf c Is GridViewImageColumn Then Continue For
                If c.IsVisible OrElse includeHidden Then Columns.Add(c)
            Next
            Dim rows = grid.DisplayRows
            Dim t = grid.MasterTemplate
            Dim view = t.GetViewRows()
            Dim exportTop = summaries = SummariesOption.ExportAll OrElse summaries = SummariesOption.ExportOnlyTop
            Dim exportBottom = summaries = SummariesOption.ExportAll OrElse summaries = SummariesOption.ExportOnlyBottom
            If exportTop Then
                For Each s In t.SummaryRowsTop
                    AddSummary(New GridViewSummaryRowInfo(t, s, view))
                Next
            End If
            For Each r In GroupedRows(grid, view)
                Dim g = TryCast(r, GridViewGroupRowInfo)
                If g IsNot Nothing Then
                    Dim l As New Line With {.Row = r, .Kind = "group"}
                    For i = 0 To Columns.Count - 1
                        l.Texts.Add(If(i = 0, g.HeaderText, ""))
                        l.Values.Add(If(i = 0, CObj(g.HeaderText), Nothing))
                    Next
                    Lines.Add(l)
                Else
                    Dim l As New Line With {.Row = r, .Kind = "data"}
                    For Each c In Columns
                        Dim v = r.GetValue(c)
                        l.Values.Add(v)
                        l.Texts.Add(If(TypeOf c Is GridViewCheckBoxColumn, If(v Is Nothing OrElse TypeOf v Is DBNull, "", Convert.ToString(v)), c.FormatValue(v)))
                    Next
                    Lines.Add(l)
                End If
            Next
            If exportBottom Then
                For Each s In t.SummaryRowsBottom
                    AddSummary(New GridViewSummaryRowInfo(t, s, view))
                Next
            End If
        End Sub

        Private Shared Iterator Function GroupedRows(grid As RadGridView, view As List(Of GridViewRowInfo)) As IEnumerable(Of GridViewRowInfo)
            Dim t = grid.MasterTemplate
            Dim cols = t.GroupDescriptors.SelectMany(Function(g) g.GroupNames).Select(Function(s) t.Columns(s.PropertyName)).Where(Function(c) c IsNot Nothing).ToList()
            If cols.Count = 0 Then
                For Each r In view
                    Yield r
                Next
                Return
            End If
            Dim last As String() = Nothing
            For Each r In view
                Dim keys = cols.Select(Function(c) t.GroupKeyText(r, c)).ToArray()
                For level = 0 To cols.Count - 1
                    If last Is Nothing OrElse Not keys.Take(level + 1).SequenceEqual(last.Take(level + 1)) Then
                        Dim k = level
                        Dim n = view.Where(Function(x) cols.Take(k + 1).Select(Function(c) t.GroupKeyText(x, c)).SequenceEqual(keys.Take(k + 1))).Count()
                        Yield New GridViewGroupRowInfo(t, cols(level).DisplayHeader & ": " & keys(level) & " (" & n.ToString() & ")", level)
                    End If
                Next
                last = keys
                Yield r
            Next
        End Function

        Private Sub AddSummary(s As GridViewSummaryRowInfo)
            Dim l As New Line With {.Row = s, .Kind = "summary"}
            For Each c In Columns
                Dim text = s.GetSummaryText(c)
                l.Texts.Add(text)
                l.Values.Add(If(text = "", Nothing, CObj(text)))
            Next
            Lines.Add(l)
        End Sub

        Public Shared Function WithExtension(fileName As String, ext As String) As String
            If String.IsNullOrEmpty(ext) Then Return fileName
            ext = ext.TrimStart("."c)
            If fileName.EndsWith("." & ext, StringComparison.OrdinalIgnoreCase) Then Return fileName
            Return fileName & "." & ext
        End Function
    End Class

End Namespace

Namespace Telerik.WinControls

    ''' <summary>What writes a spreadsheet for GridViewSpreadStreamExport.</summary>
    Public Interface ISpreadStreamExportRenderer
        Sub WriteWorkbook(fileName As String, sheetName As String, columns As IList(Of String), rows As IList(Of Object()), looks As IList(Of Color()), widths As IList(Of Integer), formats As IList(Of String), headerLooks As Boolean)
    End Interface

End Namespace

Namespace Telerik.WinControls.Export

    Public Enum SpreadStreamExportFormat
        Xlsx = 0
        Csv = 1
    End Enum

    ''' <summary>Writes an xlsx workbook with ClosedXML.</summary>
    Public Class SpreadStreamExportRenderer
        Implements ISpreadStreamExportRenderer

        Public Sub WriteWorkbook(fileName As String, sheetName As String, columns As IList(Of String), rows As IList(Of Object()), looks As IList(Of Color()), widths As IList(Of Integer), formats As IList(Of String), headerLooks As Boolean) Implements ISpreadStreamExportRenderer.WriteWorkbook
            Using wb As New XLWorkbook()
                Dim ws = wb.Worksheets.Add(SafeSheetName(sheetName))
                For c = 0 To columns.Count - 1
                    ws.Cell(1, c + 1).Value = XLCellValue.FromObject(columns(c))
                Next
                If headerLooks AndAlso columns.Count > 0 Then
                    Dim header = ws.Range(1, 1, 1, columns.Count)
                    header.Style.Font.Bold = True
                    header.Style.Fill.BackgroundColor = XLColor.FromColor(Color.Gainsboro)
                End If
                For r = 0 To rows.Count - 1
                    Dim values = rows(r)
                    For c = 0 To Math.Min(values.Length, columns.Count) - 1
                        Dim cell = ws.Cell(r + 2, c + 1)
                        Dim v = values(c)
                        If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
                        cell.Value = ToCellValue(v)
                        If formats IsNot Nothing AndAlso c < formats.Count AndAlso Not String.IsNullOrEmpty(formats(c)) AndAlso (TypeOf v Is Date OrElse IsNumber(v)) Then cell.Style.NumberFormat.Format = formats(c)
                        If looks IsNot Nothing AndAlso r < looks.Count AndAlso looks(r) IsNot Nothing AndAlso c < looks(r).Length AndAlso looks(r)(c) <> Color.Empty Then
                            cell.Style.Fill.BackgroundColor = XLColor.FromColor(looks(r)(c))
                        End If
                    Next
                Next
                For c = 0 To columns.Count - 1
                    If widths IsNot Nothing AndAlso c < widths.Count Then ws.Column(c + 1).Width = Math.Max(4, widths(c) / 7.0)
                Next
                wb.SaveAs(fileName)
            End Using
        End Sub

        Private Shared Function SafeSheetName(name As String) As String
            Dim s = If(String.IsNullOrWhiteSpace(name), "Sheet1", name)
            For Each ch In New Char() {":"c, "\"c, "/"c, "?"c, "*"c, "["c, "]"c}
                s = s.Replace(ch, "_"c)
            Next
            If s.Length > 31 Then s = s.Substring(0, 31)
            Return s
        End Function

        Private Shared Function IsNumber(v As Object) As Boolean
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        Private Shared Function ToCellValue(v As Object) As XLCellValue
            If TypeOf v Is Date Then Return CDate(v)
            If TypeOf v Is Boolean Then Return CBool(v)
            If IsNumber(v) Then Return Convert.ToDouble(v)
            If TypeOf v Is TimeSpan Then Return CType(v, TimeSpan)
            If TypeOf v Is Byte() Then Return ""
            Return Convert.ToString(v)
        End Function
    End Class

    ''' <summary>Writes the rows a grid shows (filtered, sorted, grouped, with summaries) into an xlsx file.</summary>
    Public Class GridViewSpreadStreamExport
        Private ReadOnly _grid As RadGridView

        Public Sub New(radGridView As RadGridView)
            _grid = radGridView
        End Sub

        ''' <summary>
        ''' ExportVisualSettings here carries only background colours, fixed greys for summary and
        ''' group lines and a bold grey header, while the library's visual export also carries fonts
        ''' and text colours.
        ''' </summary>
        Public Property ExportVisualSettings As Boolean
        Public Property SheetName As String = "Sheet1"
        Public Property FileExtension As String = "xlsx"
        Public Property SummariesExportOption As Telerik.WinControls.UI.Export.SummariesOption = Telerik.WinControls.UI.Export.SummariesOption.ExportAll
        Public Property HiddenColumnOption As Telerik.WinControls.UI.Export.HiddenOption = Telerik.WinControls.UI.Export.HiddenOption.DoNotExport
        ''' <summary>
        ''' ExportFormat is stored but RunExport never reads it and always hands the rows to the
        ''' renderer, which here writes xlsx; in the library Csv makes it write a CSV file.
        ''' </summary>
        Public Property ExportFormat As SpreadStreamExportFormat = SpreadStreamExportFormat.Xlsx

        Public Sub RunExport(fileName As String, exportRenderer As ISpreadStreamExportRenderer)
            ' ExportAsHidden counts the same as ExportAlways here, so hidden columns are written
            ' like visible ones, while the library writes them and marks them hidden in the sheet.
            Dim data As New Telerik.WinControls.UI.Export.GridExportData(_grid, HiddenColumnOption <> Telerik.WinControls.UI.Export.HiddenOption.DoNotExport, SummariesExportOption)
            Dim rows As New List(Of Object())
            Dim looks As New List(Of Color())
            For Each l In data.Lines
                If l.Kind = "data" Then
                    rows.Add(l.Values.Select(Function(v) If(TypeOf v Is String, CObj(v), v)).ToArray())
                Else
                    rows.Add(l.Texts.Select(Function(t) If(t = "", Nothing, CObj(t))).ToArray())
                End If
                looks.Add(If(ExportVisualSettings, LooksOf(l, data.Columns), Nothing))
            Next
            Dim formats = data.Columns.Select(Function(c) ExcelFormat(c)).ToList()
            Dim widths = data.Columns.Select(Function(c) c.Width).ToList()
            exportRenderer.WriteWorkbook(fileName, SheetName, data.Columns.Select(Function(c) If(c.DisplayHeader, "")).ToList(), rows, looks, widths, formats, ExportVisualSettings)
        End Sub

        ''' <summary>The background colours the grid's formatting gives the cells of a line.</summary>
        Private Function LooksOf(l As Telerik.WinControls.UI.Export.GridExportData.Line, columns As List(Of GridViewDataColumn)) As Color()
            Dim result(columns.Count - 1) As Color
            If l.Kind = "summary" Then
                For i = 0 To result.Length - 1
                    result(i) = Color.FromArgb(235, 235, 235)
                Next
                Return result
            End If
            If l.Kind = "group" Then
                For i = 0 To result.Length - 1
                    result(i) = Color.FromArgb(225, 225, 225)
                Next
                Return result
            End If
            For i = 0 To columns.Count - 1
                result(i) = _grid.FormattedBackColor(l.Row, columns(i))
            Next
            Return result
        End Function

        Private Shared Function ExcelFormat(c As GridViewDataColumn) As String
            Dim f = c.FormatString
            If String.IsNullOrEmpty(f) Then
                If TypeOf c Is GridViewDateTimeColumn Then Return "dd.mm.yyyy"
                Return ""
            End If
            Dim i = f.IndexOf(":"c)
            If f.StartsWith("{") AndAlso i > 0 Then f = f.Substring(i + 1).TrimEnd("}"c)
            Select Case f.ToUpperInvariant()
                Case "C", "C2" : Return "#,##0.00 €"
                Case "N", "N2" : Return "#,##0.00"
                Case "N0" : Return "#,##0"
                Case "D", "D0" : Return "0"
                Case "F2" : Return "0.00"
                Case "D2" : Return "00"
            End Select
            If f.Contains("dd") OrElse f.Contains("yy") Then Return f.Replace("MM", "mm").Replace("HH", "hh")
            Return f
        End Function
    End Class

End Namespace
