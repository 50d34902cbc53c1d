' Stand-in for the DevExpress WinForms suite (DevExpress.XtraPrinting: export options), written from this program's calls.

Namespace DevExpress.XtraPrinting

    Public Enum DocxExportMode
        SingleFile
        SingleFilePageByPage
    End Enum

    Public Class ExportOptionsBase
        Public Property SheetName As String = "Sheet"
    End Class

    Public Class XlsxExportOptions
        Inherits ExportOptionsBase
    End Class

    ''' <summary>Extended xlsx options; ExportType overrides ExportSettings.DefaultExportType for one export.</summary>
    Public Class XlsxExportOptionsEx
        Inherits XlsxExportOptions
        Public Property ExportType As DevExpress.Export.ExportType = DevExpress.Export.ExportType.Default
        Public Property AllowSortingAndFiltering As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
    End Class

    Public Class DocxExportOptions
        Inherits ExportOptionsBase
        Public Property ExportMode As DocxExportMode = DocxExportMode.SingleFile
        Public Property KeepRowHeight As Boolean
    End Class

End Namespace
