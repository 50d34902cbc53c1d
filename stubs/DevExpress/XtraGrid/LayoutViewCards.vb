' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid.Views.Layout: card template and fields), written from this program's calls.
' The card template only holds the designer's settings; the stand-in LayoutView shows its rows as a table.

Namespace DevExpress.XtraGrid.Views.Layout

    Public Class LayoutViewCard
        Inherits DevExpress.XtraLayout.LayoutControlGroup
    End Class

    Public Class LayoutViewField
        Inherits DevExpress.XtraLayout.LayoutControlItem
        Public Property EditorPreferredWidth As Integer
        Public Property ContentHorzAlignment As DevExpress.Utils.HorzAlignment
    End Class

    Partial Public Class LayoutView
        Public Property TemplateCard As LayoutViewCard
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns
    Partial Public Class LayoutViewColumn
        Public Property LayoutViewField As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    End Class
End Namespace
