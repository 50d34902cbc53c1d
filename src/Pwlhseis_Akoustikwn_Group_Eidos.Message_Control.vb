' Shows a small prompt that asks the user whether an export should cover only the parent list or
' also its child lists, and reports the choice back. The constructor builds a fill-docked layout
' with a question label, a two-option radio group and a blue notes label, then sizes the control
' from the main form's scaling ratios. Callers show the control, then read the selected option
' through RDG_Value, which yields "1" for parent only or "2" for parent and children.
Imports System.ComponentModel

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Imports System.Data.OleDb
Imports System.Math

Partial Public Class Pwlhseis_Akoustikwn_Group_Eidos
    Inherits DevExpress.XtraEditors.XtraForm


    Partial Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup

        Public Sub New()
            Dim layout As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}

            Question_Label1 = New DevExpress.XtraEditors.LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical}
            ' Labels with empty text take their own layout rows, spacing the question, the options
            ' and the notes apart.
            Question_Label2 = New DevExpress.XtraEditors.LabelControl With {.Text = ""}
            ' Preselecting "1", which matches the parent-only item's value, means RDG_Value
            ' returns "1" if the user never changes the selection.
            RDG_Type = New DevExpress.XtraEditors.RadioGroup With {.EditValue = "1"}
            Question_Label3 = New DevExpress.XtraEditors.LabelControl With {.Text = ""}
            Question_Label4 = New DevExpress.XtraEditors.LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}, New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}})
            ' One column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            layout.AddItem(String.Empty, Question_Label1)
            layout.AddItem(String.Empty, Question_Label2)
            layout.AddItem(" ", RDG_Type)
            layout.AddItem(String.Empty, Question_Label3)
            layout.AddItem("  ", Question_Label4)

            Controls.Add(layout)

            ' The 150 by 500 base size is scaled per axis, for example Y_Ratio 1.2 gives a height
            ' of 180, and CInt rounds any fraction to the nearest integer.
            Height = CInt(150 * My.Forms.MainForm.Y_Ratio)
            Width = CInt(500 * My.Forms.MainForm.X_Ratio)
        End Sub

        Public ReadOnly Property RDG_Value As String
            Get
                ' Item values are strings, so ToString returns "1" or "2" unchanged.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class

End Class
