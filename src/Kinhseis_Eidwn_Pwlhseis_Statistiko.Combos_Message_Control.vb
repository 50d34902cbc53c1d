' Supplies an export-choice dialog, refreshes two checked lists (subgroups and warehouses) from
' database queries, toggles cell merging in two grids, and resets toggles on close. Each refresh
' puts the selection stored in a popup's Tag inside an SQL IN list. It then replaces the
' same-named table in the shared TMP_DataSet, binds the list to it, and calls the matching
' Get_Checked routine. The dialog's only output is RDG_Value.
Imports System.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSpreadsheet.Commands

Partial Public Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Dialog body: callers show it and read RDG_Value, which is "1" for exporting the parent list
    ''' only and "2" for the parent plus its expanded child lists.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl
        Private ReadOnly Question_Label1, Question_Label2, Question_Label3, Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup
        Public Sub New()
            Dim LYC = New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}

            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            Question_Label2 = New LabelControl With {.Text = ""}
            ' Starting value "1" means RDG_Value returns "1" unless the user picks the second
            ' option.
            RDG_Type = New RadioGroup With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {.Text = ""}
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf &
                                                              "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf,
                                                               .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            Dim RadioGroupItem1, RadioGroupItem2 As New RadioGroupItem
            With RadioGroupItem1
                .Description = "Γονική Λίστα"
                .Value = "1"
            End With
            With RadioGroupItem2
                .Description = "Γονική και Θυγατρικές Λίστες"
                .Value = "2"
            End With
            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {RadioGroupItem1, RadioGroupItem2})


            ' One column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            ' Items appear top to bottom in the order added; the empty-text labels act only as
            ' spacers around the radio group.
            LYC.AddItem(String.Empty, Question_Label1)
            LYC.AddItem(String.Empty, Question_Label2)
            LYC.AddItem(" ", RDG_Type)
            LYC.AddItem(String.Empty, Question_Label3)
            LYC.AddItem("  ", Question_Label4)


            Controls.Add(LYC)

            ' Size is scaled by the main form's ratios, e.g. an X_Ratio of 1.2 gives a width of
            ' 600.
            Height = CInt(150 * MainForm.Y_Ratio)
            Width = CInt(500 * MainForm.X_Ratio)
        End Sub
        ''' <summary>
        ''' Returns the Value of the chosen RadioGroupItem as text, so callers compare against "1"
        ''' or "2".
        ''' </summary>
        ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class

#Region "Fill Local ComboBoxes"
    Private Sub Fr_Combo_Ypoomades_Refresh()
        Try
            ' A synthetic "no subgroup" row with code '0' is unioned with real subgroups whose
            ' code is left-padded to four digits, e.g. nr01 = 7 becomes "0007" shown as "(0007)
            ' name". Every row gets 'T' so all start checked. An empty Tag switches the filter to
            ' p01 IS NULL. UNION also drops duplicate rows.
            Dim SQL_QUERY As String = "SELECT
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

            ' A DataSet rejects a second table with the same name, so the previous result is
            ' removed before each refresh adds the new one.
            If TMP_DataSet.Tables.Contains("Ypoomades") Then TMP_DataSet.Tables.Remove("Ypoomades")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Ypoomades"))


            ' Display, value and check members are set before DataSource so the binding uses these
            ' columns.
            CHK_LB_Ypoomades.DisplayMember = "Περιγραφή Με Κωδικό"
            CHK_LB_Ypoomades.ValueMember = "Κωδικός"
            CHK_LB_Ypoomades.CheckMember = "Check_State"

            CHK_LB_Ypoomades.DataSource = TMP_DataSet.Tables("Ypoomades")
            ' Runs after binding so it sees the freshly loaded, all-checked rows.
            Get_Checked_Ypoomades()

        Catch ex As Exception
            ' The inner exception, when present, is appended to the message.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Ypoomades_Refresh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Fr_Combo_Apothikes_Refresh()
        Try
            ' Same pattern as the subgroup list, for warehouses filtered by the store popup's Tag,
            ' or by t07p01 IS NULL when that Tag is empty; there is no synthetic extra row here.
            Dim SQL_QUERY As String = "SELECT
					'T'										AS `Check_State`,
					LPAD(p00, 4, 0)							AS `Κωδικός`,
					CONCAT('(', LPAD(p00, 4, 0), ') ', p01)	AS `Περιγραφή Με Κωδικό`,
					p01										AS `Περιγραφή`
				FROM [PEG_DB].i16
				WHERE " & If(Popup_Katasthmata.Tag.ToString <> "", " t07p01 IN (" & Popup_Katasthmata.Tag.ToString & ") ", "t07p01 IS NULL ") & "
                ORDER BY `Περιγραφή`"
            If TMP_DataSet.Tables.Contains("Apothikes") Then TMP_DataSet.Tables.Remove("Apothikes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Apothikes"))

            If TMP_DataSet.Tables.Contains("Apothikes") Then TMP_DataSet.Tables.Remove("Apothikes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Apothikes"))


            ' Bound to the codes padded to four digits, like the subgroup list.
            CHK_LB_Apothikes.DisplayMember = "Περιγραφή Με Κωδικό"
            CHK_LB_Apothikes.ValueMember = "Κωδικός"
            CHK_LB_Apothikes.CheckMember = "Check_State"

            CHK_LB_Apothikes.DataSource = TMP_DataSet.Tables("Apothikes")
            Get_Checked_Apothikes()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Apothikes_Refresh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Checking enables merging on every column of both views, then turns it off for the date,
    ''' document, customer, store, warehouse, manufacturer, group and subgroup columns, so those
    ''' values are never merged across rows. Unchecking only switches off view-level merging and
    ''' leaves the per-column flags as set.
    ''' </summary>
    Private Sub CHK_Merge_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_Merge.CheckedChanged
        ' Select Case compares the checked state against this constant, so the first branch runs
        ' only when the toggle is on.
        Const Why As Boolean = True

        Try
            Select Case CHK_Merge.Checked
                Case Why
                    View_Analysis_Kinhsh.OptionsView.AllowCellMerge = True
                    View_Analysis_Eidos.OptionsView.AllowCellMerge = True

                    For i As Integer = 0 To View_Analysis_Kinhsh.Columns.Count - 1
                        View_Analysis_Kinhsh.Columns.Item(i).OptionsColumn.AllowMerge = DefaultBoolean.True
                    Next
                    For i As Integer = 0 To View_Analysis_Eidos.Columns.Count - 1
                        View_Analysis_Eidos.Columns.Item(i).OptionsColumn.AllowMerge = DefaultBoolean.True
                    Next

                    ' Columns are looked up by caption name; if a name is absent, the lookup fails
                    ' and the Catch shows the error instead.
                    View_Analysis_Kinhsh.Columns.Item("Ημερομηνία").OptionsColumn.AllowMerge = DefaultBoolean.False
                    View_Analysis_Kinhsh.Columns.Item("Τύπος Παραστατικού").OptionsColumn.AllowMerge = DefaultBoolean.False
                    View_Analysis_Kinhsh.Columns.Item("Αριθμός Παραστατικού").OptionsColumn.AllowMerge = DefaultBoolean.False
                    View_Analysis_Kinhsh.Columns.Item("Πελάτης").OptionsColumn.AllowMerge = DefaultBoolean.False

                    View_Analysis_Kinhsh.Columns.Item("Κατάστημα").OptionsColumn.AllowMerge = DefaultBoolean.False
                    View_Analysis_Kinhsh.Columns.Item("Αποθήκη").OptionsColumn.AllowMerge = DefaultBoolean.False

                    View_Analysis_Kinhsh.Columns.Item("Κατασκευαστής").OptionsColumn.AllowMerge = DefaultBoolean.False
                    View_Analysis_Kinhsh.Columns.Item("Ομάδα").OptionsColumn.AllowMerge = DefaultBoolean.False
                    View_Analysis_Kinhsh.Columns.Item("Υποομάδα").OptionsColumn.AllowMerge = DefaultBoolean.False

                    View_Analysis_Eidos.Columns.Item("Κατασκευαστής").OptionsColumn.AllowMerge = DefaultBoolean.False
                    View_Analysis_Eidos.Columns.Item("Ομάδα").OptionsColumn.AllowMerge = DefaultBoolean.False
                    View_Analysis_Eidos.Columns.Item("Υποομάδα").OptionsColumn.AllowMerge = DefaultBoolean.False
                Case Else
                    View_Analysis_Kinhsh.OptionsView.AllowCellMerge = False
                    View_Analysis_Eidos.OptionsView.AllowCellMerge = False
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Merge_CheckedChanged).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Both option toggles are switched off before the form disposes itself on closing.
    ''' </summary>
    Private Sub Kinhseis_Eidwn_Pwlhseis_Statistiko_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        Dispose()
    End Sub

End Class
