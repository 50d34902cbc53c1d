' On closing, the form clears its find and row-filter toggles, saves each banded grid view's
' layout as a byte array keyed by the form name and view name, then disposes itself. The nested
' user control lays out a question, a two-option radio group and notes, and reports the chosen
' option as "1" or "2" through RDG_Value.
Imports System.ComponentModel
Imports System.IO

Partial Public Class Telos_Etoimothtas
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Telos_Etoimothtas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' ViewCollection holds the grid's main view and any detail views created from it, so each
        ' one gets its own saved layout.
        For Each VIEW In Grid_List.ViewCollection

            ' A view that is not a BandedGridView makes TryCast return Nothing, so the call throws
            ' and the empty Catch skips that view; other save failures are skipped the same way.
            Try

                ' A new stream per view keeps each byte array limited to that one view's layout.
                Dim MS As New MemoryStream

                TryCast(VIEW, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(MS)

                ' ToArray hands over only the bytes written, not the stream's whole internal buffer.
                Save_Grid_Layout(Me.Name, TryCast(VIEW, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, MS.ToArray())

            Catch ex As Exception
            End Try
        Next

        ' Dispose comes only after every view has been saved.
        Me.Dispose()

    End Sub

    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl
        ''' <summary>
        ''' The constructor replaces these initializer instances, which ReadOnly allows there; only
        ''' the constructor's instances reach the layout.
        ''' </summary>
        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup
        Public Sub New()
            Dim LayoutControl1 = New DevExpress.XtraLayout.LayoutControl() With {.Dock = DockStyle.Fill}
            Question_Label1 = New DevExpress.XtraEditors.LabelControl() With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" + vbNewLine, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical}
            Question_Label2 = New DevExpress.XtraEditors.LabelControl() With {.Text = ""}
            ' Preselecting "1" makes RDG_Value return "1" until the user picks the other item.
            RDG_Type = New DevExpress.XtraEditors.RadioGroup With {.EditValue = "1"}
            Question_Label3 = New DevExpress.XtraEditors.LabelControl() With {.Text = ""}
            Question_Label4 = New DevExpress.XtraEditors.LabelControl() With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." + vbNewLine + "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." + vbNewLine, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}
            Dim RG4 = New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα",
                    .Value = "1"}
            Dim RG5 = New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες",
                    .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {RG4, RG5}) ' Προσθήκη του έτοιμου RG μου στο τέλος
            RDG_Type.Properties.Columns = 1
            LayoutControl1.AddItem(String.Empty, Question_Label1)
            LayoutControl1.AddItem(String.Empty, Question_Label2)
            LayoutControl1.AddItem(" ", RDG_Type)
            LayoutControl1.AddItem(String.Empty, Question_Label3)
            LayoutControl1.AddItem("  ", Question_Label4)
            Controls.Add(LayoutControl1)
            ' The size scales with MainForm's ratios: with Y_Ratio 1.2 the height is CInt(180) =
            ' 180.
            Height = CInt(150 * MainForm.Y_Ratio)
            Width = CInt(500 * MainForm.X_Ratio)
        End Sub

        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class
End Class
