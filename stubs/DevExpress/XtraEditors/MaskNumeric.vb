' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.Mask: the typed numeric mask settings), written from this program's calls.

Namespace DevExpress.XtraEditors.Mask

    Partial Public Class MaskSettings
        ''' <summary>Numeric mask settings for Configure(Of MaskSettings.Numeric).</summary>
        Public Class Numeric
            Inherits DevExpress.Data.Mask.Internal.MaskSettings(Of MaskType).Numeric
        End Class
    End Class

End Namespace
