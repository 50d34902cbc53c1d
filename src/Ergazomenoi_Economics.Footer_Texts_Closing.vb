' Shows the running and total balances of a debit/credit grid in footer items, gates export
' buttons, saves grid layouts when the form closes, and provides a small control that asks how
' widely to export. Fr_Updates_Footer_Texts walks the grid rows to rewrite the "Προοδευτικό
' Υπόλοιπο" column, then fills three footer texts from the opening balance and the column
' summaries. On closing, each view's layout is serialized and handed to Save_Grid_Layout.
' MessageControl exposes the chosen export scope through RDG_Value.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout

Partial Public Class Ergazomenoi_Economics
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Methods"

    Private Sub Fr_Updates_Footer_Texts()
        ' With no data source or no rows, all three footer texts show zero and no balance is
        ' computed.
        If GV_List.DataSource Is Nothing OrElse GV_List.RowCount <= 0 Then
            TLS_Item_Ypoloipo_Apo_Metafora.Text = "0,00 €"
            TLS_Item_Ypoloipo_Periodou.Text = "0,00 €"
            TLS_Item_Ypoloipo_Synoliko.Text = "0,00 €"
            Exit Sub
        End If

        Try

            ' The first row counts as an opening balance only when its "Τύπος" is "Υπόλοιπο Από
            ' Μεταφορά"; its running balance is then used as the starting value, otherwise the
            ' start is 0.
            Dim Apo_Metaforas_Ypoloipo As Decimal = If(GV_List.GetRowCellValue(0, "Τύπος").ToString = "Υπόλοιπο Από Μεταφορά",
                                        CDec(GV_List.GetRowCellValue(0, "Προοδευτικό Υπόλοιπο")), 0D)

            Dim Old_Value As Decimal = Apo_Metaforas_Ypoloipo

            ' That opening row is skipped so its amounts are not added a second time.
            Dim StartIndex As Int32 = If(GV_List.GetRowCellValue(0, "Τύπος").ToString = "Υπόλοιπο Από Μεταφορά", 1, 0)

            For i As Int32 = StartIndex To GV_List.RowCount - 1
                ' Each row adds its charge and subtracts its credit, for example opening 100, then
                ' charge 50 and credit 20 gives 130, then credit 40 gives 90.
                Old_Value += CDec(GV_List.GetRowCellValue(i, "Χρέωση")) - CDec(GV_List.GetRowCellValue(i, "Πίστωση (Σύνολο)"))
                GV_List.SetRowCellValue(i, "Προοδευτικό Υπόλοιπο", Old_Value)
            Next

            TLS_Item_Ypoloipo_Apo_Metafora.Text = Apo_Metaforas_Ypoloipo.ToString("N2") & " €"
            ' The period balance comes from the two columns' summary values rather than the loop,
            ' so it is only as correct as those summaries; charges 50 and credits 60 show -10,00
            ' €.
            TLS_Item_Ypoloipo_Periodou.Text = (CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) - CDbl(GV_List.Columns("Πίστωση (Σύνολο)").SummaryItem.SummaryValue)).ToString("N2") & " €"
            ' The total is the opening balance plus the period balance, so 100 plus -10 shows
            ' 90,00 €.
            TLS_Item_Ypoloipo_Synoliko.Text = (Convert.ToDouble(Apo_Metaforas_Ypoloipo) + CDbl(GV_List.Columns("Χρέωση").SummaryItem.SummaryValue) - CDbl(GV_List.Columns("Πίστωση (Σύνολο)").SummaryItem.SummaryValue)).ToString("N2") & " €"

        Catch es As Exception
            ' A failed conversion or a missing column lands here; the footer shows dashes and the
            ' error is reported.
            TLS_Item_Ypoloipo_Apo_Metafora.Text = "- €"
            TLS_Item_Ypoloipo_Periodou.Text = "- €"
            TLS_Item_Ypoloipo_Synoliko.Text = "- €"
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Updates_Footer_Texts)." & vbNewLine &
                                "Σφάλμα: " & es.Message & " " & If(es.InnerException IsNot Nothing,
                                                                   es.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Fr_Prohibit_Printing()
        ' Exports are allowed only while neither the find checkbox nor the row filter checkbox is
        ' checked.
        BTN_Export_PDF.Enabled = Not Chk_Show_Find.Checked And Not Chk_Show_Row_Filters.Checked
        BTN_Export_XLSX.Enabled = Not Chk_Show_Find.Checked And Not Chk_Show_Row_Filters.Checked
        BTN_Export_DOCX.Enabled = Not Chk_Show_Find.Checked And Not Chk_Show_Row_Filters.Checked
    End Sub
#End Region

#Region "Events"
    Private Sub Ergazomenoi_Economics_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        For Each Grid As Object In
           Grid_List.ViewCollection
            Try
                Dim Temp_Memory As New MemoryStream
                ' A view that is not a BandedGridView makes TryCast return Nothing, so this call
                ' throws; the empty Catch skips that view and the loop continues.
                TryCast(Grid, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(Temp_Memory)
                ' The layout is stored under the form's Name and the view's Name.
                Save_Grid_Layout(Name, TryCast(Grid, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, Temp_Memory.ToArray)
            Catch ex As Exception
            End Try
        Next

        MyBase.Dispose()
    End Sub
#End Region

#Region "Classes"
    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        ''' <summary>
        ''' Returns "1" for the parent list only or "2" for the parent and child lists; it starts as
        ''' "1".
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

        ''' <summary>
        ''' The read-only fields are reassigned here, which the constructor is allowed to do; the
        ''' two empty labels only add spacing between the layout items.
        ''' </summary>
        Public Sub New()
            Dim LC_Main As New LayoutControl With {.Dock = DockStyle.Fill}

            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine &
                                                         "", .AutoSizeMode = LabelAutoSizeMode.Vertical}
            Question_Label2 = New LabelControl With {.Text = ""}
            RDG_Type = New RadioGroup With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {.Text = ""}
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." &
                                                         vbNewLine &
                                                         "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." &
                                                         vbNewLine & "", .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}
            Dim RadioGrItm1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim RadioGrItm2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {RadioGrItm1,
                               RadioGrItm2})
            RDG_Type.Properties.Columns = 1

            LC_Main.AddItem(String.Empty, Question_Label1)
            LC_Main.AddItem(String.Empty, Question_Label2)
            LC_Main.AddItem(" ", RDG_Type)
            LC_Main.AddItem(String.Empty, Question_Label3)
            LC_Main.AddItem("  ", Question_Label4)
            Controls.Add(LC_Main)

            ' The size scales with the MainForm ratios; with Y_Ratio at 1.25 the height becomes
            ' 187.5, rounded to 188.
            Height = 150 * MainForm.Y_Ratio
            Width = 500 * MainForm.X_Ratio
        End Sub

    End Class
#End Region

End Class
