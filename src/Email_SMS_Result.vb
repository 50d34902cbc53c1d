' Shows a history of sent emails and SMS messages in two grids, filtered by date range,
' counterparty type, counterparty and user. Load builds both grids' columns, fills the lookup
' editors and triggers the refresh button, which runs Fr_Run_Query. Fr_Run_Query builds one SQL
' query per channel from the current filter values and binds each result to its grid. All lookup
' and result tables are kept in the shared TMP_DataSet, and each is removed by name before it is
' reloaded. The column layout of each grid is saved to an XML file when the form closes and
' restored from it on the next load, and the ribbon button BTN_Layout_Restore deletes both files
' to bring back the default layout.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

''' <summary>
''' Grid_Image_Checkbox is one repository item shared by the Αποστολή column of both grids, so the
''' images and style set on it in Load reach both columns. It maps the text 'T' to checked, 'F' to
''' unchecked and 'Pending' to the grayed state; the result queries only produce 'T' or 'F'.
''' </summary>
Public Class Email_SMS_Result
    ' ====================================================================================================================================================================================
    Private ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit With {
        .AllowGrayed = True,
        .ValueChecked = "T",
        .ValueUnchecked = "F",
        .ValueGrayed = "Pending",
        .Caption = "",
        .GlyphAlignment = HorzAlignment.Near,
        .ContentAlignment = HorzAlignment.Center
    }
    ''' <summary>
    ''' TMP_DataSet holds the user list, the counterparty list and both result tables, and each grid
    ''' or lookup editor is bound directly to one of these tables by name.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ' ====================================================================================================================================================================================
    Private Sub Email_SMS_Result_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The grid columns must exist before the refresh click at the end of Load binds data to
        ' the grids, so this call comes first. Fr_Arxikopoihsh_GV also restores any saved layout
        ' onto those columns.
        Fr_Arxikopoihsh_GV()

        ' With no date chosen yet, the range starts on January 1st of the current year and ends
        ' now, so the first query covers the year to date.
        If Combo_Date_Apo.EditValue Is Nothing Then
            Combo_Date_Apo.EditValue = New DateTime(DateTime.Now.Year, 1, 1)
        End If
        ' Only the date part of this value reaches the query (see Fr_Run_Query), so the current
        ' time of day plays no part in the filter.
        If Combo_Date_Ews.EditValue Is Nothing Then
            Combo_Date_Ews.EditValue = DateTime.Now
        End If

        ' Create a DataTable
        Dim dt As New DataTable()
        ' Add columns to the DataTable
        dt.Columns.Add("Type")
        ' The two-column table gives the counterparty type combo a hidden code and a Greek display
        ' text.
        dt.Columns.Add("Τύπος")

        ' Add data to the DataTable
        dt.Rows.Add("Pelaths", "Πελάτες")
        ' The code in the Type column ('Pelaths' or 'Promhtheyths') is what the combo stores as
        ' its EditValue. It must match both the Case labels in
        ' Combo_Synallassomenos_Type_EditValueChanged and the Synallassomenos_Type values compared
        ' in the result queries.
        dt.Rows.Add("Promhtheyths", "Προμηθευτές")
        RepositoryItem_Combo_Synallassomenos_Type.ValueMember = "Type"
        RepositoryItem_Combo_Synallassomenos_Type.DisplayMember = "Τύπος"
        RepositoryItem_Combo_Synallassomenos_Type.DataSource = dt
        RepositoryItem_Combo_Synallassomenos_Type.PopulateColumns()
        ' PopulateColumns creates a popup column for each table column, so the code column is
        ' hidden afterwards and only the Greek text shows.
        RepositoryItem_Combo_Synallassomenos_Type.Columns("Type").Visible = False

        ' Users are listed by name, and the lookup stores the user code (p01). Fr_Run_Query
        ' compares that code with Send_To_Logs.remfuser.
        Dim SQL_Statement As String = "SELECT p01 AS 'Κωδ.', p100 AS 'Όνομα Χρήστη' FROM [PEG_DB].us0 ORDER BY p100 ASC"
        ' DataSet.Tables.Add throws if a table with the same name is already in the set, so the
        ' old table is removed first. The same remove-then-add step is used for every table in
        ' TMP_DataSet.
        If TMP_DataSet.Tables.Contains("Xrhstes") Then TMP_DataSet.Tables.Remove("Xrhstes")
        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Statement, "Xrhstes"))
        RepositoryItemLookUpEdit_Combo_Xrhsths.DisplayMember = "Όνομα Χρήστη"
        RepositoryItemLookUpEdit_Combo_Xrhsths.ValueMember = "Κωδ."
        RepositoryItemLookUpEdit_Combo_Xrhsths.DataSource = TMP_DataSet.Tables("Xrhstes")
        RepositoryItemLookUpEdit_Combo_Xrhsths.PopulateColumns()

        RepositoryItemLookUpEdit_Combo_Xrhsths.AutoSearchColumnIndex = 3
        RepositoryItemLookUpEdit_Combo_Xrhsths.PopupFormMinSize = New Size(280, 90)
        RepositoryItemLookUpEdit_Combo_Xrhsths.Columns("Κωδ.").Width = 40
        RepositoryItemLookUpEdit_Combo_Xrhsths.Columns("Όνομα Χρήστη").Width = 120

        ' The images are set here, after the columns were created, but they still take effect
        ' because both Αποστολή columns reference this same object.
        Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.Resources.apply_16x16
        Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.Resources.cancel_16x16
        Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.Resources.question_16x16

        ' The Custom check box style makes the editor draw the ImageChecked, ImageUnchecked and
        ' ImageGrayed images set above instead of the standard check box.
        Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom
        ' The item is registered only with the email grid's repository, although the SMS column
        ' uses it through its ColumnEdit property.
        Grid_Results_Email.RepositoryItems.Add(Grid_Image_Checkbox)

        ' PerformClick raises the refresh button's ItemClick, so the first load runs the same
        ' Fr_Run_Query path as a manual refresh.
        BTN_Refresh_Grid.PerformClick()

    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Fr_Arxikopoihsh_GV()

        ' Fr_Arxikopoihsh_GV gives both views identical behaviour: read-only cells, a find panel
        ' that filters rows, no grouping, no header filter menus and a blue focused row. It then
        ' creates the columns and either restores a saved layout or applies the default header
        ' colours and widths. BTN_Layout_Restore calls it again after clearing the columns.
        GV_Results_Email.OptionsView.ColumnAutoWidth = False
        GV_Results_Email.OptionsView.RowAutoHeight = True
        GV_Results_Email.OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
        GV_Results_Email.OptionsView.ShowGroupPanel = False
        GV_Results_Email.OptionsFind.ShowCloseButton = False
        GV_Results_Email.OptionsFind.Behavior = FindPanelBehavior.Filter
        GV_Results_Email.OptionsFilter.AllowColumnMRUFilterList = False
        GV_Results_Email.OptionsFilter.AllowMRUFilterList = False
        GV_Results_Email.OptionsFilter.AllowMultiSelectInCheckedFilterPopup = False
        GV_Results_Email.OptionsFilter.FilterEditorAllowCustomExpressions = DefaultBoolean.False
        GV_Results_Email.OptionsBehavior.Editable = False
        GV_Results_Email.OptionsCustomization.AllowGroup = False
        GV_Results_Email.OptionsCustomization.AllowFilter = False
        ' StoreAllOptions and StoreAppearance make the saved XML carry these view options and the
        ' header colours too, so a restored layout also brings back whatever was saved at close.
        GV_Results_Email.OptionsLayout.StoreAllOptions = True
        GV_Results_Email.OptionsLayout.Columns.StoreAppearance = True
        GV_Results_Email.Appearance.FocusedCell.ForeColor = Color.Blue
        GV_Results_Email.Appearance.FocusedRow.ForeColor = Color.Blue

        GV_Results_SMS.OptionsView.ColumnAutoWidth = False
        GV_Results_SMS.OptionsView.RowAutoHeight = True
        GV_Results_SMS.OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
        GV_Results_SMS.OptionsView.ShowGroupPanel = False
        GV_Results_SMS.OptionsFind.ShowCloseButton = False
        GV_Results_SMS.OptionsFind.Behavior = FindPanelBehavior.Filter
        GV_Results_SMS.OptionsFilter.AllowColumnMRUFilterList = False
        GV_Results_SMS.OptionsFilter.AllowMRUFilterList = False
        GV_Results_SMS.OptionsFilter.AllowMultiSelectInCheckedFilterPopup = False
        GV_Results_SMS.OptionsFilter.FilterEditorAllowCustomExpressions = DefaultBoolean.False
        GV_Results_SMS.OptionsBehavior.Editable = False
        GV_Results_SMS.OptionsCustomization.AllowGroup = False
        GV_Results_SMS.OptionsCustomization.AllowFilter = False
        GV_Results_SMS.OptionsLayout.StoreAllOptions = True
        GV_Results_SMS.OptionsLayout.Columns.StoreAppearance = True
        GV_Results_SMS.Appearance.FocusedCell.ForeColor = Color.Blue
        GV_Results_SMS.Appearance.FocusedRow.ForeColor = Color.Blue

        ' GV_Results
        Dim Col_Aposrolh As New DevExpress.XtraGrid.Columns.GridColumn With {
           .FieldName = "Αποστολή",
           .Visible = True,
           .ColumnEdit = Grid_Image_Checkbox
        }
        ' Each column's FieldName must equal an alias in the matching SELECT of Fr_Run_Query,
        ' because the grid binds a column to the data field with the same name. A column whose
        ' name matches no alias shows empty cells.
        Dim Col_Date As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Ημερομηνία",
            .Visible = True
        }
        Dim Col_Time As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Ώρα",
            .Visible = True
        }
        Dim Col_Xrhsths As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Χρήστης",
            .Visible = True
        }
        Dim Col_Synallassomenos As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Συναλλασσόμενος",
            .Visible = True
        }
        Dim Col_pros As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Προς",
            .Visible = True
        }
        Dim Col_Kinopoihsh As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Κοινοποίηση",
            .Visible = True
        }
        Dim Col_Symf As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Θέμα",
            .Visible = True
        }
        Dim Col_Minima As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Μήνυμα",
            .Visible = True
        }
        Dim Col_Attachment As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Επισυναπτόμενο",
            .Visible = True
        }
        Dim Col_Errors As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Σφάλματα Αποστολής",
            .Visible = True
        }
        ' The order in AddRange fixes the default left-to-right column order when no saved layout
        ' exists.
        GV_Results_Email.Columns.AddRange({Col_Aposrolh, Col_Date, Col_Time, Col_Xrhsths, Col_Synallassomenos, Col_pros, Col_Kinopoihsh, Col_Symf, Col_Minima, Col_Attachment, Col_Errors})

        ' A saved layout replaces the default colours and widths, so those defaults apply only
        ' when the file is absent, that is on the first run or after BTN_Layout_Restore.
        If Check_File_Exists(MainForm.MyDocs_Directory & "\Istoriko_Apostolwn_Email.xml") Then
            GV_Results_Email.RestoreLayoutFromXml(MainForm.MyDocs_Directory & "\Istoriko_Apostolwn_Email.xml")
        Else
            ' Header colours group the columns: salmon for outcome and time, sky blue for who sent
            ' and to whom, turquoise for the message content, and orange-red for the send errors.
            GV_Results_Email.Columns("Αποστολή").AppearanceHeader.BackColor = Color.LightSalmon
            GV_Results_Email.Columns("Ημερομηνία").AppearanceHeader.BackColor = Color.LightSalmon
            GV_Results_Email.Columns("Ώρα").AppearanceHeader.BackColor = Color.LightSalmon
            GV_Results_Email.Columns("Χρήστης").AppearanceHeader.BackColor = Color.SkyBlue
            GV_Results_Email.Columns("Συναλλασσόμενος").AppearanceHeader.BackColor = Color.SkyBlue
            GV_Results_Email.Columns("Προς").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Results_Email.Columns("Κοινοποίηση").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Results_Email.Columns("Θέμα").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Results_Email.Columns("Μήνυμα").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Results_Email.Columns("Επισυναπτόμενο").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Results_Email.Columns("Σφάλματα Αποστολής").AppearanceHeader.BackColor = Color.OrangeRed

            ' These widths are in pixels, and ColumnAutoWidth is off, so the grid scrolls
            ' horizontally instead of squeezing the columns.
            GV_Results_Email.Columns("Αποστολή").Width = 57
            GV_Results_Email.Columns("Ημερομηνία").Width = 68
            GV_Results_Email.Columns("Ώρα").Width = 40
            GV_Results_Email.Columns("Χρήστης").Width = 120
            GV_Results_Email.Columns("Συναλλασσόμενος").Width = 240
            GV_Results_Email.Columns("Προς").Width = 200
            GV_Results_Email.Columns("Κοινοποίηση").Width = 200
            GV_Results_Email.Columns("Θέμα").Width = 350
            GV_Results_Email.Columns("Μήνυμα").Width = 170
            GV_Results_Email.Columns("Επισυναπτόμενο").Width = 170
            GV_Results_Email.Columns("Σφάλματα Αποστολής").Width = 250
        End If

        ' SMS
        Dim Col_Aposrolh1 As New DevExpress.XtraGrid.Columns.GridColumn With {
           .FieldName = "Αποστολή",
           .Visible = True,
           .ColumnEdit = Grid_Image_Checkbox
        }
        Dim Col_Date1 As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Ημερομηνία",
            .Visible = True
        }
        Dim Col_Time1 As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Ώρα",
            .Visible = True
        }
        Dim Col_Xrhsths1 As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Χρήστης",
            .Visible = True
        }
        Dim Col_Synallassomenos1 As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Συναλλασσόμενος",
            .Visible = True
        }
        Dim Col_pros1 As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Προς",
            .Visible = True
        }
        Dim Col_Minima1 As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Μήνυμα",
            .Visible = True
        }
        Dim Col_Errors1 As New DevExpress.XtraGrid.Columns.GridColumn With {
            .FieldName = "Σφάλματα Αποστολής",
            .Visible = True
        }
        ' The SMS grid has no Κοινοποίηση, Θέμα or Επισυναπτόμενο columns, matching the smaller
        ' SELECT used for SMS in Fr_Run_Query.
        GV_Results_SMS.Columns.AddRange({Col_Aposrolh1, Col_Date1, Col_Time1, Col_Xrhsths1, Col_Synallassomenos1, Col_pros1, Col_Minima1, Col_Errors1})

        ' This is the same restore-or-default rule as for the email grid, with a separate file so
        ' the two layouts are kept apart.
        If Check_File_Exists(MainForm.MyDocs_Directory & "\Istoriko_Apostolwn_SMS.xml") Then
            GV_Results_SMS.RestoreLayoutFromXml(MainForm.MyDocs_Directory & "\Istoriko_Apostolwn_SMS.xml")
        Else
            GV_Results_SMS.Columns("Αποστολή").AppearanceHeader.BackColor = Color.LightSalmon
            GV_Results_SMS.Columns("Ημερομηνία").AppearanceHeader.BackColor = Color.LightSalmon
            GV_Results_SMS.Columns("Ώρα").AppearanceHeader.BackColor = Color.LightSalmon
            GV_Results_SMS.Columns("Χρήστης").AppearanceHeader.BackColor = Color.SkyBlue
            GV_Results_SMS.Columns("Συναλλασσόμενος").AppearanceHeader.BackColor = Color.SkyBlue
            GV_Results_SMS.Columns("Προς").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Results_SMS.Columns("Μήνυμα").AppearanceHeader.BackColor = Color.MediumTurquoise
            GV_Results_SMS.Columns("Σφάλματα Αποστολής").AppearanceHeader.BackColor = Color.OrangeRed

            GV_Results_SMS.Columns("Αποστολή").Width = 57
            GV_Results_SMS.Columns("Ημερομηνία").Width = 68
            GV_Results_SMS.Columns("Ώρα").Width = 40
            GV_Results_SMS.Columns("Χρήστης").Width = 120
            GV_Results_SMS.Columns("Συναλλασσόμενος").Width = 240
            GV_Results_SMS.Columns("Προς").Width = 200
            ' The message column takes the width that the email grid gives to its subject, message
            ' and attachment columns.
            GV_Results_SMS.Columns("Μήνυμα").Width = 890
            GV_Results_SMS.Columns("Σφάλματα Αποστολής").Width = 250
        End If

    End Sub
    ' ====================================================================================================================================================================================
    Private Sub BTN_Layout_Restore_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Layout_Restore.ItemClick
        ' Deleting both files makes the next Fr_Arxikopoihsh_GV call fall back to the default
        ' colours and widths.
        If Check_File_Exists(MainForm.MyDocs_Directory & "\Istoriko_Apostolwn_Email.xml") Then
            System.IO.File.Delete(MainForm.MyDocs_Directory & "\Istoriko_Apostolwn_Email.xml")
        End If
        If Check_File_Exists(MainForm.MyDocs_Directory & "\Istoriko_Apostolwn_SMS.xml") Then
            System.IO.File.Delete(MainForm.MyDocs_Directory & "\Istoriko_Apostolwn_SMS.xml")
        End If

        ' The columns must be cleared first, because Fr_Arxikopoihsh_GV adds a fresh set of
        ' columns and would otherwise put a second copy of every field beside the first.
        GV_Results_Email.Columns.Clear()
        GV_Results_SMS.Columns.Clear()
        Fr_Arxikopoihsh_GV()
        ' The views lose their bound columns in the rebuild, so the query runs again to refill
        ' both grids.
        BTN_Refresh_Grid.PerformClick()

    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Combo_Synallassomenos_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Synallassomenos_Type.EditValueChanged

        ' Choosing a counterparty type reloads the counterparty lookup from the customer table
        ' (a01) or the supplier table (a00). Both queries build the same three columns, so the
        ' lookup setup after them is identical.
        Select Case Combo_Synallassomenos_Type.EditValue.ToString
            Case "Pelaths"
                ' Επωνυμία combines p19, the code in brackets, and p20 and p190 only when they are
                ' not blank. For example, p19 'ABC', code 12, p20 'X' and a blank p190 give 'ABC
                ' (12) - X'. Rows are ordered by p0400 first, so rows with the same p0400 value
                ' stay together, and then by the trimmed p19.
                Dim SQL_Statement As String = "SELECT
                nr01 AS 'Κωδ.',
                IF(p0400=1, 'Όχι', 'Ναι') AS 'Ενεργός',
                CONCAT(TRIM(p19), ' (', nr01, ')', IF(TRIM(p20)<>'', CONCAT(' - ', TRIM(p20)), ''), IF(TRIM(p190)<>'', CONCAT(' - ', TRIM(p190)), '')) AS 'Επωνυμία'
            FROM [PEG_DB].a01
            ORDER BY p0400, TRIM(p19) ASC"
                ' Replacing the table under the same name drops the previous type's list before
                ' the new one is bound.
                If TMP_DataSet.Tables.Contains("Synallassomenoi") Then TMP_DataSet.Tables.Remove("Synallassomenoi")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Statement, "Synallassomenoi"))
                RepositoryItemLookUpEdit_Combo_Epwnymia.DisplayMember = "Επωνυμία"
                RepositoryItemLookUpEdit_Combo_Epwnymia.ValueMember = "Κωδ."
                RepositoryItemLookUpEdit_Combo_Epwnymia.DataSource = TMP_DataSet.Tables("Synallassomenoi")
                RepositoryItemLookUpEdit_Combo_Epwnymia.PopulateColumns()
                ' Show Columns
                RepositoryItemLookUpEdit_Combo_Epwnymia.AutoSearchColumnIndex = 3
                RepositoryItemLookUpEdit_Combo_Epwnymia.PopupFormMinSize = New Size(600, 200)
                ' With the popup at least 600 pixels wide, these widths give the combined name
                ' column most of the space.
                RepositoryItemLookUpEdit_Combo_Epwnymia.Columns("Κωδ.").Width = 10
                RepositoryItemLookUpEdit_Combo_Epwnymia.Columns("Ενεργός").Width = 10
                RepositoryItemLookUpEdit_Combo_Epwnymia.Columns("Επωνυμία").Width = 80
            Case "Promhtheyths"
                Dim SQL_Statement As String = "SELECT
                nr01 AS 'Κωδ.',
                IF(p0400=1, 'Όχι', 'Ναι') AS 'Ενεργός',
                CONCAT(TRIM(p19), ' (', nr01, ')', IF(TRIM(p20)<>'', CONCAT(' - ', TRIM(p20)), ''), IF(TRIM(p190)<>'', CONCAT(' - ', TRIM(p190)), '')) AS 'Επωνυμία'
            FROM [PEG_DB].a00
            ORDER BY p0400, TRIM(p19) ASC"
                If TMP_DataSet.Tables.Contains("Synallassomenoi") Then TMP_DataSet.Tables.Remove("Synallassomenoi")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Statement, "Synallassomenoi"))
                RepositoryItemLookUpEdit_Combo_Epwnymia.DisplayMember = "Επωνυμία"
                RepositoryItemLookUpEdit_Combo_Epwnymia.ValueMember = "Κωδ."
                RepositoryItemLookUpEdit_Combo_Epwnymia.DataSource = TMP_DataSet.Tables("Synallassomenoi")
                RepositoryItemLookUpEdit_Combo_Epwnymia.PopulateColumns()
                ' Show Columns
                RepositoryItemLookUpEdit_Combo_Epwnymia.AutoSearchColumnIndex = 3
                RepositoryItemLookUpEdit_Combo_Epwnymia.PopupFormMinSize = New Size(600, 200)
                RepositoryItemLookUpEdit_Combo_Epwnymia.Columns("Κωδ.").Width = 10
                RepositoryItemLookUpEdit_Combo_Epwnymia.Columns("Ενεργός").Width = 10
                RepositoryItemLookUpEdit_Combo_Epwnymia.Columns("Επωνυμία").Width = 80
            ' Any other value, an empty selection included, leaves the current counterparty list
            ' as it is.
            Case Else
                Exit Sub
        End Select
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub RepositoryItemLookUpEdit_Combo_Epwnymia_CustomDrawCell(sender As Object, e As DevExpress.XtraEditors.Popup.LookUpCustomDrawCellArgs) Handles RepositoryItemLookUpEdit_Combo_Epwnymia.CustomDrawCell
        ' Cells in the Ενεργός column that read 'Όχι' (rows where p0400 = 1) are painted red,
        ' except on the selected row, which keeps the normal selection colours.
        If (Not e.IsRowSelected AndAlso e.Column.Caption = "Ενεργός" AndAlso e.DisplayText = "Όχι") Then
            e.Appearance.BackColor = Color.Red
        End If
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh_Grid.ItemClick
        ' The refresh button is also triggered from Load and from BTN_Layout_Restore, so all three
        ' run the same query path.
        Fr_Run_Query()
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Fr_Run_Query()
        ' Fr_Run_Query reads the filter editors, builds one query for emails (type 1) and one for
        ' SMS (type 2) from Send_To_Logs, and binds the results to the two grids. Any exception is
        ' shown in a message box; a failure in the SMS part leaves the email grid already
        ' refreshed.
        Try
            ' Seresw ta Combo edit av prepei na svistoun
            If Combo_Epwnymia.EditValue Is Nothing Then Combo_Epwnymia.EditValue = ""
            ' A Nothing value is replaced by an empty string before the ToString and IsNumeric
            ' calls below. An empty value then drops its filter clause from the query instead of
            ' failing.
            If Combo_Xrhsths.EditValue Is Nothing Then Combo_Xrhsths.EditValue = ""

            ' ####################################### EMAIL ################################################
            Dim SQL_Statement As String = "SELECT
                    IF(Send_To_Logs.email_result = 'Επιτυχημένη Αποστολή', 'T', 'F') AS 'Αποστολή',
                    DATE_FORMAT(Send_To_Logs.remfdate, '%d/%m/%Y')                   AS 'Ημερομηνία',
                    TIME_FORMAT(Send_To_Logs.remftime, '%H:%i')                      AS 'Ώρα',
                    us0.p100                                                         AS 'Χρήστης',
                    IF(Send_To_Logs.Synallassomenos_Type = 'Promhtheyths', a00.p19, a01.p19) AS 'Συναλλασσόμενος',
                    Send_To_Logs.email_to                                            AS 'Προς',
                    Send_To_Logs.email_cc                                            AS 'Κοινοποίηση',
                    Send_To_Logs.email_subject                                       AS 'Θέμα',
                    Send_To_Logs.email_body                                          AS 'Μήνυμα',
                    Send_To_Logs.email_attachment                                    AS 'Επισυναπτόμενο',
                    IF(Send_To_Logs.email_result = 'Επιτυχημένη Αποστολή', '', Send_To_Logs.email_result) AS 'Σφάλματα Αποστολής'

                FROM [DEM_DB].Send_To_Logs
                LEFT JOIN [PEG_DB].a01 ON Send_To_Logs.ID_Synallasomenou = a01.nr01
                LEFT JOIN [PEG_DB].a00 ON Send_To_Logs.ID_Synallasomenou = a00.nr01
                LEFT JOIN [PEG_DB].us0 ON send_to_logs.remfuser     = us0.p01
                WHERE Send_To_Logs.type = '[%%TYPE%%]' 
" +
If(Combo_Synallassomenos_Type.EditValue.ToString = "", "", "AND Send_To_Logs.Synallassomenos_Type = '[%%SYNAL_TYPE%%]' ") + vbNewLine +
If(Not IsNumeric(Combo_Epwnymia.EditValue), "", "AND Send_To_Logs.ID_Synallasomenou = '[%%KWD_PEL%%]' ") + vbNewLine +
If(Combo_Xrhsths.EditValue.ToString = "", "", "AND Send_To_Logs.remfuser = '[%%KWD_XRH%%]' ") + vbNewLine +
"AND Send_To_Logs.remfdate >='[%%HM_APO%%]'
                    AND Send_To_Logs.remfdate <='[%%HM_EWS%%]'
                ORDER BY Send_To_Logs.remfdate DESC, Send_To_Logs.nr01 DESC"

            ' Each optional AND clause is added only when its filter has a value: a non-empty
            ' counterparty type, a numeric counterparty code, or a non-empty user code. When a
            ' clause is left out, its placeholder is no longer in the string, so the matching
            ' Replace below changes nothing. The Συναλλασσόμενος column takes p19 from a00 when
            ' the log row is marked 'Promhtheyths' and from a01 otherwise, because both tables are
            ' joined on the same ID.
            SQL_Statement = SQL_Statement.Replace("[%%TYPE%%]", "1")
            ' Backslashes are doubled first and single quotes second, so the value stays inside
            ' its quoted SQL literal. Reversing the order would double the backslashes that the
            ' quote step had not added, but doubling them first leaves the added quotes untouched.
            SQL_Statement = SQL_Statement.Replace("[%%SYNAL_TYPE%%]", Combo_Synallassomenos_Type.EditValue.ToString.Replace("\", "\\").Replace("'", "''"))
            SQL_Statement = SQL_Statement.Replace("[%%KWD_PEL%%]", Combo_Epwnymia.EditValue.ToString.Replace("\", "\\").Replace("'", "''"))
            SQL_Statement = SQL_Statement.Replace("[%%KWD_XRH%%]", Combo_Xrhsths.EditValue.ToString.Replace("\", "\\").Replace("'", "''"))
            ' Only the date is written, so the range is compared with remfdate without any time of
            ' day. An empty date editor converts to the earliest DateTime value, which effectively
            ' removes that bound.
            SQL_Statement = SQL_Statement.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            SQL_Statement = SQL_Statement.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

            ' The grid is bound to the new table object, so removing the old one first keeps the
            ' name free and ends the old binding when the data source is replaced.
            If TMP_DataSet.Tables.Contains("Results_Email") Then TMP_DataSet.Tables.Remove("Results_Email")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Statement, "Results_Email"))
            Grid_Results_Email.DataSource = TMP_DataSet.Tables("Results_Email")

            ' ####################################### SMS ################################################
            SQL_Statement = "SELECT
                    IF(Send_To_Logs.sms_result = 'Επιτυχημένη Αποστολή', 'T', 'F') AS 'Αποστολή',
                    DATE_FORMAT(Send_To_Logs.remfdate, '%d/%m/%Y')                 AS 'Ημερομηνία',
                    TIME_FORMAT(Send_To_Logs.remftime, '%H:%i')                    AS 'Ώρα',
                    us0.p100                                                        AS 'Χρήστης',
                    IF(Send_To_Logs.Synallassomenos_Type = 'Promhtheyths', a00.p19, a01.p19) AS 'Συναλλασσόμενος',
                    Send_To_Logs.sms_to                                            AS 'Προς',
                    Send_To_Logs.sms_message                                       AS 'Μήνυμα',
                    IF(Send_To_Logs.sms_result = 'Επιτυχημένη Αποστολή', '', Send_To_Logs.sms_result) AS 'Σφάλματα Αποστολής'

                FROM [DEM_DB].Send_To_Logs
                LEFT JOIN [PEG_DB].a01 ON Send_To_Logs.ID_Synallasomenou = a01.nr01
                LEFT JOIN [PEG_DB].a00 ON Send_To_Logs.ID_Synallasomenou = a00.nr01
                LEFT JOIN [PEG_DB].us0 ON Send_To_Logs.remfuser     = us0.p01
                WHERE Send_To_Logs.type = '[%%TYPE%%]' 
" +
If(Combo_Synallassomenos_Type.EditValue.ToString = "", "", "AND Send_To_Logs.Synallassomenos_Type = '[%%SYNAL_TYPE%%]' ") + vbNewLine +
If(Not IsNumeric(Combo_Epwnymia.EditValue), "", "AND Send_To_Logs.ID_Synallasomenou = '[%%KWD_PEL%%]' ") + vbNewLine +
If(Combo_Xrhsths.EditValue.ToString = "", "", "AND Send_To_Logs.remfuser = '[%%KWD_XRH%%]' ") + vbNewLine +
"AND Send_To_Logs.remfdate >='[%%HM_APO%%]'
                    AND Send_To_Logs.remfdate <='[%%HM_EWS%%]'
                ORDER BY Send_To_Logs.remfdate DESC, Send_To_Logs.nr01 DESC"
            ' The SMS query uses the same filter clauses and replacements as the email one, with
            ' type 2 and the sms_ fields. Results are newest first, and nr01 orders rows that
            ' share a date.
            SQL_Statement = SQL_Statement.Replace("[%%TYPE%%]", "2")
            SQL_Statement = SQL_Statement.Replace("[%%SYNAL_TYPE%%]", Combo_Synallassomenos_Type.EditValue.ToString.Replace("\", "\\").Replace("'", "''"))
            SQL_Statement = SQL_Statement.Replace("[%%KWD_PEL%%]", Combo_Epwnymia.EditValue.ToString.Replace("\", "\\").Replace("'", "''"))
            SQL_Statement = SQL_Statement.Replace("[%%KWD_XRH%%]", Combo_Xrhsths.EditValue.ToString.Replace("\", "\\").Replace("'", "''"))
            SQL_Statement = SQL_Statement.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            SQL_Statement = SQL_Statement.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

            ' This is the same remove, add and bind sequence as for the email results, under its
            ' own table name.
            If TMP_DataSet.Tables.Contains("Results_SMS") Then TMP_DataSet.Tables.Remove("Results_SMS")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Statement, "Results_SMS"))
            Grid_Results_SMS.DataSource = TMP_DataSet.Tables("Results_SMS")

        Catch ex As Exception
            ' The message shows the exception text and, when present, the full inner exception,
            ' which usually carries the database error.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Run_Query)." +
            vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ' ====================================================================================================================================================================================
    Private Sub BTN_Undo_Synallassomenos_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Undo_Synallassomenos.ItemClick
        ' An empty string removes the counterparty filter on the next query, because IsNumeric("")
        ' is False. The grids keep their rows until the user refreshes.
        Combo_Epwnymia.EditValue = ""
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub BTN_Undo_Xrhsths_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Undo_Xrhsths.ItemClick
        ' An empty string removes the user filter on the next query; this button does not run the
        ' query itself.
        Combo_Xrhsths.EditValue = ""
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub BTN_Set_Today_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Set_Today.ItemClick
        ' Each date is set to now only when its date part differs from today's, so a date that is
        ' already today is left untouched. Both bounds then cover just the current day.
        If CType(Combo_Date_Apo.EditValue, Date).ToString("yyyy/MM/dd") <> DateTime.Now.ToString("yyyy/MM/dd") Then Combo_Date_Apo.EditValue = DateTime.Now
        If CType(Combo_Date_Ews.EditValue, Date).ToString("yyyy/MM/dd") <> DateTime.Now.ToString("yyyy/MM/dd") Then Combo_Date_Ews.EditValue = DateTime.Now
        ' The query is called directly here rather than through the refresh button, so today's
        ' rows appear at once.
        Fr_Run_Query()
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Combo_Date_Apo_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Date_Apo.EditValueChanged
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Combo_Date_Ews_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Date_Ews.EditValueChanged
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Combo_Epwnymia_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Epwnymia.EditValueChanged
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Combo_Xrhsths_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Xrhsths.EditValueChanged
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged

        ' The find panel can be turned on only after both grids have data. Otherwise the check is
        ' reset and nothing else changes, so the control may raise this handler again with Checked
        ' False and take the same early exit.
        If Grid_Results_Email.DataSource Is Nothing Or Grid_Results_SMS.DataSource Is Nothing Then
            Chk_Show_Find.Checked = False
            Exit Sub
        End If

        ' Τ is shown together with the find panel and hidden again when the panel is turned off.
        If Chk_Show_Find.Checked Then
            GV_Results_Email.OptionsFind.AlwaysVisible = True
            GV_Results_SMS.OptionsFind.AlwaysVisible = True
            Τ.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        Else
            ' The find text is cleared before the panels are hidden, so no rows stay filtered by a
            ' search that can no longer be seen.
            GV_Results_Email.FindFilterText = ""
            GV_Results_SMS.FindFilterText = ""
            GV_Results_Email.OptionsFind.AlwaysVisible = False
            GV_Results_SMS.OptionsFind.AlwaysVisible = False
            Τ.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        End If

    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Τ.EditValueChanged

        ' Τ's value "1" makes the find panel hide non-matching rows. Value "2" keeps all rows and
        ' only highlights and moves to the matches.
        Select Case Τ.EditValue.ToString
            Case "1"
                GV_Results_Email.OptionsFind.Behavior = FindPanelBehavior.Filter
                GV_Results_SMS.OptionsFind.Behavior = FindPanelBehavior.Filter
            Case "2"
                GV_Results_Email.OptionsFind.Behavior = FindPanelBehavior.Search
                GV_Results_SMS.OptionsFind.Behavior = FindPanelBehavior.Search
            ' Any other value, or none, leaves the current find behaviour of both grids as it is.
            Case Else
                Exit Sub
        End Select
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        ' Both grids always show or hide the auto-filter row together.
        If Chk_Show_Row_Filters.Checked = True Then
            GV_Results_Email.OptionsView.ShowAutoFilterRow = True
            GV_Results_SMS.OptionsView.ShowAutoFilterRow = True
        Else
            GV_Results_Email.OptionsView.ShowAutoFilterRow = False
            GV_Results_SMS.OptionsView.ShowAutoFilterRow = False
            ' Hiding the filter row also clears any column filters typed into it, so every row
            ' becomes visible again.
            GV_Results_Email.ClearColumnsFilter()
            GV_Results_SMS.ClearColumnsFilter()
        End If
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Email_SMS_Result_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Resize, ResizeEnd and a ribbon minimize or expand all call the same layout routine, so
        ' the two grids fill the form in each case.
        Fr_Form_Ribbon_Resize()
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Email_SMS_Result_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Fr_Form_Ribbon_Resize()
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub RibbonControl1_MinimizedChanged(sender As Object, e As EventArgs) Handles RibbonControl1.MinimizedChanged
        Fr_Form_Ribbon_Resize()
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Fr_Form_Ribbon_Resize()
        ' The ribbon is taken as 51 pixels tall when minimized and 151 otherwise. The space below
        ' it, less 40 pixels, is split into two halves, email above and SMS below.
        Dim Ribb_Height As Integer = If(RibbonControl1.Minimized, 51, 151)
        ' Example: a form 800 pixels high with the ribbon expanded gives (800 - 151 - 40) / 2 =
        ' 304.5, and CInt rounds half to even, so AvH = 304.
        Dim AvH As Integer = CInt((Me.Height - Ribb_Height - 40) / 2)
        Me.Group_Email.Top = Ribb_Height
        ' Continuing the example for a form that is not maximized: Group_Email starts at 151,
        ' Group_SMS at 151 + 304 + 5 = 460, and both groups are 304 + 2 = 306 pixels high.
        Me.Group_SMS.Top = If(Me.WindowState = FormWindowState.Maximized, (Ribb_Height + AvH) + 2, (Ribb_Height + AvH) + 5)
        Me.Group_Email.Height = If(Me.WindowState = FormWindowState.Maximized, AvH - 1, AvH + 2)
        Me.Group_SMS.Height = If(Me.WindowState = FormWindowState.Maximized, AvH - 1, AvH + 2)
        ' Each grid is 8 pixels narrower than its group.
        Me.Grid_Results_Email.Width = Me.Group_Email.Width - 8
        Me.Grid_Results_SMS.Width = Me.Group_SMS.Width - 8
        ' Each grid is 29 pixels shorter than its group, so in the example each grid is 306 - 29 =
        ' 277 pixels high.
        Me.Grid_Results_Email.Height = Me.Group_Email.Height - 29
        Me.Grid_Results_SMS.Height = Me.Group_SMS.Height - 29
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub GV_Results_Email_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_Results_Email.PopupMenuShowing, GV_Results_SMS.PopupMenuShowing
        Try
            ' Clearing the items removes the view's built-in context menu entries from both grids.
            ' Any exception while doing so is ignored.
            e.Menu.Items.Clear()
        Catch ex As Exception

        End Try
    End Sub
    ' ====================================================================================================================================================================================
    Private Sub Email_SMS_Result_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Unchecking both boxes runs their handlers, which clear the find text and column filters
        ' and turn off the find panel and filter row before the layout is saved. A restored layout
        ' therefore opens with both turned off.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        ' The layout is written on every close. Load restores it, and BTN_Layout_Restore deletes
        ' it. Nothing else creates the documents folder, so it is made here first.
        IO.Directory.CreateDirectory(MainForm.MyDocs_Directory)
        ' Each grid saves to the same file name that Fr_Arxikopoihsh_GV restores from and
        ' BTN_Layout_Restore deletes.
        GV_Results_Email.SaveLayoutToXml(MainForm.MyDocs_Directory & "\Istoriko_Apostolwn_Email.xml")
        GV_Results_SMS.SaveLayoutToXml(MainForm.MyDocs_Directory & "\Istoriko_Apostolwn_SMS.xml")
        Me.Dispose()
    End Sub

    ' ====================================================================================================================================================================================
End Class
