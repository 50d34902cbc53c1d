' Stand-in for the DevExpress WinForms suite (DevExpress.DataAccess: designer-only data sources), written from this program's calls.
Imports System.ComponentModel

Namespace DevExpress.DataAccess.Sql

    Public Class SqlDataSource
        Inherits Component

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Name As String = ""
    End Class

End Namespace

Namespace DevExpress.DataAccess.Excel

    Public Class ExcelDataSource
        Inherits Component

        Public Property Name As String = ""
    End Class

End Namespace
