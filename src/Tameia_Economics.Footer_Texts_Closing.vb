' Part of the Tameia_Economics form that fills in the running balance of each grid row and the
' three balance texts in the footer, saves every grid view's layout when the form closes, and
' defines a small control asking whether an export covers only the parent list or the child lists
' too. The footer routine reads the starting balance from the first row, rewrites the balance
' column row by row, then takes period figures from the "Χρέωση" and "Πίστωση" column summaries.
' The closing handler stores each layout under the form name and view name before disposing the
' form.
Imports SelteVel_ERP_Manager.Data_Handler
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports System.IO
Imports System.Net.Mail

Partial Public Class Tameia_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Fr_Updates_Footer_Texts()

        ' With no bound data or no rows, all three footer texts show zero and no row balances are
        ' rewritten.
        If (GV_List.DataSource Is Nothing OrElse GV_List.RowCount <= 0) Then

            TLS_Item_Ypoloipo_Apo_Metafora.Text = "0,00 €"
            TLS_Item_Ypoloipo_Periodou.Text = "0,00 €"
            TLS_Item_Ypoloipo_Synoliko.Text = "0,00 €"

            Exit Sub
        Else
            Try

                ' The starting balance is used only when the first row's "Τύπος" marks a
                ' carried-forward balance, taken from that row's own "Προοδευτικό Υπόλοιπο";
                ' otherwise it starts at 0.
                Dim Ypoloipo_Apo_Metafora As Double = If(GV_List.GetRowCellValue(0, "Τύπος").ToString = "Υπόλοιπο Από Μεταφορά", CDbl(GV_List.GetRowCellValue(0, "Προοδευτικό Υπόλοιπο")), 0)

                Dim tmp_Ypoloipo_Periodou As Double = Ypoloipo_Apo_Metafora

                ' Starting at row 1 when a carried-forward row exists keeps its amount from being
                ' added twice. Example: start 100, row with Χρέωση 50 and Πίστωση 20 gets 130.
                For i = If(GV_List.GetRowCellValue(0, "Τύπος").ToString = "Υπόλοιπο Από Μεταφορά", 1, 0) To GV_List.RowCount - 1
                    tmp_Ypoloipo_Periodou = tmp_Ypoloipo_Periodou + CDbl(GV_List.GetRowCellValue(i, "Χρέωση")) - CDbl(GV_List.GetRowCellValue(i, "Πίστωση"))
                    GV_List.SetRowCellValue(i, "Προοδευτικό Υπόλοιπο", tmp_Ypoloipo_Periodou)
                Next

                TLS_Item_Ypoloipo_Apo_Metafora.Text = Ypoloipo_Apo_Metafora.ToString("N2") & " €"
                ' The period and total figures come from the column summaries, not from the loop,
                ' so both summary items must exist and hold values. Example: start 100, summaries
                ' 300 and 120 give period 180 and total 280.
                TLS_Item_Ypoloipo_Periodou.Text = (CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) - CDbl(GV_List.Columns("Πίστωση").SummaryItem.SummaryValue)).ToString("N2") & " €"
                TLS_Item_Ypoloipo_Synoliko.Text = (Ypoloipo_Apo_Metafora + CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) - CDbl(GV_List.Columns("Πίστωση").SummaryItem.SummaryValue)).ToString("N2") & " €"

            Catch ex As Exception
                ' Any failure, such as a null cell reaching ToString or a value CDbl cannot
                ' convert, leaves dashes in the footer and shows the error.
                TLS_Item_Ypoloipo_Apo_Metafora.Text = "- €"
                TLS_Item_Ypoloipo_Periodou.Text = "- €"
                TLS_Item_Ypoloipo_Synoliko.Text = "- €"
                XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Updates_Footer_Texts)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

#Region "Form Events - Ανανέωση Κουμπιών Αποθήκευσης Διάταξης Πλέγματος"

    Private Sub Tameia_Economics_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        For Each Gview In Grid_List.ViewCollection
            Try

                Dim Memstr As New MemoryStream()
                ' TryCast gives Nothing for a view that is not banded, so the call throws. The
                ' empty Catch then skips that view, and the loop goes on to the rest.
                TryCast(Gview, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(Memstr)

                Save_Grid_Layout(Me.Name, TryCast(Gview, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, Memstr.ToArray())
            Catch ex As Exception

            End Try
        Next

        ' The form is disposed here, after all layouts are saved.
        Me.Dispose()
    End Sub

#End Region

#Region "Export Question Message Classes"

    ''' <summary>
    ''' Content for the export question: an explanatory label, a two-choice radio group and a note,
    ''' stacked in a layout control that fills the control.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public Sub New()
            Dim layoutCtrl As New LayoutControl() With {.Dock = DockStyle.Fill}

            Question_Label1 = New LabelControl() With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Default}

            Question_Label2 = New LabelControl() With {.Text = ""}

            Dim CB_RDG_LoadType As New RadioGroup
            ' The default "1" matches the value of the "Γονική Λίστα" item added below.
            CB_RDG_LoadType.EditValue = "1"
            RDG_Type = CB_RDG_LoadType

            Question_Label3 = New LabelControl() With {.Text = ""}

            Question_Label4 = New LabelControl() With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine _
                                                            & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Default, .ForeColor = Color.Blue}

            Dim RadioButtonItem1 As New RadioGroupItem() With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim RadioButtonItem2 As New RadioGroupItem() With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {RadioButtonItem1, RadioButtonItem2})
            RDG_Type.Properties.Columns = 1

            layoutCtrl.AddItem(String.Empty, Question_Label1)
            layoutCtrl.AddItem(String.Empty, Question_Label2)
            layoutCtrl.AddItem(" ", RDG_Type)
            layoutCtrl.AddItem(String.Empty, Question_Label3)
            layoutCtrl.AddItem("  ", Question_Label4)

            Me.Controls.Add(layoutCtrl)

            ' The size is scaled by the main form's X and Y ratios.
            Me.Height = CInt(150 * My.Forms.MainForm.Y_Ratio)
            Me.Width = CInt(500 * My.Forms.MainForm.X_Ratio)
        End Sub

        Public ReadOnly Property RDG_Value As String
            Get
                ' Returns the selected item's Value, which is "1" for the parent list only or "2"
                ' for the parent and child lists.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class

#End Region

End Class
