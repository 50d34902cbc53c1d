' Stand-in for the DevExpress WinForms suite (DevExpress.XtraReports.ReportGeneration: a report from a grid view), written from this program's calls.
Imports DevExpress.XtraReports.UI

Namespace DevExpress.XtraReports.ReportGeneration

    Public Class ReportGenerationOptions
        Public Property PrintVerticalLines As DevExpress.Utils.DefaultBoolean
        Public Property PrintHorizontalLines As DevExpress.Utils.DefaultBoolean
    End Class

    Public NotInheritable Class ReportGenerator
        Private Sub New()
        End Sub

        ''' <summary>A report over the view's data source with the view's visible columns, in their visible order.</summary>
        Public Shared Function GenerateReport(view As Object, options As ReportGenerationOptions) As XtraReport
            Dim rep As New XtraReport()
            If view Is Nothing Then Return rep
            Try
                rep.DataSource = view.DataSource
                If rep.DataSource Is Nothing Then rep.DataSource = view.GridControl.DataSource
            Catch
            End Try
            Try
                Dim cols As New List(Of Tuple(Of Integer, String, String))
                For Each c In view.Columns
                    If CBool(c.Visible) AndAlso CStr(c.FieldName) <> "" Then
                        Dim caption As String = CStr(c.Caption)
                        cols.Add(Tuple.Create(CInt(c.VisibleIndex), CStr(c.FieldName), If(String.IsNullOrEmpty(caption), CStr(c.FieldName), caption)))
                    End If
                Next
                For Each c In cols.OrderBy(Function(t) t.Item1)
                    rep.Columns.Add(New KeyValuePair(Of String, String)(c.Item2, c.Item3))
                Next
            Catch
            End Try
            Return rep
        End Function
    End Class

End Namespace
