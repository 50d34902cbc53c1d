' Saves the layout of every banded grid view when the form closes, and defines a small user
' control that asks whether an export covers only the parent list or also its child lists. On
' closing, each view in the grid's view collection is written to a byte array and passed to
' Save_Grid_Layout under the form name and view name, then the form is disposed. The control
' builds its labels and radio group in its constructor and exposes the chosen option through
' RDG_Value.
Imports System.IO
Partial Public Class Esoda_Eksoda
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Esoda_Eksoda_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Αποθήκευση Grid Layout
        For Each View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
            ' The Try sits inside the loop, so a failure on one view shows a message and the
            ' remaining views are still saved.
            Try
                Dim memoryStream As New MemoryStream()
                View.SaveLayoutToStream(memoryStream)
                ' ToArray copies the whole stream buffer whatever the stream position, so the
                ' complete serialized layout is stored.
                Save_Grid_Layout(Name, View.Name, memoryStream.ToArray)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Eidh_Apothikhs_FormClosing). // Αδύνατη αποθήκευση View Layout [" & View.Name & "]" & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next

        ' Dispose runs only after every view has been attempted, whether or not any save failed.
        Me.Dispose()
    End Sub

    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup

        Sub New()
            'Dock Style
            Dim Panel_Control As New DevExpress.XtraLayout.LayoutControl With {
                .Dock = DockStyle.Fill
            }
            '
            'Question_Label1
            '
            Question_Label1 = New DevExpress.XtraEditors.LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
            }
            '
            'Question_Label2
            '
            Question_Label2 = New DevExpress.XtraEditors.LabelControl With {
                .Text = ""
            }
            '
            'RDG_Type
            '
            RDG_Type = New DevExpress.XtraEditors.RadioGroup With {
                .EditValue = "1"
            }
            '
            'Question_Label3
            '
            Question_Label3 = New DevExpress.XtraEditors.LabelControl With {
                .Text = ""
            }
            '
            'Question_Label4
            '
            Question_Label4 = New DevExpress.XtraEditors.LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine &
                        "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical,
                .ForeColor = Color.Blue
            }
            '
            'RDG_Type.Properties
            '
            Dim RadioGroupItem1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }
            Dim RadioGroupItem2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }
            ' Item values "1" and "2" match the initial EditValue "1", so the parent-only option
            ' starts selected.
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {RadioGroupItem1, RadioGroupItem2})
            RDG_Type.Properties.Columns = 1

            ' Layout items stack in the order they are added, so the question comes first, then
            ' the options, then the blue notes.
            Panel_Control.AddItem(String.Empty, Question_Label1)
            Panel_Control.AddItem(String.Empty, Question_Label2)
            Panel_Control.AddItem(" ", RDG_Type)
            Panel_Control.AddItem(String.Empty, Question_Label3)
            Panel_Control.AddItem("  ", Question_Label4)

            Me.Controls.Add(Panel_Control)

            ' The base size of 500 by 150 is scaled by the main form's ratios; for example, a
            ' Y_Ratio of 1.2 gives a height of 180.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)

        End Sub

        Public ReadOnly Property RDG_Value As String
            Get
                ' Returns the Value of the selected radio item: "1" for the parent list only, or
                ' "2" for the parent and its expanded child lists.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

    End Class

End Class
