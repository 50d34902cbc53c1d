' Stand-in for the DevExpress WinForms suite (DevExpress.Export: export and clipboard settings), written from this program's calls.

Namespace DevExpress.Export

    Public Enum ExportType
        [Default]
        DataAware
        WYSIWYG
    End Enum

    Public Enum ClipboardMode
        [Default]
        PlainText
        Formatted
        ''' <summary>Named by the program; treated as PlainText.</summary>
        Plain
    End Enum

    Public Enum PasteMode
        [Default]
        Update
        Append
    End Enum

    ''' <summary>Process-wide export settings. DataAware exports the master rows only; WYSIWYG also exports detail rows when the view's OptionsPrint.PrintDetails is on.</summary>
    Public NotInheritable Class ExportSettings
        Private Sub New()
        End Sub
        Public Shared Property DefaultExportType As ExportType = ExportType.Default
    End Class

End Namespace
