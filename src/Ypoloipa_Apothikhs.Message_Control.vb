' Builds a small user control, nested in the Ypoloipa_Apothikhs form, that asks in Greek whether
' an export should cover only the parent list or the parent list together with its child lists.
' The constructor creates the labels and a two-option radio group, stacks them in a docked
' LayoutControl, and sizes the control by the main form's X_Ratio and Y_Ratio. Callers read the
' chosen option through RDG_Value, which gives "1" for the parent only and "2" for the parent and
' its children.
Partial Class Ypoloipa_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    Partial Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup

        Sub New()

            Dim LayoutControl1 As New DevExpress.XtraLayout.LayoutControl
            LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill

            Question_Label1 = New DevExpress.XtraEditors.LabelControl
            With Question_Label1
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
            End With

            Question_Label2 = New DevExpress.XtraEditors.LabelControl
            With Question_Label2
                .Text = ""
            End With

            RDG_Type = New DevExpress.XtraEditors.RadioGroup
            With RDG_Type
                ' Starting on "1" gives RDG_Value a value before the user picks anything, and it
                ' matches the Value of the first option added below.
                .EditValue = "1"
            End With

            Question_Label3 = New DevExpress.XtraEditors.LabelControl
            With Question_Label3
                .Text = ""
            End With

            Question_Label4 = New DevExpress.XtraEditors.LabelControl
            With Question_Label4
                ' Notes that child lists are exported only if they are expanded, and that a single
                ' child list can be exported by maximizing it.
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
                .ForeColor = System.Drawing.Color.Blue
            End With

            Dim itm1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim itm2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange({itm1, itm2})
            RDG_Type.Properties.Columns = 1

            ' The layout stacks items top to bottom in the order they are added, so this sequence
            ' sets the order of the question, the options and the notes.
            LayoutControl1.AddItem(String.Empty, Question_Label1)
            LayoutControl1.AddItem(String.Empty, Question_Label2)
            LayoutControl1.AddItem(" ", RDG_Type)
            LayoutControl1.AddItem(String.Empty, Question_Label3)
            LayoutControl1.AddItem("  ", Question_Label4)

            Controls.Add(LayoutControl1)
            ' Scales the base size of 500 by 150 by the main form's ratios; for example, a Y_Ratio
            ' of 1.2 gives a height of 180.
            Me.Height = CInt(150.0 * My.Forms.MainForm.Y_Ratio)
            Me.Width = CInt(500.0 * My.Forms.MainForm.X_Ratio)
        End Sub
        Public ReadOnly Property RDG_Value As String
            Get
                ' Returns the Value string of the selected option, "1" or "2".
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class

End Class
