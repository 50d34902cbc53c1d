' Fills two checked list boxes from database queries, toggles cell merging on two grid views, and
' defines a small control that asks how far an export should reach. Each refresh method builds its
' SQL filter from a comma-separated list held in a popup's Tag. It then replaces a named table in
' TMP_DataSet, binds the list box to that table and calls the matching Get_Checked_ method.
' MessageControl is built entirely in code, and its choice is read back through RDG_Value.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting

Partial Public Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Refreshs"
    ''' <summary>
    ''' The UNION puts a fixed row with code '0' ahead of the i22 rows. When Popup_Omades.Tag is
    ''' empty, the filter becomes p01 IS NULL rather than an empty IN list. Every row comes back
    ''' with Check_State 'T'. LPAD turns a code of 7 into '0007', which shows as "(0007) name".
    ''' </summary>
    Private Sub Fr_Combo_Ypoomades_Refresh()
        Try
            Dim SQL_String As String = "SELECT
					'T'											AS `Check_State`,
					'0'											AS `Κωδικός`,
					'(0000) [Χωρίς Υποομάδα]'					AS `Περιγραφή Με Κωδικό`,
					'  [Χωρίς Υποομάδα]'						AS `Περιγραφή`
				UNION SELECT
					'T'											AS `Check_State`,
					LPAD(nr01, 4, 0)							AS `Κωδικός`,
					CONCAT('(', LPAD(nr01, 4, 0), ') ', p00)	AS `Περιγραφή Με Κωδικό`,
					p00											AS `Περιγραφή`
				FROM [PEG_DB].i22
				WHERE " & If(Popup_Omades.Tag.ToString <> "", " p01 IN (" & Popup_Omades.Tag.ToString & ") ", "p01 IS NULL ") & "
				ORDER BY `Περιγραφή`"
            ' DataTableCollection.Add throws on a duplicate table name, so the old table must be
            ' removed before each repeat refresh adds it again.
            If TMP_DataSet.Tables.Contains("Ypoomades") Then TMP_DataSet.Tables.Remove("Ypoomades")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Ypoomades"))
            ' The display, value and check members are set before DataSource, so binding picks up
            ' these column names straight away.
            CHK_LB_Ypoomades.DisplayMember = "Περιγραφή Με Κωδικό"
            CHK_LB_Ypoomades.ValueMember = "Κωδικός"
            CHK_LB_Ypoomades.CheckMember = "Check_State"
            CHK_LB_Ypoomades.DataSource = TMP_DataSet.Tables("Ypoomades")
            ' Runs after rebinding so it reads the freshly loaded items and their check state.
            Get_Checked_Ypoomades()

        Catch ex As Exception
            ' The message includes the full text of any inner exception, along with the outer
            ' message.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Ypoomades_Refresh).
Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as the subgroup refresh, but with no fixed extra row. Rows of i16 are filtered
    ''' by t07p01 against Popup_Katasthmata.Tag, and an empty Tag gives t07p01 IS NULL.
    ''' </summary>
    Private Sub Fr_Combo_Apothikes_Refresh()
        Try
            Dim SQL_String As String = "SELECT
					'T'										AS `Check_State`,
					LPAD(p00, 4, 0)							AS `Κωδικός`,
					CONCAT('(', LPAD(p00, 4, 0), ') ', p01)	AS `Περιγραφή Με Κωδικό`,
					p01										AS `Περιγραφή`
				FROM [PEG_DB].i16
				WHERE " & If(Popup_Katasthmata.Tag.ToString <> "", " t07p01 IN (" & Popup_Katasthmata.Tag.ToString & ") ", "t07p01 IS NULL ") & "
                ORDER BY `Περιγραφή`"
            If TMP_DataSet.Tables.Contains("Apothikes") Then TMP_DataSet.Tables.Remove("Apothikes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Apothikes"))
            If TMP_DataSet.Tables.Contains("Apothikes") Then TMP_DataSet.Tables.Remove("Apothikes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Apothikes"))
            CHK_LB_Apothikes.DisplayMember = "Περιγραφή Με Κωδικό"
            CHK_LB_Apothikes.ValueMember = "Κωδικός"
            CHK_LB_Apothikes.CheckMember = "Check_State"
            CHK_LB_Apothikes.DataSource = TMP_DataSet.Tables("Apothikes")
            Get_Checked_Apothikes()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Apothikes_Refresh).
Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region "Common Forms Functions"
    ''' <summary>
    ''' Checking turns merging on for both views and every column, then turns it off for the listed
    ''' columns so they keep one value per row. Unchecking only switches off the view-level flag,
    ''' and the column flags stay as they were.
    ''' </summary>
    Private Sub CHK_Merge_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Merge.CheckedChanged
        Try
            With View_Analysis_Kinhsh
                Select Case CHK_Merge.Checked
                    Case True
                        View_Analysis_Kinhsh.OptionsView.AllowCellMerge = True
                        View_Analysis_Eidos.OptionsView.AllowCellMerge = True

                        For i As Integer = 0 To View_Analysis_Kinhsh.Columns.Count - 1
                            View_Analysis_Kinhsh.Columns(i).OptionsColumn.AllowMerge = DefaultBoolean.True
                        Next
                        For i As Integer = 0 To View_Analysis_Eidos.Columns.Count - 1
                            View_Analysis_Eidos.Columns(i).OptionsColumn.AllowMerge = DefaultBoolean.True
                        Next
                        ' Each named column must exist in its view; any exception raised here goes
                        ' to the Catch block and is reported with a generic message.
                        View_Analysis_Kinhsh.Columns("Ημερομηνία").OptionsColumn.AllowMerge = DefaultBoolean.False
                        View_Analysis_Kinhsh.Columns("Τύπος Παραστατικού").OptionsColumn.AllowMerge = DefaultBoolean.False
                        View_Analysis_Kinhsh.Columns("Αριθμός Παραστατικού").OptionsColumn.AllowMerge = DefaultBoolean.False
                        View_Analysis_Kinhsh.Columns("Προμηθευτής").OptionsColumn.AllowMerge = DefaultBoolean.False
                        View_Analysis_Kinhsh.Columns("Κατάστημα").OptionsColumn.AllowMerge = DefaultBoolean.False
                        View_Analysis_Kinhsh.Columns("Αποθήκη").OptionsColumn.AllowMerge = DefaultBoolean.False
                        View_Analysis_Kinhsh.Columns("Κατασκευαστής").OptionsColumn.AllowMerge = DefaultBoolean.False
                        View_Analysis_Kinhsh.Columns("Ομάδα").OptionsColumn.AllowMerge = DefaultBoolean.False
                        View_Analysis_Kinhsh.Columns("Υποομάδα").OptionsColumn.AllowMerge = DefaultBoolean.False

                        View_Analysis_Eidos.Columns("Κατασκευαστής").OptionsColumn.AllowMerge = DefaultBoolean.False
                        View_Analysis_Eidos.Columns("Ομάδα").OptionsColumn.AllowMerge = DefaultBoolean.False
                        View_Analysis_Eidos.Columns("Υποομάδα").OptionsColumn.AllowMerge = DefaultBoolean.False
                    Case False
                        View_Analysis_Kinhsh.OptionsView.AllowCellMerge = False
                        View_Analysis_Eidos.OptionsView.AllowCellMerge = False

                End Select
            End With
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Merge_CheckedChanged).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the find-panel and row-filter toggles before the form is disposed.
    ''' </summary>
    Private Sub Kinhseis_Eidwn_Agores_Statistiko_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        MyBase.Dispose()
    End Sub
#End Region

#Region "Message Control"
    ''' <summary>
    ''' Asks whether an export covers only the parent list or also the child lists. RDG_Value
    ''' returns "1" for parent only and "2" for parent and children.
    ''' </summary>
    Class MessageControl : Inherits XtraUserControl

#Region " Layout Controls "
        ''' <summary>
        ''' These fields are ReadOnly but are still reassigned in the constructor, which the
        ''' language allows, so the initial New instances are replaced.
        ''' </summary>
        Private ReadOnly Question_Label1 As New LabelControl,
                     Question_Label2 As New LabelControl,
                     Question_Label3 As New LabelControl,
                     Question_Label4 As New LabelControl,
                     RDG_Type As New RadioGroup
#End Region

        Sub New()
            Dim Layout_Control As New LayoutControl With {
                .Dock = DockStyle.Fill
            }

#Region "Control Defs"
            Question_Label1 = New LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }
            Question_Label2 = New LabelControl With {
                .Text = ""
            }
            ' EditValue "1" preselects the first option, because that item's Value is "1".
            RDG_Type = New RadioGroup With {
                .EditValue = "1"
            }
            Question_Label3 = New LabelControl With {
                .Text = ""
            }
            ' Shown in blue as notes: child lists are exported only where expanded, and a
            ' maximized child list can be exported on its own.
            Question_Label4 = New LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine &
                        "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine,
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }
            Question_Label4.ForeColor = Color.Blue
#End Region

            Dim RDG_Type_Item_1 As New RadioGroupItem With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }, RDG_Type_Item_2 As New RadioGroupItem With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }
            RDG_Type.Properties.Items.AddRange({RDG_Type_Item_1, RDG_Type_Item_2})
            ' One column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            ' Question_Label2 and Question_Label3 have empty text, so they add blank rows between
            ' the question, the options and the notes.
            Layout_Control.AddItem(String.Empty, Question_Label1)
            Layout_Control.AddItem(String.Empty, Question_Label2)
            Layout_Control.AddItem(" ", RDG_Type)

            Layout_Control.AddItem(String.Empty, Question_Label3)
            Layout_Control.AddItem("  ", Question_Label4)

            Me.Controls.Add(Layout_Control)

            ' The base size of 500x150 is scaled by the main form's ratios. For example, a Y_Ratio
            ' of 1.2 gives a height of 180, and an X_Ratio of 1.5 gives a width of 750.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)

        End Sub


#Region "Public Properties"
        ''' <summary>
        ''' Returns the selected item's Value as text, read at the time of the call.
        ''' </summary>
        ReadOnly Property RDG_Value() As String
            Get
                RDG_Value = RDG_Type.EditValue.ToString
            End Get
        End Property
#End Region

    End Class
#End Region
End Class
