' Stand-in for the report viewer (Microsoft.Reporting.WinForms), which cannot be had here: it
' renders the report's name, its parameters and the rows of its data sources as plain text.
Namespace Global.Microsoft.Reporting.WinForms

    Public Class ReportParameter
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As String

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class ReportDataSource
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As DataTable

        Public Sub New(ByVal name As String, ByVal value As DataTable)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class LocalReport
        Public Property ReportEmbeddedResource As String = ""
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Friend ReadOnly Parameters As New List(Of ReportParameter)

        Public Sub SetParameters(ByVal values As IEnumerable(Of ReportParameter))
            ' Parameters are appended as given, with repeats kept and no check against any report
            ' definition; the real LocalReport.SetParameters replaces a parameter that has the
            ' same name, and throws for a name the report does not define.
            Parameters.AddRange(values)
        End Sub
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Public ReadOnly Property LocalReport As New LocalReport
        Private ReadOnly txtPage As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False}

        Public Sub New()
            Controls.Add(txtPage)
        End Sub

        ''' <summary>The rendered page.</summary>
        Public ReadOnly Property PageText As String
            Get
                Return txtPage.Text
            End Get
        End Property

        Public Sub RefreshReport()
            Dim page As New Text.StringBuilder(LocalReport.ReportEmbeddedResource & vbCrLf)
            For Each p In LocalReport.Parameters
                page.AppendLine(p.Name & ": " & p.Value)
            Next
            For Each source In LocalReport.DataSources
                page.AppendLine("[" & source.Name & "]")
                Dim columns = source.Value.Columns.Cast(Of DataColumn)
                page.AppendLine(String.Join(vbTab, columns.Select(Function(c) c.ColumnName)))
                For Each row As DataRow In source.Value.Rows
                    If row.RowState <> DataRowState.Deleted Then page.AppendLine(String.Join(vbTab, columns.Select(Function(c) row(c).ToString())))
                Next
            Next
            txtPage.Text = page.ToString()
        End Sub
    End Class

End Namespace
