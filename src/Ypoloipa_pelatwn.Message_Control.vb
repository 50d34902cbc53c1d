' Builds a small panel asking whether an export should cover only the parent list or the parent
' list together with its child lists. The constructor creates the labels and a two-option radio
' group, stacks them in a docked layout control and sizes the panel. A caller places the panel,
' for example in a dialog, and afterwards reads RDG_Value to learn the choice.
Partial Class Ypoloipa_pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

    Partial Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl
        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup()
        Sub New()
            Dim LayoutControl1 = New DevExpress.XtraLayout.LayoutControl With {
                .Dock = System.Windows.Forms.DockStyle.Fill
            }
            Question_Label1 = New DevExpress.XtraEditors.LabelControl() With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
            }
            Question_Label2 = New DevExpress.XtraEditors.LabelControl() With {
                .Text = ""
            }
            ' Starting EditValue at "1" preselects the parent-only option, so RDG_Value has a
            ' value even if the user never clicks.
            Dim RDG_Type_ As New DevExpress.XtraEditors.RadioGroup With {.EditValue = "1"}
            RDG_Type = RDG_Type_
            Question_Label3 = New DevExpress.XtraEditors.LabelControl() With {
                .Text = ""
            }
            ' Notes in blue: child lists are exported only where expanded, and a single child list
            ' can be exported by maximizing it.
            Dim Question_Label4_ As New DevExpress.XtraEditors.LabelControl() With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf &
                        "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
            }
            Question_Label4_.ForeColor = System.Drawing.Color.Blue
            Question_Label4 = Question_Label4_
            ' The item values "1" and "2" are the exact strings RDG_Value returns, so callers must
            ' compare against these.
            Dim gdr_Parent As New DevExpress.XtraEditors.Controls.RadioGroupItem() With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }
            Dim gdr_Childreen As New DevExpress.XtraEditors.Controls.RadioGroupItem() With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {gdr_Parent, gdr_Childreen})
            RDG_Type.Properties.Columns = 1


            ' Items stack top to bottom in call order, with captions left empty or blank.
            LayoutControl1.AddItem(String.Empty, Question_Label1)
            LayoutControl1.AddItem(String.Empty, Question_Label2)
            LayoutControl1.AddItem(" ", RDG_Type)
            LayoutControl1.AddItem(String.Empty, Question_Label3)
            LayoutControl1.AddItem("  ", Question_Label4)
            Me.Controls.Add(LayoutControl1)
            ' Base size 500 by 150 is scaled by MainForm ratios, e.g. Y_Ratio 1.2 gives height
            ' 180.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)
        End Sub
        Public ReadOnly Property RDG_Value As String
            Get
                ' Returns "1" for parent only or "2" for parent and children.
                RDG_Value = RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class
End Class
