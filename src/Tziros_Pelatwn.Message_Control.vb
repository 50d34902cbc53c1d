' Builds a small panel that asks whether an export should cover only the parent list or the parent
' and all child lists. The constructor stacks the labels and a two-option radio group in a layout
' control and sizes the panel by MainForm's ratios. Callers read the chosen option through
' RDG_Value.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class Tziros_Pelatwn
    Inherits XtraForm


    Public Class MessageControl : Inherits XtraUserControl


        Private ReadOnly Question_Label1 As New LabelControl

        Private ReadOnly Question_Label2 As New LabelControl

        Private ReadOnly Question_Label3 As New LabelControl

        Private ReadOnly Question_Label4 As New LabelControl

        Private ReadOnly RDG_Type As New RadioGroup

        Public Sub New()
            Dim layout As New DevExpress.XtraLayout.LayoutControl With {
            .Dock = DockStyle.Fill
            }
            Question_Label1 = New LabelControl With {
            .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf,
            .AutoSizeMode = LabelAutoSizeMode.Vertical
            }
            Question_Label2 = New LabelControl With {
            .Text = ""
            }

            ' Starting at "1" preselects the parent-only option, so RDG_Value has a value even if
            ' the user never clicks.
            Dim typeGroup As New RadioGroup With {
            .EditValue = "1"
            }

            RDG_Type = typeGroup
            Question_Label3 = New LabelControl With {
            .Text = ""
            }

            Question_Label4 = New LabelControl With {
            .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf,
             .AutoSizeMode = LabelAutoSizeMode.Vertical,
             .ForeColor = Color.Blue
          }
            ' The item values are the strings "1" (parent list) and "2" (parent and child lists),
            ' and they are what RDG_Value hands back.
            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {
                                                   New RadioGroupItem() With {.Description = "Γονική Λίστα", .Value = "1"},
                                                   New RadioGroupItem() With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}})
            ' One column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            ' Items are added top to bottom in this order; the empty labels 2 and 3 only add
            ' spacing around the radio group.
            layout.AddItem(String.Empty, Question_Label1)
            layout.AddItem(String.Empty, Question_Label2)
            layout.AddItem(" ", RDG_Type)
            layout.AddItem(String.Empty, Question_Label3)
            layout.AddItem("  ", Question_Label4)

            Me.Controls.Add(layout)
            ' Base size 500×150 is scaled by the ratios, e.g. a Y_Ratio of 1.5 gives a height of
            ' 225.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)
        End Sub

        Public ReadOnly Property RDG_Value As String
            Get
                ' Yields "1" or "2", the Value of the selected item.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property


    End Class

End Class
