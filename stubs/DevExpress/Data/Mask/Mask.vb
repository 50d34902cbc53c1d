' Stand-in for the DevExpress WinForms suite (DevExpress.Data.Mask: numeric mask settings named by the editors' MaskSettings), written from this program's calls.

Namespace DevExpress.Data.Mask

    ''' <summary>Named as the MaskManagerType of numeric masks; ValueAfterDelete is one of their settings.</summary>
    Public Class NumericMaskManager
        Public Enum ValueAfterDelete
            [Default]
            ZeroThenNull
            Zero
            Null
        End Enum
    End Class

End Namespace

Namespace DevExpress.Data.Mask.Internal

    Public Class MaskSettings(Of TMaskType)
        ''' <summary>Typed settings of a numeric mask, filled through MaskSettings.Configure(Of ...Numeric)(Sub(s) ...).</summary>
        Public Class Numeric
            Public Property MaskExpression As String
            Public Property ValueType As Type
        End Class
    End Class

End Namespace
