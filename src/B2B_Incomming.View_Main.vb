' Builds the banded grid view that lists incoming orders, with order, customer, patient and record
' details grouped under four colored band headers. A single routine resets the grid control, sets
' the view's behavior options, creates the columns and bands, and then applies a layout. If a
' layout for this form and view is found in storage, it is restored as saved. Otherwise, default
' header colors, scaled widths, alignment and count summaries are applied. Editing is switched off
' on every column after either path, and any exception is shown to the user in a message box
' instead of being rethrown.
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class B2B_Incomming
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Functions Zone"

    ''' <summary>
    ''' Safe to call more than once: the view collection, columns, bands and group summaries are all
    ''' cleared before being rebuilt. The grid's DataSource is left as Nothing on exit, so rows must
    ''' be bound again after this runs.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try

            ' Detaching the data first keeps the old rows from being shown against a view that is
            ' being torn down and rebuilt.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            With Me.GV_List
                ' This name and the form's Name together are the key for loading the stored layout
                ' below, so renaming the view separates it from layouts users have already saved.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()

                ' These flags decide what a saved layout carries. Because appearance, data
                ' settings and format rules are all stored, a restored layout replaces every
                ' default set in the fallback branch below.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Sorting and grouping stay available through the headers and group panel, but
                ' per-column filtering, summary editing, the footer menu and
                ' conditional-formatting menu items are hidden.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                ' The find panel is disabled, so the behavior and parser settings that follow only
                ' matter if the panel is enabled again.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter ' Υποστήριξη πλαισίου αναζήτησης τύπου FILTER
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed

                ' Editors open on a mouse-down inside a focused cell, but ReadOnly prevents values
                ' from being changed. The closing loop also turns off AllowEdit on every column.
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = True

                ' Cell-level multi-select lets users copy a rectangular block of values. Column
                ' headers are left out of the copied text.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = PasteMode.Update

                ' Each FieldName must match a column name in the bound data. The fallback branch
                ' looks columns up by these same strings, so any rename has to be repeated there.
                Dim Col_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Κωδ.", .Visible = True}
                Dim Col_Customer_Order_Num As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Α/Α Παραγγελίας Πελάτη", .Visible = True}
                Dim Col_Order_Insert_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ημ. Προσθήκης", .Visible = True}
                With Col_Order_Insert_Date
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    ' Day-first date with a 24-hour time and seconds. The same format is used for
                    ' the record creation and modification dates.
                    .DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                End With
                Dim Col_Order_Type As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Τύπος", .Visible = True}
                Dim Col_Order_Destination As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Τμήμα", .Visible = True}
                Dim Col_Order_Status As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Κατάσταση", .Visible = True}

                Dim Col_Customer_ERP_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Κωδ. Πελάτη", .Visible = True}
                Dim Col_Customer_Title As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Στοιχεία Πελάτη", .Visible = True}
                Dim Col_EarPlus_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Κωδ. Earplus", .Visible = True}
                Dim Col_EarPlus_Branch As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Κατάστημα Earplus", .Visible = True}

                ' Patient columns get short captions because the band header already says they
                ' belong to the patient. Their FieldNames are kept long so they stay distinct from
                ' the order's "Κωδ." column.
                Dim Col_Patient_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Κωδ. Ασθενούς", .Caption = "Κωδ.", .Visible = True}
                Dim Col_Patient_Name As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Όνομα Ασθενούς", .Caption = "Όνομα", .Visible = True}
                Dim Col_Patient_Contact As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Επικοινωνία Ασθενούς", .Caption = "Επικοινωνία", .Visible = True}
                Dim Col_Patient_BirthDate As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ημ. Γέννησης Ασθενούς", .Caption = "Ημ. Γέννησης", .Visible = True}
                With Col_Patient_BirthDate
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy"
                End With
                Dim Col_Patient_Age As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ηλικία Ασθενούς", .Caption = "Ηλικία", .Visible = True}
                Dim Col_Patient_Doctor As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Γιατρός Ασθενούς", .Caption = "Γιατρός", .Visible = True}

                Dim Col_User_Notes As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Σημειώσεις", .Visible = True}
                With Col_User_Notes
                    .ColumnEdit = Col_Grid_Memo
                End With

                Dim Col_Record_Creation_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                With Col_Record_Creation_Date
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                End With
                Dim Col_Record_Creation_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Record_Modification_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
                With Col_Record_Modification_Date
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                End With
                Dim Col_Record_Modification_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}

                ' The band Names are the identities a saved layout refers to. The record-info band
                ' starts hidden, but it still receives the same styling as the other bands in the
                ' fallback branch.
                Dim Band_Order_Info As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Βασικά Στοιχεία Παραγγελίας", .Name = "Βασικά Στοιχεία Παραγγελίας", .VisibleIndex = 0}
                Dim Band_Customer_Info As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Στοιχεία Πελάτη", .Name = "Στοιχεία Πελάτη", .VisibleIndex = 1}
                Dim Band_Patient_Data As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Στοιχεία Ασθενούς", .Name = "Στοιχεία Ασθενούς", .VisibleIndex = 2}
                Dim Band_Record_Info As New DevExpress.XtraGrid.Views.BandedGrid.GridBand() With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 5, .Visible = False}
                With Band_Order_Info
                    .ImageOptions.Image = My.Resources.boposition2_16x16
                End With
                With Band_Customer_Info
                    .ImageOptions.Image = My.Resources.customer_16x16
                End With
                With Band_Patient_Data
                    .ImageOptions.Image = My.Resources.boperson_16x16
                End With
                With Band_Record_Info
                    .ImageOptions.Image = My.Resources.Record_Info_16x16
                End With

                ' Adding each column to a band's Columns also places it in the view's Columns
                ' collection. The name lookups and the AllowEdit loop below depend on that.
                Grid_List.ViewCollection.Add(Me.GV_List)
                Me.GV_List.Bands.AddRange({Band_Order_Info, Band_Customer_Info, Band_Patient_Data, Band_Record_Info})

                Band_Order_Info.Columns.Add(Col_Code)
                Band_Order_Info.Columns.Add(Col_Customer_Order_Num)
                Band_Order_Info.Columns.Add(Col_Order_Insert_Date)
                Band_Order_Info.Columns.Add(Col_Order_Type)
                Band_Order_Info.Columns.Add(Col_Order_Destination)
                Band_Order_Info.Columns.Add(Col_Order_Status)


                Band_Customer_Info.Columns.Add(Col_Customer_ERP_Code)
                Band_Customer_Info.Columns.Add(Col_Customer_Title)
                Band_Customer_Info.Columns.Add(Col_EarPlus_Code)
                Band_Customer_Info.Columns.Add(Col_EarPlus_Branch)

                Band_Patient_Data.Columns.Add(Col_Patient_Code)
                Band_Patient_Data.Columns.Add(Col_Patient_Name)
                Band_Patient_Data.Columns.Add(Col_Patient_Contact)
                Band_Patient_Data.Columns.Add(Col_Patient_BirthDate)
                Band_Patient_Data.Columns.Add(Col_Patient_Age)
                Band_Patient_Data.Columns.Add(Col_Patient_Doctor)

                Band_Record_Info.Columns.Add(Col_Record_Creation_Date)
                Band_Record_Info.Columns.Add(Col_Record_Creation_User)
                Band_Record_Info.Columns.Add(Col_Record_Modification_Date)
                Band_Record_Info.Columns.Add(Col_Record_Modification_User)

                ' A non-Nothing result is used as a byte array holding a previously saved layout.
                ' When one exists, its widths, colors and summaries take effect and none of the
                ' defaults in the Else branch are applied.
                Dim LayoutStream = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, Me.GV_List.Name)
                If LayoutStream IsNot Nothing Then
                    Dim MemoryStream = New System.IO.MemoryStream(LayoutStream)
                    ' Restoring happens after all bands and columns exist, so the saved settings
                    ' have matching columns to apply to.
                    Me.GV_List.RestoreLayoutFromStream(MemoryStream)
                Else
                    ' Band colors must be set before the loop, because the loop copies each band's
                    ' header color onto its own column headers. For example, the four customer
                    ' columns get SkyBlue headers.
                    Band_Order_Info.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_Customer_Info.AppearanceHeader.BackColor = Color.SkyBlue
                    Band_Patient_Data.AppearanceHeader.BackColor = Color.LightGreen
                    Band_Record_Info.AppearanceHeader.BackColor = Color.LightBlue
                    ' Covers every band, including the hidden record-info band, so its columns
                    ' look consistent if a user shows it.
                    For Band_Loop As Integer = 0 To .Bands.Count - 1
                        .Bands(Band_Loop).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(Band_Loop).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For Col_Loop As Integer = 0 To .Bands(Band_Loop).Columns.Count - 1
                            .Bands(Band_Loop).Columns(Col_Loop).AppearanceHeader.BackColor = .Bands(Band_Loop).AppearanceHeader.BackColor
                            .Bands(Band_Loop).Columns(Col_Loop).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    '------ Βασικά Στοιχεία Παραγγελίας ------'
                    .Columns("Κωδ.").Width = 80 * MainForm.X_Ratio
                    ' Widths are design sizes multiplied by MainForm.X_Ratio to follow the screen
                    ' scale. With a ratio of 1.25, for example, 80 becomes 100 pixels and 110
                    ' becomes 137.5, which is then held as a whole number.
                    .Columns("Α/Α Παραγγελίας Πελάτη").Width = 80 * MainForm.X_Ratio
                    .Columns("Ημ. Προσθήκης").Width = 110 * MainForm.X_Ratio
                    .Columns("Τύπος").Width = 70 * MainForm.X_Ratio
                    .Columns("Τμήμα").Width = 70 * MainForm.X_Ratio
                    .Columns("Κατάσταση").Width = 70 * MainForm.X_Ratio

                    ' Dates and the short type, department and status values are centered. Longer
                    ' text columns keep the default alignment.
                    .Columns("Ημ. Προσθήκης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Τύπος").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Τμήμα").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κατάσταση").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    '------ Στοιχεία Πελάτη ------'
                    .Columns("Κωδ. Πελάτη").Width = 50 * MainForm.X_Ratio
                    ' The two title columns are wide and the two code columns narrow, so names are
                    ' readable without widening the grid.
                    .Columns("Στοιχεία Πελάτη").Width = 220 * MainForm.X_Ratio
                    .Columns("Κωδ. Earplus").Width = 50 * MainForm.X_Ratio
                    .Columns("Κατάστημα Earplus").Width = 220 * MainForm.X_Ratio

                    '------ Στοιχεία Ασθενή ------'
                    .Columns("Κωδ. Ασθενούς").Width = 50 * MainForm.X_Ratio
                    .Columns("Όνομα Ασθενούς").Width = 220 * MainForm.X_Ratio
                    .Columns("Επικοινωνία Ασθενούς").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Γέννησης Ασθενούς").Width = 70 * MainForm.X_Ratio
                    .Columns("Ηλικία Ασθενούς").Width = 50 * MainForm.X_Ratio
                    .Columns("Γιατρός Ασθενούς").Width = 220 * MainForm.X_Ratio

                    ' Birth date and age are centered to line up with the date columns in the
                    ' other bands.
                    .Columns("Ημ. Γέννησης Ασθενούς").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ηλικία Ασθενούς").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    '------ Στοιχεία Εγγραφής ------'
                    .Columns("Ημ. Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Χρήστης Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    ' The record dates are centered like the order insert date, so all timestamps
                    ' in the grid align the same way.
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' The footer under the code column shows the total row count as "# n # ". The
                    ' column object is new on each call, so this summary is never added twice.
                    .Columns("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))

                    ' GroupSummary is not emptied when the columns are cleared, so it is cleared
                    ' here to keep repeated calls from stacking duplicate group counts. The group
                    ' count uses the same format and appears under the code column in each
                    ' expanded group's footer.
                    .GroupSummary.Clear()
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # "))
                End If

                ' Runs after both branches, so even a restored layout that stored column options
                ' cannot re-enable editing.
                For Col_Loop As Integer = 0 To .Columns.Count - 1
                    .Columns(Col_Loop).OptionsColumn.AllowEdit = False
                Next

            End With

        Catch ex As Exception
            ' A caller may have opened the wait form before building the view. Closing it first
            ' keeps the error dialog from appearing behind it.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            ' The message names this routine and includes the full inner-exception text. Because
            ' the exception is not rethrown, the caller continues with a view that may be only
            ' partly built.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
