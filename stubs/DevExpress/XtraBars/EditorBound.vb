' Stand-in for the DevExpress WinForms suite (DevExpress.XtraBars members typed with the editors part's types), written from this program's calls.
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Partial Public Class BarEditItem
        ''' <summary>The repository item whose editor this item hosts.</summary>
        Public Property Edit As RepositoryItem
            Get
                Return TryCast(EditObject, RepositoryItem)
            End Get
            Set(value As RepositoryItem)
                EditObject = value
            End Set
        End Property
    End Class

    Partial Public Class PopupControlContainer
        Public Shadows Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Partial Public Class RibbonControl
        ''' <summary>Repository items of the ribbon's edit items (kept for reference).</summary>
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection()
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon.Internal

    ''' <summary>The ribbon's search box editor settings.</summary>
    Public Class RepositoryItemRibbonSearchEdit
        Inherits RepositoryItemButtonEdit
    End Class

End Namespace
