' Stand-in for Microsoft.Reporting.WinForms (ReportViewer, not served by any registry). The .rdlc
' layouts are not in the project, so the viewer shows each data source it is given as a table of its
' rows and fields, prints them, and Render("PDF") writes the same tables to a PDF through iTextSharp.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Namespace Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    ''' <summary>A named data source: a list (or DataTable) whose items are the report's rows.</summary>
    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub

        ''' <summary>The fields (public properties or columns) and the rows of Value.</summary>
        Friend Sub ReadTable(ByRef fields As String(), ByRef rows As List(Of String()))
            rows = New List(Of String())
            fields = New String() {}
            Dim items = TryCast(If(TypeOf Value Is DataTable, CType(Value, DataTable).DefaultView, Value), IEnumerable)
            If items Is Nothing Then Return
            Dim props As PropertyDescriptorCollection = Nothing
            For Each item In items
                If props Is Nothing Then
                    props = TypeDescriptor.GetProperties(item)
                    fields = props.Cast(Of PropertyDescriptor).Select(Function(p) p.Name).ToArray()
                End If
                rows.Add(props.Cast(Of PropertyDescriptor).Select(Function(p) Convert.ToString(p.GetValue(item))).ToArray())
            Next
        End Sub
    End Class

    Public Class RenderingExtension
        Private ReadOnly m_name As String
        Private m_isVisible As Boolean = True

        Friend Sub New(name As String)
            m_name = name
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return m_name
            End Get
        End Property

        Public ReadOnly Property Visible As Boolean
            Get
                Return m_isVisible
            End Get
        End Property
    End Class

    Public Class ServerReport
        Public Property BearerToken As String
    End Class

    Public Class LocalReport
        Friend Viewer As ReportViewer
        Public ReadOnly Property DataSources As New ObjectModel.Collection(Of ReportDataSource)
        Public Property ReportEmbeddedResource As String
        Public Property EnableExternalImages As Boolean

        ''' <summary>Only PDF is rendered.</summary>
        Public Function ListRenderingExtensions() As RenderingExtension()
            Return {New RenderingExtension("PDF")}
        End Function

        Public Sub Refresh()
            If Viewer IsNot Nothing Then Viewer.RefreshReport()
        End Sub

        ''' <summary>A title line per data source, then a table of its rows, as PDF bytes.</summary>
        Public Function Render(format As String) As Byte()
            If Not String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Only PDF is rendered: " & format)
            End If
            Using stream As New MemoryStream()
                Dim doc As New Document(PageSize.A4.Rotate(), 20, 20, 20, 20)
                PdfWriter.GetInstance(doc, stream)
                doc.Open()
                doc.Add(New Paragraph(If(ReportEmbeddedResource, ""), New Font(Font.HELVETICA, 12, Font.BOLD)))
                Dim cellFont As New Font(Font.HELVETICA, 7)
                For Each source In DataSources
                    Dim fields As String() = Nothing, rows As List(Of String()) = Nothing
                    source.ReadTable(fields, rows)
                    doc.Add(New Paragraph(source.Name, New Font(Font.HELVETICA, 10, Font.BOLD)) With {.SpacingBefore = 8, .SpacingAfter = 4})
                    If fields.Length = 0 Then Continue For
                    Dim table As New PdfPTable(fields.Length) With {.WidthPercentage = 100, .HeaderRows = 1}
                    For Each field In fields
                        table.AddCell(New Phrase(field, New Font(Font.HELVETICA, 7, Font.BOLD)))
                    Next
                    For Each row In rows
                        For Each cell In row
                            table.AddCell(New Phrase(cell, cellFont))
                        Next
                    Next
                    doc.Add(table)
                Next
                doc.Close()
                Return stream.ToArray()
            End Using
        End Function
    End Class

    ''' <summary>Shows each data source of LocalReport as a captioned grid once RefreshReport is called.</summary>
    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _pages As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
        Private _mode As DisplayMode
        Public ReadOnly Property LocalReport As New LocalReport()
        Public ReadOnly Property ServerReport As New ServerReport()
        Public Property DocumentMapWidth As Integer
        Public Property ShowBackButton As Boolean = True
        Public Property ShowFindControls As Boolean = True
        Public Property ShowParameterPrompts As Boolean = True
        Public Property ShowProgress As Boolean = True
        Public Property ShowPromptAreaButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowStopButton As Boolean = True

        Public Sub New()
            LocalReport.Viewer = Me
            BackColor = SystemColors.AppWorkspace
            Controls.Add(_pages)
        End Sub

        Public Sub SetDisplayMode(mode As DisplayMode)
            _mode = mode
            _pages.BackColor = If(mode = DisplayMode.PrintLayout, SystemColors.AppWorkspace, SystemColors.Window)
        End Sub

        Public Sub RefreshReport()
            _pages.SuspendLayout()
            For Each old As Control In _pages.Controls.Cast(Of Control).ToList()
                old.Dispose()
            Next
            Dim width = Math.Max(200, _pages.ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 8)
            For Each source In LocalReport.DataSources
                Dim fields As String() = Nothing, rows As List(Of String()) = Nothing
                source.ReadTable(fields, rows)
                _pages.Controls.Add(New Label With {.Text = source.Name, .AutoSize = True, .Font = New Drawing.Font(Font, FontStyle.Bold)})
                Dim grid As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                    .BackgroundColor = SystemColors.Window, .Width = width, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
                For Each field In fields
                    grid.Columns.Add(field, field)
                Next
                For Each row In rows
                    grid.Rows.Add(row)
                Next
                grid.Height = grid.ColumnHeadersHeight + Math.Max(1, Math.Min(rows.Count, 20)) * grid.RowTemplate.Height + SystemInformation.HorizontalScrollBarHeight + 4
                _pages.Controls.Add(grid)
            Next
            _pages.ResumeLayout()
        End Sub

        ''' <summary>Prints every data source's rows as tab-separated lines.</summary>
        Public Function PrintDialog() As DialogResult
            Dim lines As New List(Of String)
            For Each source In LocalReport.DataSources
                Dim fields As String() = Nothing, rows As List(Of String()) = Nothing
                source.ReadTable(fields, rows)
                lines.Add(source.Name)
                lines.Add(String.Join(vbTab, fields))
                lines.AddRange(rows.Select(Function(r) String.Join(vbTab, r)))
                lines.Add("")
            Next
            Dim nextLine = 0
            Using document As New PrintDocument(), dialog As New PrintDialog With {.Document = document, .UseEXDialog = True}
                AddHandler document.BeginPrint, Sub() nextLine = 0
                AddHandler document.PrintPage, Sub(sender, e)
                                                   Dim y As Single = e.MarginBounds.Top
                                                   While nextLine < lines.Count AndAlso y + Font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                                                       e.Graphics.DrawString(lines(nextLine), Font, Brushes.Black, e.MarginBounds.Left, y)
                                                       y += Font.GetHeight(e.Graphics)
                                                       nextLine += 1
                                                   End While
                                                   e.HasMorePages = nextLine < lines.Count
                                               End Sub
                Dim result = dialog.ShowDialog(Me)
                If result = DialogResult.OK Then document.Print()
                Return result
            End Using
        End Function
    End Class
End Namespace
