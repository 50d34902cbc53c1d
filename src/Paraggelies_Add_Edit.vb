' Designer-generated partial DevExpress XtraForm class declaring a public Boolean flag and
' integer, plus private decimal and integer fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Dim fields are private, so all parts of this partial class can use them but other classes
    ''' cannot.
    ''' </summary>
    Dim Kat1_Pososto As Decimal
    Dim Kat2_Pososto As Decimal
    Dim Kat1_Max_Poso As Decimal
    Dim Kat2_Max_Poso As Decimal
    Dim Pososto_Ypologismou As Decimal
    Dim Max_Poso_Ypologismou As Decimal
    Dim On_Row_Edit_AA As Integer
End Class
