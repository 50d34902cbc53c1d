' Builds a small prompt panel, nested in the Timologhsh_EOPYY form, that asks whether an export
' should cover only the parent list or the parent together with its child lists. The constructor
' places the labels and a two-option radio group in a fill-docked layout. A caller then reads the
' choice through RDG_Value as "1" or "2".
Imports DevExpress.Data.Linq.Helpers
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout
Imports SelteVel_ERP_Manager.CreateDocClass
Imports SelteVel_ERP_Manager.HelperClass
Imports SelteVel_ERP_Manager.LicentiaClass
Imports SelteVel_ERP_Manager.MessageDialog
Imports DevExpress.Data.Helpers
Imports System.ComponentModel
Imports DevExpress.DataAccess.Native.ExpressionEditor
Imports System.IO.File
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting.Native.Lines

Partial Public Class Timologhsh_EOPYY
    Inherits XtraForm

    Partial Public Class MessageControl
        Inherits XtraUserControl
        ReadOnly Question_Label1 As New LabelControl
        ReadOnly Question_Label2 As New LabelControl
        ReadOnly Question_Label3 As New LabelControl
        ReadOnly Question_Label4 As New LabelControl
        ReadOnly RDG_Type As New RadioGroup
        ''' <summary>
        ''' Returns the chosen item's Value string, so the result is "1" for the parent list alone
        ''' or "2" for parent and child lists.
        ''' </summary>
        ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
        Public Sub New()
            Dim HostLayout As New LayoutControl With {.Dock = DockStyle.Fill}
            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            ' Question_Label2 and Question_Label3 have empty text and sit above and below the
            ' radio group as spacers.
            Question_Label2 = New LabelControl With {.Text = ""}
            ' Seeding "1", which matches rdi1's value, preselects the parent-only option, so
            ' RDG_Value returns "1" even if the user never clicks.
            RDG_Type = New RadioGroup With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {.Text = ""}
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf, .ForeColor = Color.Blue, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            Dim rdi1 As New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim rdi2 As New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {rdi1, rdi2})
            ' One column stacks the two options vertically, one per row.
            RDG_Type.Properties.Columns = 1
            HostLayout.AddItem(String.Empty, Question_Label1)
            HostLayout.AddItem(String.Empty, Question_Label2)
            HostLayout.AddItem(" ", RDG_Type)
            HostLayout.AddItem(String.Empty, Question_Label3)
            HostLayout.AddItem("  ", Question_Label4)
            Controls.Add(HostLayout)
            ' Scales the base 500x150 size by the main form's ratios, so a ratio of 1.2 on both
            ' axes gives 180 high and 600 wide.
            Height = CInt(150 * MainForm.Y_Ratio)
            Width = CInt(500 * MainForm.X_Ratio)
        End Sub
    End Class
End Class
