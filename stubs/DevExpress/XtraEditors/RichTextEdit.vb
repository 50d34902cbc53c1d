' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors: RepositoryItemRichTextEdit, the HTML/RTF cell editor), written from this program's calls.
Imports System.Text.RegularExpressions

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Settings of a rich-text cell; cells show the document's plain text, editing is a plain memo.</summary>
    Public Class RepositoryItemRichTextEdit
        Inherits RepositoryItem

        Public Property DocumentFormat As DevExpress.XtraRichEdit.DocumentFormat
        Public ReadOnly Property OptionsExport As New DevExpress.XtraRichEdit.Export.RichTextEditDocumentExportOptions()
        Public Property ShowCaretInReadOnly As Boolean = True

        Public Overrides Function GetDisplayText(editValue As Object) As String
            If editValue Is Nothing OrElse TypeOf editValue Is DBNull Then Return NullText
            Dim s = Convert.ToString(editValue)
            If s.TrimStart().StartsWith("{\rtf", StringComparison.Ordinal) Then
                s = Regex.Replace(s, "\\[a-z]+-?\d* ?|[{}]", "")
            Else
                s = Regex.Replace(s, "<(script|style)[^>]*>.*?</\1>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "<br\s*/?>|</p>|</div>", vbLf, RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "<[^>]+>", "")
                s = System.Net.WebUtility.HtmlDecode(s)
            End If
            Return s.Trim()
        End Function

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New MemoEdit()
        End Function
    End Class

End Namespace
