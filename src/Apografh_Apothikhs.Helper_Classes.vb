' Adds two helpers to the form: a read-only property giving the message control's radio-group
' value as text, and a small holder that pairs a grid row handle with a column name and an MK
' string.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports MySql.Data.MySqlClient
Partial Public Class Apografh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    Partial Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl
        Public ReadOnly Property RDG_Value As String
            Get
                ' If RDG_Type has no value, EditValue is Nothing and ToString raises a
                ' NullReferenceException.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class

    Public Class CellInfo
        Public RowHandle As Integer
        Public Col_Name As String
        Public MK As String
        ''' <summary>
        ''' Stores the arguments unchanged, without checking them.
        ''' </summary>
        Public Sub New(ByVal RowHandle As Integer, ByVal Col_Name As String, ByVal MK As String)
            Me.RowHandle = RowHandle
            Me.Col_Name = Col_Name
            Me.MK = MK
        End Sub
    End Class
End Class
