' Stand-in for the DevExpress WinForms suite (DevExpress.XtraRichEdit.UI: RichEditBarController), written from this program's calls.
Imports System.ComponentModel

Namespace DevExpress.XtraRichEdit.UI

    ''' <summary>Links rich-edit bar items to a RichEditControl; here it only holds the items and the control.</summary>
    Public Class RichEditBarController
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Control As RichEditControl

        Public ReadOnly Property BarItems As New List(Of DevExpress.XtraBars.BarItem)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
