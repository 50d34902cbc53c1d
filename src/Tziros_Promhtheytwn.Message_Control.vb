' Builds a small prompt control, nested in the form, that asks whether an export should cover only
' the parent list or the parent together with its child lists. The constructor places a question,
' a two-option radio group and a blue note inside a docked layout, and RDG_Value exposes the
' selected option.
Partial Public Class Tziros_Promhtheytwn
    Inherits DevExpress.XtraEditors.XtraForm

    Partial Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        Private ReadOnly Question_Label1 As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label2 As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label3 As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label4 As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl()
        ''' <summary>
        ''' Yields "1" for the parent-only option and "2" for the parent plus child lists, because
        ''' those are the item values set in the constructor; "1" is preselected.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString()
            End Get
        End Property
        Private ReadOnly RDG_Type As DevExpress.XtraEditors.RadioGroup = New DevExpress.XtraEditors.RadioGroup()
        Public Sub New()
            Dim LayoutControl As DevExpress.XtraLayout.LayoutControl = New DevExpress.XtraLayout.LayoutControl() With {.Dock = System.Windows.Forms.DockStyle.Fill}

            ' Vertical auto-size lets the long question wrap to the layout width and grow taller
            ' instead of widening the control.
            Question_Label1 = New DevExpress.XtraEditors.LabelControl() With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical}
            ' Labels with empty text serve as spacer rows in the layout.
            Question_Label2 = New DevExpress.XtraEditors.LabelControl() With {.Text = ""}
            Dim TypeGroup As DevExpress.XtraEditors.RadioGroup = New DevExpress.XtraEditors.RadioGroup() With {.EditValue = "1"}

            RDG_Type = TypeGroup
            Question_Label3 = New DevExpress.XtraEditors.LabelControl() With {.Text = ""}
            Dim InfoLabel As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl() With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical}

            InfoLabel.ForeColor = System.Drawing.Color.Blue
            Question_Label4 = InfoLabel
            Dim ParentListItem As DevExpress.XtraEditors.Controls.RadioGroupItem = New DevExpress.XtraEditors.Controls.RadioGroupItem() With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim ChildListsItem As DevExpress.XtraEditors.Controls.RadioGroupItem = New DevExpress.XtraEditors.Controls.RadioGroupItem() With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}


            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {ParentListItem, ChildListsItem})
            ' A single column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            ' Items are added in display order, from top to bottom.
            LayoutControl.AddItem(String.Empty, Question_Label1)
            LayoutControl.AddItem(String.Empty, Question_Label2)
            LayoutControl.AddItem(" ", RDG_Type)
            LayoutControl.AddItem(String.Empty, Question_Label3)
            LayoutControl.AddItem("  ", Question_Label4)

            Me.Controls.Add(LayoutControl)

            ' The base size of 150 by 500 is scaled by the main form ratios; with both ratios at
            ' 1.5 the control becomes 225 by 750.
            Me.Height = CType(30 * 5 * MainForm.Y_Ratio, Integer)
            Me.Width = CType(100 * 5 * MainForm.X_Ratio, Integer)

        End Sub

    End Class

End Class
