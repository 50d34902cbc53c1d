' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors: GridLookUpEdit and its repository item), written from this program's calls.
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemGridLookUpEditBase
        Inherits RepositoryItemLookUpEditBase
        Private fView As DevExpress.XtraGrid.Views.Base.ColumnView

        ''' <summary>The grid view of the popup (its columns are the data source's fields).</summary>
        Public Property PopupView As DevExpress.XtraGrid.Views.Base.ColumnView
            Get
                If fView Is Nothing Then fView = New DevExpress.XtraGrid.Views.Grid.GridView()
                Return fView
            End Get
            Set(value As DevExpress.XtraGrid.Views.Base.ColumnView)
                fView = value
            End Set
        End Property

        Public Sub PopulateViewColumns()
            PopupView.PopulateColumns(DataSource)
        End Sub
    End Class

    Public Class RepositoryItemGridLookUpEdit
        Inherits RepositoryItemGridLookUpEditBase

        Public ReadOnly Property View As DevExpress.XtraGrid.Views.Grid.GridView
            Get
                Return TryCast(PopupView, DevExpress.XtraGrid.Views.Grid.GridView)
            End Get
        End Property

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New GridLookUpEdit()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Class GridLookUpEditBase
        Inherits LookUpEditBase

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemGridLookUpEditBase()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemGridLookUpEditBase
            Get
                Return CType(MyBase.Properties, RepositoryItemGridLookUpEditBase)
            End Get
        End Property
    End Class

    ''' <summary>A lookup whose popup is a grid view; here the rows are listed like a LookUpEdit's.</summary>
    Public Class GridLookUpEdit
        Inherits GridLookUpEditBase

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemGridLookUpEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemGridLookUpEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemGridLookUpEdit)
            End Get
        End Property
    End Class

End Namespace
