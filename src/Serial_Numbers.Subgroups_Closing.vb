' Holds the group-filter and closing logic for the serial numbers form, plus a small dialog
' control. MessageControl lets the user choose between exporting only the parent list (value "1")
' or the parent with its expanded child lists ("2"), and the caller reads the choice through
' RDG_Value. When the group selection changes, Safe_Code_List first reduces the selected group
' codes to plain integers. The subgroup lookup is then re-queried with them, and every matching
' subgroup is preselected. On closing, each banded grid view's layout is saved under the form and
' view names, and then the form is disposed.
Imports System.IO
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraRichEdit
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSpreadsheet
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel

Partial Public Class Serial_Numbers
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Dialog content that stacks a question, two radio options and a blue note in a layout control
    ''' that fills the control.
    ''' </summary>
    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup

        Public Sub New()
            Dim Main_TableLayoutPanel As New DevExpress.XtraLayout.LayoutControl With {
                .Dock = DockStyle.Fill
            }

            Question_Label1 = New DevExpress.XtraEditors.LabelControl With
                {
                    .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & ChrW(13) & ChrW(10),
                    .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
                }
            Question_Label2 = New DevExpress.XtraEditors.LabelControl With {
                .Text = ""
            }
            ' Starts on "1", so RDG_Value yields the parent-only choice unless the user picks the
            ' second item.
            RDG_Type = New DevExpress.XtraEditors.RadioGroup With {
                .EditValue = "1"
            }
            Question_Label3 = New DevExpress.XtraEditors.LabelControl With {
                .Text = ""
            }
            Question_Label4 = New DevExpress.XtraEditors.LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & ChrW(13) & ChrW(10) &
                        "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & ChrW(13) &
                        ChrW(10),
                .ForeColor = Color.Blue,
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
            }
            Dim RadioGroupItem1 As New DevExpress.XtraEditors.Controls.RadioGroupItem() With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }
            Dim RadioGroupItem2 As New DevExpress.XtraEditors.Controls.RadioGroupItem() With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }
            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {
                RadioGroupItem1, RadioGroupItem2})
            ' A single column lists the two options one under the other.
            RDG_Type.Properties.Columns = 1


            Main_TableLayoutPanel.AddItem(String.Empty, Question_Label1)
            Main_TableLayoutPanel.AddItem(String.Empty, Question_Label2)
            Main_TableLayoutPanel.AddItem(" ", RDG_Type)
            Main_TableLayoutPanel.AddItem(String.Empty, Question_Label3)
            Main_TableLayoutPanel.AddItem("  ", Question_Label4)
            Controls.Add(Main_TableLayoutPanel)

            ' The base size of 500 by 150 is multiplied by the main form's X and Y ratios.
            Me.Height = 150 * MainForm.Y_Ratio
            Me.Width = 500 * MainForm.X_Ratio
        End Sub

        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString()
            End Get
        End Property
    End Class

#Region "Form Events"

    ''' <summary>
    ''' Rebuilds a comma-separated code list from only the pieces that parse as Long, written in
    ''' invariant form so they can go straight into an SQL IN clause. For example " 12, abc,7"
    ''' becomes "12,7", and "1,,2" becomes "1,2". If nothing parses, "-1" is returned so the IN list
    ''' is never empty.
    ''' </summary>
    Private Shared Function Safe_Code_List(ByVal Codes As String) As String
        Dim Valid_Codes As New List(Of String)
        For Each Code As String In Codes.Split(","c)
            Dim Number As Long
            If Long.TryParse(Code.Trim(), Number) Then Valid_Codes.Add(Number.ToString(Globalization.CultureInfo.InvariantCulture))
        Next
        Return If(Valid_Codes.Count > 0, String.Join(",", Valid_Codes), "-1")
    End Function

    ''' <summary>
    ''' The group combo's value is treated as a comma-separated code list, and an empty value is
    ''' replaced by "-1" before it is cleaned.
    ''' </summary>
    Private Sub Fr_Load_Ypoomades_After_Omades_Changed()
        Try
            'Φτιάχνουμε το query για να πάρουμε τα Υποόμαδες
            Dim Select_Ypoomades = "SELECT
                nr01    AS `Κωδικός`,
                p00     AS `Περιγραφή`
            FROM [PEG_DB].i22
            WHERE p01 IN ( " & Safe_Code_List(If(Combo_Omades.EditValue.ToString() <> "", Combo_Omades.EditValue.ToString(), "-1")) & ") 
            ORDER BY p00"

            ' The old table is dropped first because adding a second table with the same name to
            ' the DataSet would throw.
            If TMP_DataSet.Tables.Contains("Ypoomades") Then TMP_DataSet.Tables.Remove("Ypoomades")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Ypoomades, "Ypoomades"))

            REP_Combo_Ypoomades.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Combo_Ypoomades.DisplayMember = "Περιγραφή"
            REP_Combo_Ypoomades.ValueMember = "Κωδικός"
            ' Display and value members are set before the data source, so the bound items show
            ' descriptions and carry codes.
            REP_Combo_Ypoomades.DataSource = TMP_DataSet.Tables("Ypoomades")
            REP_Combo_Ypoomades.GetItems()

            ' Uses the same filter as the list query, so the concatenated codes select every
            ' subgroup just loaded. The data source is bound first so these values have items to
            ' match.
            Combo_Ypoomades.EditValue = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(nr01) FROM [PEG_DB].i22 WHERE p01 IN ( " & Safe_Code_List(If(Combo_Omades.EditValue.ToString() <> "", Combo_Omades.EditValue.ToString(), "-1")) & ")")

        Catch ex As Exception
            ' Any failure in the query or the binding is shown to the user, with the inner
            ' exception, instead of propagating.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Ypoomades_After_Omades_Changed)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Serial_Numbers_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        ' Each view's layout is serialized to memory and stored by form name and view name. For a
        ' view that is not a BandedGridView, TryCast returns Nothing and the resulting exception
        ' is swallowed. That view is skipped and the loop goes on.
        For Each View As Object In Grid_List.ViewCollection
            Try
                Dim stream As New MemoryStream()
                TryCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(stream)
                Save_Grid_Layout(MyBase.Name, TryCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, stream.ToArray())
            Catch ex As Exception
            End Try
        Next
        ' Dispose runs only after every view has been tried.
        MyBase.Dispose()
    End Sub

#End Region

End Class
